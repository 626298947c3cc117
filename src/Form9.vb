' Shows, one at a time, the images named in Form7's list box, loading each file from the imges
' subfolder of dostemps. The user can step through them in a loop or delete the current one. index
' is the zero-based position kept equal to Form7.ListBox1.SelectedIndex, and index2 is the
' one-based number shown in the title as "image n/count". Each move disposes the current image
' before loading the file named by the newly selected item. A deletion refreshes Form7's list
' through chargerimages and then closes this form.
Imports System.ComponentModel
Imports System.IO
Public Class Form9
    Dim index = 0
    Dim index2 = 1
    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on every load, so the viewer always opens on the first item whatever the fields
        ' held before.
        index = 0
        index2 = 1
        Form7.ListBox1.SelectedIndex = index
        PictureBox4.Image = Image.FromFile(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
        Me.Text = "image " & index2 & "/" & Form7.ListBox1.Items.Count
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        PictureBox4.Image.Dispose()
        ' Forward wraps: with 5 items at index 4, index becomes 0 and the title reads "image 1/5".
        If index = Form7.ListBox1.Items.Count - 1 Then
            index = 0
            index2 = index + 1
            Form7.ListBox1.SelectedIndex = index
            PictureBox4.Image = Image.FromFile(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
            Me.Text = "image " & index2 & "/" & Form7.ListBox1.Items.Count
        Else
            index = index + 1
            index2 = index + 1
            Form7.ListBox1.SelectedIndex = index
            PictureBox4.Image = Image.FromFile(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
            Me.Text = "image " & index2 & "/" & Form7.ListBox1.Items.Count
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        PictureBox4.Image.Dispose()
        ' Backward wraps: with 5 items at index 0, item 4 is selected and the title reads "image
        ' 5/5".
        If index = 0 Then
            Form7.ListBox1.SelectedIndex = Form7.ListBox1.Items.Count - 1
            index = Form7.ListBox1.Items.Count - 1
            index2 = index + 1
            PictureBox4.Image = Image.FromFile(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
            Me.Text = "image " & index2 & "/" & Form7.ListBox1.Items.Count
        Else
            index = index - 1
            index2 = index + 1
            Form7.ListBox1.SelectedIndex = index
            PictureBox4.Image = Image.FromFile(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
            Me.Text = "image " & index2 & "/" & Form7.ListBox1.Items.Count
        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim reponse = MsgBox("voulez vous vraiment supprimer l'image:" & Form7.ListBox1.SelectedItem & " ?", MsgBoxStyle.YesNo)
        Select Case reponse
            Case MsgBoxResult.Yes
                PictureBox4.Image.Dispose()
                ' A disposed image left in the box fails to paint when the message box below disables
                ' this form.
                PictureBox4.Image = Nothing
                ' Image.FromFile keeps its file open until the image is disposed, so the deletion
                ' follows the Dispose call.
                System.IO.File.Delete(dostemps & "\imges\" & Form7.ListBox1.SelectedItem)
                Form7.chargerimages()
                MsgBox("L'image a bien êtê suppimer", MsgBoxStyle.Information)
                Me.Close()
            Case Else
                MsgBox("action annuler", MsgBoxStyle.Information)
        End Select
    End Sub

    Private Sub Form9_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Uses the null-conditional call because the delete path has already set the image to
        ' Nothing.
        PictureBox4.Image?.Dispose()
    End Sub
End Class
