' Forwards a non-empty search term to querymh.aspx as a URL-encoded content query value, or writes
' an error message.
Imports System.Web.UI

Public Class querymain
    Inherits System.Web.UI.Page

    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A whitespace-only entry still passes this check.
        If TextBox1.Text = "" Then
            Response.Write("输入有误，请重新输入！")
        Else
            Response.Redirect("querymh.aspx?content=" & Server.UrlEncode(TextBox1.Text))
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
