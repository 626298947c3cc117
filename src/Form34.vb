' Shows an "about" view of the user named by Form32.nommisenligne, built from files under that
' user's folder on the server at ipsite. Load saves the profile photo to the dostemps folder,
' displays it from there, and fills four labels with downloaded text. Closing releases that photo
' and deletes the temporary copy.
Imports System.ComponentModel
Imports System.Net
Imports System.IO

Public Class Form34

    ''' <summary>
    ''' Shared by all five labels and empty, so clicking any label does nothing.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click, Label2.Click, Label3.Click, Label4.Click, Label5.Click

    End Sub

    Private Sub Form34_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "A propos de " + Form32.nommisenligne
        Label5.Text = "A propos de " + Form32.nommisenligne
        ' DownloadFile returns only after the file is written, which lets the next line open it.
        My.Computer.Network.DownloadFile(ipsite + "lormerix downloaders/utilisateur/" + Form32.nommisenligne + "/photo.png", dostemps + "photo.png")
        PictureBox1.Image = Image.FromFile(dostemps + "photo.png")
        Dim client = New WebClient()
        ' Each downloaded text is placed into its label exactly as received, without parsing.
        Dim content = client.DownloadString(ipsite + "lormerix downloaders/utilisateur/" + Form32.nommisenligne + "/XP.txt")
        Label1.Text = "Nombre de XP: " + content

        Dim client2 = New WebClient()
        Dim content2 = client2.DownloadString(ipsite + "lormerix downloaders/utilisateur/" + Form32.nommisenligne + "/money.txt")
        Label2.Text = "Nombre de PB'S: " + content2
        Dim client3 = New WebClient()
        Dim content3 = client3.DownloadString(ipsite + "lormerix downloaders/utilisateur/" + Form32.nommisenligne + "/level.txt")
        Label3.Text = "Nombre de niveaux: " + content3
        Dim client4 = New WebClient()
        Dim content4 = client4.DownloadString(ipsite + "lormerix downloaders/utilisateur/" + Form32.nommisenligne + "/up.txt")
        Label4.Text = "Nombre de fichier en ligne: " + content4

    End Sub

    Private Sub Form34_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Image.FromFile keeps photo.png locked until the image is disposed, so deleting before
        ' Dispose would fail.
        ' The image is Nothing when the photo's download failed during Load.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        ' File.Delete raises no error when the file is already absent.
        File.Delete(dostemps + "photo.png")


    End Sub
End Class
