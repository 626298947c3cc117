Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net.Mail
Public Class Form41
    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "compte de " & Form32.nommisenligne


        TextBox1.Text = "Bonjour, " & Form32.nommisenligne & vbNewLine & vbNewLine & "Votre Fichier: " & Form32.Text & " a êtê supprimer par un menbre de l'équipe d'Lormerix downloaders car il ne respecter pas les conditions d'utilisations de Lormerix downloaders." & vbNewLine & vbNewLine & "-Cordialement l'équipe d'Lormerix downloaders." & vbNewLine & vbNewLine & "Ceci est un message automatique merci de ne pas repondre.👍👍👍"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & Form32.nommisenligne & "/mail.txt", dostemps & "mail.txt")
        Dim filemail As String = dostemps & "mail.txt"
        Dim needToDecryptArray As String() = File.ReadAllLines(filemail)

        Dim bytes As Byte() = Convert.FromBase64String(needToDecryptArray(0))
        Dim key As Byte() = Encoding.UTF8.GetBytes("CHANGEME")
        Dim des As New DESCryptoServiceProvider()
        des.Key = key
        des.IV = key

        Dim decryptor As ICryptoTransform = des.CreateDecryptor()
        Dim result As Byte() = decryptor.TransformFinalBlock(bytes, 0, bytes.Length)
        Dim decryptedPlainText As String = Encoding.UTF8.GetString(result)
        File.Delete(dostemps & "mail.txt")


        'Créer l'objet message et lui donner un subject et un body
        Dim MyMailMessage As New MailMessage()

        Dim MySmtpClient As New SmtpClient("mail51.lwspanel.com")
        Dim NetworkCred As System.Net.NetworkCredential
        Dim MyUsername As String
        Dim emailTo As String
        Dim emailSubject As String
        Dim emailBody As String

        emailTo = decryptedPlainText
        emailSubject = "supprétion d'un fichier"
        emailBody = TextBox1.Text

        'Renseigner l'objet message
        MyMailMessage.From = New MailAddress("noreply@mailer.example")

        MyMailMessage.To.Add(emailTo)

        MyMailMessage.Subject = emailSubject
        MyMailMessage.Body = emailBody

        'Renseigner le port du serveur SMTP
        'On peut le renseigner dans la déclaration de l'objet MySmtpClient en tant que un deuxiEme paramEtre
        MySmtpClient.Port = "587"

        'Créer les objets de connexion, renseigner le nom d'utilisateur et le mot de passe de la boite aux lettres SMTP
        NetworkCred = New System.Net.NetworkCredential
        MyUsername = "noreply@mailer.example"
        NetworkCred.UserName = MyUsername
        NetworkCred.Password = passmail
        MySmtpClient.Credentials = NetworkCred


        MySmtpClient.EnableSsl = True

        'Envoyer l'e-mail
        MySmtpClient.Send(MyMailMessage)
        Form32.supprimer()
        Close()
    End Sub
End Class
