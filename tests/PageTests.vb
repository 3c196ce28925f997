Imports Xunit

<Collection("site")>
Public Class PageTests
    Private ReadOnly browser As New Browser()

    <Fact>
    Public Sub HomeShowsHeaderLinksAndFooter()
        ' The empty path resolves against BaseAddress to the site root.
        browser.Get("")
        ' Every page must be linked from the home page, which shows the header's navigation.
        For Each page In {"Default.aspx", "newzl.aspx", "querymain.aspx", "queryxz.aspx", "guestbook.aspx", "guestbookwrite.aspx", "help.aspx", "login.aspx"}
            Assert.Contains($"href=""{page}""", browser.Html)
        Next
        Assert.Contains("资料查询与提取系统", browser.Html)
    End Sub

    <Fact>
    Public Sub HelpSaysWhatEachPageIsFor()
        ' The help page must describe the keyword search and link to the login page.
        browser.Get("help.aspx")
        Assert.Contains("关键字查询：按名称或内容中的关键字查找资料。", browser.Html)
        Assert.Contains("href=""login.aspx""", browser.Html)
    End Sub
End Class
