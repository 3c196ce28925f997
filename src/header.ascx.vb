''' <summary>
''' Code-behind for the header user control; it adds no members to UserControl.
''' </summary>
Public Class header
    Inherits System.Web.UI.UserControl

End Class
