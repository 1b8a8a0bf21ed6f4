''' <summary>
''' Drives the import-errors page over HTTP against the running site. Each test signs in a fresh
''' user id through Browser, seeds ImportErrors and GridSettings rows with Site.Execute, then
''' fetches or posts back the page and checks its HTML. The tests expect the counts from the
''' Failures and Successes query values, and only the signed-in user's errors, oldest first, paged
''' by the size saved for that user's screen resolution. Each postback sends back the hidden fields
''' of the previous response, so paging and sorting state carries from one step to the next.
''' </summary>
Public Class ImportFailuresTests
    Implements IClassFixture(Of Site)

    ''' <summary>
    ''' Both counts are fixed here, so the message asserted below reads '2' errors and '5'
    ''' successful records.
    ''' </summary>
    Private Const Url As String = Browser.Page & "?Failures=2&Successes=5"
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>A user of its own, so that tests never see each other's rows.</summary>
    Private Shared Function NewUser() As String
        ' Format N gives 32 hex digits without hyphens, so the id goes into the sign-in query
        ' string unescaped.
        Return Guid.NewGuid().ToString("N")
    End Function

    Private Sub AddError(ByVal userID As String, ByVal importDate As DateTime, ByVal table As String, ByVal description As String)
        site.Execute("INSERT INTO ImportErrors (UserID, ImportDate, ImportTable, Description) VALUES (@p0, @p1, @p2, @p3)", userID, importDate, table, description)
    End Sub

    ''' <summary>The grid's rows as Table | Description, in the order shown.</summary>
    Private Shared Function Rows(ByVal html As String) As String()
        ' Each grid row has three cells: date, table and description. The pattern skips the date
        ' cell and captures the other two. It expects tr and td without attributes.
        Return Regex.Matches(html, "<tr>\s*<td>[^<]*</td><td>([^<]*)</td><td>([^<]*)</td>").Cast(Of Match)().Select(Function(row) row.Groups(1).Value & " | " & row.Groups(2).Value).ToArray()
    End Function

    <Fact>
    Public Sub ShowsTheOutcomeOfTheImport()
        Dim browser As New Browser(NewUser(), "1920x1080")
        Dim page As String = browser.GetPage(Url)
        Assert.Contains("&nbsp;Import Errors Encountered</div>", page)
        Assert.Contains("Please note that '2' errors were encountered during the import, and '5' successful records were added.", page)
        Dim head As String = page.Substring(0, page.IndexOf("</head>"))
        ' The rule's url points at WebResource.axd, whose encoded d value varies, so any
        ' characters up to the closing quote are accepted.
        Assert.Matches("html \.RadGrid_Metro \.rgActionButton\s*\{\s*background-image: url\('/WebResource\.axd\?d=[^']+'\);\s*\}", head)
        Assert.Contains("border-color: #616161;", head)
        ' The CSSStyling value is read from the site's web.config, so the check follows that
        ' setting; Common.ReturnCSSStyling wraps it in exactly this style element.
        Dim styling As String = XDocument.Load(Path.Combine(Site.Root, "src", "web.config")).Descendants("add").First(Function(setting) CStr(setting.Attribute("key")) = "CSSStyling").Attribute("value").Value
        Assert.Contains("<style type=""text/css"">" & styling & "</style>", head)

        ' %26%22 decodes to & and a double quote, so the count must come back HTML-encoded; with
        ' Failures absent, its count shows as empty quotes.
        page = browser.GetPage(Browser.Page & "?Successes=5%26%226")
        Assert.Contains("Please note that '' errors were encountered during the import, and '5&amp;&quot;6' successful records were added.", page)
    End Sub

    <Fact>
    Public Sub RefusesMarkupInTheCounts()
        ' %3Cb%3E decodes to <b>, which ASP.NET request validation rejects before the page runs,
        ' answering 500 with its own message.
        Dim response As HttpResponseMessage = New Browser(NewUser(), "1920x1080").GetResponse(Browser.Page & "?Failures=%3Cb%3E2&Successes=5")
        Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode)
        Assert.Contains("potentially dangerous Request.QueryString value", response.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Public Sub ListsTheSignedInUsersErrorsOldestFirstAndEncoded()
        Dim user As String = NewUser()
        AddError(user, New DateTime(2026, 1, 5), "Hosts", "<b>Bad</b> host name")
        AddError(user, New DateTime(2025, 12, 31), "HostTypes", "Unknown host type")
        ' This row belongs to another user and is dated earliest; it must not appear, which checks
        ' the UserID filter.
        AddError(NewUser(), New DateTime(2025, 1, 1), "Hosts", "Another user's error")
        Dim page As String = New Browser(user, "1920x1080").GetPage(Url)
        Assert.Contains("<th><a href=""javascript:__doPostBack('RadGrid1','Sort$ImportDate')"">Date</a></th><th><a href=""javascript:__doPostBack('RadGrid1','Sort$ImportTable')"">Table</a></th><th><a href=""javascript:__doPostBack('RadGrid1','Sort$Description')"">Description</a></th>", page)
        ' The 2025 row comes first although it was inserted second, since the query orders by
        ' ImportDate; the markup in the description arrives encoded.
        Assert.Equal({"HostTypes | Unknown host type", "Hosts | &lt;b&gt;Bad&lt;/b&gt; host name"}, Rows(page))
        Assert.Contains(">" & New DateTime(2025, 12, 31).ToString() & "</td>", page)
    End Sub

    <Fact>
    Public Sub PagesAndSortsTheErrors()
        Dim user As String = NewUser()
        AddError(user, New DateTime(2026, 1, 1), "Gamma", "first")
        AddError(user, New DateTime(2026, 1, 2), "Alpha", "second")
        AddError(user, New DateTime(2026, 1, 3), "Beta", "third")
        ' A saved page size of 2 for this user, grid and resolution makes the three errors span
        ' two pages.
        site.Execute("INSERT INTO GridSettings (UserID, GridName, ScreenResolution, PageSize) VALUES (@p0, 'ImportErrors', '1920x1080', 2)", user)
        Dim browser As New Browser(user, "1920x1080")
        Dim page As String = browser.GetPage(Url)
        Assert.Equal({"Gamma | first", "Alpha | second"}, Rows(page))

        page = Browser.Html(browser.PostBack(Url, page, "RadGrid1", "Page$1"))
        Assert.Equal({"Beta | third"}, Rows(page))
        page = Browser.Html(browser.PostBack(Url, page, "RadGrid1", "Page$0"))
        ' Page index survives a sort, so the test returns to page 0 first. Ascending by table
        ' gives Alpha, Beta, Gamma, and page 0 shows the first two.
        page = Browser.Html(browser.PostBack(Url, page, "RadGrid1", "Sort$ImportTable"))
        Assert.Equal({"Alpha | second", "Beta | third"}, Rows(page))
        ' A second click on the same column flips to descending: Gamma, Beta, Alpha.
        page = Browser.Html(browser.PostBack(Url, page, "RadGrid1", "Sort$ImportTable"))
        Assert.Equal({"Gamma | first", "Beta | third"}, Rows(page))
        ' Paging keeps the descending sort, which leaves Alpha alone on page 1.
        page = Browser.Html(browser.PostBack(Url, page, "RadGrid1", "Page$1"))
        Assert.Equal({"Alpha | second"}, Rows(page))
    End Sub

    <Fact>
    Public Sub KeepsTheSavedPageSizeForTheScreenResolution()
        Dim user As String = NewUser()
        For day As Integer = 1 To 11
            AddError(user, New DateTime(2026, 1, day), "Hosts", "error " & day)
        Next
        site.Execute("INSERT INTO GridSettings (UserID, GridName, ScreenResolution, PageSize) VALUES (@p0, 'ImportErrors', '1920x1080', 3)", user)
        ' Of 11 errors, only 3 show at 1920x1080; at 1280x1024 no saved row matches, so the grid
        ' keeps its default of 10.
        Assert.Equal(3, Rows(New Browser(user, "1920x1080").GetPage(Url)).Length)
        Assert.Equal(10, Rows(New Browser(user, "1280x1024").GetPage(Url)).Length)
    End Sub

    <Fact>
    Public Sub SendsAVisitorWithoutASessionToSignIn()
        ' With no user id, Browser never signs in, so the request has no session UserID.
        Dim response As HttpResponseMessage = New Browser(Nothing, Nothing).GetResponse(Url)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' ReturnUrl holds only the path, without the query string, with its slashes escaped as
        ' lowercase %2f.
        Assert.Equal("/logon.aspx?ReturnUrl=%2fhosts%2fhosts%2fimportfailures.aspx", response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub ContinuesToTheHostsList()
        Dim browser As New Browser(NewUser(), "1920x1080")
        ' An empty argument is what the button's own __doPostBack link carries, and PostBack
        ' requires that link to be in the page.
        Dim response As HttpResponseMessage = browser.PostBack(Url, browser.GetPage(Url), "ContinueButton", "")
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/hosts/viewhosts.aspx", response.Headers.Location.OriginalString)
    End Sub
End Class
