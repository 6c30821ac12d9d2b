Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

' Drives the site that ./start.sh serves over HTTP, as a browser does, with rows put into PostgreSQL.
' Each test signs in with a hospital code of its own; the tests of one class run one after another.
Public Class WashingRequestViewTests

    ''' <summary>
    ''' Tests the washing-request list page end to end. Each test seeds rows with AddRequest through
    ''' Sql, gets a cookie-keeping client from SignIn, and then fetches or posts to the page. The
    ''' returned HTML is checked with regular expressions, mainly RowSlnos for the rows and
    ''' PagingScriptRegistered for paging. Site uses port 8080 when PORT is unset.
    ''' </summary>
    Private Shared ReadOnly Site As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
    Private Const ConnectionString As String = "Host=localhost;Database=laundry;Username=laundry;Password=laundry"
    ''' <summary>
    ''' HoCode is an instance field, and xUnit builds a new instance for each test, so every test
    ''' gets a fresh code of "T" plus ten hex digits.
    ''' </summary>
    Private ReadOnly HoCode As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 10)

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(text, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Inserts one request with fixed ward details and item counts and returns its new wrc_slno via
    ''' RETURNING. Status defaults to Pending, the only status the list shows.
    ''' </summary>
    Private Shared Function AddRequest(ByVal hoCode As String, ByVal requestDate As Date, ByVal userName As String, Optional ByVal status As String = "Pending") As Integer
        Return CInt(Sql("INSERT INTO washing_request (ho_code, request_date, frm_name, frm_type, requested_by, wash_items, iron_items, user_name, status) " &
                        "VALUES (@p0, @p1, 'Ward 3', 'Ward', 'Nurse Mary', 5, 2, @p2, @p3) RETURNING wrc_slno", hoCode, requestDate, userName, status))
    End Function

    Private Function SignIn() As HttpClient
        ' The cookie container keeps the session cookie set at sign-in, so later requests made
        ' with this client share that session.
        Dim client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
        Dim form As New Dictionary(Of String, String) From {{"HoCode", HoCode}, {"UserName", "admin"}}
        ' HttpClient follows the redirect after sign-in, so a success status here also means the
        ' list page itself loaded.
        client.PostAsync(Site & "/Login.aspx", New FormUrlEncodedContent(form)).Result.EnsureSuccessStatusCode()
        Return client
    End Function

    Private Shared Function GetList(ByVal client As HttpClient) As String
        Return client.GetStringAsync(Site & "/Laundry/WashingRequestView.aspx").Result
    End Function

    Private Shared Function RowSlnos(ByVal page As String) As Integer()
        ' Each row carries a hidden hidWRCslno field holding its serial number. Matches come back
        ' in page order, so the array also checks the sort order.
        Return Regex.Matches(page, "hidWRCslno""[^>]*value=""(\d+)""").Cast(Of Match)().Select(Function(m) CInt(m.Groups(1).Value)).ToArray()
    End Function

    Private Shared Function PagingScriptRegistered(ByVal page As String) As Boolean
        ' Matches only the setPageNation2 call emitted inside a startup script's CDATA block, not
        ' the function's definition.
        Return Regex.IsMatch(page, "CDATA\[\s*setPageNation2\(\);")
    End Function

    <Fact>
    Public Sub ListShowsTheHospitalsPendingRequestsOldestFirst()
        ' The later-dated row is inserted first, so ordering by insertion would fail. The other
        ' hospital's row and the Accepted row must both be left out.
        Dim newer As Integer = AddRequest(HoCode, #12/2/2026#, "ADMIN USER")
        Dim older As Integer = AddRequest(HoCode, #12/1/2026#, "john smith")
        AddRequest("X" & HoCode, #12/1/2026#, "other hospital")
        AddRequest(HoCode, #11/1/2026#, "accepted already", "Accepted")

        Dim page As String = GetList(SignIn())

        Assert.Equal({older, newer}, RowSlnos(page))
        ' Row numbers run 1, 2, and user names are rendered in title case.
        Assert.Equal({"1", "2"}, Regex.Matches(page, "align=""center"">\s*(\d+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray())
        Assert.Matches("John Smith[\s\S]*Admin User", page)
        Assert.Contains("id=""hidRequests"" type=""hidden"" value=""Washing Requests (2)""", page)
        Assert.True(PagingScriptRegistered(page))
    End Sub

    <Fact>
    Public Sub EmptyListShowsTheTableWithoutRowsOrPaging()
        Dim page As String = GetList(SignIn())

        Assert.Empty(RowSlnos(page))
        ' With no rows the tbody is empty and the header value carries no count.
        Assert.Matches("<table id=""tblWashingRequests"">[\s\S]*<tbody>\s*</tbody> </table>", page)
        Assert.Contains("id=""hidRequests"" type=""hidden"" value=""Washing Requests""", page)
        Assert.False(PagingScriptRegistered(page))
    End Sub

    <Fact>
    Public Sub HeaderShowsTheCountAndTheTableIsPaged()
        Dim page As String = GetList(SignIn())

        Assert.Contains("<span id=""lblHeader"">", page)
        Assert.Contains("document.getElementById('lblHeader').textContent = document.getElementById('hidRequests').value;", page)
        Assert.Contains("function setPageNation2()", page)
    End Sub

    <Fact>
    Public Sub AcceptedOrRejectedRequestsLeaveTheList()
        Dim first As Integer = AddRequest(HoCode, #12/1/2026#, "admin")
        Dim second As Integer = AddRequest(HoCode, #12/2/2026#, "admin")
        Dim client As HttpClient = SignIn()
        ' Posts JSON to the page method AcceptRejectRequest. ASP.NET wraps its Boolean result as
        ' {"d":...}.
        Dim answer = Function(slno As Integer, accept As Boolean) client.PostAsync(Site & "/Laundry/WashingRequestView.aspx/AcceptRejectRequest",
            New StringContent("{""wrcSlno"":" & slno & ",""accept"":" & accept.ToString().ToLower() & "}", Text.Encoding.UTF8, "application/json")).Result.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result

        Assert.Equal("{""d"":true}", answer(first, True))
        Assert.Equal({second}, RowSlnos(GetList(client)))
        Assert.Equal("{""d"":true}", answer(second, False))
        Assert.Empty(RowSlnos(GetList(client)))
        ' Answering the second request again returns false, because the update only touches rows
        ' that are still Pending.
        Assert.Equal("{""d"":false}", answer(second, True))
        ' Expects the first request to be Accepted and the second Rejected, so the count is 2 only
        ' when both match.
        Assert.Equal(2L, Sql("SELECT count(*) FROM washing_request WHERE wrc_slno IN (@p0, @p1) AND status = CASE wrc_slno WHEN @p0 THEN 'Accepted' ELSE 'Rejected' END", first, second))
    End Sub

    <Fact>
    Public Sub WithoutSessionTheUserIsSentToSignIn()
        ' A client without cookies has no session, so the response is the sign-in form.
        Dim page As String = GetList(New HttpClient())

        Assert.Contains("name=""HoCode""", page)
        Assert.DoesNotContain("hidRequests", page)
    End Sub

    <Fact>
    Public Sub FailedLoadIsLoggedAndThePageStillRenders()
        ' Goes four folders up from the test output to the site's src folder. Only the bytes past
        ' the current length are read afterwards.
        Dim logFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "ErrorLog.txt")
        Dim logged As Long = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)
        AddRequest(HoCode, #12/1/2026#, "admin")
        Dim client As HttpClient = SignIn()
        Dim page As String
        ' Revoking SELECT makes the page's list query fail. Finally restores the grant even if the
        ' request throws.
        Sql("REVOKE SELECT ON washing_request FROM laundry")
        Try
            page = GetList(client)
        Finally
            Sql("GRANT SELECT ON washing_request TO laundry")
        End Try

        ' The failed load leaves the hidden field without a value and the table without rows.
        Assert.Contains("id=""hidRequests"" type=""hidden"" />", page)
        Assert.Empty(RowSlnos(page))
        Dim entry As String = File.ReadAllText(logFile).Substring(CInt(logged))
        Assert.Contains("Method : FillEditRepeater , Exception: ", entry)
        Assert.Contains("permission denied", entry)
    End Sub

    <Fact>
    Public Sub PostbackKeepsTheListFromViewState()
        Dim slno As Integer = AddRequest(HoCode, #12/1/2026#, "admin")
        Dim client As HttpClient = SignIn()
        Dim page As String = GetList(client)
        Dim fields As New Dictionary(Of String, String)
        ' Collects every named input with its decoded value, view state included, so the page can
        ' be replayed as a postback.
        For Each field As Match In Regex.Matches(page, "<input[^>]* name=""([^""]+)""[^>]* value=""([^""]*)""")
            fields(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' No longer pending: a rebinding would drop the row.
        Sql("UPDATE washing_request SET status = 'Accepted' WHERE wrc_slno = @p0", slno)

        Dim response As HttpResponseMessage = client.PostAsync(Site & "/Laundry/WashingRequestView.aspx", New FormUrlEncodedContent(fields)).Result

        ' The row still appears although it is no longer Pending, so the postback rendered it from
        ' view state rather than querying again.
        Assert.Equal({slno}, RowSlnos(response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result))
    End Sub

End Class
