Imports System.Reflection

' The start (Form1), its catalogue and an online file's page (Form32 with Form33, Form34, Form41),
' the calendar (Form38, Form39) and Form6's status check.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class Form1Tests
    ''' <summary>
    ''' Names of the members each test puts on the server; TearDown deletes their folders so that
    ''' later tests start without them.
    ''' </summary>
    ReadOnly membres As New List(Of String)

    <TearDown>
    Public Sub Ferme()
        ' Each open Form1 and Form32 is closed, with the settings set back to four zeros before
        ' each close, because a close under other settings can be refused: with "0,1,1,1" and a No
        ' answer, the update test shows Form1 staying open.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is Form1 OrElse TypeOf x Is Form32).ToList()
            File.WriteAllLines(setting, {"0", "0", "0", "0"})
            f.Close()
        Next
        ' Both timers stop before Form6 closes, because a later Timer2 tick ends the program, and
        ' that would end the test run too.
        Ui.Forms.Form6.Timer1.Stop()
        Ui.Forms.Form6.Timer2.Stop()
        Ui.Forms.Form6.Close()
        For Each m In membres
            If Directory.Exists(Ui.MemberDir(m)) Then Directory.Delete(Ui.MemberDir(m), True)
        Next
        membres.Clear()
    End Sub

    <Test>
    Public Sub TheStartMakesItsFilesReadsTheSettingAndShowsTheTrayIcon()
        ' The local folder is removed and ipserver is cleared, so the assertions below only pass
        ' if Form1 itself rebuilds the files and reads the server settings.
        If Directory.Exists(dosrepertoire) Then Directory.Delete(dosrepertoire, True)
        ipserver = ""
        ' Reset starts the dialog watcher, which answers every message box OK during the start.
        Ui.Reset()
        Ui.Forms.Form1.Show()
        Assert.That(ipserver, [Is].EqualTo("ftp://localhost/"))
        Assert.That(passftp, [Is].EqualTo("stand-in"))
        ' A fresh start writes four zero lines to setting, and a single "0" to the other files and
        ' to the first and last calendar days, 01 and 25.
        Assert.That(File.ReadAllLines(setting), [Is].EqualTo({"0", "0", "0", "0"}))
        For Each f In {connecter, setting2, setting3, dosrepertoire & "calandar\01.txt", dosrepertoire & "calandar\25.txt"}
            Assert.That(File.ReadAllLines(f), [Is].EqualTo({"0"}), f)
        Next
        Assert.That(Directory.Exists(dostemps & "imges") AndAlso Directory.Exists(dosmisajour))
        Assert.That(Ui.Forms.Form1.NotifyIcon1.Visible)
        Assert.That(Application.OpenForms.OfType(Of Form6).Any())
        ' Under the default settings no newer version is announced; the "0,1,0,0" test below is
        ' the case that shows NotifyIcon2.
        Assert.That(Ui.Forms.Form1.NotifyIcon2.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub ANewerVersionIsFetchedSilentlyAndClosingStartsTheUpdater()
        ' The settings "0,1,1,1" make the start fetch a newer version by itself. The update folder
        ' is removed first, so the fetched files can only come from this run.
        Prépare("0,1,1,1")
        If Directory.Exists(dosmisajour) Then Directory.Delete(dosmisajour, True)
        ' The first close prompt is answered No, so Form1 must stay visible and its one message
        ' must mention quitting.
        Ui.Reset(DialogResult.No)
        Ui.Forms.Form1.Show()
        Assert.That(Ui.WaitFor(Function() Ui.Forms.Form1.misdlfini = 1))
        Ui.Forms.Form1.Close()
        Assert.That(Ui.Forms.Form1.Visible, "non: the window stays")
        StringAssert.Contains("quitter", Ui.Messages.Single())
        ' A Yes lets the close go through and start the updater, which writes update.log here
        ' instead of installing.
        Ui.Answer = DialogResult.Yes
        Ui.Forms.Form1.Close()
        Assert.That(Ui.WaitFor(Function() File.Exists(dosmisajour & "update.log")))
        StringAssert.Contains("would install", File.ReadAllText(dosmisajour & "update.log"))
        ' The next start fetches the update again over the files the last one left.
        Ui.Forms.Form1.Show()
        ' Closing disposed the form, so My.Forms hands out a new Form1 whose misdlfini must reach
        ' 1 again on its own.
        Assert.That(Ui.WaitFor(Function() Ui.Forms.Form1.misdlfini = 1), "fetched again")
    End Sub

    <Test>
    Public Sub ANewerVersionOtherwiseShowsNotifyIcon2WhichOpensForm14()
        ' With "0,1,0,0" the newer version is only announced: the tray icon shows and no download
        ' is started.
        Prépare("0,1,0,0")
        Ui.Reset()
        Dim f1 = Ui.Forms.Form1
        f1.Show()
        Assert.That(f1.NotifyIcon2.Visible)
        ' misdl and misdlfini both stay 0, so their sum of 0 shows that no download began or
        ' finished.
        Assert.That(f1.misdl + f1.misdlfini, [Is].EqualTo(0), "Form15 not started")
        ' NotifyIcon has no PerformClick, so its protected OnClick is called through reflection to
        ' act as a user's click.
        GetType(NotifyIcon).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f1.NotifyIcon2, {EventArgs.Empty})
        Assert.That(Ui.Forms.Form14.Visible)
        ' Button2 of Form14 dismisses the offer, and the announcing icon hides with it.
        Ui.Forms.Form14.Button2.PerformClick()
        Assert.That(f1.NotifyIcon2.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub TheCatalogueOpensAFilesPageThatDownloadsItAndShowsItsImagesAndMember()
        ' A unique temporary folder serves as the download folder, written to setting2 as {"1",
        ' folder} by Prépare.
        Dim dossier = Path.Combine(Path.GetTempPath(), "h1-dl-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dossier)
        Prépare("0,0,0,0", dossier)
        ' d is the folder of the file on the server, which the second half edits to test a zero
        ' image count.
        Dim d = SeedFile("h1auteur", "h1liste", "h1fichier.txt")
        Ui.Reset()
        Ouvre("h1fichier.txt")
        Dim f32 = Ui.Forms.Form32
        Assert.That(f32.nommisenligne, [Is].EqualTo("h1auteur"))
        ' Nobody is logged in, so the team's removal button must stay hidden.
        Assert.That(f32.Button4.Visible, [Is].False, "not a team member")
        f32.Button1.PerformClick()
        Assert.That(Ui.WaitFor(Function() File.Exists(Path.Combine(dossier, "h1fichier.txt"))))
        Assert.That(File.ReadAllText(Path.Combine(dossier, "h1fichier.txt")), [Is].EqualTo("contenu h1fichier.txt"))
        f32.Button2.PerformClick()
        ' The title is made from the file name, the shown image and the count in image.txt, here 1
        ' of 3.
        Assert.That(Ui.Forms.Form33.Text, [Is].EqualTo("image de h1fichier.txt 1/3"))
        Ui.Forms.Form33.Close()
        f32.Button3.PerformClick()
        Assert.That(Ui.Forms.Form34.Text, [Is].EqualTo("A propos de h1auteur"))
        Ui.Forms.Form34.Close()
        ' A count the server gives with no pictures, and a member with no photo.
        File.WriteAllText(Path.Combine(d, "image.txt"), "0")
        f32.Button2.PerformClick()
        ' With a count of 0, each arrow and panel click must not fail, and the title stays at
        ' "1/0".
        Ui.Clic(Ui.Forms.Form33.PictureBox2)
        Ui.Clic(Ui.Forms.Form33.PictureBox3)
        Ui.Clic(Ui.Forms.Form33.Panel1)
        Ui.Clic(Ui.Forms.Form33.Panel2)
        Assert.That(Ui.Forms.Form33.Text, [Is].EqualTo("image de h1fichier.txt 1/0"))
        Ui.Forms.Form33.Close()
        ' With the author's photo gone from the server, Form34's photo download fails and raises a
        ' WebException.
        File.Delete(Path.Combine(Ui.MemberDir("h1auteur"), "photo.png"))
        ' The user goes on past the failed download, as the error dialog offers, then closes.
        Dim erreurs As New List(Of String)
        ' While a ThreadException handler is attached, Windows Forms calls it in place of its
        ' error dialog, so the test can record the exception's type and go on.
        Dim continuer As Threading.ThreadExceptionEventHandler = Sub(s, e) erreurs.Add(e.Exception.GetType().Name)
        AddHandler Application.ThreadException, continuer
        f32.Button3.PerformClick()
        Ui.Forms.Form34.Close()
        RemoveHandler Application.ThreadException, continuer
        ' Exactly one error is expected, the failed photo download.
        Assert.That(erreurs, [Is].EqualTo({"WebException"}))
        Directory.Delete(dossier, True)
    End Sub

    <Test>
    Public Sub ATeamMemberMailsTheRemovalAndTheFileIsGone()
        ' admin:=1 makes this member a team member, and Prépare logs it in locally.
        Ui.SeedMember("h1equipe", "pass", "equipe@h1.example", admin:=1)
        membres.Add("h1equipe")
        Prépare("0,0,0,0", membre:="h1equipe")
        Dim d = SeedFile("h1auteur2", "h1liste", "h1retire.txt")
        Ui.Reset()
        Ouvre("h1retire.txt")
        Assert.That(nomutilisateur, [Is].EqualTo("h1equipe"))
        ' Button4 appears only after the logged-in member's rights are read, so the test waits for
        ' it.
        Assert.That(Ui.WaitFor(Function() Ui.Forms.Form32.Button4.Visible))
        Ui.Forms.Form32.Button4.PerformClick()
        ' Form41's Button1 confirms the removal: the file's folder is deleted and a mail goes to
        ' the author's address.
        Ui.Forms.Form41.Button1.PerformClick()
        Assert.That(Ui.WaitFor(Function() Not Directory.Exists(d)), "the file's folder is gone")
        StringAssert.Contains("X-Rcpt-To: h1auteur2@h1.example", Ui.Mailbox())
        Assert.That(Ui.Forms.Form1.ListView1.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "h1retire.txt"), [Is].False)
    End Sub

    <Test>
    Public Sub ACalendarDayGivesItsPrizeOnceAndALaterDayWaits()
        Ui.SeedMember("h1cal", "pass", "cal@h1.example")
        membres.Add("h1cal")
        Prépare("0,0,0,0", membre:="h1cal")
        ' jour.txt on the server gives the current December day, and the files for day 1 and the
        ' next day are written with "0", not yet opened.
        Dim jour = CInt(File.ReadAllText(Path.Combine(Ui.StubRoot, "www", "lormerix downloaders", "jour.txt")))
        Directory.CreateDirectory(dosrepertoire & "calandar")
        For Each n In {1, jour + 1}
            File.WriteAllLines(dosrepertoire & "calandar\" & n.ToString("00") & ".txt", {"0"})
        Next
        Ui.Forms.Form1.Show()
        ' Button5 opens the calendar, Form38.
        Ui.Forms.Form1.Button5.PerformClick()
        Dim prix As New List(Of String)
        ' Day 1 is clicked twice. Reset clears the watcher's set of seen forms, so the same Form39
        ' instance is handled again the second time.
        For i = 1 To 2
            Ui.Reset()
            Ui.OnDialog = Sub(f)
                              prix.Add(Ui.Forms.Form39.Label1.Text & " " & Ui.Forms.Form39.Label2.Text)
                              Ui.Forms.Form39.Button1.PerformClick()
                          End Sub
            Clic(Ui.Forms.Form38, 1)
        Next
        ' The member starts with 0 XP, so after one prize the total in XP.txt equals that prize:
        ' e.g. a prize of 50 leaves "50", and both texts show 50.
        Dim xp = File.ReadAllText(Path.Combine(Ui.MemberDir("h1cal"), "XP.txt")).Trim()
        Assert.That(prix, [Is].EqualTo({"vous avez gagné: " & xp & " XP", "vous avez déja gagné: " & xp & " XP"}))
        ' Without a later day (jour 25) the rest is skipped; otherwise the next day must say to
        ' wait for it, zero-padded, e.g. jour 7 gives "08 décembre".
        Assume.That(jour < 25)
        Clic(Ui.Forms.Form38, jour + 1)
        StringAssert.Contains("Merci d'attendre le " & (jour + 1).ToString("00") & " décembre", Ui.Messages.Single())
        Ui.Forms.Form38.Close()
    End Sub

    <Test>
    Public Sub Form6TurnsTheMaintenanceStatusIntoABalloon()
        ' The server's status file: "1" is written for the maintenance case, "0" otherwise.
        Dim statut = Path.Combine(Ui.StubRoot, "www", "status", "server temps.txt")
        Dim f6 = Ui.Forms.Form6
        Try
            File.WriteAllText(statut, "1" & vbLf)
            ' Timer1_Tick is called directly instead of waiting for the timer's interval.
            GetType(Form6).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f6, {f6, EventArgs.Empty})
        Finally
            ' The status goes back to "0" even if the tick throws. Timer2, which the tick starts,
            ' is stopped before it can end the program.
            File.WriteAllText(statut, "0" & vbLf)
            Assert.That(f6.Timer2.Enabled, "Timer2 ends the program")
            f6.Timer2.Stop()
        End Try
        Assert.That(Ui.Forms.Form1.NotifyIcon1.BalloonTipTitle, [Is].EqualTo("serveur"))
    End Sub

    ' The local files of Module1's folders as a test needs them before Form1 starts.
    Private Sub Prépare(réglages As String, Optional dossier As String = "", Optional membre As String = "")
        ' Writes the local files Form1 reads at start: the settings from a comma list (e.g.
        ' "0,1,1,1" gives four lines), the download folder, and the login with its account name
        ' and photo.
        Directory.CreateDirectory(dosparamètre)
        Directory.CreateDirectory(doscompte)
        File.WriteAllLines(setting, réglages.Split(","c))
        ' setting2 holds "1" and a path for a chosen download folder, or only "0" for the default.
        File.WriteAllLines(setting2, If(dossier = "", {"0"}, {"1", dossier}))
        File.WriteAllLines(connecter, {If(membre = "", "0", "1")})
        ' nomutilisateur is cleared so that only Form1's own reading of compte can set it.
        nomutilisateur = ""
        If membre <> "" Then
            File.WriteAllLines(compte, {membre})
            Using b As New Drawing.Bitmap(8, 8)
                b.Save(doscompte & "photo.png", Drawing.Imaging.ImageFormat.Png)
            End Using
        End If
    End Sub

    ' An online file as Form2 puts it online, with three images, of a new member.
    Private Function SeedFile(membre As String, liste As String, nom As String) As String
        Ui.SeedMember(membre, "pass", membre & "@h1.example")
        membres.Add(membre)
        Dim d = Path.Combine(Ui.MemberDir(membre), "liste", liste, nom)
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, nom), "contenu " & nom)
        File.WriteAllText(Path.Combine(d, "image.txt"), "3")
        For i = 1 To 3
            Using b As New Drawing.Bitmap(4, 4)
                b.Save(Path.Combine(d, "image" & i & ".png"), Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        ' Returns the file's own folder, which callers delete or edit.
        Return d
    End Function

    ' Starts Form1 and opens the file from its catalogue as a user does.
    Private Sub Ouvre(nom As String)
        Dim f1 = Ui.Forms.Form1
        f1.Show()
        Dim item As ListViewItem = Nothing
        ' The catalogue fills up while the message loop runs, so the item is looked for again
        ' until it shows up, or the wait fails with the file named.
        Assert.That(Ui.WaitFor(Function()
                                   item = f1.ListView1.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = nom)
                                   Return item IsNot Nothing
                               End Function), "the catalogue lists " & nom)
        ' Button1 opens the page of the selected catalogue item, which must carry its name as
        ' title.
        item.Selected = True
        f1.Button1.PerformClick()
        Assert.That(Ui.Forms.Form32.Visible AndAlso Ui.Forms.Form32.Text = nom)
    End Sub

    ' A click on Form38's day n.
    Private Sub Clic(f38 As Form38, n As Integer)
        ' Day n is the control named "PictureBox" & n, searched through nested containers; a
        ' missing day fails at (0).
        Ui.Clic(f38.Controls.Find("PictureBox" & n, True)(0))
    End Sub
End Class
