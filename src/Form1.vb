Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Configuration

Public Class Form1
    Public misdl As Integer = 0
    ''' <summary>
    ''' When this is 1, closing the window starts the updater program from dosmisajour (see
    ''' Form1_Closing).
    ''' </summary>
    Public misdlfini As Integer = 0

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Directory.CreateDirectory(dosparamètre)
        Directory.CreateDirectory(doscompte)
        Directory.CreateDirectory(dostemps & "imges")
        Directory.CreateDirectory(dosmisajour)
        Directory.CreateDirectory(dosrepertoire & "\calandar")
        ' Each of the days 01 to 25 gets a calendar file holding 0 when it is missing; files that
        ' already exist keep their content.
        For jour = 1 To 25
            If Not File.Exists(dosrepertoire & "\calandar\" & jour.ToString("00") & ".txt") Then
                File.WriteAllLines(dosrepertoire & "\calandar\" & jour.ToString("00") & ".txt", {"0"})
            End If
        Next
        If Not File.Exists(connecter) Then File.WriteAllLines(connecter, {"0"})
        If Not File.Exists(setting) Then File.WriteAllLines(setting, {"0", "0", "0", "0"})
        If Not File.Exists(setting2) Then File.WriteAllLines(setting2, {"0"})
        If Not File.Exists(setting3) Then File.WriteAllLines(setting3, {"0"})

        ipserver = ConfigurationManager.AppSettings("ipserver")
        passftp = ConfigurationManager.AppSettings("passftp")
        passmail = ConfigurationManager.AppSettings("passmail")
        passmail2 = ConfigurationManager.AppSettings("passmail2")

        ' The first line of connecter is 1 once Form3.connexion has run; the name then comes from
        ' compte, and the photo is loaded with Image.FromFile, which keeps photo.png open until
        ' enleverphoto.
        If File.ReadAllLines(connecter)(0) = 1 Then
            nomutilisateur = File.ReadAllLines(compte)(0)
            PictureBox11.Image = Image.FromFile(doscompte & "photo.png")
        End If

        Dim dossier() As String = File.ReadAllLines(setting2)
        ' The second line, the download folder, is read only when the first line is 1, so the
        ' one-line default file never reaches dossier(1).
        If dossier(0) = 1 Then
            dldos = dossier(1)
        End If

        Form6.Show()

        If File.ReadAllLines(setting)(1) = 1 Then
            misajour()
        End If
    End Sub

    ''' <summary>
    ''' Compares the newest version on the update server with this one: newer and startdlupdate = 1
    ''' fetches it silently (Form15), newer otherwise shows NotifyIcon2.
    ''' </summary>
    Sub misajour()
        ' Any failure, from the download to a version string System.Version cannot parse, starts
        ' Timer2, whose tick stops it and calls this again, repeating until one attempt gets
        ' through.
        Try
            If nouvelleversion() Then
                If File.ReadAllLines(setting)(2) = 1 Then
                    Form15.Show()
                Else
                    NotifyIcon2.Visible = True
                End If
            End If
        Catch ex As Exception
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' True when version.txt on the update server names a newer version than this one (Form2's
    ''' "rechercher des mis a jours" asks it too).
    ''' </summary>
    Public Function nouvelleversion() As Boolean
        Dim client As New WebClient
        Dim nouvelle = client.DownloadString("http://updates.example/lormerix downloaders/version.txt").Trim()
        ' Versions compare part by part as numbers: 1.10 is newer than 1.9, which a plain text
        ' comparison would get wrong.
        Return New System.Version(nouvelle) > New System.Version(version)
    End Function

    ''' <summary>
    ''' Releases the member's photo (doscompte\photo.png) before a login or after a log-out.
    ''' </summary>
    Public Sub enleverphoto()
        ' Disposing the image frees photo.png, so Form3.photoco can overwrite it with the
        ' downloaded file.
        If PictureBox11.Image IsNot Nothing Then
            PictureBox11.Image.Dispose()
            PictureBox11.Image = Nothing
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        misajour()
    End Sub

    Private Sub Form1_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            ' Each time the window is shown again, for example by Form3.photoco after a login, the
            ' list is rebuilt.
            catalogue()
        End If
    End Sub

    ''' <summary>
    ''' Every online file: the members, their lists and the file folders in each list.
    ''' </summary>
    Public Sub catalogue()
        Try
            ' Clearing first means a retry after a failure partway through starts from an empty
            ' list instead of adding the same rows twice.
            ListView1.Items.Clear()
            For Each membre In Form2.listeftp(ipserver & "utilisateur/")
                For Each liste In Form2.listeftp(ipserver & "utilisateur/" & membre & "/liste/")
                    For Each fichier In Form2.listeftp(ipserver & "utilisateur/" & membre & "/liste/" & liste & "/")
                        ' Columns are file, list, member; Button1_Click reads them back as Text,
                        ' SubItems(1) and SubItems(2).
                        ListView1.Items.Add(New ListViewItem({fichier, liste, membre}))
                    Next
                Next
            Next
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        catalogue()
    End Sub

    ''' <summary>
    ''' Double-clicking a row does the same as the button.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("merci de choisir un fichier", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim fichier As ListViewItem = ListView1.SelectedItems(0)
        ' For the row {f.zip, l1, m1} this gives ipsite & "lormerix
        ' downloaders/utilisateur/m1/liste/l1/f.zip", the file's folder, to which Form32 adds the
        ' name again when downloading.
        Form32.urldl = ipsite & "lormerix downloaders/utilisateur/" & fichier.SubItems(2).Text & "/liste/" & fichier.SubItems(1).Text & "/" & fichier.Text
        Form32.nommisenligne = fichier.SubItems(2).Text
        Form32.Text = fichier.Text
        Form32.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form2.Show()
        ' Hidden rather than closed: as the main form, closing it ends the program and runs
        ' Form1_Closing.
        Me.Visible = False
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form3.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form8.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form38.Show()
    End Sub

    Private Sub NotifyIcon2_Click(sender As Object, e As EventArgs) Handles NotifyIcon2.Click
        Form14.Show()
    End Sub

    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If File.ReadAllLines(setting)(3) = 1 Then
            If MsgBox("voulez vous vraiment quitter Lormerix downloaders ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Cancelling keeps the window open and also skips the updater start below.
                e.Cancel = True
                Exit Sub
            End If
        End If
        If misdlfini = 1 Then
            Process.Start(dosmisajour & "\Lormerix downloaders update.exe")
        End If
    End Sub
End Class
