' Accounts: creation in Form2, login (Form3), forgot password, recovery code (Form18), the member's tab.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AccountTests
    ''' <summary>
    ''' Member seeded before every test with the password motdepasse; Ranger deletes its folder, and
    ''' h2nouveau's, after every test.
    ''' </summary>
    Const Membre = "h2membre"

    <SetUp>
    Public Sub Préparer()
        ' Form code builds its FTP listings and paths from ipserver, so each test sets it before
        ' any form runs.
        ipserver = "ftp://localhost/"
        passftp = "stand-in"
        Directory.CreateDirectory(dostemps & "imges")
        Directory.CreateDirectory(doscompte)
        Directory.CreateDirectory(dosparamètre)
        ' Writing 0 makes every test start logged out; connexion is the only shown code that
        ' writes 1 here.
        File.WriteAllText(connecter, "0" & vbCrLf)
        nomutilisateur = ""
        Ui.SeedMember(Membre, "motdepasse", "h2membre@example.org")
    End Sub

    <TearDown>
    Public Sub Ranger()
        ' The four form entries are set to Nothing after every test, and both member folders are
        ' deleted recursively whichever of them the test created.
        Ui.Forms.Form2 = Nothing
        Ui.Forms.Form3 = Nothing
        Ui.Forms.Form18 = Nothing
        Ui.Forms.Form1 = Nothing
        For Each p In {Membre, "h2nouveau"}
            If Directory.Exists(Ui.MemberDir(p)) Then Directory.Delete(Ui.MemberDir(p), True)
        Next
    End Sub

    <Test>
    Public Sub CreatesAnAccountWithItsFilesCodesAndMail()
        Dim pseudo = "h2nouveau"
        ' A folder left over from an earlier run is removed, so the checks below only see what
        ' this run created.
        If Directory.Exists(Ui.MemberDir(pseudo)) Then Directory.Delete(Ui.MemberDir(pseudo), True)
        Dim f = Form2Compte()
        f.TextBox10.Text = pseudo
        f.TextBox11.Text = "secret2"
        f.TextBox13.Text = pseudo
        Clic(f.LinkLabel2)
        f.TextBox14.Text = "@example.org"
        f.Button15.PerformClick()
        ' The messages are joined into the failure text, so a failed wait shows what the program
        ' said instead.
        Assert.That(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains("a bien êtê créer"))), String.Join(" ", Ui.Messages))

        Dim d = Ui.MemberDir(pseudo)
        ' Nine entries, each of which may be a file or a folder (liste is a folder).
        For Each n In {"index.php", "admin.txt", "vérification.txt", "money.txt", "level.txt", "XP.txt", "up.txt", "photo.png", "liste"}
            Assert.That(File.Exists(Path.Combine(d, n)) OrElse Directory.Exists(Path.Combine(d, n)), n)
        Next
        ' The server keeps the password and the mail only in encrypted form; Form3.vérifico2
        ' decrypts this first line at login.
        Assert.That(File.ReadAllLines(Path.Combine(d, "pass.txt"))(0), [Is].EqualTo(Ui.Des("secret2")))
        Assert.That(File.ReadAllLines(Path.Combine(d, "mail.txt"))(0), [Is].EqualTo(Ui.Des("h2nouveau@example.org")))
        ' The welcome mail carries the three codes in clear; the server holds them encrypted.
        Dim mb = Ui.Mailbox()
        ' Only the text from the last mail to this address onward is searched, so earlier mails in
        ' the mailbox do not count.
        Dim mail = mb.Substring(mb.LastIndexOf("X-Rcpt-To: h2nouveau@example.org"))
        ' Each attachment body follows its header line and a blank line; it is base-64 decoded,
        ' trimmed and passed through Ui.Des so it compares with the server's stored lines.
        Dim codes = Text.RegularExpressions.Regex.Matches(mail, "attachment;[^\n]*\n\n([A-Za-z0-9+/=]+)").Cast(Of Text.RegularExpressions.Match).
            Select(Function(m) Ui.Des(Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Groups(1).Value)).Trim())).ToList()
        Dim serveur = Directory.GetFiles(Path.Combine(d, "code de récupération")).Select(Function(c) File.ReadAllLines(c)(0)).ToList()
        Assert.That(codes.Count, [Is].EqualTo(3))
        ' EquivalentTo ignores order: the three files must hold exactly the three mailed codes, in
        ' whatever order the folder lists them.
        Assert.That(serveur, [Is].EquivalentTo(codes))
    End Sub

    <Test>
    Public Sub CreationWithAnEmptyFieldIsRefused()
        Dim f = Form2Compte()
        f.TextBox10.Text = "h2vide"
        f.TextBox11.Text = ""
        f.TextBox13.Text = "h2vide"
        ' With an empty password the account must be refused before anything reaches the server,
        ' so no member folder appears.
        f.Button15.PerformClick()
        StringAssert.Contains("merci d'entrer un mots de passe", String.Join(" ", Ui.Messages))
        Assert.That(Directory.Exists(Ui.MemberDir("h2vide")), [Is].False)
    End Sub

    <Test>
    Public Sub AnImageWaitingInImgesStopsTheChecksWithAMessage()
        ' The checks delete every folder of temps, and cannot delete imges while it holds a file.
        File.WriteAllText(dostemps & "imges\h2attente.png", "")
        Try
            Dim f = Form2Compte()
            f.TextBox10.Text = "h2nouveau"
            f.TextBox11.Text = "secret2"
            f.TextBox13.Text = "h2nouveau"
            f.Button15.PerformClick()
            ' Both account creation and the forgotten-password mail must fail with their own
            ' message while the file sits in imges.
            Assert.That(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains("le compte: h2nouveau n'a pas pu êtê créer")), 10))
            f.TextBox8.Text = Membre
            Clic(f.LinkLabel3)
            Assert.That(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains("le mots de passe n'a pas pu êtê envoyer")), 10))
        Finally
            ' Deleted in Finally so that a failed assertion does not leave an image for later
            ' tests or for Form7's list.
            File.Delete(dostemps & "imges\h2attente.png")
        End Try
    End Sub

    <Test>
    Public Sub LogsInWithTheRightPassword()
        Ui.Reset()
        Dim f = Ui.Forms.Form3
        f.Show()
        f.TextBox1.Text = Membre
        f.TextBox2.Text = "motdepasse"
        f.Button1.PerformClick()
        ' Form1 becomes visible only at the end of photoco, after the photo has been downloaded,
        ' so this waits for the whole login chain.
        Assert.That(Ui.WaitFor(Function() Ui.Forms.Form1.Visible), String.Join(" ", Ui.Messages))
        Assert.That(File.ReadAllLines(connecter)(0), [Is].EqualTo("1"))
        ' These three checks are what connexion writes: 1 in connecter, the pseudo in compte and
        ' in nomutilisateur.
        Assert.That(File.ReadAllLines(compte)(0), [Is].EqualTo(Membre))
        Assert.That(nomutilisateur, [Is].EqualTo(Membre))
        Assert.That(File.Exists(doscompte & "photo.png"))
        Assert.That(Ui.Forms.Form1.PictureBox11.Image, [Is].Not.Null)
    End Sub

    <Test>
    Public Sub WrongPasswordAndUnknownPseudoAreRefused()
        Ui.Reset()
        Dim f = Ui.Forms.Form3
        f.Show()
        f.TextBox1.Text = Membre
        f.TextBox2.Text = "pasbon"
        ' The first click finds h2membre in the listing, decrypts pass.txt and refuses the
        ' mismatch; the second stops earlier, in vérifico, because h2inconnu is not listed.
        f.Button1.PerformClick()
        f.TextBox1.Text = "h2inconnu"
        f.Button1.PerformClick()
        ' Exactly two messages also shows that neither attempt fell into a timer retry.
        Assert.That(Ui.Messages.Count, [Is].EqualTo(2))
        StringAssert.Contains("incorrect", Ui.Messages(0))
        StringAssert.Contains("h2inconnu exsite pas", Ui.Messages(1))
        ' connecter stays 0 because connexion never ran.
        Assert.That(File.ReadAllLines(connecter)(0), [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub ForgottenPasswordIsMailed()
        Dim f = Form2Compte()
        f.TextBox8.Text = Membre
        Clic(f.LinkLabel3)
        StringAssert.Contains("envoyer par mail", String.Join(" ", Ui.Messages))
        Dim mb = Ui.Mailbox()
        ' The mail carries the password in clear, decrypted from what the server holds.
        StringAssert.Contains("votre mots de passe est: motdepasse", mb.Substring(mb.LastIndexOf("X-Rcpt-To: h2membre@example.org")))
    End Sub

    <Test>
    Public Sub RecoveryCodeConnectsOnlyWhenRight()
        For i = 1 To 3
            ' Files named exactly as Form18.vérifcode builds them; the trailing CRLF is harmless
            ' because vérifcode trims before decrypting.
            File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "code de récupération", "code " & i & " de récupération " & Membre & ".txt"), Ui.Des("H2CODE" & i) & vbCrLf)
        Next
        Dim f = Form2Compte()
        f.TextBox8.Text = Membre
        Dim refusé = False
        ' The clicks are posted so that their message boxes are answered from the dialog's own loop.
        Ui.OnDialog = Sub(d) d.BeginInvoke(Sub()
                                               Dim r = DirectCast(d, Form18)
                                               ' H2FAUX matches none of the three decrypted codes,
                                               ' so the check ends with the incorrect message and
                                               ' connecter still holds 0.
                                               r.TextBox1.Text = "H2FAUX"
                                               r.Button1.PerformClick()
                                               ' Read between the two clicks, because the second
                                               ' one writes 1 to connecter.
                                               refusé = File.ReadAllLines(connecter)(0) = "0"
                                               r.TextBox1.Text = "H2CODE2"
                                               ' H2CODE2 matches code 2, so connexion runs and
                                               ' vérifcode closes the dialog itself.
                                               r.Button1.PerformClick()
                                               ' Closing only when still open lets the test finish
                                               ' even if the second check did not succeed.
                                               If r.Visible Then r.Close()
                                           End Sub)
        Clic(f.LinkLabel4)
        Assert.That(refusé)
        StringAssert.Contains("incorrect", String.Join(" ", Ui.Messages))
        StringAssert.Contains("est bien connecter", String.Join(" ", Ui.Messages))
        Assert.That(File.ReadAllLines(connecter)(0), [Is].EqualTo("1"))
        Assert.That(nomutilisateur, [Is].EqualTo(Membre))
    End Sub

    <Test>
    Public Sub MemberTabShowsPhotoAndCounters()
        File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "money.txt"), "17" & vbCrLf)
        File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "XP.txt"), "230" & vbCrLf)
        File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "level.txt"), "4" & vbCrLf)
        ' The test expects money.txt to appear as PB'S and up.txt as fichier en ligne in Label16.
        File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "up.txt"), "2" & vbCrLf)
        Dim f = Form2Membre()
        Assert.That(f.PictureBox8.Image, [Is].Not.Null)
        StringAssert.Contains("PB'S: 17", f.Label16.Text)
        StringAssert.Contains("XP: 230", f.Label16.Text)
        StringAssert.Contains("niveau: 4", f.Label16.Text)
        StringAssert.Contains("fichier en ligne: 2", f.Label16.Text)
        File.WriteAllText(Path.Combine(Ui.MemberDir(Membre), "money.txt"), "18" & vbCrLf)
        ' After money.txt changes from 17 to 18, clicking PictureBox12 must show 18, so the label
        ' is read again from the server.
        Clic(f.PictureBox12)
        StringAssert.Contains("PB'S: 18", f.Label16.Text)
    End Sub

    <Test>
    Public Sub ChangedPhotoReachesTheServer()
        Dim f = Form2Membre()
        ' Form1's photo box starts with an 8×8 image, a different size from the 20×10 file chosen
        ' below.
        Ui.Forms.Form1.PictureBox11.Image = New Drawing.Bitmap(8, 8)
        Dim nouvelle = Path.Combine(Path.GetTempPath(), "h2-photo.png")
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(nouvelle, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The dialog opened by the PictureBox10 click receives the path of the 20×10 PNG written
        ' above.
        Ui.OnDialog = Sub(d) Ui.Choose(d, nouvelle)
        Clic(f.PictureBox10)
        Assert.That(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains("photo de profil"))), String.Join(" ", Ui.Messages))
        Using b As New Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(Path.Combine(Ui.MemberDir(Membre), "photo.png"))))
            ' A width of 20 shows the server now holds the chosen file, not the previous photo.
            Assert.That(b.Width, [Is].EqualTo(20))
        End Using
    End Sub

    <Test>
    Public Sub LogOutRemovesTheMemberTabAndPhoto()
        Dim f = Form2Membre()
        Ui.Forms.Form1.PictureBox11.Image = New Drawing.Bitmap(8, 8)
        f.Button20.Focus()
        Clic(f.PictureBox11)
        ' Logging out must put 0 back in connecter and remove TabPage6 from the tab control.
        Assert.That(File.ReadAllLines(connecter)(0), [Is].EqualTo("0"))
        Assert.That(f.ChromeTabcontrol1.TabPages.Contains(f.TabPage6), [Is].False)
        Assert.That(f.ChromeTabcontrol1.SelectedTab, [Is].SameAs(f.TabPage2))
        ' TabPage2 must be both selected and visible: ChromeTabcontrol.OnControlRemoved selects
        ' the index again under Mono so the page that takes TabPage6's place shows.
        Assert.That(f.TabPage2.Visible, [Is].True)
        ' Null means Form1's photo was released, as enleverphoto does.
        Assert.That(Ui.Forms.Form1.PictureBox11.Image, [Is].Null)
    End Sub

    ''' <summary>Form2 shown to nobody logged in, on its "compte" tab.</summary>
    Private Shared Function Form2Compte() As Form2
        Ui.Reset()
        Dim f = Ui.Forms.Form2
        f.Show()
        ' Under Mono the page that follows the removed TabPage6 stays hidden until a tab is chosen.
        f.ChromeTabcontrol1.SelectedTab = f.TabPage1
        f.ChromeTabcontrol1.SelectedTab = f.TabPage2
        Return f
    End Function

    ''' <summary>Form2 shown to the logged-in member.</summary>
    Private Shared Function Form2Membre() As Form2
        ' The logged-in files and nomutilisateur are written before Form2 is shown, so that the
        ' member's tab, TabPage6, is there to select.
        File.WriteAllText(connecter, "1" & vbCrLf)
        File.WriteAllText(compte, Membre & vbCrLf)
        nomutilisateur = Membre
        Ui.Reset()
        Dim f = Ui.Forms.Form2
        f.Show()
        f.ChromeTabcontrol1.SelectedTab = f.TabPage6
        Return f
    End Function
End Class
