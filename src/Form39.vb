''' <summary>
''' Prize of a calendar day: Form38 fills Label1 and Label2 and shows it with ShowDialog.
''' </summary>
Public Class Form39
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
