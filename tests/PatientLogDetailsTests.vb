Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

' Runs against the site that ./start serves, with the rows of TestRows.sql loaded.
Public Class PatientLogDetailsTests
    ''' <summary>
    ''' Every URL in these tests starts from this address, so the site must be listening here before
    ''' any test runs.
    ''' </summary>
    Private Const Site As String = "http://127.0.0.1:8080"
    Private Const PageUrl As String = Site & "/EMR/PatientLogDetails.aspx?PT_NO=T1"
    ''' <summary>
    ''' Patient T1's remarks, in the order the page must list them: newest entry first.
    ''' </summary>
    Private ReadOnly T1Remarks As String() = {"T1 second dose", "T1 blood test", "T1 first dose", "T1 admitted"}

    ''' <summary>
    ''' The handler has its own cookie container, so the session cookie set by sign-in is kept.
    ''' Later requests from this client then count as signed in as "tester".
    ''' </summary>
    Private Shared Function SignedIn() As HttpClient
        Dim client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
        Dim signIn = client.PostAsync(Site & "/Login.aspx", New FormUrlEncodedContent({KeyValuePair.Create("user", "tester")})).Result
        Assert.Contains("Signed in as tester", signIn.Content.ReadAsStringAsync().Result)
        Return client
    End Function

    ''' <summary>
    ''' Needs the exact attribute order name, id, value as the page writes it. A missing field gives
    ''' "", because a failed match has an empty group.
    ''' </summary>
    Private Shared Function Hidden(ByVal html As String, ByVal name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(html, "name=""" & name & """ id=""" & name & """ value=""([^""]*)""").Groups(1).Value)
    End Function

    ' What the UpdatePanel posts when a log type is clicked: hidLogType set, btLogType clicked.
    Private Shared Function ClickLogType(ByVal client As HttpClient, ByVal page As String, ByVal logType As String) As String
        ' Carries the view state and event validation from an earlier load so the server accepts
        ' the postback. The header and __ASYNCPOST ask for an UpdatePanel delta instead of a whole
        ' page.
        Dim request As New HttpRequestMessage(HttpMethod.Post, PageUrl)
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        request.Content = New FormUrlEncodedContent({
            KeyValuePair.Create("ScriptManager2", "UpdatePanel1|btLogType"),
            KeyValuePair.Create("__EVENTTARGET", ""), KeyValuePair.Create("__EVENTARGUMENT", ""),
            KeyValuePair.Create("__VIEWSTATE", Hidden(page, "__VIEWSTATE")),
            KeyValuePair.Create("__EVENTVALIDATION", Hidden(page, "__EVENTVALIDATION")),
            KeyValuePair.Create("hidLogType", logType), KeyValuePair.Create("__ASYNCPOST", "true"),
            KeyValuePair.Create("btLogType", "")})
        Return client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Shared Sub AssertInOrder(ByVal html As String, ByVal texts As IEnumerable(Of String))
        ' Each text is searched for only after the start of the previous match, so a missing text
        ' (-1) or an earlier one fails. For example, with {"a","b"} in "ba", "a" is found at 1,
        ' "b" is not found from 2 on, and the assert fails.
        Dim at As Integer = -1
        For Each part In texts
            Dim found = html.IndexOf(part, at + 1, StringComparison.Ordinal)
            Assert.True(found > at, "missing or out of order: " & part)
            at = found
        Next
    End Sub

    <Fact>
    Public Sub OpenShowsOnePatientsLogNewestFirst()
        Dim html = SignedIn().GetStringAsync(PageUrl & "&Popup=1").Result
        ' The four pieces of the string resource, each in its place.
        Dim markup = File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "PatientLogDetails.aspx.html"))
        ' Four back-to-back slices of the saved markup, covering characters 0 to 7814, must appear
        ' in this order with the page's own markers between them. The first slice must be followed
        ' directly by "1';".
        AssertInOrder(html, {markup.Substring(2195, 1001).Trim() & "1';", markup.Substring(3196, 4618).Trim(),
                             "updateProgress1", markup.Substring(937, 1258).Trim(), "divFileCategoryList",
                             markup.Substring(0, 937).Trim(), "T1 second dose", "</html>"})
        ' The types follow "All" in alphabetical order, as the query's ORDER BY LOGTYPE gives
        ' them.
        AssertInOrder(html, {"<li>All</li>", ">Admission", ">Lab", ">Medication", "</ul>"})
        AssertInOrder(html, {"04/03/2026 04:45:00 PM"}.Concat(T1Remarks))
        Assert.DoesNotContain("Discharge", html)
        Assert.DoesNotContain("T2 went home", html)
        Assert.Contains("SetDatatable();", html)
    End Sub

    <Fact>
    Public Sub LogTypeFiltersAndAllShowsEveryEntry()
        Dim client = SignedIn()
        Dim page = client.GetStringAsync(PageUrl).Result
        ' Only T1's two Medication entries, newest first, may come back in the UpdatePanel1
        ' section.
        Dim medication = ClickLogType(client, page, "Medication")
        AssertInOrder(medication, {"updatePanel|UpdatePanel1|", "T1 second dose", "T1 first dose", "SetDatatable();"})
        Assert.DoesNotContain("T1 blood test", medication)
        Assert.DoesNotContain("T1 admitted", medication)
        ' The padded label " All " is expected to bring back all four entries.
        Dim all = ClickLogType(client, page, " All ")
        AssertInOrder(all, T1Remarks.Append("SetDatatable();"))
    End Sub

    <Fact>
    Public Sub NoSessionRedirectsToSignIn()
        ' Turning auto-redirect off lets the test see the 302 response itself. This client never
        ' signs in.
        Dim client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
        Dim response = client.GetAsync(PageUrl).Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/Login.aspx", response.Headers.Location.OriginalString)
        Assert.DoesNotContain("T1", response.Content.ReadAsStringAsync().Result)
        ' The session has ended by the time a log type is clicked.
        Dim clicked = ClickLogType(client, SignedIn().GetStringAsync(PageUrl).Result, "All")
        Assert.Contains("/Login.aspx", clicked)
        Assert.DoesNotContain("T1 ", clicked)
    End Sub
End Class
