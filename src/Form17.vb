''' <summary>
''' Shows the program name followed by the version value in Label1.
''' </summary>
Public Class Form17
    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "Lormerix downloaders " & version
    End Sub
End Class
