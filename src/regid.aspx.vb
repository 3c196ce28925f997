Imports System.Data.Sql
Imports System.Web.HttpContext
Public Class regid
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included, so the time and IP boxes are refreshed and the ID
    ''' is reset from the id query string each time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.ReadOnly = True
        TextBox3.ReadOnly = True
        TextBox4.ReadOnly = True
        TextBox3.Text = Now
        TextBox4.Text = Me.Request.UserHostAddress
        Label1.Text = "认真填写，即使提取资料！"
        TextBox1.Text = Request.QueryString("id")

    End Sub

    Protected Sub Calendar1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.SelectionChanged
        ' The picked date is what gets stored as time1.
        TextBox2.Text = Calendar1.SelectedDate
    End Sub

    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The date, content and name boxes are required, and any empty one blocks the insert.
        If TextBox2.Text = "" Or TextBox5.Text = "" Or TextBox6.Text = "" Then
            Label1.Text = "资料填写有问题。请仔细填写！"
        Else
            ' Single quotes are doubled so each value stays inside its SQL literal, e.g. O'Neil
            ' becomes 'O''Neil'.
            SqlDataSource1.InsertCommand = "INSERT INTO [regbook] ([id], [name], [time1], [time2], [ip], [content]) VALUES('" & Replace(TextBox1.Text, "'", "''") & "','" & Replace(TextBox6.Text, "'", "''") & "','" & Replace(TextBox2.Text, "'", "''") & "','" & Replace(TextBox3.Text, "'", "''") & "','" & Replace(TextBox4.Text, "'", "''") & "','" & Replace(TextBox5.Text, "'", "''") & "') "
            SqlDataSource1.Insert()
            Label1.Text = "提交成功，请及时取资料！"
        End If
    End Sub
End Class
