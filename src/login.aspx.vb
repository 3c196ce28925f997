Imports System.Data.OleDb
Imports System.Web.Security
Imports System.Web.HttpContext
Partial Public Class login
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Checks the typed ID and password against the adminlogin table and signs the user in when a
    ''' row matches.
    ''' </summary>
    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myconn As New OleDbConnection()
        Dim mycmd As New OleDbCommand()
        Dim myreader As OleDbDataReader
        myconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & Server.MapPath("App_Data/database.mdb")
        myconn.Open()
        Try
            mycmd.Connection = myconn
            mycmd.CommandType = CommandType.Text
            ' OleDb binds ? placeholders by position and ignores parameter names, so the user
            ' value must be added before the password value.
            mycmd.CommandText = "select * from adminlogin where user=? and passwd=?"
            mycmd.Parameters.AddWithValue("@user", TextBox1.Text)
            ' Only the SHA1 hex hash of the password is compared, so passwd values in the table
            ' must be stored as that same hash.
            mycmd.Parameters.AddWithValue("@passwd", FormsAuthentication.HashPasswordForStoringInConfigFile(TextBox2.Text, "sha1"))
            myreader = mycmd.ExecuteReader()
            If myreader.Read = False Then
                Response.Write("管理员ID或者密码错误")
            Else
                Session("master") = Session("user")

                ' Issues a persistent forms-authentication cookie for the typed ID, then redirects
                ' to the return URL or the default page.
                FormsAuthentication.RedirectFromLoginPage(TextBox1.Text, True)


            End If
        Finally
            ' The connection is closed whether or not the query throws.
            myconn.Close()
        End Try
    End Sub
End Class
