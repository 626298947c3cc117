Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Security.Cryptography

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button21 As Button
    Friend WithEvents Timer28 As System.Windows.Forms.Timer
    Friend WithEvents Timer29 As System.Windows.Forms.Timer
    Friend WithEvents Button22 As Button
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer30 As System.Windows.Forms.Timer
    Friend WithEvents Button23 As Button

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label8.Text = "votre version de lormerix downloaders: " & version
        ComboBox2.SelectedItem = "@gmail.com"

        Try
            If My.Computer.Network.Ping("www.google.fr") Then
                Dim clien As New WebClient


                Dim temps2 = clien.DownloadString("http://files.example/downloads/server temps.txt")

                If temps2 = 1 Then
                    MsgBox("les serveur de lormerix downloaders sont en maintenance", MsgBoxStyle.Exclamation)
                Else
                    Dim fichierco() As String = IO.File.ReadAllLines(connecter)


                    If fichierco(0) = 1 Then
                        Panel2.Show()
                        Panel3.Show()
                        Label15.Text = "compte de: " & nomutilisateur
                        loadco()


                    Else

                        ChromeTabcontrol1.TabPages.Remove(TabPage6)
                        finiload()
                    End If

                End If
            Else
                Form1.NotifyIcon1.BalloonTipTitle = "compte"
                Form1.NotifyIcon1.BalloonTipText = "vous n'êtes pas connectera internet"
                Form1.NotifyIcon1.ShowBalloonTip(1)
            End If

        Catch ex As Exception
            Form1.NotifyIcon1.BalloonTipTitle = "compte"
            Form1.NotifyIcon1.BalloonTipText = "vous n'êtes pas connectera internet"
            Form1.NotifyIcon1.ShowBalloonTip(1)
        End Try

    End Sub

    Private Sub Form2_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Dim répense As MsgBoxResult

        répense = MsgBox("voulez vous enregister ?", MsgBoxStyle.YesNo)

        If répense = MsgBoxResult.Yes Then
            Dim cleUtilisateur As RegistryKey
            cleUtilisateur = Registry.CurrentUser
            Dim KeyValue As Integer = 0

            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = cleUtilisateur.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

            Dim somEntrée1 = Nothing

            If regkey.GetValue((Application.ProductName)) Is Nothing Then
                somEntrée1 = 0

            Else
                somEntrée1 = 1

            End If

            If ChromeCheckbox1.Checked = True Then
                startwin = 1

                If somEntrée1 = 0 Then
                    regkey.SetValue(Application.ProductName, Application.ExecutablePath,
                                RegistryValueKind.String)
                End If

            Else
                startwin = 0


                If somEntrée1 = 1 Then
                    regkey.DeleteValue(Application.ProductName)
                End If

            End If

            If ChromeCheckbox2.Checked = True Then
                startupdate = 1
            Else
                startupdate = 0
            End If

            If ChromeCheckbox3.Checked = True Then
                startdlupdate = 1
            Else
                startdlupdate = 0
            End If

            If ChromeCheckbox5.Checked = True Then
                confirmclose = 1
            Else
                confirmclose = 0
            End If

            Dim file2 = New System.IO.StreamWriter(setting)
            file2.WriteLine(startwin)
            file2.WriteLine(startupdate)
            file2.WriteLine(startdlupdate)
            file2.WriteLine(confirmclose)
            file2.Close()

            If dosier = 0 Then

                Dim file1 = New System.IO.StreamWriter(setting2)
                file1.WriteLine(0)
                file1.Close()

                dldos = ""
            Else

                Dim file1 = New System.IO.StreamWriter(setting2)
                file1.WriteLine(1)
                file1.WriteLine(dosier2)
                file1.Close()

                dldos = dosier2
            End If


            Dim file3 = New System.IO.StreamWriter(setting3)
            file3.WriteLine(set2)
            file3.Close()

            MsgBox("les paramètre ont bien êtê enregister", MsgBoxStyle.Information)

            If startpara = 0 Then
                Form1.Visible = True
            ElseIf startpara = 2 Then
                Form1.Visible = False
                Form28.Visible = True
                startpara = 0
            Else
                Form1.Visible = False
                Form3.Visible = True
                startpara = 0
            End If
        Else

            If startpara = 0 Then
                Form1.Visible = True
            ElseIf startpara = 2 Then
                Form1.Visible = False
                Form28.Visible = True
                startpara = 0
            Else
                Form1.Visible = False
                Form3.Visible = True
                startpara = 0
            End If
        End If

    End Sub

    Private Sub Form2_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If startpara = 0 Then
            Form1.Location = Me.Location
        Else
            Form3.Location = Me.Location

        End If

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Button8.Text = "rechercher des mis a jours"
        Button8.Enabled = True
    End Sub

    Public Sub vérificompte()



        Try

            If My.Computer.Network.Ping("www.google.fr") Then
                Dim clien As New WebClient

                Dim temps = clien.DownloadString("http://files.example/downloads/server temps.txt")

                If temps = 1 Then
                    MsgBox("les serveur de lormerix downloaders sont en maintenance", MsgBoxStyle.Exclamation)
                Else
                    vérificompte2()
                End If
            Else
                MsgBox("vous être pas connect a internet", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox("vous être pas connect a internet", MsgBoxStyle.Critical)

        End Try
    End Sub

    Public Sub vérificompte2()

        Try


            Dim requete = DirectCast(WebRequest.Create(ipserver & "utilisateur/"), FtpWebRequest)
            requete.Credentials = New NetworkCredential("ftp_user", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            Dim structureReponse = requete.GetResponse()
            Dim flux = New StreamReader(structureReponse.GetResponseStream())
            Dim fichier = flux.ReadLine()

            While fichier IsNot Nothing


                IO.Directory.CreateDirectory(dostemps & fichier)

                fichier = flux.ReadLine()
            End While
            flux.Close()


            If IO.Directory.Exists(dostemps & TextBox10.Text) Then

                MsgBox("Le pseudo: " & TextBox10.Text & " est dêjâ utiliser", MsgBoxStyle.Critical)

                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)


                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next

            Else


                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)

                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next
                créercompte3()

            End If
        Catch ex As Exception
            Timer2.Start()
        End Try


    End Sub

    Public Sub créercompte()
        Try


            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text), FtpWebRequest)


            Dim flux As Stream = Nothing


            request.Credentials = New NetworkCredential("ftp_user", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)


            flux = response.GetResponseStream()


            flux.Close()
            response.Close()
            créercompte10()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try


            Dim requete = DirectCast(WebRequest.Create(ipserver & "utilisateur/"), FtpWebRequest)
            requete.Credentials = New NetworkCredential("ftp_user", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            Dim structureReponse = requete.GetResponse()
            Dim flux = New StreamReader(structureReponse.GetResponseStream())
            Dim fichier = flux.ReadLine()

            While fichier IsNot Nothing


                IO.Directory.CreateDirectory(dostemps & fichier)

                fichier = flux.ReadLine()
            End While
            flux.Close()



            If IO.Directory.Exists(dostemps & TextBox10.Text) Then

                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)

                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next

                MsgBox("Le pseudo: " & TextBox10.Text & " est dêjâ utiliser", MsgBoxStyle.Critical)

            Else
                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)

                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next

                créercompte3()

            End If
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        Timer3.Stop()

        Try


            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text), FtpWebRequest)


            Dim flux As Stream = Nothing


            request.Credentials = New NetworkCredential("ftp_user", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)


            flux = response.GetResponseStream()


            flux.Close()
            response.Close()
            créercompte10()
        Catch ex As Exception
            Timer3.Start()
        End Try


    End Sub

    Public Sub créercompte2()

        Dim file2 = New System.IO.StreamWriter(dostemps & "index.php")
        file2.WriteLine("<?php")
        file2.WriteLine("echo " & Chr(34) & "Erreur 404 page non trouvez" & Chr(34) & ";")
        file2.WriteLine("?>")
        file2.Close()

        Dim file3 = New System.IO.StreamWriter(dostemps & "admin.txt")
        file3.WriteLine("0")
        file3.Close()

        Dim file4 = New System.IO.StreamWriter(dostemps & "vérification.txt")
        file4.WriteLine("0")
        file4.Close()

        Dim file5 = New System.IO.StreamWriter(dostemps & "money.txt")
        file5.WriteLine("0")
        file5.Close()

        Dim file6 = New System.IO.StreamWriter(dostemps & "level.txt")
        file6.WriteLine("0")
        file6.Close()

        Dim file6xp = New System.IO.StreamWriter(dostemps & "XP.txt")
        file6xp.WriteLine("0")
        file6xp.Close()

        Dim file7 = New System.IO.StreamWriter(dostemps & "up.txt")
        file7.WriteLine("0")
        file7.Close()

        Dim Clef As String = "CHANGEME"
        Dim res As String
        Dim sourceBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox11.Text)
        Dim codageBytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes(Clef)
        Dim DES As New DESCryptoServiceProvider
        DES.Key = codageBytesCle
        DES.IV = codageBytesCle
        Dim encrypteur As ICryptoTransform
        Dim tableauCryptage() As Byte
        encrypteur = DES.CreateEncryptor()
        tableauCryptage = encrypteur.TransformFinalBlock(sourceBytes, 0, sourceBytes.Length)
        res = Convert.ToBase64String(tableauCryptage)

        If TextBox14.Visible = True Then

            Dim Clef2 As String = "CHANGEME"
            Dim res2 As String
            Dim sourceBytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox13.Text & TextBox14.Text)
            Dim codageBytesCle2() As Byte = System.Text.Encoding.UTF8.GetBytes(Clef2)
            Dim DES2 As New DESCryptoServiceProvider
            DES.Key = codageBytesCle
            DES.IV = codageBytesCle
            Dim encrypteur2 As ICryptoTransform
            Dim tableauCryptage2() As Byte
            encrypteur2 = DES.CreateEncryptor()
            tableauCryptage2 = encrypteur.TransformFinalBlock(sourceBytes2, 0, sourceBytes2.Length)
            res2 = Convert.ToBase64String(tableauCryptage2)

            Dim file8 = New System.IO.StreamWriter(dostemps & "mail.txt")
            file8.WriteLine(res2)
            file8.Close()
        Else


            Dim Clef2 As String = "CHANGEME"
            Dim res2 As String
            Dim sourceBytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox13.Text & ComboBox2.Text)
            Dim codageBytesCle2() As Byte = System.Text.Encoding.UTF8.GetBytes(Clef2)
            Dim DES2 As New DESCryptoServiceProvider
            DES.Key = codageBytesCle
            DES.IV = codageBytesCle
            Dim encrypteur2 As ICryptoTransform
            Dim tableauCryptage2() As Byte
            encrypteur2 = DES.CreateEncryptor()
            tableauCryptage2 = encrypteur.TransformFinalBlock(sourceBytes2, 0, sourceBytes2.Length)
            res2 = Convert.ToBase64String(tableauCryptage2)

            Dim file8 = New System.IO.StreamWriter(dostemps & "mail.txt")
            file8.WriteLine(res2)
            file8.Close()
        End If


        Dim file9 = New System.IO.StreamWriter(dostemps & "pass.txt")
        file9.WriteLine(res)
        file9.Close()

        'sauvgarde d'image

        PictureBox7.Image.Save(dostemps & "\photo.png")

        intexup()

    End Sub

    Public Sub créercompte3()

        Try
            IO.Directory.CreateDirectory(dostemps & TextBox10.Text)
            IO.Directory.Delete(dostemps & TextBox10.Text)

            Me.UseWaitCursor = True
            Panel2.Enabled = False

            créercompte()

        Catch ex As Exception
            MsgBox("votre pseudo contient des caratère interdi", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Public Sub intexup()
        Try
            My.Computer.Network.UploadFile(dostemps & "index.php", ipserver & "utilisateur/" & TextBox10.Text & "/index.php")
            IO.File.Delete(dostemps & "index.php")

            adminup()
        Catch ex As Exception
            Timer4.Start()

        End Try
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Timer4.Stop()
        Try
            My.Computer.Network.UploadFile(dostemps & "index.php", ipserver & "utilisateur/" & TextBox10.Text & "/index.php")
            IO.File.Delete(dostemps & "index.php")

            adminup()
        Catch ex As Exception
            Timer4.Start()

        End Try

    End Sub
    Public Sub adminup()

        Try
            My.Computer.Network.UploadFile(dostemps & "admin.txt", ipserver & "utilisateur/" & TextBox10.Text & "/admin.txt")
            IO.File.Delete(dostemps & "admin.txt")

            vérificationup()
        Catch ex As Exception
            Timer5.Start()

        End Try

    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Timer5.Stop()

        Try
            My.Computer.Network.UploadFile(dostemps & "admin.txt", ipserver & "utilisateur/" & TextBox10.Text & "/admin.txt")
            IO.File.Delete(dostemps & "admin.txt")

            vérificationup()
        Catch ex As Exception
            Timer5.Start()

        End Try
    End Sub
    Public Sub vérificationup()

        Try
            My.Computer.Network.UploadFile(dostemps & "vérification.txt", ipserver & "utilisateur/" & TextBox10.Text & "/vérification.txt")
            IO.File.Delete(dostemps & "vérification.txt")

            moneyup()
        Catch ex As Exception
            Timer6.Start()

        End Try

    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Stop()
        Try
            My.Computer.Network.UploadFile(dostemps & "vérification.txt", ipserver & "utilisateur/" & TextBox10.Text & "/vérification.txt")
            IO.File.Delete(dostemps & "vérification.txt")

            moneyup()
        Catch ex As Exception
            Timer6.Start()

        End Try
    End Sub

    Public Sub moneyup()

        Try
            My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "utilisateur/" & TextBox10.Text & "/money.txt")
            IO.File.Delete(dostemps & "money.txt")

            passup()
        Catch ex As Exception
            Timer7.Start()

        End Try

    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        Timer7.Stop()
        Try
            My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "utilisateur/" & TextBox10.Text & "/money.txt")
            IO.File.Delete(dostemps & "money.txt")

            passup()
        Catch ex As Exception
            Timer7.Start()

        End Try

    End Sub

    Public Sub passup()
        Try
            My.Computer.Network.UploadFile(dostemps & "pass.txt", ipserver & "utilisateur/" & TextBox10.Text & "/pass.txt")
            IO.File.Delete(dostemps & "pass.txt")

            mailup()
        Catch ex As Exception
            Timer8.Start()

        End Try

    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Stop()
        Try
            My.Computer.Network.UploadFile(dostemps & "pass.txt", ipserver & "utilisateur/" & TextBox10.Text & "/pass.txt")
            IO.File.Delete(dostemps & "pass.txt")

            mailup()
        Catch ex As Exception
            Timer8.Start()

        End Try
    End Sub

    Public Sub mailup()
        Try
            My.Computer.Network.UploadFile(dostemps & "mail.txt", ipserver & "utilisateur/" & TextBox10.Text & "/mail.txt")

            IO.File.Delete(dostemps & "mail.txt")


            photoup()
        Catch ex As Exception
            Timer9.Start()

        End Try
    End Sub

    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Timer9.Stop()
        Try
            My.Computer.Network.UploadFile(dostemps & "mail.txt", ipserver & "utilisateur/" & TextBox10.Text & "/mail.txt")

            IO.File.Delete(dostemps & "mail.txt")


            photoup()
        Catch ex As Exception
            Timer9.Start()

        End Try
    End Sub
End Class
