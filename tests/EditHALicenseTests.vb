Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports MySqlConnector
Imports Xunit

' Runs against the site and database that start.sh serves.
Public Class EditHALicenseTests
    Const Site = "http://127.0.0.1:8080/error/edithalicense.aspx"

    Private Shared Function Client(ByVal User As String) As HttpClient
        ' Each test user's password is its own name. Redirects are not followed, so the 302 sent
        ' to a user without the role can be checked.
        Return New HttpClient(New HttpClientHandler With {.Credentials = New NetworkCredential(User, User), .AllowAutoRedirect = False})
    End Function

    Private Shared Function Sql(ByVal Text As String, Optional ByVal Count As String = "0") As String
        Using Conn As New MySqlConnection("Server=127.0.0.1;Database=backend;User ID=backend;Password=backend")
            Conn.Open()
            Dim Cmd As New MySqlCommand(Text & " WHERE LicenseType = 'High Availability'", Conn)
            Cmd.Parameters.AddWithValue("@Count", Count)
            Return Convert.ToString(Cmd.ExecuteScalar())
        End Using
    End Function

    Private Shared Sub StoreLicence(Optional ByVal Count As String = "0")
        ' Resets the row to a fixed baseline. Read back through StoredLicence, it gives
        ' "Acme|0||K-1" when Count is "0".
        Sql("UPDATE Licenses SET RegistrationName = 'Acme', NoLicenses = @Count, SupportExpires = '', RegistrationKey = 'K-1'", Count)
    End Sub

    Private Shared Function StoredLicence() As String
        Return Sql("SELECT CONCAT_WS('|', RegistrationName, NoLicenses, SupportExpires, RegistrationKey) FROM Licenses")
    End Function

    ' The site reloads after web.config changes.
    Private Shared Sub WaitUntilPageReads(ByVal Text As String)
        ' Polls 60 times with 500 ms between tries, about 30 s, before throwing.
        For Attempt = 1 To 60
            If Client("admin").GetAsync(Site).Result.Content.ReadAsStringAsync().Result.Contains(Text) Then Return
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException(Text)
    End Sub

    Private Shared Function PostBack(ByVal Target As String) As String
        Dim Http = Client("admin")
        Dim Page = Http.GetStringAsync(Site).Result
        ' Imitates __doPostBack: __EVENTTARGET names the clicked link and the form posts the
        ' edited fields. The same client is reused so the hidden state matches the page it
        ' fetched.
        Dim Form As New Dictionary(Of String, String) From {{"__EVENTTARGET", Target}, {"__EVENTARGUMENT", ""}, {"RegistrationName", "New Name"}, {"NoLicenses", "10"}, {"RegistrationKey", "K-2"}}
        For Each Field In {"__VIEWSTATE", "__EVENTVALIDATION"}
            ' A missing hidden field is posted as an empty value.
            Form(Field) = Regex.Match(Page, "id=""" & Field & """ value=""([^""]*)""").Groups(1).Value
        Next
        Return Http.PostAsync(Site, New FormUrlEncodedContent(Form)).Result.Content.ReadAsStringAsync().Result
    End Function

    <Theory>
    <InlineData("0", "Enterprise (Unlimited)")>
    <InlineData("25", "25")>
    Public Sub AdminSeesStoredLicence(ByVal Count As String, ByVal Shown As String)
        ' A stored count of "0" must display as "Enterprise (Unlimited)", while other counts show
        ' as stored. SupportExpires always displays as a disabled "Not Applicable".
        StoreLicence(Count)
        Dim Page = Client("admin").GetStringAsync(Site).Result
        Assert.Contains("value=""Acme""", Page)
        Assert.Contains("value=""" & Shown & """ name=""NoLicenses""", Page)
        Assert.Contains("value=""Not Applicable"" name=""SupportExpires"" disabled=""disabled""", Page)
        Assert.Contains("K-1</textarea>", Page)
    End Sub

    <Fact>
    Public Sub UserWithoutRoleIsRedirected()
        Dim Response = Client("user").GetAsync(Site).Result
        Assert.Equal(HttpStatusCode.Found, Response.StatusCode)
        Assert.Equal("/error/nonsecurityadmin.aspx", Response.Headers.Location.OriginalString)
    End Sub

    <Theory>
    <InlineData("SaveButton", "New Name|10|Not Applicable|K-2")>
    <InlineData("CancelButton", "Acme|0||K-1")>
    Public Sub SaveStoresAndCancelDoesNotThenBothLeave(ByVal Button As String, ByVal Stored As String)
        StoreLicence()
        ' Both buttons answer with a script that sends the top window to the site root.
        Assert.Contains("top.document.location.href = '/';", PostBack(Button))
        ' Save stores the posted values with "Not Applicable" for SupportExpires, although that
        ' disabled field is not posted. Cancel leaves the baseline untouched.
        Assert.Equal(Stored, StoredLicence())
    End Sub

    <Fact>
    Public Sub PassiveNodeCannotSave()
        ' Climbs from the test output folder to the web.config the site serves.
        Dim Config = Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config")
        Dim Settings = File.ReadAllText(Config)
        StoreLicence()
        Try
            ' Session_Start reads PassiveNode for each new session, and every Client call starts
            ' one. The wait below lasts until the restarted site renders Save as a disabled link.
            File.WriteAllText(Config, Settings.Replace("""PassiveNode"" value=""False""", """PassiveNode"" value=""True"""))
            WaitUntilPageReads("<a id=""SaveButton"" class=""aspNetDisabled stLink2_Disabled"">")
            PostBack("SaveButton")
            Assert.Equal("Acme|0||K-1", StoredLicence())
        Finally
            ' Runs even when an assertion fails. It waits for the active Save link to return so
            ' that later tests meet a node that can save.
            File.WriteAllText(Config, Settings)
            WaitUntilPageReads("__doPostBack(&#39;SaveButton&#39;")
        End Try
    End Sub
End Class
