Imports System.Net
Imports Xunit

<Collection("site")>
Public Class MaterialTests
    Private ReadOnly browser As New Browser()
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>
    ''' The batch ends with SELECT last_insert_rowid(), so the scalar result is the new row's id.
    ''' postdate is written as yyyy-MM-dd HH:mm:ss text, which sorts in time order.
    ''' </summary>
    Private Shared Function AddMaterial(name As String, content As String, postdate As Date, dept As String, kind As String, year As Integer, author As String) As Long
        Return CLng(Site.Sql("INSERT INTO [ziliao] ([name], [content], [postdate], [dept], [kind], [year], [author]) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6); SELECT last_insert_rowid()",
                             name, content, postdate.ToString("yyyy-MM-dd HH:mm:ss"), dept, kind, year, author))
    End Function

    <Fact>
    Public Sub NewzlListsTheNewestFirstWithRegidLinks()
        ' A postdate 100 years ahead keeps these two rows newer than anything else in the shared
        ' database, so they head the list.
        Dim newest = Date.Now.AddYears(100)
        Dim older = AddMaterial("旧" & tag, "内容", newest, "部门", "类别", 2026, "作者")
        Dim newer = AddMaterial("新" & tag, "内容", newest.AddMinutes(1), "部门", "类别", 2026, "作者")
        browser.Get("newzl.aspx")
        ' The range 0 to the older row's index passes only if both names appear and the newer one
        ' comes first; a missing older row gives -1 and fails.
        Assert.InRange(browser.Html.IndexOf("新" & tag), 0, browser.Html.IndexOf("旧" & tag))
        Assert.Contains($"href=""regid.aspx?id={newer}"">登记提取", browser.Html)
        Assert.Contains($"href=""regid.aspx?id={older}"">登记提取", browser.Html)
    End Sub

    <Fact>
    Public Sub QuerymainRefusesAnEmptyKeywordAndRedirectsWithOne()
        browser.Get("querymain.aspx")
        Dim response = browser.Post("querymain.aspx", "TextBox1", "", "Button1", "查询")
        ' An empty keyword keeps the user on the page with status 200 and an error message instead
        ' of a redirect.
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Contains("输入有误，请重新输入！", browser.Html)

        response = browser.Post("querymain.aspx", "TextBox1", tag, "Button1", "查询")
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' The tag is hex, so it appears unescaped in the redirect target.
        Assert.EndsWith("querymh.aspx?content=" & tag, response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub QuerymhListsTheMaterialsWhoseNameOrContentHoldsTheKeyword()
        Dim keyword = "关键" & tag
        ' The keyword sits in the name of the first row and in the content of the second. The
        ' third row's content is only the keyword's first part, so it must not match.
        AddMaterial("名称" & keyword, "内容", Date.Now, "部门", "类别", 2026, "作者")
        AddMaterial("甲" & tag, "内容含有" & keyword & "。", Date.Now, "部门", "类别", 2026, "作者")
        AddMaterial("乙" & tag, "关键", Date.Now, "部门", "类别", 2026, "作者")
        ' EscapeDataString percent-encodes the Chinese keyword as UTF-8.
        browser.Get("querymh.aspx?content=" & Uri.EscapeDataString(keyword))
        Assert.Contains("名称" & keyword, browser.Html)
        Assert.Contains("甲" & tag, browser.Html)
        Assert.DoesNotContain("乙" & tag, browser.Html)
    End Sub

    <Fact>
    Public Sub QueryxzShowsOnlyTheMaterialMatchingAllFourChoices()
        ' A random year from 3000 to 9999 keeps this test's rows apart from others when filtering.
        Dim year = New Random().Next(3000, 9999)
        AddMaterial("甲" & tag, "内容", Date.Now, "部门" & tag, "类别" & tag, year, "作者" & tag)
        AddMaterial("乙" & tag, "内容", Date.Now, "部门" & tag, "类别" & tag, year, "他人" & tag)
        browser.Get("queryxz.aspx")
        ' Each distinct department, kind, year and author must be offered as a drop-down option,
        ' including the second author.
        For Each value In {"部门" & tag, "类别" & tag, year.ToString(), "作者" & tag, "他人" & tag}
            Assert.Contains($"<option value=""{value}"">", browser.Html)
        Next
        ' Before a query is posted, no result rows with extraction links are shown.
        Assert.DoesNotContain("登记提取", browser.Html)

        ' Both rows share department, kind and year, so only the author choice separates them.
        browser.Post("queryxz.aspx", "DropDownList1", "部门" & tag, "DropDownList2", "类别" & tag, "DropDownList3", year.ToString(), "DropDownList4", "作者" & tag, "Button1", "查询")
        Assert.Contains("甲" & tag, browser.Html)
        Assert.DoesNotContain("乙" & tag, browser.Html)
    End Sub
End Class
