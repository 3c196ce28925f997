''' <summary>
''' Code-behind for the footer user control; it adds no members to UserControl.
''' </summary>
Public Class foot
    Inherits System.Web.UI.UserControl

End Class
