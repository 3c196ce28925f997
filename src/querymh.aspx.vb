''' <summary>
''' Page class with no code; querymain redirects here with the content value.
''' </summary>
Public Class querymh
    Inherits System.Web.UI.Page

End Class
