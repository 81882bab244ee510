' Loads the script command named by the ScriptCommandID query string into the three edit boxes on
' first load, then saves those boxes back through Script.UpdateScriptCommand and calls the
' client-side SaveRecord() function.
Imports Passwordstate

Partial Class admin_powershellscripts_resets_editcommand
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Fields are filled only on the first request, so a postback keeps the user's edits
        ' instead of reloading stored values.
        If Page.IsPostBack = False Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            PopulateFields()

            Command.Focus()

            ' We need to make sure that any methods that write data, are disabled when we are in PassiveMode
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If

        End If

    End Sub


    Sub PopulateFields()

        Dim dt As DataTable = Script.QueryCommands(Request.QueryString("ScriptCommandID"))

        If dt.Rows.Count = 0 Then

            HttpContext.Current.Session("FunctionCall") = "Page = " + Page.Request.Url.AbsolutePath + ", Method = " + System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Passing False lets the method carry on, so dt.Dispose below still runs.
            Response.Redirect("/error/recordnotfound.aspx", False)

        Else

            Dim dr As DataRow
            ' If more than one row comes back, the last row's values are the ones shown.
            For Each dr In dt.Rows
                Command.Text = dr("Command").ToString
                WaitForOutput.Text = dr("WaitForOutput").ToString
                Comment.Text = dr("Comment").ToString
            Next

        End If

        dt.Dispose()

    End Sub


    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click

        Script.UpdateScriptCommand(Request.QueryString("ScriptCommandID"), Command.Text, WaitForOutput.Text, Comment.Text)

        Dim scriptString As String = "SaveRecord();"

        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "SaveRecordScript", scriptString, True)

    End Sub


End Class
