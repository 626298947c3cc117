Imports System.IO

''' <summary>
''' Each PictureBoxN_Click handler, for N from 1 to 25, runs the same sequence for box N. It reads a
''' day number from jour.txt on ipsite and shows a wait message while that number is below N.
''' Otherwise it checks the local file NN.txt under dosrepertoire\calandar. A first line equal to 0
''' means the box is unclaimed: the handler adds a reward to a per-user value read from ipsite and
''' uploaded to ipserver, rewrites NN.txt as 1 plus the reward text, and shows the reward in Form39.
''' Any other first line makes it show the stored reward text again.
''' </summary>
Public Class Form38
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' A new WebClient is created on each click, and DownloadString runs synchronously on the
        ' UI thread, so the window does not respond until jour.txt arrives; a network error raises
        ' a WebException that nothing in this handler catches.
        Dim webclient As New System.Net.WebClient
        ' msg is inferred as String and holds the full body of jour.txt. Every handler in this
        ' form reads the same file and compares it with its own box number.
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        ' Comparing a String with an Integer compiles only with Option Strict Off and is done
        ' numerically, so box 1 opens once the body reads as 1 or more. Example: a body of 3 opens
        ' boxes 1 to 3, and boxes 4 to 25 show the wait message. A body that cannot be read as a
        ' number throws InvalidCastException.
        If msg >= 1 Then
            ' 01.txt must already exist under dosrepertoire\calandar with at least one line. A
            ' missing file or folder throws here, and an empty file has no lines(0) for the test
            ' below.
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\01.txt")
            ' lines(0) is also compared as a number, so 0 (or 00) means the box is unclaimed.
            ' After a claim the file starts with 1, and every later click takes the Else branch;
            ' this local flag is what stops the reward being paid twice.
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Random.Next excludes its upper bound, so nombre is 1 to 9 inclusive. The same
                ' value is added to the server total and written into the calendar file.
                nombre = nombrealéatoire.Next(1, 10)
                ' My.Computer.Network.DownloadFile without an overwrite argument throws if the
                ' destination already exists, which is why XP.txt is deleted right after it is
                ' read and again after it is uploaded. dostemps is joined to the file name with no
                ' separator, so any separator it needs must already be part of it.
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                ' Only the first line of the downloaded file is used. An empty file makes boite(0)
                ' throw IndexOutOfRangeException before anything has been written.
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                ' valeur is inferred as String and holds the stored total exactly as the text on
                ' its first line.
                Dim valeur = boite(0)
                ' When one operand is a String, VB's + converts the text to Double and adds it
                ' instead of concatenating. Example: a stored 120 and nombre 7 give calcul2 = 127.
                ' Text that is not a number throws InvalidCastException.
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                ' A StreamWriter opened on a path alone creates or overwrites the file, so the
                ' file holds only the new total. Close flushes the text to disk, and that must
                ' happen before UploadFile reads the file.
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                ' The new total is sent to ipserver, not to ipsite where it was read, under the
                ' matching utilisateur/nomutilisateur/XP.txt path. The upload comes before the
                ' calendar file is rewritten, so if UploadFile throws, 01.txt still starts with 0
                ' and the box can be claimed on the next click.
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                ' Removing the temporary copy keeps the next DownloadFile to this name from
                ' failing on an existing file.
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\01.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                ' Form39 is used through its default instance. Both labels are set before
                ' ShowDialog, which blocks this handler until that dialog is closed.
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                ' lines(1) is the reward text saved at claim time and is shown unchanged. A file
                ' whose first line is not 0 but that has no second line throws
                ' IndexOutOfRangeException here.
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            ' Reached when the day number is below 1. No file is read or written here, so the box
            ' stays as it is until jour.txt reaches 1.
            MsgBox("Merci d'attendre le 01 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 2 follows PictureBox1_Click step for step. Only the gate of 2, the claim file 02.txt and
    ''' the date in the wait message differ.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        ' Example: a body of 1 in jour.txt opens box 1 but sends this handler to the wait message.
        If msg >= 2 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\02.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Same range as box 1: 1 to 9 XP, because Next(1, 10) never returns 10.
                nombre = nombrealéatoire.Next(1, 10)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                ' 02.txt is the claim file for this box only. Each box has its own NN.txt, so
                ' claiming one box never marks another as claimed.
                fichier = New StreamWriter(dosrepertoire & "\calandar\02.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 02 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 3 repeats the XP flow with a gate of 3 and the claim file 03.txt. With jour.txt reading
    ''' 2, this handler only shows the wait message and never opens 03.txt.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 3 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\03.txt")
            ' A numeric 0 is required here. A first line of 1 written by an earlier claim, or any
            ' other number, leads to the already-won branch.
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Pays 1 to 9 XP, added to the value read from ipsite and written back to
                ' ipserver.
                nombre = nombrealéatoire.Next(1, 10)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                ' 03.txt is rewritten only after the upload has returned, so the local flag stays
                ' at 0 if the server update throws.
                fichier = New StreamWriter(dosrepertoire & "\calandar\03.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 03 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 4 repeats the XP flow with a gate of 4 and the claim file 04.txt.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 4 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\04.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 9 XP. A new Random is created on every click and used for a single draw.
                nombre = nombrealéatoire.Next(1, 10)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                ' Example: a stored XP of 40 and nombre 9 give calcul2 = 49, which becomes the
                ' sole line of the uploaded XP.txt.
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                ' Writing 1 first and the reward second keeps the layout that the lines(0) test
                ' and the lines(1) display in this handler rely on.
                fichier = New StreamWriter(dosrepertoire & "\calandar\04.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 04 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 5 is the last of the 1 to 9 XP boxes, with a gate of 5 and the claim file 05.txt.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 5 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\05.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(1, 10) gives 1 to 9 inclusive.
                nombre = nombrealéatoire.Next(1, 10)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\05.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 05 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 6 keeps the same steps but changes the resource: it reads and writes money.txt instead
    ''' of XP.txt and labels the reward PB's.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 6 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\06.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(1, 5) gives 1 to 4, a smaller range than the XP boxes.
                nombre = nombrealéatoire.Next(1, 5)
                ' The money value uses its own temporary name, money.txt under dostemps. It is
                ' deleted after reading and after uploading, like XP.txt, so that DownloadFile can
                ' write to that path next time.
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                ' Uploaded to ipserver under utilisateur/nomutilisateur/money.txt, the same
                ' relative path it was downloaded from on ipsite.
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\06.txt")
                fichier.WriteLine(1)
                ' The stored text ends in PB's, so the already-won message for this box shows that
                ' unit rather than XP.
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 06 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 7 is a money box like box 6, with a gate of 7 and the claim file 07.txt.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 7 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\07.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Pays 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                ' Example: stored money of 12 and nombre 3 give calcul2 = 15.
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\07.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 07 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 8 uses the money flow, with a gate of 8 and the claim file 08.txt.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 8 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\08.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 4 PB's. The same number is added to the server value and written to 08.txt.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\08.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                ' Shows the stored text, for example 3 PB's, without contacting the server again
                ' beyond the jour.txt check.
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 08 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 9 uses the money flow, with a gate of 9 and the claim file 09.txt.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 9 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\09.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(1, 5) gives 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                ' Overwrites 09.txt with the flag 1 and the reward line, so any earlier content of
                ' that file is lost.
                fichier = New StreamWriter(dosrepertoire & "\calandar\09.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 09 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 10 is the first box whose file name has two digits without a leading zero. It has a gate
    ''' of 10, the claim file 10.txt and a money reward.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        ' The comparison is numeric, so a body of 9 keeps this box closed, even though the text 9
        ' would sort after 10 in a string comparison.
        If msg >= 10 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\10.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\10.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 10 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 11 uses the money flow, with a gate of 11 and the claim file 11.txt.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 11 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\11.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Pays 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                ' 11.txt is rewritten only after the money upload has returned.
                fichier = New StreamWriter(dosrepertoire & "\calandar\11.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 11 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 12 uses the money flow, with a gate of 12 and the claim file 12.txt.
    ''' </summary>
    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 12 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\12.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                ' Example: stored money of 0 and nombre 4 give calcul2 = 4.
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\12.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 12 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 13 uses the money flow, with a gate of 13 and the claim file 13.txt.
    ''' </summary>
    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 13 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\13.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\13.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 13 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 14 uses the money flow, with a gate of 14 and the claim file 14.txt.
    ''' </summary>
    Private Sub PictureBox14_Click(sender As Object, e As EventArgs) Handles PictureBox14.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 14 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\14.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 1 to 4 PB's.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\14.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 14 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 15 is the last of the 1 to 4 PB's boxes, with a gate of 15 and the claim file 15.txt.
    ''' </summary>
    Private Sub PictureBox15_Click(sender As Object, e As EventArgs) Handles PictureBox15.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 15 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\15.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(1, 5) gives 1 to 4.
                nombre = nombrealéatoire.Next(1, 5)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\15.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 15 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 16 returns to XP with a larger reward, using a gate of 16 and the claim file 16.txt.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs) Handles PictureBox16.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 16 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\16.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(30, 50) yields 30 to 49 XP. Example: a stored XP of 200 and nombre 35 give
                ' 235 uploaded to ipserver, and 16.txt records 35 XP.
                nombre = nombrealéatoire.Next(30, 50)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\16.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 16 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 17 uses the XP flow with 30 to 49 XP, a gate of 17 and the claim file 17.txt.
    ''' </summary>
    Private Sub PictureBox17_Click(sender As Object, e As EventArgs) Handles PictureBox17.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 17 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\17.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 30 to 49 XP; 50 is excluded.
                nombre = nombrealéatoire.Next(30, 50)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\17.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 17 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 18 is the last 30 to 49 XP box, with a gate of 18 and the claim file 18.txt.
    ''' </summary>
    Private Sub PictureBox18_Click(sender As Object, e As EventArgs) Handles PictureBox18.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 18 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\18.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 30 to 49 XP.
                nombre = nombrealéatoire.Next(30, 50)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\18.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 18 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 19 pays money again, using a gate of 19 and the claim file 19.txt.
    ''' </summary>
    Private Sub PictureBox19_Click(sender As Object, e As EventArgs) Handles PictureBox19.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 19 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\19.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(5, 8) gives 5 to 7 PB's. Example: stored money of 10 and nombre 6 give 16.
                nombre = nombrealéatoire.Next(5, 8)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\19.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 19 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 20 uses the money flow with 5 to 7 PB's, a gate of 20 and the claim file 20.txt.
    ''' </summary>
    Private Sub PictureBox20_Click(sender As Object, e As EventArgs) Handles PictureBox20.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 20 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\20.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 5 to 7 PB's.
                nombre = nombrealéatoire.Next(5, 8)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\20.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 20 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 21 uses the money flow with 5 to 7 PB's, a gate of 21 and the claim file 21.txt.
    ''' </summary>
    Private Sub PictureBox21_Click(sender As Object, e As EventArgs) Handles PictureBox21.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 21 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\21.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 5 to 7 PB's.
                nombre = nombrealéatoire.Next(5, 8)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\21.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 21 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 22 is the last money box, paying 5 to 7 PB's, with a gate of 22 and the claim file
    ''' 22.txt.
    ''' </summary>
    Private Sub PictureBox22_Click(sender As Object, e As EventArgs) Handles PictureBox22.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 22 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\22.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' 5 to 7 PB's.
                nombre = nombrealéatoire.Next(5, 8)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/money.txt", dostemps & "money.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "money.txt")
                File.Delete(dostemps & "money.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "money.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "money.txt", ipserver & "/utilisateur/" & nomutilisateur & "/money.txt")
                File.Delete(dostemps & "money.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\22.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " PB's")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " PB's"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 22 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 23 has the largest XP range, with a gate of 23 and the claim file 23.txt.
    ''' </summary>
    Private Sub PictureBox23_Click(sender As Object, e As EventArgs) Handles PictureBox23.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 23 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\23.txt")
            If lines(0) = 0 Then
                Dim nombre As Integer
                Dim nombrealéatoire As New Random
                ' Next(50, 70) gives 50 to 69 XP. Example: a stored XP of 300 and nombre 50 give
                ' 350.
                nombre = nombrealéatoire.Next(50, 70)
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/XP.txt", dostemps & "XP.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim valeur = boite(0)
                Dim calcul2 As Double = valeur + nombre
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "XP.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "XP.txt", ipserver & "/utilisateur/" & nomutilisateur & "/XP.txt")
                File.Delete(dostemps & "XP.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\23.txt")
                fichier.WriteLine(1)
                fichier.WriteLine(nombre & " XP")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = nombre & " XP"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 23 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 24 adds to level.txt instead of XP or money and has no random draw: it always adds
    ''' exactly 1.
    ''' </summary>
    Private Sub PictureBox24_Click(sender As Object, e As EventArgs) Handles PictureBox24.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 24 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\24.txt")
            If lines(0) = 0 Then
                ' level.txt goes through the same cycle under dostemps as the other resources:
                ' download, delete, rewrite, upload, delete.
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/level.txt", dostemps & "level.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "level.txt")
                File.Delete(dostemps & "level.txt")
                Dim valeur = boite(0)
                ' The + is still numeric because valeur is a String. Example: a stored level of 4
                ' becomes 5.
                Dim calcul2 As Double = valeur + 1
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "level.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "level.txt", ipserver & "/utilisateur/" & nomutilisateur & "/level.txt")
                File.Delete(dostemps & "level.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\24.txt")
                fichier.WriteLine(1)
                ' The reward text here is a fixed string, so the already-won branch shows 1
                ' niveau.
                fichier.WriteLine("1 niveau")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                Form39.Label2.Text = "1 niveau"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            MsgBox("Merci d'attendre le 24 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Box 25 is the last box and adds 2 to level.txt, with a gate of 25 and the claim file 25.txt.
    ''' </summary>
    Private Sub PictureBox25_Click(sender As Object, e As EventArgs) Handles PictureBox25.Click
        Dim webclient As New System.Net.WebClient
        Dim msg = webclient.DownloadString(ipsite & "/lormerix downloaders/jour.txt")
        If msg >= 25 Then
            Dim lines As String() = IO.File.ReadAllLines(dosrepertoire & "\calandar\25.txt")
            If lines(0) = 0 Then
                My.Computer.Network.DownloadFile(ipsite & "/lormerix downloaders/utilisateur/" & nomutilisateur & "/level.txt", dostemps & "level.txt")
                Dim boite() As String = System.IO.File.ReadAllLines(dostemps & "level.txt")
                File.Delete(dostemps & "level.txt")
                Dim valeur = boite(0)
                ' Example: a stored level of 4 becomes 6.
                Dim calcul2 As Double = valeur + 2
                Dim fichier2 As StreamWriter
                fichier2 = New StreamWriter(dostemps & "level.txt")
                fichier2.WriteLine(calcul2)
                fichier2.Close()
                My.Computer.Network.UploadFile(dostemps & "level.txt", ipserver & "/utilisateur/" & nomutilisateur & "/level.txt")
                File.Delete(dostemps & "level.txt")
                Dim fichier As StreamWriter
                fichier = New StreamWriter(dosrepertoire & "\calandar\25.txt")
                fichier.WriteLine(1)
                fichier.WriteLine("2 niveau")
                fichier.Close()
                Form39.Label1.Text = "vous avez gagné:"
                ' 2 & " niveau" concatenates to the same text written to 25.txt, so the first
                ' message and every later one match.
                Form39.Label2.Text = 2 & " niveau"
                Form39.ShowDialog()
            Else
                Form39.Label1.Text = "vous avez déja gagné:"
                Form39.Label2.Text = lines(1)
                Form39.ShowDialog()
            End If
        Else
            ' Reached while jour.txt reads below 25, which leaves 25.txt untouched.
            MsgBox("Merci d'attendre le 25 décembre", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
