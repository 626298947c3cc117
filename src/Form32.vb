Public Class Form32
    Inherits System.Windows.Forms.Form
    Public urldl As String = ""
    Public nommisenligne As String = ""
End Class
