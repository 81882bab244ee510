Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' Gives the session its PassiveNode flag from the PassiveNode appSetting, unless the
        ''' session holds one already.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal PagePath As String)
            If HttpContext.Current.Session("PassiveNode") Is Nothing Then
                HttpContext.Current.Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
            End If
        End Sub

        ''' <summary>
        ''' Returns the site's CSS, from the CSSStyling appSetting, as a style element for the head.
        ''' </summary>
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & ConfigurationManager.AppSettings("CSSStyling") & "</style>"
        End Function

    End Class

End Namespace
