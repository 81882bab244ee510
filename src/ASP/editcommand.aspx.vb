' Builds the server-side control tree for a small popup form that edits a command record: three
' text boxes (Command, Wait For Output, Comment), Save and Cancel link buttons, and two
' required-field validators whose messages appear only in a browser alert. FrameworkInitialize
' calls __BuildControlTree, which calls the nested __BuildControl functions in markup order. Each
' builder creates one control, stores it in the matching field of the inherited page class, sets
' its properties, and attaches its children through IParserAccessor.AddParsedSubObject, so the
' order of those calls is the render order. Two shared fields hold the file-dependency list, which
' is computed by the first constructor and reused afterwards. Every built control is also handed
' to an optional trace hook, which does nothing when its helper type cannot be loaded.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' The inherited class supplies the fields these builders assign, such as Command, SaveButton and
''' MainPanel. Implementing IRequiresSessionState gives requests to this page read-write session
''' state.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class admin_powershellscripts_resets_editcommand_aspx
    Inherits Global.admin_powershellscripts_resets_editcommand
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by all instances. It turns True once the first constructor has stored the dependency
    ''' list, so later constructors skip that block.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Typed as Object because it is only handed back to AddWrappedFileDependencies in
    ''' FrameworkInitialize and is never read here.
    ''' </summary>
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved once, when the type is initialized. It is Nothing when the helper type is
    ''' unavailable, and that turns every __PageInspector_SetTraceData call into a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on each instance before the dependency block, so the page's own virtual path is
        ' known before the shared list is built.
        Me.AppRelativeVirtualPath = "~/admin/powershellscripts/resets/editcommand.aspx"
        If Not __initialized Then
            ' VB array bounds are upper bounds, so (1) gives two slots: one for the markup file
            ' and one for the code-behind file.
            Dim dependencies(1) As String
            dependencies(0) = "~/admin/powershellscripts/resets/editcommand.aspx"
            dependencies(1) = "~/admin/powershellscripts/resets/editcommand.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30,000,000 is roughly 347 days. It is assigned on every
        ' construction, not only in the guarded first-time block.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not bound by name. Any page event
    ''' handling must be wired explicitly, for example with Handles clauses.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

#Region " CreateControlTree "

    ''' <summary>
    ''' With throwOnError False, Type.GetType returns Nothing instead of throwing when the assembly
    ''' or type is missing. GetMethod also returns Nothing when no public method of that name
    ''' exists, so the caller must be prepared for Nothing in both cases.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The helper is invoked as a static method (Nothing target). The elements of the parameters
    ''' array become its arguments, so the array length and element types must match the helper's
    ''' signature.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        ' Each builder in this file passes the same five-element shape: the control, Nothing, two
        ' integers, and a Boolean. The Boolean is True for every LiteralControl chunk and False
        ' for every other control.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226, 68, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        Dim __ctrl As New HtmlLink()
        ' The "~/" prefix is resolved against the application root when the link renders, unlike
        ' the root-absolute script paths in the next builder.
        __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
        ' Set through IAttributeAccessor, so rel and type are emitted as plain attribute strings.
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 330, 81, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        ' These src paths start with "/". The browser therefore requests them from the site root,
        ' whatever virtual directory the application runs under.
        Dim __ctrl As New LiteralControl(vbCrLf &
            "<script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
            "<script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 411, 171, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        ' GetRadWindow looks for the hosting window first on window.radWindow, then on
        ' window.frameElement.radWindow. CloseWindow and SaveRecord call close on the result
        ' without checking it, so both expect the page to be open inside such a window. SaveRecord
        ' also calls refreshGrid on the top-level frame named shell_frame before closing. Both
        ' functions pass "Confirmed" as the close argument.
        Dim __ctrl As New LiteralControl(vbCrLf &
            "    <script>" & vbCrLf &
            "        function GetRadWindow() {" & vbCrLf &
            "            var oWindow = null;" & vbCrLf &
            "            if (window.radWindow) oWindow = window.radWindow;" & vbCrLf &
            "            else if (window.frameElement.radWindow) oWindow = window.frameElement.radWindow;" & vbCrLf &
            "            return oWindow;" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "        function CloseWindow(args) {" & vbCrLf &
            vbCrLf &
            "            var oWindow = GetRadWindow();" & vbCrLf &
            "            oWindow.close(""Confirmed"");" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "        function SaveRecord() {" & vbCrLf &
            vbCrLf &
            "            var oWindow = GetRadWindow();" & vbCrLf &
            "            top.frames['shell_frame'].refreshGrid();" & vbCrLf &
            "            oWindow.close(""Confirmed"");" & vbCrLf &
            "        }" & vbCrLf &
            vbCrLf &
            "    </script>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 638, 625, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock2() As Telerik.Web.UI.RadCodeBlock
        ' The script literal is this code block's only child. The block itself is added to the
        ' head by __BuildControlHead1.
        Dim __ctrl As New Telerik.Web.UI.RadCodeBlock()
        ' The field is assigned before the ID is set so that the inherited class can reach this
        ' instance by name.
        Me.RadCodeBlock2 = __ctrl
        __ctrl.ID = "RadCodeBlock2"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 582, 704, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlTitle
        ' Left empty. A head containing a title control lets the page set its title later, for
        ' example through Page.Title.
        Dim __ctrl As New HtmlTitle()
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1292, 15, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As Literal
        ' An empty literal in the head, exposed as litHead, so that extra head markup can be
        ' written at runtime.
        Dim __ctrl As New Literal()
        Me.litHead = __ctrl
        __ctrl.ID = "litHead"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1309, 43, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' The children go in this order: stylesheet link, script includes, script block, title,
        ' head literal. Reordering them changes the order of the emitted head elements.
        Dim __ctrl As New HtmlHead("head")
        Me.Head1 = __ctrl
        __ctrl.ID = "Head1"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        __parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock2())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControllitHead())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 294, 1067, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1361, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1407, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
        ' The ScriptManager-derived control is the first server control inside the form. Controls
        ' after it, such as the ajax manager and panel, need it to already be on the page.
        Dim __ctrl As New Telerik.Web.UI.RadScriptManager()
        Me.RadScriptManager1 = __ctrl
        __ctrl.ID = "RadScriptManager1"
        ' The timeout is in seconds, so 3600 lets a partial postback run for up to one hour.
        __ctrl.AsyncPostBackTimeout = 3600
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1417, 129, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1546, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
        Dim __ctrl As New Telerik.Web.UI.RadAjaxManager()
        Me.RadAjaxManager1 = __ctrl
        ' The skin is applied before ID and explicit properties are assigned, so any value set
        ' after this line overrides the skin's value. The same order is used in every builder that
        ' calls ApplyStyleSheetSkin.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadAjaxManager1"
        ' The timeout is set here as an untyped attribute string, unlike the typed
        ' AsyncPostBackTimeout property on the script manager.
        CType(__ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1556, 180, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        ' Opens outerPageContainer. It stays open around the ajax panel and is closed by the first
        ' div close in __BuildControl__control20.
        Dim __ctrl As New LiteralControl(vbCrLf & "       <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1736, 79, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        ' Opens innerPageContainer, paddingContainer and the title div. __BuildControl__control12
        ' closes the title div, and __BuildControl__control19 closes the other two.
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
            "                    <div id=""paddingContainer"" class=""paddingContainer"" style=""padding-bottom: 0px;"">" & vbCrLf &
            "                        <div class=""title"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1925, 279, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As Image
        Dim __ctrl As New Image()
        Me.Image2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image2"
        ' The image sits inside the title div, just before the "Edit Command" text emitted by the
        ' next literal.
        __ctrl.ImageUrl = "~/images/black-powershell-16.png"
        __ctrl.ImageAlign = ImageAlign.Baseline
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2204, 106, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        ' Closes the title div, draws a 260px divider, and opens Div1, which holds the message
        ' label and the field table.
        Dim __ctrl As New LiteralControl("&nbsp;Edit Command</div>" & vbCrLf &
            "                        <div class=""line"" style=""width: 260px;""></div>" & vbCrLf &
            "                        <div id=""Div1"" class=""innerPageContainer"" style=""overflow: hidden;"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2310, 220, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHeaderLabel() As Label
        Dim __ctrl As New Label()
        Me.HeaderLabel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "HeaderLabel"
        ' Starts empty, so nothing visible is rendered until the inherited class assigns text to
        ' HeaderLabel.
        __ctrl.Text = ""
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2530, 63, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        ' Starts a three-row table. Each row has a 120px label cell followed by an input cell, and
        ' the rows are built by the following label, literal and text box triples.
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                            Please edit the Command below as appropriate, and click the Save button." & vbCrLf &
            "                            <br /><br />" & vbCrLf &
            "            " & vbCrLf &
            "                            <table style=""border: 0px; padding: 0px;"">" & vbCrLf &
            "                                <tr>" & vbCrLf &
            "                                    <td style=""height: 25px; width: 120px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2593, 388, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel5() As Label
        Dim __ctrl As New Label()
        Me.Label5 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label5"
        __ctrl.Text = "Command"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2981, 65, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        ' The asterisk marks Command as required, matching RequiredFieldValidator1. Wait For
        ' Output gets the same marker, and Comment gets none.
        Dim __ctrl As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                    <td style=""height: 25px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3046, 185, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCommand() As TextBox
        Dim __ctrl As New TextBox()
        Me.Command = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Command"
        ' All three text boxes are 416px wide with MaxLength 200. MaxLength is rendered as the
        ' input's maxlength attribute, which only the browser enforces; the posted value is not
        ' truncated on the server.
        __ctrl.Width = New Unit(416.0R, UnitType.Pixel)
        __ctrl.MaxLength = 200
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3231, 85, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                </tr>" & vbCrLf &
            "                                <tr>" & vbCrLf &
            "                                    <td style=""height: 25px; width: 120px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3316, 240, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Label
        Dim __ctrl As New Label()
        Me.Label2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label2"
        __ctrl.Text = "Wait For Output"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3556, 73, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim __ctrl As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                    <td style=""height: 25px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3629, 185, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlWaitForOutput() As TextBox
        Dim __ctrl As New TextBox()
        ' WaitForOutput is a free-text box. Nothing here restricts it to digits or a number; only
        ' its presence is checked, by RequiredFieldValidator2.
        Me.WaitForOutput = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "WaitForOutput"
        __ctrl.Width = New Unit(416.0R, UnitType.Pixel)
        __ctrl.MaxLength = 200
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3814, 91, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                </tr>" & vbCrLf &
            "                                <tr>" & vbCrLf &
            "                                    <td style=""height: 25px; width: 120px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3905, 240, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim __ctrl As New Label()
        Me.Label1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label1"
        __ctrl.Text = "Comment"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4145, 65, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                    <td style=""height: 25px;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4210, 149, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlComment() As TextBox
        Dim __ctrl As New TextBox()
        ' Comment has no validator, so an empty value posts back without any message.
        Me.Comment = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Comment"
        __ctrl.Width = New Unit(416.0R, UnitType.Pixel)
        __ctrl.MaxLength = 200
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4359, 85, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        ' Closes the table and then Div1, paddingContainer and innerPageContainer, in that order.
        ' This is the last child of the ajax panel.
        Dim __ctrl As New LiteralControl(vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                </tr>" & vbCrLf &
            "                            </table>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                </div>" & vbCrLf &
            vbCrLf &
            "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4444, 220, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
        ' The three text boxes, their labels and HeaderLabel are all inside this ajax panel, so
        ' any partial update through the panel re-renders them as one unit.
        Dim __ctrl As New Telerik.Web.UI.RadAjaxPanel()
        Me.MainPanel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainPanel"
        __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __ctrl.CssClass = "mainPanel"
        ' Style is passed as a raw attribute string, not through the typed Style collection.
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "overflow: auto;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The text and control children alternate so that the literal fragments open and close the
        ' HTML around each server control. Adding, removing or reordering a call breaks that
        ' nesting.
        __parser.AddParsedSubObject(Me.__BuildControl__control11())
        __parser.AddParsedSubObject(Me.__BuildControlImage2())
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlHeaderLabel())
        __parser.AddParsedSubObject(Me.__BuildControl__control13())
        __parser.AddParsedSubObject(Me.__BuildControlLabel5())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        __parser.AddParsedSubObject(Me.__BuildControlCommand())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        __parser.AddParsedSubObject(Me.__BuildControlLabel2())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlWaitForOutput())
        __parser.AddParsedSubObject(Me.__BuildControl__control17())
        __parser.AddParsedSubObject(Me.__BuildControlLabel1())
        __parser.AddParsedSubObject(Me.__BuildControl__control18())
        __parser.AddParsedSubObject(Me.__BuildControlComment())
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1815, 2872, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        ' Closes outerPageContainer and opens the popupFooter div that holds the two link buttons.
        Dim __ctrl As New LiteralControl(vbCrLf &
            vbCrLf &
            "        </div>" & vbCrLf &
            "        " & vbCrLf &
            "         <div class=""popupFooter"">" & vbCrLf &
            "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4687, 78, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSaveButton() As LinkButton
        Dim __ctrl As New LinkButton()
        Me.SaveButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SaveButton"
        __ctrl.CssClass = "stLink2"
        ' With CausesValidation False, clicking Save posts back without running the page
        ' validators on the client or the server. The required-field checks therefore take effect
        ' only if validation is started some other way.
        __ctrl.CausesValidation = False
        __ctrl.Text = "Save"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4765, 120, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4885, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        ' The Cancel link text comes from this literal child rather than from the Text property
        ' used on the Save button.
        Dim __ctrl As New LiteralControl("Cancel")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5051, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCancelButton() As LinkButton
        Dim __ctrl As New LinkButton()
        Me.CancelButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "CancelButton"
        __ctrl.CssClass = "stLink2"
        __ctrl.CausesValidation = False
        ' The client handler calls CloseWindow, which closes the hosting window with "Confirmed".
        ' Unlike SaveRecord, it does not refresh the shell frame's grid.
        __ctrl.OnClientClick = "CloseWindow();"
        ' The right margin is what separates the Cancel link from the Save link rendered just
        ' before it.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 25px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control22())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4899, 175, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5074, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidator1"
        ' The validator finds its target by the ID string "Command". That string must stay equal
        ' to the ID set in __BuildControlCommand, or the page throws when the validator looks up
        ' its control.
        __ctrl.ControlToValidate = "Command"
        ' With Display None, no inline text is rendered. The ErrorMessage reaches the user only
        ' through ValidationSummary1.
        __ctrl.Display = ValidatorDisplay.None
        __ctrl.ErrorMessage = "Command is a required field"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5100, 187, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5287, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidator2"
        ' The target ID is the same string as the one set in __BuildControlWaitForOutput, and the
        ' same naming rule applies.
        __ctrl.ControlToValidate = "WaitForOutput"
        __ctrl.Display = ValidatorDisplay.None
        __ctrl.ErrorMessage = "Wait For Output is a required field"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5297, 201, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5498, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidationSummary1() As ValidationSummary
        Dim __ctrl As New ValidationSummary()
        Me.ValidationSummary1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ValidationSummary1"
        __ctrl.Height = New Unit(67.0R, UnitType.Pixel)
        ' ShowMessageBox True with ShowSummary False means failures appear only as a browser
        ' alert. For example, if both Command and Wait For Output are empty, one alert lists both
        ' ErrorMessage strings.
        __ctrl.ShowMessageBox = True
        __ctrl.ShowSummary = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5508, 120, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5628, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        ' Everything that posts back is inside this form: the script manager, the ajax manager and
        ' panel, both buttons, the validators and the summary.
        Dim __ctrl As New HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
        __parser.AddParsedSubObject(Me.__BuildControl__control10())
        __parser.AddParsedSubObject(Me.__BuildControlMainPanel())
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
        __parser.AddParsedSubObject(Me.__BuildControlSaveButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control21())
        __parser.AddParsedSubObject(Me.__BuildControlCancelButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control23())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidator1())
        __parser.AddParsedSubObject(Me.__BuildControl__control24())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidator2())
        __parser.AddParsedSubObject(Me.__BuildControl__control25())
        __parser.AddParsedSubObject(Me.__BuildControlValidationSummary1())
        __parser.AddParsedSubObject(Me.__BuildControl__control26())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1375, 4266, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5641, 18, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_powershellscripts_resets_editcommand_aspx)
        ' Always forces the page's view state to be encrypted, whether or not any control requests
        ' encryption.
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        ' InitializeCulture runs before any child control is created, so the builders below
        ' already run under the request's culture settings.
        Me.InitializeCulture()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The top-level pieces are the text up to <html>, the head, the text <body>, the form, and
        ' the closing </body></html>, in that order.
        __parser.AddParsedSubObject(Me.__BuildControl__control2())
        __parser.AddParsedSubObject(Me.__BuildControlHead1())
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControlform1())
        __parser.AddParsedSubObject(Me.__BuildControl__control27())
    End Sub

#End Region

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first; after it the control tree is built and the shared
        ' dependency list is registered.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation. Form, query string or cookie values that look like markup
        ' raise an HttpRequestValidationException when they are first read, not at this call.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1177790666
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
