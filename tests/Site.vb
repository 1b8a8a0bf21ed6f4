''' <summary>
''' The site as its user starts it: the start script on a loopback port, stopped when the tests end,
''' and its database.
''' </summary>
Public Class Site
    Implements IDisposable

    Public Const Port As Integer = 18080
    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Private ReadOnly server As Process

    Public Sub New()
        Dim start As New ProcessStartInfo("bash", Path.Combine(Root, "start")) With {.UseShellExecute = False}
        start.EnvironmentVariables("PORT") = CStr(Port)
        server = Process.Start(start)
        Dim deadline As DateTime = DateTime.Now.AddMinutes(3)
        Using client As New HttpClient()
            Do
                Try
                    client.GetAsync("http://127.0.0.1:" & Port & "/logon.aspx").Result.Dispose()
                    Return
                Catch ex As AggregateException When DateTime.Now < deadline AndAlso Not server.HasExited
                    Threading.Thread.Sleep(500)
                End Try
            Loop
        End Using
    End Sub

    ''' <summary>Runs sql on the site's database with values as @p0, @p1, ...</summary>
    Public Sub Execute(ByVal sql As String, ParamArray values As Object())
        Using connection As DbConnection = DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
            connection.ConnectionString = "Data Source=" & Path.Combine(Root, "src", "App_Data", "hosts.db")
            connection.Open()
            Using command As DbCommand = connection.CreateCommand()
                command.CommandText = sql
                For i As Integer = 0 To values.Length - 1
                    Dim parameter As DbParameter = command.CreateParameter()
                    parameter.ParameterName = "@p" & i
                    parameter.Value = values(i)
                    command.Parameters.Add(parameter)
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit()
    End Sub
End Class

''' <summary>One browser: its own cookies, redirects not followed, postbacks through the page's own links.</summary>
Public Class Browser
    Public Const Page As String = "/hosts/hosts/importfailures.aspx"
    Private ReadOnly client As New HttpClient(New HttpClientHandler() With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:" & Site.Port)}

    ''' <summary>Signs in through the sign-in stand-in, as the page's redirect would lead there.</summary>
    Public Sub New(ByVal userID As String, ByVal screenResolution As String)
        If userID IsNot Nothing Then
            Dim response As HttpResponseMessage = GetResponse("/logon.aspx?UserID=" & userID & "&ScreenResolution=" & screenResolution & "&ReturnUrl=%2fhosts%2fhosts%2fimportfailures.aspx")
            Assert.Equal(Page, response.Headers.Location.OriginalString)
        End If
    End Sub

    Public Function GetResponse(ByVal url As String) As HttpResponseMessage
        Return client.GetAsync(url).Result
    End Function

    Public Function GetPage(ByVal url As String) As String
        Return Html(GetResponse(url))
    End Function

    ''' <summary>The page a response brings, which must have answered 200.</summary>
    Public Shared Function Html(ByVal response As HttpResponseMessage) As String
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Follows the link of html that posts back target with argument, as a click on it does.</summary>
    Public Function PostBack(ByVal url As String, ByVal html As String, ByVal target As String, ByVal argument As String) As HttpResponseMessage
        Assert.Contains("javascript:__doPostBack('" & target & "','" & argument & "')", html.Replace("&#39;", "'"))
        Dim fields As New Dictionary(Of String, String)
        For Each field As Match In Regex.Matches(html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
            fields(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = argument
        Return client.PostAsync(url, New FormUrlEncodedContent(fields)).Result
    End Function
End Class
