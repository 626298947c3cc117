Imports System.IO
Imports System.Net
Imports System.Net.Mail

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox

    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        Timer16.Stop()
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            Form1.PictureBox11.Image.Dispose()
            System.IO.File.Delete(doscompte & "photo.png")
            PictureBox8.Image = Image.FromFile(OpenFileDialog2.FileName)
            PictureBox8.Image.Save(doscompte & "photo.png")
            Form1.PictureBox11.Image = Image.FromFile(doscompte & "photo.png")

            Try
                My.Computer.Network.UploadFile(doscompte & "photo.png", ipserver & "utilisateur/" & nomutilisateur & "/photo.png")
                MsgBox("votre photo de profil est bien êtê modifier",
                       MsgBoxStyle.Information)
            Catch ex As Exception
                Timer16.Start()
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Form17.ShowDialog()
    End Sub

    Public Sub créercompte10()
        Try
            Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text & "/liste"), FtpWebRequest)
            Dim stream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            ftpRequest.Method = "MKD"
            Dim response As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
            stream = response.GetResponseStream
            stream.Close()
            response.Close()
            créercompte11()
        Catch ex As Exception
            Timer17.Start()
            Exit Sub
        End Try

    End Sub

    Public Sub créercompte11()
        Try
            Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text & "/code de récupération/"), FtpWebRequest)
            Dim stream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            ftpRequest.Method = "MKD"
            Dim response As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
            stream = response.GetResponseStream
            stream.Close()
            response.Close()
            créercompte2()

        Catch ex As Exception
            Timer18.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        Timer17.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text & "/liste"), FtpWebRequest)
            Dim stream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            ftpRequest.Method = "MKD"
            Dim response As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
            stream = response.GetResponseStream
            stream.Close()
            response.Close()
            créercompte11()
        Catch ex As Exception
            Timer17.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        Timer18.Stop()
        Try
            Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text & "/code de récupération"), FtpWebRequest)
            Dim stream As Stream = Nothing
            ftpRequest.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            ftpRequest.Method = "MKD"
            Dim response As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
            stream = response.GetResponseStream
            stream.Close()
            response.Close()
            créercompte2()
        Catch ex As Exception
            Timer18.Start()
            Exit Sub
        End Try
    End Sub

    Public Sub mailcréer()
        If TextBox14.Visible = True Then
            Dim MonEmail As New MailMessage()


            Dim MonServeurSmtp As New System.Net.Mail.SmtpClient("mail51.lwspanel.com")

            Dim destinataire As String
            destinataire = TextBox13.Text & TextBox14.Text

            Dim body As String
            body = "Bonjour, " & TextBox10.Text & vbCrLf & vbCrLf _
        & "Bienvenue sur Lormerix downloaders, vôtre compte a bien êtê créer !!! grâce a ce compte vous pourrez télécharger et publier des fichiers etc ... " & vbCrLf & vbCrLf _
                & "vôtre nom d'utilisateur est: " & TextBox10.Text & vbCrLf & vbCrLf _
                & "vôtre mots de passe est: " & TextBox11.Text & vbCrLf & vbCrLf _
                & "lien de téléchargement de: Lormerix downloaders" & vbCrLf & "http://produit.example/" & vbCrLf & vbCrLf _
                & "Vous pouvez retrouvez en pièce jointe vos code de récupération qui vous permettras de récuperer votre compte en cas de probléme." & vbCrLf & vbCrLf _
                & "Nous vous souhaitons une bonne journée."

            MonEmail.From = New MailAddress("noreply@produit.example")
            MonEmail.To.Add(destinataire)
            MonEmail.Subject = "compte Lormerix downloaders"
            MonEmail.Body = body
            MonServeurSmtp.Port = "587"
            MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", "<MOT_DE_PASSE_SMTP>")
            MonServeurSmtp.EnableSsl = True
            Dim MaPieceJointe As New System.Net.Mail.Attachment(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe2 As New System.Net.Mail.Attachment(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe3 As New System.Net.Mail.Attachment(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")
            MonEmail.Attachments.Add(MaPieceJointe)
            MonEmail.Attachments.Add(MaPieceJointe2)
            MonEmail.Attachments.Add(MaPieceJointe3)
            MonServeurSmtp.Send(MonEmail)
            MonEmail.Attachments.Dispose()
            cryptecode()
        Else
            Dim MonEmail As New MailMessage()


            Dim MonServeurSmtp As New System.Net.Mail.SmtpClient("mail51.lwspanel.com")

            Dim destinataire
            destinataire = TextBox13.Text & ComboBox2.SelectedItem

            Dim body As String
            body = "Bonjour, " & TextBox10.Text & vbCrLf & vbCrLf _
        & "Bienvenue sur Lormerix downloaders, vôtre compte a bien êtê créer !!! grâce a ce compte vous pourrez télécharger et publier des fichiers etc ... " & vbCrLf & vbCrLf _
                & "vôtre nom d'utilisateur est: " & TextBox10.Text & vbCrLf & vbCrLf _
                & "vôtre mots de passe est: " & TextBox11.Text & vbCrLf & vbCrLf _
                & "lien de téléchargement de: Lormerix downloaders" & vbCrLf & "http://produit.example/" & vbCrLf & vbCrLf _
                & "Vous pouvez retrouvez en pièce jointe vos code de récupération qui vous permettras de récuperer votre compte en cas de probléme." & vbCrLf & vbCrLf _
                & "Nous vous souhaitons une bonne journée."

            MonEmail.From = New MailAddress("noreply@produit.example")
            MonEmail.To.Add(destinataire)
            MonEmail.Subject = "compte Lormerix downloaders"
            MonEmail.Body = body
            MonServeurSmtp.Port = "587"
            MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", "<MOT_DE_PASSE_SMTP>")
            MonServeurSmtp.EnableSsl = True
            Dim MaPieceJointe As New System.Net.Mail.Attachment(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe2 As New System.Net.Mail.Attachment(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe3 As New System.Net.Mail.Attachment(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")
            MonEmail.Attachments.Add(MaPieceJointe)
            MonEmail.Attachments.Add(MaPieceJointe2)
            MonEmail.Attachments.Add(MaPieceJointe3)
            MonServeurSmtp.Send(MonEmail)
            MonEmail.Attachments.Dispose()
            cryptecode()
        End If
    End Sub

    Public Sub cryptecode()

        Dim strings As String() = System.IO.File.ReadAllLines(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
        Dim strings2 As String() = System.IO.File.ReadAllLines(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
        Dim strings3 As String() = System.IO.File.ReadAllLines(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")

        Dim passstr As String = strings(0)
        Dim passstr2 As String = strings2(0)
        Dim passstr3 As String = strings3(0)

        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next

        Dim c1BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr.ToString())
        Dim c1BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c1 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c1.Key = c1BytesCle
        c1.IV = c1BytesCle

        Dim encrypteur1 As System.Security.Cryptography.ICryptoTransform = c1.CreateEncryptor()
        Dim c1BytesCrypted() As Byte = encrypteur1.TransformFinalBlock(c1BytesPass, 0, c1BytesPass.Length)
        Dim c1Crypter As String = Convert.ToBase64String(c1BytesCrypted)
        Dim file1 As String = dostemps & "code 1 de récupération " & TextBox10.Text & ".txt"

        Dim sw1 As New StreamWriter(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
        sw1.WriteLine(c1Crypter)
        sw1.Close()

        Dim c2BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr2.ToString())
        Dim c2BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c2 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c2.Key = c2BytesCle
        c2.IV = c2BytesCle

        Dim encrypteur2 As System.Security.Cryptography.ICryptoTransform = c2.CreateEncryptor()
        Dim c2BytesCrypted() As Byte = encrypteur2.TransformFinalBlock(c2BytesPass, 0, c2BytesPass.Length)
        Dim c2Crypter As String = Convert.ToBase64String(c2BytesCrypted)
        Dim file2 As String = dostemps & "code 2 de récupération " & TextBox10.Text & ".txt"

        Dim sw2 As New StreamWriter(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
        sw2.WriteLine(c2Crypter)
        sw2.Close()

        Dim c3BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr3.ToString())
        Dim c3BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c3 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c3.Key = c3BytesCle
        c3.IV = c3BytesCle

        Dim encrypteur3 As System.Security.Cryptography.ICryptoTransform = c3.CreateEncryptor()
        Dim c3BytesCrypted() As Byte = encrypteur3.TransformFinalBlock(c3BytesPass, 0, c3BytesPass.Length)
        Dim c3Crypter As String = Convert.ToBase64String(c3BytesCrypted)
        Dim file3 As String = dostemps & "code 3 de récupération " & TextBox10.Text & ".txt"

        Dim sw3 As New StreamWriter(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")
        sw3.WriteLine(c3Crypter)
        sw3.Close()

        upcode()
    End Sub

    Public Sub upcode()
        Try
            For Each _fichier As String In IO.Directory.GetFiles(dostemps)
                Dim fic As New System.IO.FileInfo(_fichier)
                My.Computer.Network.UploadFile(dostemps & fic.Name, ipserver & "utilisateur/" & TextBox10.Text & "/code de récupération/" & fic.Name)
            Next
            créercomtpefini2()
        Catch ex As Exception
            Timer19.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
        Timer19.Stop()
        Try
            For Each _fichier As String In IO.Directory.GetFiles(dostemps)
                Dim fic As New System.IO.FileInfo(_fichier)
                My.Computer.Network.UploadFile(dostemps & fic.Name, ipserver & "utilisateur/" & TextBox10.Text & "/code de récupération/" & fic.Name)
            Next
            créercomtpefini2()
        Catch ex As Exception
            Timer19.Start()
            Exit Sub
        End Try

    End Sub

    Public Sub créercomtpefini2()

        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next
        Panel2.Enabled = True
        Me.UseWaitCursor = False
        MsgBox("le comtpe: " & TextBox10.Text & " a bien êtê créer", MsgBoxStyle.Information)
        Panel2.Hide()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If TextBox8.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
            Exit Sub
        Else
            vifificomptemail()
        End If
    End Sub

    Public Sub mailpassoubli()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/mail.txt", dostemps & "mail.txt")
            mailpassoubli2()
        Catch ex As Exception
            Timer21.Start()
            Exit Sub
        End Try
    End Sub
    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick
        Timer20.Stop()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/pass.txt", dostemps & "pass.txt")
            mailpassoubli()
        Catch ex As Exception
            Timer20.Start()
            Exit Sub
        End Try

    End Sub

    Private Sub Timer21_Tick(sender As Object, e As EventArgs) Handles Timer21.Tick
        Timer21.Stop()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/mail.txt", dostemps & "mail.txt")
            mailpassoubli2()
        Catch ex As Exception
            Timer21.Start()
            Exit Sub
        End Try
    End Sub
    Public Sub mailpassoubli2()
        Dim strings As String() = System.IO.File.ReadAllLines(dostemps & "pass.txt")
        Dim strings2 As String() = System.IO.File.ReadAllLines(dostemps & "mail.txt")


        Dim passstr As String = strings(0)
        Dim passstr2 As String = strings2(0)

        Dim BC() As Byte = System.Convert.FromBase64String(passstr)
        Dim CL() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim DEC As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        DEC.Key = CL
        DEC.IV = CL

        Dim decrypteur As System.Security.Cryptography.ICryptoTransform = DEC.CreateDecryptor()

        Dim BD() As Byte = decrypteur.TransformFinalBlock(BC, 0, BC.Length)
        Dim passdecrypt As String = System.Text.Encoding.UTF8.GetString(BD)

        Dim BC2() As Byte = System.Convert.FromBase64String(passstr2)
        Dim CL2() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim DEC2 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        DEC2.Key = CL2
        DEC2.IV = CL2

        Dim decrypteur2 As System.Security.Cryptography.ICryptoTransform = DEC2.CreateDecryptor()

        Dim BD2() As Byte = decrypteur2.TransformFinalBlock(BC2, 0, BC2.Length)
        Dim mailc As String = System.Text.Encoding.UTF8.GetString(BD2)

        Dim MonEmail As New MailMessage()


        Dim MonServeurSmtp As New System.Net.Mail.SmtpClient("mail51.lwspanel.com")

        Dim destinataire As String
        destinataire = mailc

        Dim body As String
        body = "Bonjour, " & TextBox8.Text & vbCrLf & vbCrLf & "vous avez demmander votre mots de passe" & vbCrLf & vbCrLf & "votre mots de passe est: " & passdecrypt


        MonEmail.From = New MailAddress("noreply@produit.example")
        MonEmail.To.Add(destinataire)
        MonEmail.Subject = "mots de passe oublier"
        MonEmail.Body = body
        MonServeurSmtp.Port = "587"
        MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", "<MOT_DE_PASSE_SMTP>")
        MonServeurSmtp.EnableSsl = True
        MonServeurSmtp.Send(MonEmail)

        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next

        MsgBox("le mots de passe vous a êtê envoyer par mail", MsgBoxStyle.Information)
    End Sub

    Public Sub vifificomptemail()
        Try
            Dim readRequest2 As FtpWebRequest = FtpWebRequest.Create(ipserver & "utilisateur/")
            readRequest2.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            readRequest2.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader2 As StreamReader
            reader2 = New StreamReader(readRequest2.GetResponse.GetResponseStream)
            Dim fileName2 As String = reader2.ReadLine
            Do While Not fileName2 Is Nothing
                System.IO.Directory.CreateDirectory(dostemps & fileName2)
                fileName2 = reader2.ReadLine
            Loop
            reader2.Close()
            If System.IO.Directory.Exists(dostemps & TextBox8.Text) Then
                vifificomptemail2()
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
            Else
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
                MsgBox("Le pseudo: " & TextBox8.Text & " exsite pas", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Timer22.Start()
            Exit Sub
        End Try
    End Sub
    Public Sub vifificomptemail2()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/pass.txt", dostemps & "pass.txt")
            mailpassoubli()
        Catch ex As Exception
            Timer20.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        Timer22.Stop()
        Try
            Dim readRequest2 As FtpWebRequest = FtpWebRequest.Create(ipserver & "utilisateur/")
            readRequest2.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            readRequest2.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader2 As StreamReader
            reader2 = New StreamReader(readRequest2.GetResponse.GetResponseStream)
            Dim fileName2 As String = reader2.ReadLine
            Do While Not fileName2 Is Nothing
                System.IO.Directory.CreateDirectory(dostemps & fileName2)
                fileName2 = reader2.ReadLine
            Loop
            reader2.Close()
            If System.IO.Directory.Exists(dostemps & TextBox8.Text) Then
                vifificomptemail2()
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
            Else
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
                MsgBox("Le pseudo: " & TextBox8.Text & " exsite pas", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Timer22.Start()
            Exit Sub
        End Try

    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        If TextBox8.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
        Else
            Try
                Dim readRequest2 As FtpWebRequest = FtpWebRequest.Create(ipserver & "utilisateur/")
                readRequest2.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
                readRequest2.Method = WebRequestMethods.Ftp.ListDirectory
                Dim reader2 As StreamReader
                reader2 = New StreamReader(readRequest2.GetResponse.GetResponseStream)
                Dim fileName2 As String = reader2.ReadLine
                Do While Not fileName2 Is Nothing
                    System.IO.Directory.CreateDirectory(dostemps & fileName2)
                    fileName2 = reader2.ReadLine
                Loop
                reader2.Close()
                If System.IO.Directory.Exists(dostemps & TextBox8.Text) Then
                    Form18.ShowDialog()
                    For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                        Dim fic As New System.IO.FileInfo(_fichier)
                        System.IO.Directory.Delete(dostemps & fic.Name)
                    Next
                Else
                    For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                        Dim fic As New System.IO.FileInfo(_fichier)
                        System.IO.Directory.Delete(dostemps & fic.Name)
                    Next
                    MsgBox("Le pseudo: " & TextBox8.Text & " exsite pas", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                Timer23.Start()
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub Timer23_Tick(sender As Object, e As EventArgs) Handles Timer23.Tick
        Timer23.Stop()
        Try
            Dim readRequest2 As FtpWebRequest = FtpWebRequest.Create(ipserver & "utilisateur/")
            readRequest2.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            readRequest2.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader2 As StreamReader
            reader2 = New StreamReader(readRequest2.GetResponse.GetResponseStream)
            Dim fileName2 As String = reader2.ReadLine
            Do While Not fileName2 Is Nothing
                System.IO.Directory.CreateDirectory(dostemps & fileName2)
                fileName2 = reader2.ReadLine
            Loop
            reader2.Close()
            If System.IO.Directory.Exists(dostemps & TextBox8.Text) Then
                Form18.ShowDialog()
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
            Else
                For Each _fichier As String In IO.Directory.GetDirectories(dostemps)
                    Dim fic As New System.IO.FileInfo(_fichier)
                    System.IO.Directory.Delete(dostemps & fic.Name)
                Next
                MsgBox("Le pseudo: " & TextBox8.Text & " exsite pas", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Timer23.Start()
            Exit Sub
        End Try

    End Sub

    Public Sub loadco2()
        ComboBox4.Items.Clear()
        Try
            Dim readRequest3 As FtpWebRequest = FtpWebRequest.Create(ipserver & "utilisateur/" & nomutilisateur & "/liste/")
            readRequest3.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
            readRequest3.Method = WebRequestMethods.Ftp.ListDirectory
            Dim reader3 As StreamReader
            reader3 = New StreamReader(readRequest3.GetResponse.GetResponseStream)
            Dim fileName3 As String = reader3.ReadLine
            Do While Not fileName3 Is Nothing
                ComboBox4.Items.Add(fileName3)
                fileName3 = reader3.ReadLine
            Loop
            reader3.Close()
            If ComboBox4.Items.Count = 0 Then
                Button22.Hide()
                Label18.Hide()
                ComboBox4.Hide()
                TextBox15.Hide()
                PictureBox9.Hide()
                finiload()
            Else
                ComboBox4.SelectedIndex = 0
                finiload()
            End If
        Catch ex As Exception
            Timer24.Start()
            Exit Sub
        End Try

    End Sub

End Class
