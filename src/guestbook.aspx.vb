''' <summary>
''' Guestbook page class with no handlers or members of its own.
''' </summary>
Public Class guestbook
    Inherits System.Web.UI.Page

End Class
