''' <summary>
''' Saves a guestbook entry on button click: each field is HTML-encoded, inserted through
''' SqlDataSource1, and then the form is cleared.
''' </summary>
Public Class guestbookwrite
    Inherits System.Web.UI.Page

    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Encoding runs before the CRLF swap, so the inserted <br> stays markup while user-typed
        ' tags are neutralised.
        Dim content As String = Replace(Server.HtmlEncode(TextBox3.Text), vbCrLf, "<br>")
        SqlDataSource1.InsertCommand = "INSERT INTO [guestbook] ([subject],[name], [content],[postdate]) VALUES (?,?,?,now())"
        ' Clearing prevents repeated clicks from stacking parameters, and the Adds must follow the
        ' order of the ? placeholders.
        SqlDataSource1.InsertParameters.Clear()
        SqlDataSource1.InsertParameters.Add("subject", Server.HtmlEncode(TextBox1.Text))
        SqlDataSource1.InsertParameters.Add("name", Server.HtmlEncode(TextBox2.Text))
        SqlDataSource1.InsertParameters.Add("content", content)
        SqlDataSource1.Insert()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub



    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
