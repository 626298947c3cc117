Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Net.Mail

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Chooses where Form2 hands control back. On close, 0 makes Form1 visible, 2 hides Form1 and
    ''' shows Form28, and any other value hides Form1 and shows Form3. The two non-zero cases reset
    ''' it to 0, so the next opening defaults to Form1. Form2_LocationChanged also reads it, moving
    ''' Form1 when it is 0 and Form3 otherwise.
    ''' </summary>
    Public startpara As Integer = 0
    ''' <summary>
    ''' startwin, startupdate and startdlupdate are untyped, like confirmclose below. Each gets 1 or
    ''' 0 from its check box only in Form2_Closing, just before they are written as the lines of the
    ''' setting file.
    ''' </summary>
    Private startwin = 0
    Private startupdate = 0
    Private startdlupdate = 0
    ''' <summary>
    ''' 1 when a custom download folder is chosen, with its path in dosier2, and 0 for the default.
    ''' finiload fills both from setting2, and Button17 and Button18 change them. Form2_Closing
    ''' writes them back and copies the path to dldos.
    ''' </summary>
    Private dosier = 0
    Private confirmclose = 0
    Private dosier2 As String = ""

    Public vérification As Integer = 0
    ''' <summary>
    ''' Mirror of ChromeCheckbox4 as 1 or 0. It is the single line stored in setting3.
    ''' </summary>
    Private set2 As Integer = 0
    ''' <summary>
    ''' Failed tries of Timer2, Timer22 and Timer23 since their check began. At 10 the retries stop
    ''' and the user is told.
    ''' </summary>
    Private essais As Integer = 0

    ''' <summary>
    ''' InitializeComponent has to run first, since every handler and finiload reach controls it
    ''' creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base dispose sits in Finally so it still runs even if disposing a component throws.
        Try
            ' components stays Nothing when the designer added none, and is disposed only on an
            ' explicit Dispose, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes the three settings files into the controls. It is called by Form2_Load for a
    ''' logged-out user and by loadco2 for a logged-in one. Each file is optional: when it is
    ''' missing, the controls keep their designer state and the fields keep their last values. A
    ''' present file with fewer lines than are read below makes the array index throw, and that
    ''' exception goes to the caller.
    ''' </summary>
    Public Sub finiload()
        If IO.File.Exists(setting) Then
            Dim fichierset() As String = IO.File.ReadAllLines(setting)
            ' Each line is compared with the number 1, so VB converts the text to a number. "1"
            ' checks the box, "0" clears it, and text that is not numeric throws an
            ' InvalidCastException.
            ChromeCheckbox1.Checked = (fichierset(0) = 1)
            ChromeCheckbox2.Checked = (fichierset(1) = 1)
            ChromeCheckbox3.Checked = (fichierset(2) = 1)
            ChromeCheckbox5.Checked = (fichierset(3) = 1)
        End If
        ' ChromeCheckbox3 depends on ChromeCheckbox2 and can be changed only while ChromeCheckbox2
        ' is checked. The ChromeCheckbox2 click handler keeps this in step afterwards.
        ChromeCheckbox3.Enabled = ChromeCheckbox2.Checked

        If IO.File.Exists(setting2) Then
            Dim fichierset2() As String = IO.File.ReadAllLines(setting2)
            ' dosier is untyped, so it stores the line as text; the comparisons with 1 further
            ' down convert it to a number.
            dosier = fichierset2(0)
            ' The path line is read only when the flag line says a custom folder is set. This
            ' matches the one- or two-line layout that Form2_Closing writes.
            If dosier = 1 Then
                dosier2 = fichierset2(1)
            End If
        End If
        ' The label is refreshed even when setting2 is absent, from whatever dosier and dosier2
        ' already hold.
        If dosier = 1 Then
            Label17.Text = "dossier de téléchargement: " & dosier2
        Else
            Label17.Text = "dossier de téléchargement: par défaut"
        End If

        If IO.File.Exists(setting3) Then
            ' Only the first line counts. Assigning the text to the Integer field converts it, so
            ' a non-numeric line throws.
            set2 = IO.File.ReadAllLines(setting3)(0)
        End If
        ChromeCheckbox4.Checked = (set2 = 1)
    End Sub

    ''' <summary>
    ''' The chosen folder lives only in dosier and dosier2 until the form is closed with Yes to the
    ''' save question. Cancelling the dialog leaves the previous choice in place.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            dosier = 1
            dosier2 = FolderBrowserDialog1.SelectedPath
            Label17.Text = "dossier de téléchargement: " & dosier2
        End If
    End Sub

    ''' <summary>
    ''' Goes back to the default folder in memory. Form2_Closing then writes 0 to setting2 and
    ''' empties dldos, so dossiertéléchargement falls back to My Documents.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        dosier = 0
        dosier2 = ""
        Label17.Text = "dossier de téléchargement: par défaut"
    End Sub

    ''' <summary>
    ''' Same rule that finiload applies after loading.
    ''' </summary>
    Private Sub ChromeCheckbox2_Click(sender As Object, e As EventArgs) Handles ChromeCheckbox2.Click
        ChromeCheckbox3.Enabled = ChromeCheckbox2.Checked
    End Sub

    ''' <summary>
    ''' Only the field changes here; setting3 is written in Form2_Closing.
    ''' </summary>
    Private Sub ChromeCheckbox4_Click(sender As Object, e As EventArgs) Handles ChromeCheckbox4.Click
        If ChromeCheckbox4.Checked = True Then
            set2 = 1
        Else
            set2 = 0
        End If
    End Sub

    ''' <summary>
    ''' Form1.nouvelleversion decides the outcome. True opens Form14. False, or any exception (read
    ''' as no connection), puts a message on Button8 and disables it, and Timer1 restores the button
    ''' on its first tick.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            If Form1.nouvelleversion() Then
                Form14.Show()
            Else
                Button8.Text = "aucune mis a jour disponible"
                Button8.Enabled = False
                Timer1.Start()
            End If
        Catch ex As Exception
            Button8.Text = "vous n'êtes pas connectera internet"
            Button8.Enabled = False
            Timer1.Start()
        End Try
    End Sub


    Friend WithEvents Button21 As Button
    Friend WithEvents Timer28 As System.Windows.Forms.Timer
    Friend WithEvents Timer29 As System.Windows.Forms.Timer
    Friend WithEvents Button22 As Button
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer30 As System.Windows.Forms.Timer
    Friend WithEvents Button23 As Button

    ''' <summary>
    ''' Settings reach the controls on two paths: for a logged-in user through loadco, which ends in
    ''' finiload via loadco2, or directly through finiload for a logged-out one. When the ping
    ''' fails, the server reports maintenance, or any step throws, finiload is not reached and the
    ''' controls keep their designer state.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label8.Text = "votre version de lormerix downloaders: " & version
        ComboBox2.SelectedItem = "@gmail.com"

        Try
            ' The ping of a public host is the connectivity test. An exception from it lands in
            ' the Catch and shows the same balloon as a False result.
            If My.Computer.Network.Ping("www.google.fr") Then
                Dim clien As New WebClient


                ' The downloaded text is a server status flag compared with 1 below. Text that
                ' does not convert to a number throws and is shown as a connection problem.
                Dim temps2 = clien.DownloadString("http://files.example/downloads/server temps.txt")

                If temps2 = 1 Then
                    MsgBox("les serveur de lormerix downloaders sont en maintenance", MsgBoxStyle.Exclamation)
                Else
                    ' The first line of the connecter file tells whether a user is logged in;
                    ' PictureBox11 writes 0 to it on logout. A missing file throws here and also
                    ' ends in the connection balloon.
                    Dim fichierco() As String = IO.File.ReadAllLines(connecter)


                    If fichierco(0) = 1 Then
                        Panel2.Show()
                        Panel3.Show()
                        ' nomutilisateur also builds the server paths used by loadco, loadco2 and
                        ' every list and file action below.
                        Label15.Text = "compte de: " & nomutilisateur
                        loadco()


                    Else

                        ' Without a logged-in user the account tab is removed, so the list and
                        ' upload controls cannot be reached.
                        ChromeTabcontrol1.TabPages.Remove(TabPage6)
                        finiload()
                    End If

                End If
            Else
                ' Messages go through Form1's tray icon, so they appear even when this form is not
                ' in front.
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

    ''' <summary>
    ''' The close is not cancelled on either answer. Yes saves the settings, and both branches then
    ''' run the same startpara switch to bring the calling form back.
    ''' </summary>
    Private Sub Form2_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Dim réponse As MsgBoxResult

        réponse = MsgBox("voulez vous enregister ?", MsgBoxStyle.YesNo)

        If réponse = MsgBoxResult.Yes Then
            Dim cleUtilisateur As RegistryKey
            cleUtilisateur = Registry.CurrentUser

            Dim regkey As Microsoft.Win32.RegistryKey
            ' The per-user Run key is opened writable because a value may be added or removed
            ' below.
            regkey = cleUtilisateur.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

            Dim somEntrée1 = Nothing

            ' somEntrée1 records whether the Run value named after the product exists. The value
            ' is then written only when absent and deleted only when present, since DeleteValue on
            ' a missing name throws.
            If regkey.GetValue((Application.ProductName)) Is Nothing Then
                somEntrée1 = 0

            Else
                somEntrée1 = 1

            End If

            ' ChromeCheckbox1 drives the Run entry, and startwin records the same choice for the
            ' first line of setting.
            If ChromeCheckbox1.Checked = True Then
                startwin = 1

                If somEntrée1 = 0 Then
                    ' The Run value holds the path of the running executable.
                    regkey.SetValue(Application.ProductName, Application.ExecutablePath,
                                RegistryValueKind.String)
                End If

            Else
                startwin = 0


                If somEntrée1 = 1 Then
                    regkey.DeleteValue(Application.ProductName)
                End If

            End If

            ' ChromeCheckbox2 and ChromeCheckbox3 only become flags in the setting file; no other
            ' code here reads them.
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

            ' The four lines follow the order finiload reads them: ChromeCheckbox1,
            ' ChromeCheckbox2, ChromeCheckbox3, then ChromeCheckbox5. StreamWriter replaces the
            ' previous file content.
            Dim file2 = New System.IO.StreamWriter(setting)
            file2.WriteLine(startwin)
            file2.WriteLine(startupdate)
            file2.WriteLine(startdlupdate)
            file2.WriteLine(confirmclose)
            file2.Close()

            ' setting2 gets one line "0" for the default folder, or "1" followed by the path.
            ' dldos is updated at the same time, so dossiertéléchargement uses the new folder
            ' without a reload.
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


            ' Written on every save, independent of the other two files.
            Dim file3 = New System.IO.StreamWriter(setting3)
            file3.WriteLine(set2)
            file3.Close()

            MsgBox("les paramètre ont bien êtê enregister", MsgBoxStyle.Information)

            ' This block is repeated unchanged in the No branch below, so a change to the return
            ' logic must be made in both places.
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

    ''' <summary>
    ''' Keeps the calling form under this one while it is dragged. 0 moves Form1, and any other
    ''' value moves Form3, including 2, where Form28 is the form shown on close.
    ''' </summary>
    Private Sub Form2_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If startpara = 0 Then
            Form1.Location = Me.Location
        Else
            Form3.Location = Me.Location

        End If

    End Sub

    ''' <summary>
    ''' Closing this way still runs Form2_Closing and its save question.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One-shot timer: stopping first keeps the tick from firing again, then Button8 gets its
    ''' normal text back.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Button8.Text = "rechercher des mis a jours"
        Button8.Enabled = True
    End Sub

    ''' <summary>
    ''' First step of account creation, reached from Button15 once the fields are filled. It repeats
    ''' the connectivity and maintenance checks of Form2_Load and continues with vérificompte2 only
    ''' when both pass. Every failure here ends in a message, and nothing is created.
    ''' </summary>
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

    ''' <summary>
    ''' Checks that the pseudo in TextBox10 is free. The server's user folder names are mirrored as
    ''' empty local folders in dostemps, and Directory.Exists then does the comparison. The check
    ''' therefore follows the local file system's rules, which on Windows ignore case. essais is
    ''' reset so the Timer2 retries get a fresh count of ten.
    ''' </summary>
    Public Sub vérificompte2()
        essais = 0
        Try


            Dim requete = DirectCast(WebRequest.Create(ipserver & "utilisateur/"), FtpWebRequest)
            requete.Credentials = New NetworkCredential("ftp_user", passftp)
            requete.Method = WebRequestMethods.Ftp.ListDirectory
            Dim structureReponse = requete.GetResponse()
            Dim flux = New StreamReader(structureReponse.GetResponseStream())
            Dim fichier = flux.ReadLine()

            While fichier IsNot Nothing


                ' A listed name that is not a valid local folder name throws here, which is caught
                ' below and starts Timer2.
                IO.Directory.CreateDirectory(dostemps & fichier)

                fichier = flux.ReadLine()
            End While
            flux.Close()


            If IO.Directory.Exists(dostemps & TextBox10.Text) Then

                MsgBox("Le pseudo: " & TextBox10.Text & " est dêjâ utiliser", MsgBoxStyle.Critical)

                ' The cleanup removes every subfolder of dostemps, not just the mirrored ones;
                ' FileInfo is only used to get the last path segment. Directory.Delete is not
                ' recursive, so a subfolder that holds files throws, and the Catch turns that into
                ' a Timer2 retry.
                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)


                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next

            Else


                For Each fichieraz As String In IO.Directory.GetDirectories(dostemps)

                    Dim infoRep As New IO.FileInfo(fichieraz)

                    IO.Directory.Delete(dostemps & infoRep.Name)

                Next
                ' créercompte3 rejects names that are not valid as a local folder before anything
                ' is made on the server.
                créercompte3()

            End If
        Catch ex As Exception
            ' Any failure in the listing, the mirror or the cleanup is retried by Timer2, which
            ' counts failures in essais.
            Timer2.Start()
        End Try


    End Sub

    ''' <summary>
    ''' Creates the user's folder on the FTP server with MKD; GetResponse throws on an error reply.
    ''' On failure, Timer3 retries without a count.
    ''' </summary>
    Public Sub créercompte()
        Try


            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(ipserver & "utilisateur/" & TextBox10.Text), FtpWebRequest)


            Dim flux As Stream = Nothing


            request.Credentials = New NetworkCredential("ftp_user", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)


            ' The MKD response carries no data. The stream and response are closed so the
            ' connection is released.
            flux = response.GetResponseStream()


            flux.Close()
            response.Close()
            créercompte10()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Same check as vérificompte2, retried after a failure. Each further failure adds one to
    ''' essais and restarts the timer while essais is below 10. At most ten retries follow the first
    ''' attempt, then the user is told the account could not be created.
    ''' </summary>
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
            essais += 1
            If essais < 10 Then Timer2.Start() Else MsgBox("le compte: " & TextBox10.Text & " n'a pas pu êtê créer", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Retry of créercompte on a tick. It has no failure count, so it keeps trying until MKD
    ''' succeeds.
    ''' </summary>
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

    ''' <summary>
    ''' Builds the new account's starting files in dostemps, then hands them to the upload chain in
    ''' indexup. Six counters start at "0", each written by WriteLine so the file holds "0" plus a
    ''' line break. The password and the e-mail address are stored as Base64 of their DES
    ''' encryption, and mailpassoubli2 reverses both with the same key.
    ''' </summary>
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

        ' The same key bytes serve as both Key and IV. The DES Key setter accepts only 8 bytes, so
        ' this text has to encode to exactly 8 UTF-8 bytes or the assignment throws.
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
        ' TransformFinalBlock pads to whole 8-byte blocks. A 5-byte password gives 8 bytes and 12
        ' Base64 characters. An 8-byte password gets a full padding block, giving 16 bytes and 24
        ' characters.
        tableauCryptage = encrypteur.TransformFinalBlock(sourceBytes, 0, sourceBytes.Length)
        res = Convert.ToBase64String(tableauCryptage)

        ' TextBox14 becomes visible only after LinkLabel2 is clicked, so its visibility decides
        ' whether the domain comes from the typed text or from ComboBox2. mailcréer makes the same
        ' choice for the recipient.
        If TextBox14.Visible = True Then

            Dim res2 As String
            Dim sourceBytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox13.Text & TextBox14.Text)
            ' The provider is reused with the same Key and IV, so this value decrypts with the
            ' same parameters as the password.
            DES.Key = codageBytesCle
            DES.IV = codageBytesCle
            Dim encrypteur2 As ICryptoTransform
            Dim tableauCryptage2() As Byte
            encrypteur2 = DES.CreateEncryptor()
            tableauCryptage2 = encrypteur2.TransformFinalBlock(sourceBytes2, 0, sourceBytes2.Length)
            res2 = Convert.ToBase64String(tableauCryptage2)

            Dim file8 = New System.IO.StreamWriter(dostemps & "mail.txt")
            file8.WriteLine(res2)
            file8.Close()
        Else


            Dim res2 As String
            ' Without a typed domain, the local part from TextBox13 is joined with ComboBox2's
            ' text, which Form2_Load presets to its default domain item.
            Dim sourceBytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox13.Text & ComboBox2.Text)
            DES.Key = codageBytesCle
            DES.IV = codageBytesCle
            Dim encrypteur2 As ICryptoTransform
            Dim tableauCryptage2() As Byte
            encrypteur2 = DES.CreateEncryptor()
            tableauCryptage2 = encrypteur2.TransformFinalBlock(sourceBytes2, 0, sourceBytes2.Length)
            res2 = Convert.ToBase64String(tableauCryptage2)

            Dim file8 = New System.IO.StreamWriter(dostemps & "mail.txt")
            file8.WriteLine(res2)
            file8.Close()
        End If


        ' pass.txt is written last but uploaded before mail.txt; the upload order is fixed by the
        ' chain starting at indexup, not by the order here.
        Dim file9 = New System.IO.StreamWriter(dostemps & "pass.txt")
        file9.WriteLine(res)
        file9.Close()

        'sauvgarde d'image

        PictureBox7.Image.Save(dostemps & "\photo.png")

        ' Start of the upload chain; from here each step uploads one file and calls the next.
        indexup()

    End Sub

    ''' <summary>
    ''' Validates the pseudo by creating and immediately deleting a local folder with that name. A
    ''' name with characters Windows refuses in a path throws and shows the forbidden-character
    ''' message. créercompte handles its own errors, so the Catch here is reached only from this
    ''' local test. The wait cursor and the disabled Panel2 stay in place until créercomptefini2
    ''' restores them.
    ''' </summary>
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

    ''' <summary>
    ''' The upload chain runs index.php, admin.txt, vérification.txt, money.txt, pass.txt, mail.txt,
    ''' photo.png, level.txt, XP.txt and up.txt, then codecréer. Each step uploads one file from
    ''' dostemps into the user's folder, deletes the local copy and calls the next step. On failure
    ''' a step starts its own timer, whose tick repeats that step without a count. The local delete
    ''' comes after the upload, so a failed upload leaves the file in place for the retry.
    ''' </summary>
    Public Sub indexup()
        Try
            My.Computer.Network.UploadFile(dostemps & "index.php", ipserver & "utilisateur/" & TextBox10.Text & "/index.php")
            IO.File.Delete(dostemps & "index.php")

            adminup()
        Catch ex As Exception
            Timer4.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Same body as indexup; Timer4 restarts itself until the upload works.
    ''' </summary>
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
    ''' <summary>
    ''' The admin.txt step, same pattern as indexup, with Timer5 as its retry.
    ''' </summary>
    Public Sub adminup()

        Try
            My.Computer.Network.UploadFile(dostemps & "admin.txt", ipserver & "utilisateur/" & TextBox10.Text & "/admin.txt")
            IO.File.Delete(dostemps & "admin.txt")

            vérificationup()
        Catch ex As Exception
            Timer5.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retry of adminup's body, without a count.
    ''' </summary>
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
    ''' <summary>
    ''' The vérification.txt step; Timer6 retries it.
    ''' </summary>
    Public Sub vérificationup()

        Try
            My.Computer.Network.UploadFile(dostemps & "vérification.txt", ipserver & "utilisateur/" & TextBox10.Text & "/vérification.txt")
            IO.File.Delete(dostemps & "vérification.txt")

            moneyup()
        Catch ex As Exception
            Timer6.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retry of vérificationup's body, without a count.
    ''' </summary>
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

    ''' <summary>
    ''' The money.txt step; Timer7 retries it.
    ''' </summary>
    Public Sub moneyup()

        Try
            My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "utilisateur/" & TextBox10.Text & "/money.txt")
            IO.File.Delete(dostemps & "money.txt")

            passup()
        Catch ex As Exception
            Timer7.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retry of moneyup's body, without a count.
    ''' </summary>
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

    ''' <summary>
    ''' The pass.txt step carries the encrypted password made in créercompte2; Timer8 retries it.
    ''' </summary>
    Public Sub passup()
        Try
            My.Computer.Network.UploadFile(dostemps & "pass.txt", ipserver & "utilisateur/" & TextBox10.Text & "/pass.txt")
            IO.File.Delete(dostemps & "pass.txt")

            mailup()
        Catch ex As Exception
            Timer8.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Retry of passup's body, without a count.
    ''' </summary>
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

    ''' <summary>
    ''' The mail.txt step; Timer9 retries it.
    ''' </summary>
    Public Sub mailup()
        Try
            My.Computer.Network.UploadFile(dostemps & "mail.txt", ipserver & "utilisateur/" & TextBox10.Text & "/mail.txt")

            IO.File.Delete(dostemps & "mail.txt")


            photoup()
        Catch ex As Exception
            Timer9.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Retry of mailup's body, without a count.
    ''' </summary>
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

    ''' <summary>
    ''' Uploads the picture saved from PictureBox7 in créercompte2; Timer10 retries it.
    ''' </summary>
    Public Sub photoup()
        Try
            My.Computer.Network.UploadFile(dostemps & "photo.png", ipserver & "utilisateur/" & TextBox10.Text & "/photo.png")
            IO.File.Delete(dostemps & "photo.png")

            levelup()
        Catch ex As Exception
            Timer10.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Stops first so only one retry is pending, then reruns photoup, whose own Catch starts
    ''' Timer10 again on a new failure.
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        Timer10.Stop()
        photoup()
    End Sub

    ''' <summary>
    ''' The level.txt step; Timer11 retries it.
    ''' </summary>
    Public Sub levelup()
        Try
            My.Computer.Network.UploadFile(dostemps & "level.txt", ipserver & "utilisateur/" & TextBox10.Text & "/level.txt")
            IO.File.Delete(dostemps & "level.txt")

            XPup()
        Catch ex As Exception
            Timer11.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Stops first, then reruns levelup, which restarts Timer11 itself on failure.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        Timer11.Stop()
        levelup()
    End Sub

    ''' <summary>
    ''' The XP.txt step; Timer12 retries it.
    ''' </summary>
    Public Sub XPup()
        Try
            My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "utilisateur/" & TextBox10.Text & "/XP.txt")
            IO.File.Delete(dostemps & "XP.txt")

            upup()
        Catch ex As Exception
            Timer12.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Stops first, then reruns XPup, which restarts Timer12 itself on failure.
    ''' </summary>
    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        Timer12.Stop()
        XPup()
    End Sub

    ''' <summary>
    ''' The last upload of the chain. codecréer runs inside this Try, so an exception from its file
    ''' writes is caught here and starts Timer14.
    ''' </summary>
    Public Sub upup()
        Try
            My.Computer.Network.UploadFile(dostemps & "up.txt", ipserver & "utilisateur/" & TextBox10.Text & "/up.txt")
            IO.File.Delete(dostemps & "up.txt")

            codecréer()
        Catch ex As Exception
            Timer14.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Stops first, then reruns upup, which restarts Timer14 itself on failure.
    ''' </summary>
    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        Timer14.Stop()
        upup()
    End Sub

    ''' <summary>
    ''' Draws three recovery codes of 10 characters from the 36 symbols in caractère. Next(36)
    ''' returns an index from 0 to 35, so 0 gives A and 35 gives 9. One Random serves all draws, so
    ''' all three codes come from one seeded sequence. Each code goes to its own file, named with
    ''' its number and the pseudo, which mailcréer attaches and cryptecode reads back.
    ''' </summary>
    Public Sub codecréer()
        'trois code de récupération aléatoire, envoyer par mail puis crypter par cryptecode
        Dim caractère As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim aléatoire As New Random

        For i As Integer = 1 To 3
            Dim code As String = ""
            For j As Integer = 1 To 10
                code = code & caractère(aléatoire.Next(caractère.Length))
            Next

            Dim sw As New StreamWriter(dostemps & "code " & i & " de récupération " & TextBox10.Text & ".txt")
            sw.WriteLine(code)
            sw.Close()
        Next

        mailenvoie()
    End Sub

    ''' <summary>
    ''' mailcréer calls cryptecode after sending, all inside this Try. An exception from either
    ''' restarts Timer15, which runs mailcréer again from the start and so sends the mail again.
    ''' </summary>
    Public Sub mailenvoie()
        Try
            mailcréer()
        Catch ex As Exception
            Timer15.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Repeats mailenvoie without a count.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        Timer15.Stop()
        mailenvoie()
    End Sub

    ''' <summary>
    ''' Only emptiness is checked here. Name validity is checked by créercompte3 and availability by
    ''' vérificompte2.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        If TextBox10.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
        ElseIf TextBox11.Text = "" Then
            MsgBox("merci d'entrer un mots de passe", MsgBoxStyle.Critical)
        ElseIf TextBox13.Text = "" Then
            MsgBox("merci d'entrer une adresse mail", MsgBoxStyle.Critical)
        Else
            vérificompte()
        End If
    End Sub

    ''' <summary>
    ''' After this, TextBox14.Visible is the flag that créercompte2 and mailcréer read; nothing
    ''' shown here switches it back.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ComboBox2.Hide()
        TextBox14.Show()
    End Sub

    ''' <summary>
    ''' The image is kept for créercompte2, which saves it as photo.png. Image.FromFile keeps the
    ''' source file open while the image lives.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            PictureBox7.Image = Image.FromFile(OpenFileDialog2.FileName)
        End If
    End Sub

    ''' <summary>
    ''' The dialog and the upload run in Timer16's tick, which also serves as its retry.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Timer16.Start()
    End Sub

    ''' <summary>
    ''' Logout. connecter gets 0, so the next Form2_Load treats the user as logged out;
    ''' nomutilisateur is emptied and Form1.enleverphoto is called.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Dim file1 = New System.IO.StreamWriter(connecter)
        file1.WriteLine(0)
        file1.Close()

        nomutilisateur = ""
        Form1.enleverphoto()
        ChromeTabcontrol1.TabPages.Remove(TabPage6)
    End Sub

    ''' <summary>
    ''' Reloads the profile, the lists and the settings through loadco.
    ''' </summary>
    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        loadco()
    End Sub

    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox

    ''' <summary>
    ''' Replaces the profile picture. Form1's image was loaded from photo.png with Image.FromFile,
    ''' which holds the file open, so it is disposed first or the delete below would fail. The new
    ''' picture is saved to doscompte, shown on Form1 from that file, and uploaded to the user's
    ''' folder. An upload failure restarts Timer16, whose next tick opens the file dialog again.
    ''' </summary>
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

    ''' <summary>
    ''' Creates the liste folder inside the new user's folder; loadco2 later lists it to find the
    ''' user's lists. Timer17 retries this without a count.
    ''' </summary>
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

    ''' <summary>
    ''' Creates the folder that upcode fills with the encrypted recovery codes. créercompte2 runs
    ''' inside this Try, so an exception from its file writes, encryption or picture save lands
    ''' here. That starts Timer18, which repeats the MKD before calling créercompte2 again.
    ''' </summary>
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

    ''' <summary>
    ''' Retry of créercompte10 without a count; success continues with créercompte11.
    ''' </summary>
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

    ''' <summary>
    ''' Retry of créercompte11 without a count; success continues with créercompte2.
    ''' </summary>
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

    ''' <summary>
    ''' Sends the welcome mail with the three plain recovery codes attached. The two branches differ
    ''' only in the recipient's domain: TextBox14's text when it is visible, otherwise ComboBox2's
    ''' selected item. Send is synchronous, so cryptecode starts only after the server accepts the
    ''' message, and any exception skips it.
    ''' </summary>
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
            ' Port is an Integer, so the string converts implicitly. With EnableSsl set,
            ' SmtpClient upgrades the connection with STARTTLS before sending the credentials.
            MonServeurSmtp.Port = "587"
            MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", passmail2)
            MonServeurSmtp.EnableSsl = True
            Dim MaPieceJointe As New System.Net.Mail.Attachment(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe2 As New System.Net.Mail.Attachment(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
            Dim MaPieceJointe3 As New System.Net.Mail.Attachment(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")
            MonEmail.Attachments.Add(MaPieceJointe)
            MonEmail.Attachments.Add(MaPieceJointe2)
            MonEmail.Attachments.Add(MaPieceJointe3)
            MonServeurSmtp.Send(MonEmail)
            ' Disposing the attachments closes the code files they opened. cryptecode needs those
            ' files closed before it deletes and rewrites them.
            MonEmail.Attachments.Dispose()
            cryptecode()
        Else
            Dim MonEmail As New MailMessage()


            Dim MonServeurSmtp As New System.Net.Mail.SmtpClient("mail51.lwspanel.com")

            Dim destinataire
            ' destinataire is untyped here. When no item is selected, SelectedItem is Nothing and
            ' the join leaves only TextBox13's text.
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
            MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", passmail2)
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

    ''' <summary>
    ''' Replaces the three plain recovery codes with their encrypted form, then starts upcode. The
    ''' first line of each file is read before every file in dostemps is deleted, so the upload that
    ''' follows sees only the three rewritten code files. Each code uses the same DES key and IV as
    ''' the password: a 10-character code becomes 16 bytes after padding and 24 Base64 characters.
    ''' </summary>
    Public Sub cryptecode()

        Dim strings As String() = System.IO.File.ReadAllLines(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
        Dim strings2 As String() = System.IO.File.ReadAllLines(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
        Dim strings3 As String() = System.IO.File.ReadAllLines(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")

        Dim passstr As String = strings(0)
        Dim passstr2 As String = strings2(0)
        Dim passstr3 As String = strings3(0)

        ' The path is rebuilt from dostemps and the file name, which gives the same path as
        ' _fichier.
        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next

        Dim c1BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr)
        Dim c1BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c1 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c1.Key = c1BytesCle
        c1.IV = c1BytesCle

        ' The blocks for codes 2 and 3 repeat this one with their own code; only the variable
        ' names and the file number differ.
        Dim encrypteur1 As System.Security.Cryptography.ICryptoTransform = c1.CreateEncryptor()
        Dim c1BytesCrypted() As Byte = encrypteur1.TransformFinalBlock(c1BytesPass, 0, c1BytesPass.Length)
        Dim c1Crypter As String = Convert.ToBase64String(c1BytesCrypted)

        Dim sw1 As New StreamWriter(dostemps & "code 1 de récupération " & TextBox10.Text & ".txt")
        sw1.WriteLine(c1Crypter)
        sw1.Close()

        Dim c2BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr2)
        Dim c2BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c2 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c2.Key = c2BytesCle
        c2.IV = c2BytesCle

        Dim encrypteur2 As System.Security.Cryptography.ICryptoTransform = c2.CreateEncryptor()
        Dim c2BytesCrypted() As Byte = encrypteur2.TransformFinalBlock(c2BytesPass, 0, c2BytesPass.Length)
        Dim c2Crypter As String = Convert.ToBase64String(c2BytesCrypted)

        Dim sw2 As New StreamWriter(dostemps & "code 2 de récupération " & TextBox10.Text & ".txt")
        sw2.WriteLine(c2Crypter)
        sw2.Close()

        Dim c3BytesPass() As Byte = System.Text.Encoding.UTF8.GetBytes(passstr3)
        Dim c3BytesCle() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim c3 As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        c3.Key = c3BytesCle
        c3.IV = c3BytesCle

        Dim encrypteur3 As System.Security.Cryptography.ICryptoTransform = c3.CreateEncryptor()
        Dim c3BytesCrypted() As Byte = encrypteur3.TransformFinalBlock(c3BytesPass, 0, c3BytesPass.Length)
        Dim c3Crypter As String = Convert.ToBase64String(c3BytesCrypted)

        Dim sw3 As New StreamWriter(dostemps & "code 3 de récupération " & TextBox10.Text & ".txt")
        sw3.WriteLine(c3Crypter)
        sw3.Close()

        upcode()
    End Sub

    ''' <summary>
    ''' Uploads every file found in dostemps into the user's recovery-code folder; after cryptecode
    ''' these are the three encrypted code files. A failure restarts Timer19, which uploads the
    ''' whole set again from the first file.
    ''' </summary>
    Public Sub upcode()
        Try
            For Each _fichier As String In IO.Directory.GetFiles(dostemps)
                Dim fic As New System.IO.FileInfo(_fichier)
                My.Computer.Network.UploadFile(dostemps & fic.Name, ipserver & "utilisateur/" & TextBox10.Text & "/code de récupération/" & fic.Name)
            Next
            ' créercomptefini2 runs inside this Try, so an exception in its cleanup also restarts
            ' Timer19.
            créercomptefini2()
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
            créercomptefini2()
        Catch ex As Exception
            Timer19.Start()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Last step of account creation. It empties dostemps, undoes the wait cursor and the disabled
    ''' Panel2 set in créercompte3, shows a confirmation, and hides the registration panel.
    ''' </summary>
    Public Sub créercomptefini2()

        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next
        Panel2.Enabled = True
        Me.UseWaitCursor = False
        MsgBox("le comtpe: " & TextBox10.Text & " a bien êtê créer", MsgBoxStyle.Information)
        Panel2.Hide()
    End Sub

    ''' <summary>
    ''' Forgotten-password request for the pseudo in TextBox8; vérificomptemail checks that it
    ''' exists before anything is downloaded.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If TextBox8.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
            Exit Sub
        Else
            vérificomptemail()
        End If
    End Sub

    ''' <summary>
    ''' Second download of the forgotten-password chain: mail.txt, read over the site address ipsite
    ''' rather than over FTP. mailpassoubli2 runs inside this Try, so its own exceptions, from
    ''' decryption or sending, also restart Timer21, which downloads again and retries without a
    ''' count.
    ''' </summary>
    Public Sub mailpassoubli()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/mail.txt", dostemps & "mail.txt")
            mailpassoubli2()
        Catch ex As Exception
            Timer21.Start()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Retry of the pass.txt download from vérificomptemail2; on success the chain continues with
    ''' mailpassoubli.
    ''' </summary>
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

    ''' <summary>
    ''' Retry of mailpassoubli's body, without a count.
    ''' </summary>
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
    ''' <summary>
    ''' Reads pass.txt and mail.txt from dostemps and reverses créercompte2's encoding on each:
    ''' Base64 decode, then DES decrypt with the same key as Key and IV, which strips the padding.
    ''' It then mails the password to the decrypted address. For example, a 12-character Base64 line
    ''' gives 8 bytes, which decrypt to the original text of up to 7 bytes. Files in dostemps are
    ''' deleted only after Send succeeds.
    ''' </summary>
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
        MonServeurSmtp.Credentials = New Net.NetworkCredential("noreply@produit.example", passmail2)
        MonServeurSmtp.EnableSsl = True
        MonServeurSmtp.Send(MonEmail)

        For Each _fichier As String In IO.Directory.GetFiles(dostemps)
            Dim fic As New System.IO.FileInfo(_fichier)
            System.IO.File.Delete(dostemps & fic.Name)
        Next

        MsgBox("le mots de passe vous a êtê envoyer par mail", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Same mirror-and-test as vérificompte2, for the pseudo in TextBox8. vérificomptemail2 runs
    ''' before the cleanup and, when no download fails, sends the mail before the mirrored folders
    ''' are removed. mailpassoubli2 deletes only files, so the folders survive it. Failures go to
    ''' Timer22 and are counted in essais after this reset.
    ''' </summary>
    Public Sub vérificomptemail()
        essais = 0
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
                vérificomptemail2()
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
    ''' <summary>
    ''' First download of the chain: pass.txt, over the site address; mailpassoubli follows for
    ''' mail.txt. A failure starts Timer20 and returns normally, so vérificomptemail still runs its
    ''' folder cleanup.
    ''' </summary>
    Public Sub vérificomptemail2()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox8.Text & "/pass.txt", dostemps & "pass.txt")
            mailpassoubli()
        Catch ex As Exception
            Timer20.Start()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Retry of vérificomptemail. After ten counted failures it gives up with a message.
    ''' </summary>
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
                vérificomptemail2()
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
            essais += 1
            If essais < 10 Then Timer22.Start() Else MsgBox("le mots de passe n'a pas pu êtê envoyer", MsgBoxStyle.Critical)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same existence check for TextBox8's pseudo, then opens Form18 modally when the pseudo is
    ''' found. ShowDialog blocks, so the mirrored folders stay in dostemps until Form18 is closed.
    ''' Failures go to Timer23 with a count of ten.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        If TextBox8.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
        Else
            essais = 0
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

    ''' <summary>
    ''' Retry of LinkLabel4's check, with the same limit of ten counted failures as Timer22.
    ''' </summary>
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
            essais += 1
            If essais < 10 Then Timer23.Start() Else MsgBox("le pseudo: " & TextBox8.Text & " n'a pas pu êtê vérifier", MsgBoxStyle.Critical)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Downloads the logged-in user's profile over the site address: the photo, then four counters,
    ''' then continues with loadco2. The image is decoded from a MemoryStream that is left open, as
    ''' Image.FromStream needs its stream for the life of the image. Any failure shows the
    ''' connection balloon, and loadco2 and finiload are not reached.
    ''' </summary>
    Public Sub loadco()
        Try
            Dim clien As New WebClient
            Dim photo() As Byte = clien.DownloadData(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/photo.png")
            PictureBox8.Image = Image.FromStream(New MemoryStream(photo))

            Dim money = clien.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt")
            Dim XP = clien.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt")
            Dim level = clien.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/level.txt")
            Dim up = clien.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/up.txt")

            ' The counter files end with a line break from WriteLine, so each value is trimmed
            ' before display.
            Label16.Text = "PB'S: " & money.Trim() & "    XP: " & XP.Trim() & "    niveau: " & level.Trim() & vbCrLf & "fichier en ligne: " & up.Trim()

            loadco2()
        Catch ex As Exception
            Form1.NotifyIcon1.BalloonTipTitle = "compte"
            Form1.NotifyIcon1.BalloonTipText = "vous n'êtes pas connectera internet"
            Form1.NotifyIcon1.ShowBalloonTip(1)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the folders under the user's liste folder into ComboBox4; each folder is one list.
    ''' Without any list, the list and upload controls are hidden. Otherwise the first list is
    ''' selected so the list actions have a target. Both paths end with finiload. A failure starts
    ''' Timer24, so the settings wait until a listing succeeds.
    ''' </summary>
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

    Private Sub Timer24_Tick(sender As Object, e As EventArgs) Handles Timer24.Tick
        Timer24.Stop()
        loadco2()
    End Sub

    ' The list shown in ListBox1, the online file the steps below work on, and what the up.txt
    ' step adds and then says.
    Private listeaffichée As String = ""
    Private fichierenligne As String = ""
    Private upplus As Integer = 0
    Private upmessage As String = ""

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Form21.ShowDialog()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        afficherliste()
    End Sub

    ''' <summary>
    ''' Shows the files of the list selected in ComboBox4. The name is kept in listeaffichée so
    ''' download and delete work on the list that was displayed, even if ComboBox4 changes
    ''' afterwards. The ListBox is cleared first, so it stays empty during Timer25 retries.
    ''' </summary>
    Public Sub afficherliste()
        ListBox1.Items.Clear()
        Try
            listeaffichée = ComboBox4.SelectedItem
            For Each fichier In listeftp(ipserver & "utilisateur/" & nomutilisateur & "/liste/" & listeaffichée & "/")
                ListBox1.Items.Add(fichier)
            Next
        Catch ex As Exception
            Timer25.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer25_Tick(sender As Object, e As EventArgs) Handles Timer25.Tick
        Timer25.Stop()
        afficherliste()
    End Sub

    ''' <summary>
    ''' Deletion needs a Yes. supprimerliste then removes every file folder of the list before the
    ''' list itself.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim réponse As MsgBoxResult
        réponse = MsgBox("voulez vous vraiment supprimer la liste: " & ComboBox4.SelectedItem & " et ses fichiers ?", MsgBoxStyle.YesNo)
        If réponse = MsgBoxResult.Yes Then
            supprimerliste()
        End If
    End Sub

    ''' <summary>
    ''' Works on ComboBox4's current selection, unlike supprimerfichier, which uses listeaffichée.
    ''' Each file folder goes through supprimerdossier, then the emptied list folder is removed. For
    ''' example, a list of three files with up.txt at 5 leaves up.txt at 2. A failure restarts
    ''' Timer26, which repeats from a new listing.
    ''' </summary>
    Public Sub supprimerliste()
        Try
            Dim dossier As String = ipserver & "utilisateur/" & nomutilisateur & "/liste/" & ComboBox4.SelectedItem
            Dim fichiers = listeftp(dossier & "/")
            For Each fichier In fichiers
                supprimerdossier(dossier & "/" & fichier)
            Next
            commandeftp(dossier, WebRequestMethods.Ftp.RemoveDirectory)
            ListBox1.Items.Clear()
            ' up.txt counts the member's online files, so it loses the files of the list.
            upplus = -fichiers.Count
            upmessage = "la liste: " & ComboBox4.SelectedItem & " a bien êtê supprimer"
            modifup()
            loadco2()
        Catch ex As Exception
            Timer26.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer26_Tick(sender As Object, e As EventArgs) Handles Timer26.Tick
        Timer26.Stop()
        supprimerliste()
    End Sub

    ''' <summary>
    ''' TextBox15's text doubles as the chosen path and as the placeholder "choisir un fichier",
    ''' which PictureBox9 tests and misenligne2 restores.
    ''' </summary>
    Private Sub TextBox15_Click(sender As Object, e As EventArgs) Handles TextBox15.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox15.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Form7.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the file name is kept. It names both the online file's folder and the file inside it.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        If TextBox15.Text = "choisir un fichier" Then
            MsgBox("merci de choisir un fichier", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        fichierenligne = IO.Path.GetFileName(TextBox15.Text)
        misenligne()
    End Sub

    ''' <summary>
    ''' Creates one folder per online file under the selected list, then misenligne2 fills it. A
    ''' failed MKD restarts Timer27 without a count.
    ''' </summary>
    Public Sub misenligne()
        Try
            commandeftp(ipserver & "utilisateur/" & nomutilisateur & "/liste/" & ComboBox4.SelectedItem & "/" & fichierenligne, WebRequestMethods.Ftp.MakeDirectory)
            misenligne2()
        Catch ex As Exception
            Timer27.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer27_Tick(sender As Object, e As EventArgs) Handles Timer27.Tick
        Timer27.Stop()
        misenligne()
    End Sub

    ''' <summary>
    ''' Fills the file's folder with the file itself, the images found in dostemps's imges folder,
    ''' and image.txt holding their count. That folder is created first, so GetFiles works even when
    ''' no image was added. For example, two images give image1.png, image2.png and image.txt with
    ''' 2, while no images give image.txt with 0. A failure restarts Timer28, which uploads
    ''' everything again.
    ''' </summary>
    Public Sub misenligne2()
        Try
            Dim dossier As String = ipserver & "utilisateur/" & nomutilisateur & "/liste/" & ComboBox4.SelectedItem & "/" & fichierenligne & "/"
            My.Computer.Network.UploadFile(TextBox15.Text, dossier & fichierenligne)

            ' The images of Form7 become image1.png to imageN.png, in the order Form7 lists them.
            IO.Directory.CreateDirectory(dostemps & "\imges\")
            Dim nimage As Integer = 0
            For Each fichier In IO.Directory.GetFiles(dostemps & "\imges\")
                nimage = nimage + 1
                My.Computer.Network.UploadFile(fichier, dossier & "image" & nimage & ".png")
            Next

            Dim file1 = New System.IO.StreamWriter(dostemps & "image.txt")
            file1.WriteLine(nimage)
            file1.Close()
            My.Computer.Network.UploadFile(dostemps & "image.txt", dossier & "image.txt")
            IO.File.Delete(dostemps & "image.txt")

            For Each fichier In IO.Directory.GetFiles(dostemps & "\imges\")
                IO.File.Delete(fichier)
            Next
            TextBox15.Text = "choisir un fichier"

            ' upplus and upmessage are how this step passes its change and its message to modifup.
            upplus = 1
            upmessage = "le fichier: " & fichierenligne & " a bien êtê mis en ligne"
            modifup()
            afficherliste()
        Catch ex As Exception
            Timer28.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer28_Tick(sender As Object, e As EventArgs) Handles Timer28.Tick
        Timer28.Stop()
        misenligne2()
    End Sub

    ''' <summary>
    ''' Adds upplus to the member's up.txt on the server, then says upmessage.
    ''' </summary>
    Public Sub modifup()
        ' Read-modify-write of up.txt: downloaded over the site address, changed by upplus,
        ' uploaded over FTP. The local copy is deleted first because the two-argument DownloadFile
        ' does not overwrite an existing file, and File.Delete is silent when the file is absent.
        ' For example, "4" with upplus 1 becomes 5, and with upplus -3 it becomes 1. A failure
        ' restarts Timer29 with the same upplus.
        Try
            IO.File.Delete(dostemps & "up.txt")
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/up.txt", dostemps & "up.txt")
            Dim up As String() = IO.File.ReadAllLines(dostemps & "up.txt")
            Dim file1 = New System.IO.StreamWriter(dostemps & "up.txt")
            ' CInt converts the first line; a non-numeric value throws and goes to the retry.
            file1.WriteLine(CInt(up(0)) + upplus)
            file1.Close()
            My.Computer.Network.UploadFile(dostemps & "up.txt", ipserver & "utilisateur/" & nomutilisateur & "/up.txt")
            IO.File.Delete(dostemps & "up.txt")
            MsgBox(upmessage, MsgBoxStyle.Information)
        Catch ex As Exception
            Timer29.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer29_Tick(sender As Object, e As EventArgs) Handles Timer29.Tick
        Timer29.Stop()
        modifup()
    End Sub

    ''' <summary>
    ''' The selected name becomes fichierenligne. The list comes from listeaffichée, set when the
    ''' list was shown.
    ''' </summary>
    Private Sub TéléchargerLeFichierSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TéléchargerLeFichierSelectionnezToolStripMenuItem.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("merci de selectionner un fichier", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        fichierenligne = ListBox1.SelectedItem
        téléchargerfichier()
    End Sub

    ''' <summary>
    ''' Each online file sits in a folder with its own name, so the name appears twice in the
    ''' address. The arguments after the destination are an empty user name and password, no
    ''' progress dialog, a 100000 ms timeout, and overwrite of an existing local file. Failures
    ''' restart Timer30 without a count.
    ''' </summary>
    Public Sub téléchargerfichier()
        Try
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/liste/" & listeaffichée & "/" & fichierenligne & "/" & fichierenligne, dossiertéléchargement() & "\" & fichierenligne, "", "", False, 100000, True)
            MsgBox("le fichier: " & fichierenligne & " a bien êtê télécharger", MsgBoxStyle.Information)
        Catch ex As Exception
            Timer30.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick
        Timer30.Stop()
        téléchargerfichier()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before supprimerfichier removes the file's whole folder.
    ''' </summary>
    Private Sub SupprimerLeFichierSelectionnezToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerLeFichierSelectionnezToolStripMenuItem.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("merci de selectionner un fichier", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim réponse As MsgBoxResult
        réponse = MsgBox("voulez vous vraiment supprimer le fichier: " & ListBox1.SelectedItem & " ?", MsgBoxStyle.YesNo)
        If réponse = MsgBoxResult.Yes Then
            fichierenligne = ListBox1.SelectedItem
            supprimerfichier()
        End If
    End Sub

    ''' <summary>
    ''' Removes the file's folder, with its images and image.txt, from the list in listeaffichée. It
    ''' then lowers up.txt by one and refreshes the ListBox. A failure restarts Timer13.
    ''' </summary>
    Public Sub supprimerfichier()
        Try
            supprimerdossier(ipserver & "utilisateur/" & nomutilisateur & "/liste/" & listeaffichée & "/" & fichierenligne)
            upplus = -1
            upmessage = "le fichier: " & fichierenligne & " a bien êtê supprimer"
            modifup()
            afficherliste()
        Catch ex As Exception
            Timer13.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        Timer13.Stop()
        supprimerfichier()
    End Sub

    ''' <summary>
    ''' The names in an FTP folder (its address ends with "/").
    ''' </summary>
    Public Function listeftp(dossier As String) As List(Of String)
        ' NLST returns one name per line. Reading until ReadLine gives Nothing collects them, and
        ' an empty folder gives an empty list. An FTP error throws from GetResponse to the caller,
        ' which starts its retry timer.
        Dim readRequest4 As FtpWebRequest = FtpWebRequest.Create(dossier)
        readRequest4.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        readRequest4.Method = WebRequestMethods.Ftp.ListDirectory
        Dim reader4 As StreamReader
        reader4 = New StreamReader(readRequest4.GetResponse.GetResponseStream)
        Dim noms As New List(Of String)
        Dim fileName4 As String = reader4.ReadLine
        Do While Not fileName4 Is Nothing
            noms.Add(fileName4)
            fileName4 = reader4.ReadLine
        Loop
        reader4.Close()
        Return noms
    End Function

    ''' <summary>
    ''' The download folder of the settings, My Documents when none is chosen.
    ''' </summary>
    Public Function dossiertéléchargement() As String
        ' dldos is set by Form2_Closing, where "" stands for the default folder.
        If dldos = "" Then
            Return My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        Return dldos
    End Function

    ''' <summary>
    ''' Sends one FTP command that carries no data, such as MKD, RMD or DELE. An error reply makes
    ''' GetResponse throw, which is what the callers' Catch blocks use to start their retries.
    ''' </summary>
    Public Sub commandeftp(chemin As String, commande As String)
        Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(chemin), FtpWebRequest)
        ftpRequest.Credentials = New NetworkCredential("utilisateur_ftp", passftp)
        ftpRequest.Method = commande
        Dim response As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
        response.Close()
    End Sub

    ''' <summary>
    ''' Deletes one online file's folder (address without the final "/") and the files in it.
    ''' </summary>
    Public Sub supprimerdossier(dossier As String)
        ' Files are deleted first, since FTP servers generally refuse RMD on a folder that still
        ' holds files.
        For Each fichier In listeftp(dossier & "/")
            commandeftp(dossier & "/" & fichier, WebRequestMethods.Ftp.DeleteFile)
        Next
        commandeftp(dossier, WebRequestMethods.Ftp.RemoveDirectory)
    End Sub

End Class
