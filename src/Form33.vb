' Downloads a numbered set of PNG pictures from the address Form32 holds and shows them one at a
' time. Next and previous buttons wrap around, and the local copies are deleted when the window
' closes. Load reads the count from image.txt, fetches image1.png to imageN.png into dostemps and
' shows the first one. The two click handlers then move index through 1 to nimage, reload the
' matching file and rebuild the title from both fields. Closing releases the shown picture before
' deleting the files, because that picture still holds its file open.
Imports System.ComponentModel

''' <summary>
''' Preview of the pictures for the item chosen in Form32. index is the 1-based position of the
''' picture shown and nimage is how many were downloaded; the files are kept under dostemps as
''' image1.png to imageN.png.
''' </summary>
Public Class Form33
    ''' <summary>
    ''' Starts at 1 because Load shows image1.png first. The click handlers keep it within 1 to
    ''' nimage, and Closing sets it back to 1.
    ''' </summary>
    Dim index As Integer = 1
    ''' <summary>
    ''' Stays 0 until Load reads the count. The clicks use it as the wrap point, and Closing uses it
    ''' to know how many files to delete before zeroing it again.
    ''' </summary>
    Dim nimage As Integer = 0
    ''' <summary>
    ''' Each branch downloads exactly the first N files and then shows image1.png; for example, a
    ''' count of 3 fetches image1.png, image2.png and image3.png. A count outside 1 to 10 matches no
    ''' branch, so nothing is downloaded and only the title is set. dostemps is joined to each file
    ''' name with no separator, so it has to end with one.
    ''' </summary>
    Private Sub Form33_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tele As New System.Net.WebClient
        Dim nombreimage As String
        ' The server's image.txt holds only the number of pictures, read as text. The request is
        ' synchronous, so the window waits until it returns.
        nombreimage = tele.DownloadString(Form32.urldl & "/image.txt")
        ' CInt raises an exception when the text is not a number, so a bad image.txt stops Load
        ' here before any picture is fetched.
        nimage = CInt(nombreimage)
        ' The test compares the text itself with a number, which Visual Basic does by converting
        ' the text to a number, so a whole-number text selects the same count that nimage holds.
        If nombreimage = 1 Then
            ' Each file keeps its server name under dostemps, which is the name the click handlers
            ' and Closing rebuild from a number.
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            ' Image.FromFile keeps the file open while the Image lives. That is why the later
            ' handlers dispose the shown picture before loading another one or deleting the files.
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 2 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 3 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 4 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 5 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 6 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image6.png", dostemps & "image6.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 7 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image6.png", dostemps & "image6.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image7.png", dostemps & "image7.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 8 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image6.png", dostemps & "image6.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image7.png", dostemps & "image7.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image8.png", dostemps & "image8.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 9 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image6.png", dostemps & "image6.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image7.png", dostemps & "image7.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image8.png", dostemps & "image8.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image9.png", dostemps & "image9.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        ElseIf nombreimage = 10 Then
            My.Computer.Network.DownloadFile(Form32.urldl & "/image1.png", dostemps & "image1.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image2.png", dostemps & "image2.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image3.png", dostemps & "image3.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image4.png", dostemps & "image4.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image5.png", dostemps & "image5.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image6.png", dostemps & "image6.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image7.png", dostemps & "image7.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image8.png", dostemps & "image8.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image9.png", dostemps & "image9.png")
            My.Computer.Network.DownloadFile(Form32.urldl & "/image10.png", dostemps & "image10.png")
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
        End If
        ' The title is the item name from Form32 followed by position over count, for example
        ' "image de X 1/5" when five pictures were found. It is set even when no branch ran,
        ' giving 1/0 for a count of 0.
        Me.Text = "image de " & Form32.Text & " " & index & "/" & nimage
    End Sub

    ''' <summary>
    ''' Next picture, wrapping from the last to the first. For example, with nimage = 4 a click at
    ''' 4/4 shows 1/4. Panel1 does the same, so the whole right strip moves and not only the arrow.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click, Panel1.Click
        ' Load downloaded nothing for a count outside 1 to 10, so there is no picture to go to.
        If nimage < 1 Or nimage > 10 Then Exit Sub
        ' At the last picture the position wraps. image1.png is loaded by its fixed name because
        ' index has just become 1.
        If index = nimage Then
            index = 1
            ' Releases the shown picture, and the file it holds open, before the next one is
            ' loaded.
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Image.FromFile(dostemps & "image1.png")
            Me.Text = "image de " & Form32.Text & " " & index & "/" & nimage
        Else
            index += 1
            PictureBox1.Image.Dispose()
            ' The file name follows from index. For example, index = 3 loads image3.png.
            PictureBox1.Image = Image.FromFile(dostemps & "image" & index & ".png")
            Me.Text = "image de " & Form32.Text & " " & index & "/" & nimage
        End If
    End Sub

    ''' <summary>
    ''' Previous picture, wrapping from the first to the last. For example, with nimage = 4 a click
    ''' at 1/4 shows 4/4. Panel2 does the same for the whole left strip.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click, Panel2.Click
        ' Same guard as the next button: with no downloaded files there is nothing to move to.
        If nimage < 1 Or nimage > 10 Then Exit Sub
        ' At the first picture the position wraps to the last one. The file is loaded before index
        ' changes, so its name is built from nimage, for example image4.png when nimage = 4.
        If index = 1 Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Image.FromFile(dostemps & "image" & nimage & ".png")
            index = nimage
            Me.Text = "image de " & Form32.Text & " " & index & "/" & nimage
        Else
            ' Otherwise the position steps back by one, for example from 3/4 to 2/4, which loads
            ' image2.png.
            index -= 1
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Image.FromFile(dostemps & "image" & index & ".png")
            Me.Text = "image de " & Form32.Text & " " & index & "/" & nimage
        End If
    End Sub

    ''' <summary>
    ''' Clears the downloaded copies while the window closes, so they do not stay in dostemps.
    ''' </summary>
    Private Sub Form33_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The shown picture must be released first, since Image.FromFile holds its file open and
        ' deleting that file would otherwise fail.
        PictureBox1.Image.Dispose()
        ' Each branch deletes exactly the files Load downloaded for the same count, image1.png to
        ' imageN.png, and File.Delete does nothing when a file is already gone. A count outside 1
        ' to 10 deletes nothing, which matches a Load that downloaded nothing.
        If nimage = 1 Then
            System.IO.File.Delete(dostemps & "image1.png")
        ElseIf nimage = 2 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
        ElseIf nimage = 3 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
        ElseIf nimage = 4 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
        ElseIf nimage = 5 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
        ElseIf nimage = 6 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
            System.IO.File.Delete(dostemps & "image6.png")
        ElseIf nimage = 7 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
            System.IO.File.Delete(dostemps & "image6.png")
            System.IO.File.Delete(dostemps & "image7.png")
        ElseIf nimage = 8 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
            System.IO.File.Delete(dostemps & "image6.png")
            System.IO.File.Delete(dostemps & "image7.png")
            System.IO.File.Delete(dostemps & "image8.png")
        ElseIf nimage = 9 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
            System.IO.File.Delete(dostemps & "image6.png")
            System.IO.File.Delete(dostemps & "image7.png")
            System.IO.File.Delete(dostemps & "image8.png")
            System.IO.File.Delete(dostemps & "image9.png")
        ElseIf nimage = 10 Then
            System.IO.File.Delete(dostemps & "image1.png")
            System.IO.File.Delete(dostemps & "image2.png")
            System.IO.File.Delete(dostemps & "image3.png")
            System.IO.File.Delete(dostemps & "image4.png")
            System.IO.File.Delete(dostemps & "image5.png")
            System.IO.File.Delete(dostemps & "image6.png")
            System.IO.File.Delete(dostemps & "image7.png")
            System.IO.File.Delete(dostemps & "image8.png")
            System.IO.File.Delete(dostemps & "image9.png")
            System.IO.File.Delete(dostemps & "image10.png")
        End If
        ' Resetting both fields returns the instance to its starting state. Load sets nimage again
        ' but never index, so if the same instance is loaded again it starts at 1/N and not at the
        ' old position.
        nimage = 0
        index = 1
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Hovering darkens the left strip and its arrow together, from shade 64 to 32, and leaving
    ''' restores 64.
    ''' </summary>
    Private Sub Panel2_MouseEnter(sender As Object, e As EventArgs) Handles Panel2.MouseEnter
        Panel2.BackColor = Color.FromArgb(32, 32, 32)
        PictureBox3.BackColor = Color.FromArgb(32, 32, 32)
    End Sub

    Private Sub Panel2_MouseLeave(sender As Object, e As EventArgs) Handles Panel2.MouseLeave
        Panel2.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox3.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    ''' <summary>
    ''' The arrow has enter and leave handlers that do the same as the panel's, so the strip keeps
    ''' one shade whichever of the two controls the pointer is over.
    ''' </summary>
    Private Sub PictureBox3_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox3.MouseEnter
        Panel2.BackColor = Color.FromArgb(32, 32, 32)
        PictureBox3.BackColor = Color.FromArgb(32, 32, 32)
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
        Panel2.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox3.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    ''' <summary>
    ''' The right strip uses the same shades as the left: 32 while the pointer is on it, 64
    ''' otherwise.
    ''' </summary>
    Private Sub Panel1_MouseEnter(sender As Object, e As EventArgs) Handles Panel1.MouseEnter
        Panel1.BackColor = Color.FromArgb(32, 32, 32)
        PictureBox2.BackColor = Color.FromArgb(32, 32, 32)
    End Sub

    Private Sub Panel1_MouseLeave(sender As Object, e As EventArgs) Handles Panel1.MouseLeave
        Panel1.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox2.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    ''' <summary>
    ''' Matching handlers on the right arrow let the strip and the arrow change together from either
    ''' control.
    ''' </summary>
    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter
        Panel1.BackColor = Color.FromArgb(32, 32, 32)
        PictureBox2.BackColor = Color.FromArgb(32, 32, 32)
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave
        Panel1.BackColor = Color.FromArgb(64, 64, 64)
        PictureBox2.BackColor = Color.FromArgb(64, 64, 64)
    End Sub
End Class
