''' <summary>
''' Page class that adds no members or handlers to System.Web.UI.Page.
''' </summary>
Public Class _default
    Inherits System.Web.UI.Page


End Class
