Imports System.IO
''' <summary>
''' The images that go with the next file put online: the files of dostemps\imges\ (Form9 lists
''' them again after a delete). Form2 uploads them as image1.png to imageN.png.
''' </summary>
Public Class Form7
    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chargerimages()
    End Sub

    Sub chargerimages()
        System.IO.Directory.CreateDirectory(dostemps & "\imges\")
        ListBox1.Items.Clear()
        For Each fichier In Directory.GetFiles(dostemps & "\imges\")
            Dim info As New FileInfo(fichier)
            ListBox1.Items.Add(info.Name)
        Next
        Label8.Text = ListBox1.Items.Count
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form33 shows at most 10 images of an online file.
        If ListBox1.Items.Count = 10 Then
            MsgBox("vous ne pouvez pas ajouter plus de 10 images", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            System.IO.Directory.CreateDirectory(dostemps & "\imges\")
            System.IO.File.Copy(OpenFileDialog1.FileName, dostemps & "\imges\" & Path.GetFileName(OpenFileDialog1.FileName), True)
            chargerimages()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Form9 opens on the first image and needs at least one.
        If ListBox1.Items.Count > 0 Then
            Form9.ShowDialog()
        End If
    End Sub
End Class
