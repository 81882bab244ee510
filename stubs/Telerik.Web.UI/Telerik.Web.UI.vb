' Stand-in for the commercial Telerik.Web.UI library, which no registry here serves.
' It holds only the controls that the Edit Command page builds, each on the System.Web
' control that does that work; none of Telerik's own client-side AJAX is reproduced.

Namespace Telerik.Web.UI

    ''' <summary>Keeps the script block in the head as it is.</summary>
    Public Class RadCodeBlock
        Inherits PlaceHolder
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    ''' <summary>Takes the AJAX settings of the page as attributes; the page gives it none to act on.</summary>
    Public Class RadAjaxManager
        Inherits WebControl
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

End Namespace
