''' <summary>
''' Code-behind for a page with no server-side logic of its own.
''' </summary>
Public Class help
    Inherits System.Web.UI.Page

End Class
