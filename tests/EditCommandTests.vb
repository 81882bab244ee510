''' <summary>
''' Tests the Edit Command page over HTTP against a site started by the Site fixture, which xUnit
''' shares across a class's tests, with the rows written straight into the site's database. Each
''' test tags its values with a fresh GUID, so rows left by other tests or runs cannot satisfy its
''' assertions. The client does not follow redirects but keeps cookies, so a redirect can be checked
''' and the session it set can be read by the next request. PassiveNodeTests runs against a separate
''' copy of the site whose PassiveNode setting is True.
''' </summary>
Public Class EditCommandTests
    Implements IClassFixture(Of Site)

    ''' <summary>
    ''' Friend so PassiveNodeTests can reuse it; callers append the row ID.
    ''' </summary>
    Friend Const EditPage As String = "/admin/powershellscripts/resets/editcommand.aspx?ScriptCommandID="
    Private ReadOnly Site As Site
    Private ReadOnly Client As HttpClient

    Public Sub New(ByVal Site As Site)
        Me.Site = Site
        ' The cookie container carries the session cookie from one request to the next, which the
        ' record-not-found check depends on.
        Client = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()})
        Client.BaseAddress = New Uri(Site.Address)
    End Sub

    Private Function GetPage(ByVal Path As String) As String
        ' GetStringAsync throws on any status outside 2xx, a redirect included, so only a page
        ' served directly passes.
        Return Client.GetStringAsync(Path).Result
    End Function

    <Fact>
    Public Sub OpenShowsTheRowsValues()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim id As Long = Site.AddRow("Get-Process " & tag, "PS " & tag, "list " & tag)
        ' A second row with the same tag shows that the page renders only the requested row.
        Site.AddRow("Get-Service " & tag, "Other " & tag, "other " & tag)

        Dim html As String = GetPage(EditPage & id)

        Assert.Contains("value=""Get-Process " & tag & """", html)
        Assert.Contains("value=""PS " & tag & """", html)
        Assert.Contains("value=""list " & tag & """", html)
        Assert.DoesNotContain("Get-Service " & tag, html)
        ' The CSSStyling style block must sit in the head, closing just before </head>.
        Assert.Matches("<style type=""text/css"">[^<]*\.requiredField[^<]*</style></head>", html)
        Assert.Contains("<a id=""SaveButton"" class=""stLink2"" href=""javascript:__doPostBack", html)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedValuesToThatRowOnly()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim id As Long = Site.AddRow("Get-Process", "PS", "before")
        Dim other As Long = Site.AddRow("Get-Service", "PS", "untouched")
        Dim form As New Dictionary(Of String, String)
        ' Copies the hidden ASP.NET fields (view state and the like) from the page, so that the
        ' post is taken as a postback of that page.
        For Each field As Match In Regex.Matches(GetPage(EditPage & id), "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' Names SaveButton as the postback source, as its javascript:__doPostBack link would.
        form("__EVENTTARGET") = "SaveButton"
        form("Command") = "Get-Item " & tag
        form("WaitForOutput") = "Done " & tag
        form("Comment") = "after " & tag

        Dim response As HttpResponseMessage = Client.PostAsync(EditPage & id, New FormUrlEncodedContent(form)).Result

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Contains("SaveRecord();", response.Content.ReadAsStringAsync().Result)
        Assert.Equal({"Get-Item " & tag, "Done " & tag, "after " & tag}, Site.ReadRow(id).ItemArray)
        ' The untouched second row shows that the update is limited to its own ScriptCommandID.
        Assert.Equal({"Get-Service", "PS", "untouched"}, Site.ReadRow(other).ItemArray)
    End Sub

    <Fact>
    Public Sub OpenWithAnUnknownIDEndsOnTheRecordNotFoundPage()
        Dim response As HttpResponseMessage = Client.GetAsync(EditPage & "-1").Result

        ' The response is checked unfollowed, so the 302 status and its Location can be seen.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/error/recordnotfound.aspx", response.Headers.Location.OriginalString)
        Dim html As String = GetPage("/error/recordnotfound.aspx")
        Assert.Contains("The record you requested could not be found.", html)
        ' This text comes from Session("FunctionCall"), and it is readable only because the cookie
        ' container sent back the session set during the redirecting request.
        Assert.Contains("Page = /admin/powershellscripts/resets/editcommand.aspx, Method = PopulateFields", html)
    End Sub

End Class

Public Class PassiveNodeTests
    Implements IClassFixture(Of PassiveSite)

    Private ReadOnly Site As PassiveSite

    Public Sub New(ByVal Site As PassiveSite)
        Me.Site = Site
    End Sub

    <Fact>
    Public Sub OpenOnAPassiveNodeRendersSaveDisabled()
        Dim id As Long = Site.AddRow("Get-Process", "PS", "passive")

        ' A fresh client with no base address and default handling, so the full URL is built here.
        Dim html As String = New HttpClient().GetStringAsync(Site.Address & EditCommandTests.EditPage & id).Result

        Assert.Contains("value=""passive""", html)
        ' The disabled link has no href, so Save cannot post back.
        Assert.Contains("<a id=""SaveButton"" class=""aspNetDisabled stLink2_Disabled"">Save</a>", html)
    End Sub

End Class
