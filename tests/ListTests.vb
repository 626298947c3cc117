' Lists and online files of the member's tab (Form2, Form21, Form7, Form9) against the stand-ins.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ListTests
    ''' <summary>
    ''' The one member all these tests use; its server folder is made fresh at setup and removed at
    ''' teardown.
    ''' </summary>
    Const Pseudo = "h3membre"
    Private work As String

    <OneTimeSetUp>
    Public Sub Connect()
        ' Points the program at the server, puts the member there and logs it in through the local
        ' files. Settings are written only when missing, so values left by other fixtures stay.
        ipserver = "ftp://localhost/"
        passftp = "stand-in"
        If Directory.Exists(Ui.MemberDir(Pseudo)) Then Directory.Delete(Ui.MemberDir(Pseudo), True)
        Ui.SeedMember(Pseudo, "h3pass", "h3@exemple.fr")
        nomutilisateur = Pseudo
        For Each d In {dostemps & "\imges\", doscompte, dosparamètre}
            Directory.CreateDirectory(d)
        Next
        File.WriteAllText(connecter, "1" & vbCrLf)
        File.WriteAllText(compte, Pseudo & vbCrLf)
        If Not File.Exists(setting) Then File.WriteAllText(setting, "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf)
        If Not File.Exists(setting2) Then File.WriteAllText(setting2, "0" & vbCrLf)
        If Not File.Exists(setting3) Then File.WriteAllText(setting3, "0" & vbCrLf)
        ' A unique temporary folder for the test images, the chosen files and the downloads.
        work = Path.Combine(Path.GetTempPath(), "h3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(work)
    End Sub

    <OneTimeTearDown>
    Public Sub Disconnect()
        Directory.Delete(Ui.MemberDir(Pseudo), True)
        Directory.Delete(work, True)
        Ui.Forms.Form2.Hide()
    End Sub

    ''' <summary>Form2 on the member's tab, its lists loaded; imges empty, up.txt = up.</summary>
    Private Function Account(Optional up As Integer = 0) As Form2
        ' Prepares Form2 for a test: temps\imges is emptied, the member's up.txt gets the given
        ' count, and the member tab is selected and its lists loaded.
        Directory.CreateDirectory(dostemps & "\imges\")
        For Each f In Directory.GetFiles(dostemps & "\imges\")
            File.Delete(f)
        Next
        File.WriteAllText(Path.Combine(Ui.MemberDir(Pseudo), "up.txt"), up & vbCrLf)
        Ui.Reset()
        Dim f2 = Ui.Forms.Form2
        f2.Show()
        ' Form2 removes the member tab when it opens without a login, so the tab is put back
        ' before it is selected.
        If Not f2.ChromeTabcontrol1.TabPages.Contains(f2.TabPage6) Then f2.ChromeTabcontrol1.TabPages.Add(f2.TabPage6)
        f2.ChromeTabcontrol1.SelectedTab = f2.TabPage6
        f2.loadco2()
        ' loadco2 hides these while the member has no list, and only Form21 shows them again.
        For Each c As Control In {f2.Label18, f2.ComboBox4, f2.Button22, f2.TextBox15, f2.PictureBox9}
            c.Show()
        Next
        Return f2
    End Function

    ''' <summary>Puts an online file on the stand-in as Form2 publishes it (no image).</summary>
    Private Function SeedFile(liste As String, nom As String) As String
        ' Each file folder holds the file and an image count of 0. The list folder is returned, so
        ' tests can check which files remain in it.
        Dim d = Path.Combine(Ui.MemberDir(Pseudo), "liste", liste, nom)
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, nom), "contenu de " & nom)
        File.WriteAllText(Path.Combine(d, "image.txt"), "0" & vbCrLf)
        Return Path.Combine(Ui.MemberDir(Pseudo), "liste", liste)
    End Function

    ''' <summary>
    ''' up.txt counts the member's online files: publishing raises it from 0 to 1, and each deleted
    ''' file lowers it by one.
    ''' </summary>
    Private Function Up() As String
        Return File.ReadAllText(Path.Combine(Ui.MemberDir(Pseudo), "up.txt")).Trim()
    End Function

    Private Function Png(nom As String) As String
        Dim p = Path.Combine(work, nom)
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(p, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    ''' <summary>Runs a step on a modal form from its own message loop, so the message boxes it opens get answered.</summary>
    Private Shared Sub Later(d As Form, work As Action)
        ' BeginInvoke queues the step on the modal form's own loop, so OnDialog returns and the
        ' watcher's next ticks can answer the message boxes the step opens.
        d.BeginInvoke(New MethodInvoker(Sub() work()))
    End Sub

    <Test>
    Public Sub ANewListAppearsInTheComboBoxAndOnTheServer()
        Dim f2 = Account()
        ' An image waiting in temps\imges keeps that folder from being deleted: the user is told.
        File.Copy(Png("h3w.png"), dostemps & "\imges\h3w.png")
        Ui.OnDialog = Sub(d) Later(d, Sub()
                                          Dim f21 = TryCast(d, Form21)
                                          f21.TextBox1.Text = "h3nouvelle"
                                          f21.Button1.PerformClick()
                                          ' The close waits up to 10 s for the failure message box
                                          ' to be answered.
                                          Ui.WaitFor(Function() Ui.Messages.Count > 0, 10)
                                          f21.Close()
                                      End Sub)
        f2.Button20.PerformClick()
        StringAssert.Contains("la liste: h3nouvelle n'a pas pu êtê créer", String.Join(" ", Ui.Messages))
        File.Delete(dostemps & "\imges\h3w.png")
        ' The waiting image is gone, so the second try must create the list; Reset clears the
        ' earlier messages and seen forms first.
        Ui.Reset()
        Ui.OnDialog = Sub(d) Later(d, Sub()
                                          Dim f21 = TryCast(d, Form21)
                                          f21.TextBox1.Text = "h3nouvelle"
                                          f21.Button1.PerformClick()
                                          ' Form21 may already have closed itself after creating
                                          ' the list, so it is closed only when still shown.
                                          If f21.Visible Then f21.Close()
                                      End Sub)
        f2.Button20.PerformClick()
        Assert.That(Ui.WaitFor(Function() f2.ComboBox4.Items.Contains("h3nouvelle")), String.Join(" ", Ui.Messages))
        Assert.That(Directory.Exists(Path.Combine(Ui.MemberDir(Pseudo), "liste", "h3nouvelle")))
    End Sub

    <Test>
    Public Sub Form7AddsImagesAndForm9PagesAndDeletesOne()
        Account()
        Dim f7 = Ui.Forms.Form7
        f7.Show()
        For Each nom In {"h3a.png", "h3b.png", "h3c.png"}
            Dim p = Png(nom)
            Ui.Reset()
            ' Each image is chosen through Form7's file dialog. Reset between images lets the
            ' watcher treat each new dialog as unseen.
            Ui.OnDialog = Sub(d) Ui.Choose(d, p)
            f7.Button1.PerformClick()
        Next
        Assert.AreEqual(3, f7.ListBox1.Items.Count)
        Assert.AreEqual("3", f7.Label8.Text)
        Dim titre = ""
        ' The Yes answer confirms Form9's deletion prompt.
        Ui.Reset(DialogResult.Yes)
        Ui.OnDialog = Sub(d) Later(d, Sub()
                                          Dim f9 = TryCast(d, Form9)
                                          ' The first click moves from image 1 to 2, giving the
                                          ' title "image 2/3"; the second deletes the shown image,
                                          ' leaving 2 in the list, in the label and in
                                          ' temps\imges.
                                          Ui.Clic(f9.PictureBox2)
                                          titre = f9.Text
                                          Ui.Clic(f9.PictureBox3)
                                      End Sub)
        f7.Button2.PerformClick()
        Assert.AreEqual("image 2/3", titre)
        Assert.AreEqual(2, f7.ListBox1.Items.Count)
        Assert.AreEqual("2", f7.Label8.Text)
        Assert.AreEqual(2, Directory.GetFiles(dostemps & "\imges\").Length)
        f7.Close()
    End Sub

    <Test>
    Public Sub AFileGoesOnlineWithItsImages()
        ' The list must exist on the server to be picked in ComboBox4.
        SeedFile("h3publie", "autre.txt")
        Dim f2 = Account()
        f2.ComboBox4.SelectedItem = "h3publie"
        File.Copy(Png("h3x.png"), dostemps & "\imges\h3x.png")
        File.Copy(Png("h3y.png"), dostemps & "\imges\h3y.png")
        Dim doc = Path.Combine(work, "h3doc.txt")
        File.WriteAllText(doc, "mon fichier")
        Ui.OnDialog = Sub(d) Ui.Choose(d, doc)
        ' A click on TextBox15 opens the file dialog, which answers with doc; a click on
        ' PictureBox9 then publishes it with the two waiting images.
        Ui.Clic(f2.TextBox15)
        Assert.AreEqual(doc, f2.TextBox15.Text)
        Ui.Clic(f2.PictureBox9)
        Assert.That(Ui.WaitFor(Function() f2.ListBox1.Items.Contains("h3doc.txt")), String.Join(" ", Ui.Messages))
        Dim enligne = Path.Combine(Ui.MemberDir(Pseudo), "liste", "h3publie", "h3doc.txt")
        Assert.AreEqual("mon fichier", File.ReadAllText(Path.Combine(enligne, "h3doc.txt")))
        ' Two waiting images give a count of 2 and the files image1.png and image2.png, with no
        ' image3.png. up goes from 0 to 1, and temps\imges is emptied.
        Assert.AreEqual("2", File.ReadAllText(Path.Combine(enligne, "image.txt")).Trim())
        Assert.That(File.Exists(Path.Combine(enligne, "image2.png")) AndAlso Not File.Exists(Path.Combine(enligne, "image3.png")))
        Assert.AreEqual("1", Up())
        Assert.IsEmpty(Directory.GetFiles(dostemps & "\imges\"))
        StringAssert.Contains("h3doc.txt a bien êtê mis en ligne", String.Join(" ", Ui.Messages))
    End Sub

    <Test>
    Public Sub TheMenuDownloadsTheSelectedFileIntoTheDownloadFolder()
        SeedFile("h3dl", "h3dl.txt")
        Dim f2 = Account()
        f2.ComboBox4.SelectedItem = "h3dl"
        ' Button22 loads the chosen list's files into ListBox1.
        f2.Button22.PerformClick()
        f2.ListBox1.SelectedItem = "h3dl.txt"
        ' dldos is the download folder for the menu; Finally resets it so other tests don't
        ' download into the temporary folder.
        dldos = work
        Try
            f2.TéléchargerLeFichierSelectionnezToolStripMenuItem.PerformClick()
            Assert.That(Ui.WaitFor(Function() File.Exists(Path.Combine(work, "h3dl.txt"))), String.Join(" ", Ui.Messages))
            Assert.AreEqual("contenu de h3dl.txt", File.ReadAllText(Path.Combine(work, "h3dl.txt")))
        Finally
            dldos = ""
        End Try
    End Sub

    <Test>
    Public Sub TheMenuDeletesTheSelectedFileAndLowersUp()
        ' Two files in one list, so one remains: up goes from 3 to 2 and one item is left in the
        ' list.
        Dim liste = SeedFile("h3sup", "h3sup.txt")
        SeedFile("h3sup", "reste.txt")
        Dim f2 = Account(up:=3)
        f2.ComboBox4.SelectedItem = "h3sup"
        f2.Button22.PerformClick()
        f2.ListBox1.SelectedItem = "h3sup.txt"
        Ui.Reset(DialogResult.Yes)
        f2.SupprimerLeFichierSelectionnezToolStripMenuItem.PerformClick()
        Assert.That(Ui.WaitFor(Function() Up() = "2" AndAlso f2.ListBox1.Items.Count = 1), String.Join(" ", Ui.Messages))
        Assert.That(Not Directory.Exists(Path.Combine(liste, "h3sup.txt")) AndAlso Directory.Exists(Path.Combine(liste, "reste.txt")))
    End Sub

    <Test>
    Public Sub DeletingAListRemovesItAndItsFiles()
        Dim liste = SeedFile("h3vieille", "un.txt")
        SeedFile("h3vieille", "deux.txt")
        Dim f2 = Account(up:=2)
        f2.ComboBox4.SelectedItem = "h3vieille"
        ' A No answer to the confirmation must leave the list's folder in place.
        Ui.Reset(DialogResult.No)
        f2.Button21.PerformClick()
        Assert.That(Directory.Exists(liste))
        Ui.Reset(DialogResult.Yes)
        f2.Button21.PerformClick()
        ' With Yes, the list and both its files go, and up drops by 2, from 2 to 0.
        Assert.That(Ui.WaitFor(Function() Not Directory.Exists(liste) AndAlso Up() = "0"), String.Join(" ", Ui.Messages))
        Assert.That(Ui.WaitFor(Function() Not f2.ComboBox4.Items.Contains("h3vieille")))
    End Sub

    <Test>
    Public Sub AFailedListingIsRetriedByItsTimer()
        SeedFile("h3retry", "h3r.txt")
        Dim f2 = Account()
        f2.ComboBox4.SelectedItem = "h3retry"
        ' A wrong port makes the first listing fail; after a one-second wait the list must still
        ' be empty.
        ipserver = "ftp://localhost:9/"
        Try
            f2.Button22.PerformClick()
            Ui.WaitFor(Function() False, 1)
            Assert.IsEmpty(f2.ListBox1.Items)
        Finally
            ' Once the address is restored, the list's retry timer must fill the list without
            ' another click.
            ipserver = "ftp://localhost/"
        End Try
        Assert.That(Ui.WaitFor(Function() f2.ListBox1.Items.Contains("h3r.txt")))
    End Sub
End Class
