''' <summary>
''' Shows the DataList results when the user clicks the button.
''' </summary>
Public Class queryxz
    Inherits System.Web.UI.Page

    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataList1.Visible = True
    End Sub
End Class
