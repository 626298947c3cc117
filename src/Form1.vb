Public Class Form1
    Inherits System.Windows.Forms.Form
    Friend WithEvents NotifyIcon1 As New NotifyIcon
    Friend WithEvents NotifyIcon2 As New NotifyIcon
    Friend WithEvents PictureBox11 As New PictureBox
    Public misdl As Integer = 0
    Public misdlfini As Integer = 0
End Class
