Public Class Form39
    Inherits System.Windows.Forms.Form
    Friend WithEvents Label1 As New Label
    Friend WithEvents Label2 As New Label
End Class
