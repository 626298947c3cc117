Public Class Form7
    Inherits System.Windows.Forms.Form
    Friend WithEvents ListBox1 As New ListBox
    Friend WithEvents Label8 As New Label
End Class
