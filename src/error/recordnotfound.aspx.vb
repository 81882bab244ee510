Namespace ASP

    ''' <summary>
    ''' The page that a page redirects to when the record it was asked for is not in the database.
    ''' It shows where that happened, as the page stored it in Session("FunctionCall").
    ''' </summary>
    Public Class error_recordnotfound_aspx
        Inherits System.Web.UI.Page
        Implements System.Web.SessionState.IRequiresSessionState

        Protected Overrides Sub Render(ByVal writer As System.Web.UI.HtmlTextWriter)
            writer.Write("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Record Not Found</title></head><body>" & vbCrLf &
                "<p>The record you requested could not be found.</p>" & vbCrLf &
                "<p>" & HttpUtility.HtmlEncode(Session("FunctionCall")) & "</p>" & vbCrLf &
                "</body></html>")
        End Sub

    End Class

End Namespace
