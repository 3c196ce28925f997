Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Joining the "site" collection shares one running Site fixture with the other test classes, and
''' xunit runs tests in one collection one after another.
''' </summary>
<Collection("site")>
Public Class FormTests
    ''' <summary>
    ''' xunit builds a new instance for each test, so every test starts with a fresh Browser and an
    ''' empty cookie jar.
    ''' </summary>
    Private ReadOnly browser As New Browser()
    ''' <summary>
    ''' Eight hex characters of a new GUID mark this test's rows and text, so assertions on the
    ''' shared database do not match leftovers from earlier runs.
    ''' </summary>
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndLetsTheAdminIn()
        ' The GET stores the page's hidden __ fields in Html, and Post sends them back; without it
        ' the postback carries no page state.
        browser.Get("login.aspx")
        browser.Post("login.aspx", "TextBox1", "admin", "TextBox2", "wrong", "Button1", "登录")
        Assert.Contains("管理员ID或者密码错误", browser.Html)
        ' After a wrong password no .MONOAUTH cookie may exist for the site's address.
        Assert.Null(browser.Cookies.GetCookies(Site.Address)(".MONOAUTH"))

        Dim response = browser.Post("login.aspx", "TextBox1", "admin", "TextBox2", "admin", "Button1", "登录")
        ' Browser follows no redirects, so the 302 and its Location header can be checked
        ' directly.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/Default.aspx", response.Headers.Location.OriginalString)
        Assert.NotNull(browser.Cookies.GetCookies(Site.Address)(".MONOAUTH"))
    End Sub

    <Fact>
    Public Sub GuestbookShowsAWrittenMessageEncoded()
        browser.Get("guestbookwrite.aspx")
        ' The subject holds "<", the author "&", and the message a CRLF plus "<b>", so the list
        ' page must both escape and convert line breaks.
        browser.Post("guestbookwrite.aspx", "TextBox1", "主题<" & tag, "TextBox2", "甲&乙", "TextBox3", tag & "第一行" & vbCrLf & "<b>第二行", "Button1", "发表")
        Assert.DoesNotContain(tag, browser.Html)

        browser.Get("guestbook.aspx")
        Assert.Contains("主题&lt;" & tag, browser.Html)
        Assert.Contains("甲&amp;乙", browser.Html)
        ' The CRLF must come out as <br> while "<b>" stays escaped.
        Assert.Contains(tag & "第一行<br>&lt;b&gt;第二行", browser.Html)
    End Sub

    <Fact>
    Public Sub RegidChecksTheFormTakesACalendarDayAndAddsARow()
        ' A random nine-digit id makes the row counts below start from zero for this test.
        Dim id = New Random().Next(100000000, 999999999)
        browser.Get($"regid.aspx?id={id}")
        browser.Post($"regid.aspx?id={id}", "TextBox6", "", "TextBox2", "2027-01-05", "TextBox5", tag, "Button1", "提交")
        Assert.Contains("资料填写有问题。请仔细填写！", browser.Html)
        Assert.Equal(0L, Site.Sql("SELECT count(*) FROM [regbook] WHERE [id] = @p0", id))

        ' This mimics clicking a Calendar day, whose postback argument is the number of days since
        ' 2000-01-01; for 2000-01-31 it would be "30".
        browser.Post($"regid.aspx?id={id}", "__EVENTTARGET", "Calendar1", "__EVENTARGUMENT", (Date.Today - #2000-01-01#).Days.ToString())
        ' This relies on value appearing before name in the rendered TextBox2 tag.
        Dim day = Regex.Match(browser.Html, "value=""([^""]+)"" name=""TextBox2""").Groups(1).Value
        Assert.Equal(Date.Today, Date.Parse(day, Globalization.CultureInfo.InvariantCulture))

        browser.Post($"regid.aspx?id={id}", "TextBox6", "王" & tag, "TextBox2", day, "TextBox5", "备注" & tag, "Button1", "提交")
        Assert.Contains("提交成功，请及时取资料！", browser.Html)
        Assert.Equal(1L, Site.Sql("SELECT count(*) FROM [regbook] WHERE [id] = @p0 AND [name] = @p1 AND [time1] = @p2 AND [ip] = '127.0.0.1' AND [content] = @p3", id, "王" & tag, day, "备注" & tag))
    End Sub
End Class
