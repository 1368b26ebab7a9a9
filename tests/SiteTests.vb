Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

' The started site (bash site.sh test), through HTTP: SITE_URL is where it answers, SITE_DIR the folder it serves.
' Where the pages hide a name (a form field, a file), the tests use it as the page asks for it.
Public Class SiteTests
    ''' <summary>
    ''' Redirects are not followed, so each test sees the 302 and its Location itself. The cookie
    ''' container carries the session cookie between Fetch calls in one test, and since every test
    ''' gets a new instance, no session passes from one test to the next.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {
        .BaseAddress = New Uri(Environment.GetEnvironmentVariable("SITE_URL"))}

    ''' <summary>
    ''' Sends a GET when no form is given, otherwise a URL-encoded POST, and blocks on .Result.
    ''' </summary>
    Private Function Fetch(url As String, Optional form As Dictionary(Of String, String) = Nothing) As HttpResponseMessage
        If form Is Nothing Then Return client.GetAsync(url).Result
        Return client.PostAsync(url, New FormUrlEncodedContent(form)).Result
    End Function

    Private Shared Function Body(response As HttpResponseMessage) As String
        Return response.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub Index_sends_visitors_to_the_generated_home_page_once_it_exists()
        ' The home page's file name is used as the page gives it, joined to the served folder.
        Dim home = Path.Combine(Environment.GetEnvironmentVariable("SITE_DIR"), "U3RhdGljL2luZGV4Lmh0bQ==")
        Dim response = Fetch("/Index.aspx")
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        ' Before the home page file exists, Index answers 200 with this body instead of
        ' redirecting.
        Assert.Equal("DQAKAA==", Body(response))
        ' An empty file is enough, so the file's existence, not its content, switches Index to a
        ' redirect.
        File.WriteAllText(home, "")
        Try
            response = Fetch("/Index.aspx")
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            Assert.EndsWith("L1N0YXRpYy9pbmRleC5odG0=", response.Headers.Location.ToString())
        Finally
            ' The file is deleted even when an assertion fails, so other tests find Index in its
            ' first state.
            File.Delete(home)
        End Try
    End Sub

    <Fact>
    Public Sub Install_step1_shows_the_version_once()
        Dim response = Fetch("/Install/Index.aspx?steps=step1")
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        ' Regex.Escape makes the version string match literally, and Assert.Single requires
        ' exactly one occurrence.
        Assert.Single(Regex.Matches(Body(response), Regex.Escape(Sytavex._Include_Version.Str_Soft_Version)).Cast(Of Match)())
    End Sub

    <Fact>
    Public Sub Install_step_asked_before_the_steps_ahead_of_it_ends_the_session()
        Assert.Equal(HttpStatusCode.OK, Fetch("/Install/Index.aspx?steps=step1").StatusCode)
        Assert.Equal(HttpStatusCode.OK, Fetch("/Install/Index.aspx?steps=step2").StatusCode)
        ' Asking for step 4 without step 3 redirects instead of showing the page.
        Assert.Equal(HttpStatusCode.Found, Fetch("/Install/Index.aspx?steps=step4").StatusCode)
        ' the session that held steps 1 and 2 is gone
        Assert.Equal(HttpStatusCode.Found, Fetch("/Install/Index.aspx?steps=step2").StatusCode)
    End Sub

    <Theory>
    <InlineData("webmaster", "", "", "用户名和密码不允许使用Admin，且不能为空")>
    <InlineData("admin888", "Secret99", "Secret99", "密码不允许使用admin或admin888，等简单字符，请使用复杂密码！")>
    <InlineData("webmaster", "Sec9", "Sec9", "密码长度必须大于等于6位，且使用[0-9][a-z][A-Z]等组成！")>
    <InlineData("webmaster", "Secret99", "Secret98", "两次输入的密码不一致！")>
    Public Sub Install_step4_answers_each_form_error_with_its_own_alert(user As String, pass As String, again As String, alert As String)
        ' Steps 1 to 3 are fetched in order in the same session, so step 4 takes the posted form.
        For Each stepName In {"step1", "step2", "step3"}
            Assert.Equal(HttpStatusCode.OK, Fetch("/Install/Index.aspx?steps=" & stepName).StatusCode)
        Next
        ' The three fields receive user, pass and again in that order, under the names the page
        ' asks for.
        Dim form As New Dictionary(Of String, String) From {
            {"QQBkAG0AaQBuAHUAcwBlAHIA", user}, {"QQBkAG0AaQBuAHAAYQBzAHMA", pass}, {"QQBkAG0AaQBuAHAAYQBzAHMAYwA=", again}}
        ' The pattern captures the text of each alert('...') call, and Assert.Single means each
        ' bad form gets exactly one alert, that of the first check it fails: an empty password
        ' fails before the check on admin888, and a short password fails before the comparison of
        ' the two entries.
        Dim alerts = Regex.Matches(Body(Fetch("/Install/Index.aspx?steps=step4", form)), "alert\('([^']*)'\)")
        Assert.Equal(alert, Assert.Single(alerts.Cast(Of Match)()).Groups(1).Value)
    End Sub

    <Fact>
    Public Sub Admin_page_lets_nothing_of_itself_through_to_a_visitor_not_signed_in()
        ' The client has no sign-in cookie, so the admin page must redirect.
        Dim response = Fetch("/System/Admin_User.aspx")
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.EndsWith("/System/TABvAGcAaQBuAC4AQQBzAHAAeAA=", response.Headers.Location.ToString())
        Dim page = Body(response)
        ' The redirect's body must contain none of the page's own markup, so the page stops before
        ' it writes its head, menus or foot.
        For Each output In {"PABoAHQAbQBsAD4ADQA=", "admin_head", "admin_left", "admin_foot"}
            Assert.DoesNotContain(output, page)
        Next
    End Sub
End Class
