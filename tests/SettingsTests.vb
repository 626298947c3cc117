Imports Microsoft.Win32

' Form2's settings tab: the setting files, the Run key, the update check, the Chrome controls.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests
    ''' <summary>
    ''' The server's version file, which holds a newer version than the program's, except while one
    ''' test writes the program's own version.
    ''' </summary>
    Private ReadOnly versionTxt As String = Path.Combine(Ui.StubRoot, "www", "lormerix downloaders", "version.txt")

    <SetUp>
    Public Sub PrepareFolders()
        ' The local folders Form1 makes at start, nobody logged in, no settings yet.
        Directory.CreateDirectory(Sysaria.Module1.dosparamètre)
        Directory.CreateDirectory(Sysaria.Module1.doscompte)
        Directory.CreateDirectory(Sysaria.Module1.dostemps)
        ' connecter set to "0" means nobody is logged in, which is why Form2 opens without its
        ' member tab.
        File.WriteAllText(Sysaria.Module1.connecter, "0" & vbCrLf)
        ' CleanUp runs first as well, so each test starts with no setting files and no Run value.
        CleanUp()
    End Sub

    <TearDown>
    Public Sub CleanUp()
        ' Message boxes are answered No, so a close during cleanup saves nothing.
        Ui.Reset(DialogResult.No)
        If Ui.Forms.Form2.Visible Then Ui.Forms.Form2.Close()
        If Ui.Forms.Form14.Visible Then Ui.Forms.Form14.Close()
        Ui.Forms.Form1.Hide()
        For Each f In {Sysaria.Module1.setting, Sysaria.Module1.setting2, Sysaria.Module1.setting3}
            File.Delete(f)
        Next
        ' False lets a missing value pass without an exception.
        RunKey().DeleteValue(Produit, False)
    End Sub

    ''' <summary>Application.ProductName as the program's own code gets it.</summary>
    Private ReadOnly Produit As String = GetType(Sysaria.Form2).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyProductAttribute), False).Cast(Of Reflection.AssemblyProductAttribute)().First().Product

    Private Shared Function RunKey() As RegistryKey
        Return Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
    End Function

    ''' <summary>
    ''' Shows Form2, selects the settings page unless asked not to, and runs the message loop 0.3 s
    ''' so that loading and drawing finish.
    ''' </summary>
    Private Shared Function OpenForm2(Optional paramètres As Boolean = True) As Sysaria.Form2
        Dim f = Ui.Forms.Form2
        f.Show()
        If paramètres Then f.ChromeTabcontrol1.SelectedTab = f.TabPage1
        Ui.WaitFor(Function() False, 0.3)
        Return f
    End Function

    ''' <summary>A click as the mouse gives it (down then up over the control).</summary>
    Private Shared Sub Clic(c As Control)
        ' The Chrome controls are driven by mouse down and up, not by OnClick, so both are raised
        ' at the control's centre, with capture set as a real press would set it.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, c.Width \ 2, c.Height \ 2, 0)
        c.Capture = True
        For Each m In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers Form2's save prompt with the given button and waits up to 5 s for the form to be
    ''' disposed, then hides Form1 again.
    ''' </summary>
    Private Shared Sub CloseWith(f As Form, answer As DialogResult)
        Ui.Reset(answer)
        f.Close()
        Ui.WaitFor(Function() f.IsDisposed, 5)
        Ui.Forms.Form1.Hide()
    End Sub

    Private Shared Function Pixel(c As Control, x As Integer, y As Integer) As Drawing.Color
        ' Draws the control into a bitmap of its size so its drawn colours can be read.
        Using b As New Drawing.Bitmap(c.Width, c.Height)
            c.DrawToBitmap(b, New Drawing.Rectangle(0, 0, c.Width, c.Height))
            Return b.GetPixel(x, y)
        End Using
    End Function

    <Test>
    Public Sub OpensWithItsTabsDrawnAndNoMemberTab()
        Dim f = OpenForm2(False)
        Dim tabs = f.ChromeTabcontrol1
        ' Without a login only two tabs remain, and the member tab is missing.
        Assert.That(tabs.TabPages.Contains(f.TabPage6), [Is].False)
        Assert.That(tabs.TabCount, [Is].EqualTo(2))
        Assert.That(tabs.SelectedTab.Visible, "the page in place of the removed tab is shown")
        Dim r = tabs.GetTabRect(tabs.SelectedIndex)
        ' The selected tab is drawn in the colour (90, 90, 90).
        Assert.That(Pixel(tabs, r.X + 2, r.Y + 2).ToArgb(), [Is].EqualTo(Drawing.Color.FromArgb(90, 90, 90).ToArgb()))
        ' no setting files: the defaults
        Assert.That(f.ChromeCheckbox1.Checked OrElse f.ChromeCheckbox2.Checked OrElse f.ChromeCheckbox5.Checked, [Is].False)
        ' Checkbox3 stays disabled until checkbox2 is checked, as the save test shows.
        Assert.That(f.ChromeCheckbox3.Enabled, [Is].False)
        StringAssert.EndsWith("par défaut", f.Label17.Text)
        Dim box = f.ChromeCheckbox5
        ' An unchecked Chrome box is drawn in (70, 70, 70) near its left edge.
        Assert.That(Pixel(box, 7, box.Height \ 2).ToArgb(), [Is].EqualTo(Drawing.Color.FromArgb(70, 70, 70).ToArgb()))
        ' Button16 opens Form17
        tabs.SelectedTab = f.TabPage1
        Dim vu As Form = Nothing
        Ui.Reset()
        ' The dialog is recorded and closed, so the test can check its type.
        Ui.OnDialog = Sub(d)
                          vu = d
                          d.Close()
                      End Sub
        f.Button16.PerformClick()
        Assert.That(TypeOf vu Is Sysaria.Form17)
    End Sub

    <Test>
    Public Sub AClickTogglesAChromeCheckbox()
        Dim box = OpenForm2().ChromeCheckbox5
        Clic(box)
        Assert.That(box.Checked, [Is].True)
        Clic(box)
        Assert.That(box.Checked, [Is].False)
    End Sub

    <Test>
    Public Sub SettingsAreSavedOnYesAndShownAgain()
        Dim dossier = Path.Combine(Path.GetTempPath(), "h4-téléchargements")
        Directory.CreateDirectory(dossier)
        Dim f = OpenForm2()
        ' Checkbox1 is start with Windows (first setting line and the Run key), checkbox2 is the
        ' second line and enables checkbox3, and checkbox4 saves to setting3.
        Clic(f.ChromeCheckbox1)
        Clic(f.ChromeCheckbox2)
        Assert.That(f.ChromeCheckbox3.Enabled, [Is].True)
        Clic(f.ChromeCheckbox4)
        f.FolderBrowserDialog1.SelectedPath = dossier
        Ui.Reset()
        ' SelectedPath is set beforehand, and the OK answer makes Button17 take it as the download
        ' folder.
        Ui.OnDialog = Sub(d) d.DialogResult = DialogResult.OK
        f.Button17.PerformClick()
        StringAssert.EndsWith(dossier, f.Label17.Text)
        CloseWith(f, DialogResult.Yes)

        ' The clicks give "1","1","0","0": only the first two lines change.
        Assert.That(File.ReadAllLines(Sysaria.Module1.setting), [Is].EqualTo({"1", "1", "0", "0"}))
        Assert.That(File.ReadAllLines(Sysaria.Module1.setting2), [Is].EqualTo({"1", dossier}))
        Assert.That(File.ReadAllLines(Sysaria.Module1.setting3), [Is].EqualTo({"1"}))
        Assert.That(RunKey().GetValue(Produit), [Is].EqualTo(Application.ExecutablePath))

        f = OpenForm2()
        Assert.That(f.ChromeCheckbox1.Checked AndAlso f.ChromeCheckbox2.Checked AndAlso f.ChromeCheckbox4.Checked, [Is].True)
        Assert.That(f.ChromeCheckbox3.Enabled, [Is].True)
        StringAssert.EndsWith(dossier, f.Label17.Text)
        ' start with windows unchecked and the default folder: the Run key loses the program
        Clic(f.ChromeCheckbox1)
        Clic(f.ChromeCheckbox2)
        Assert.That(f.ChromeCheckbox3.Enabled, [Is].False)
        ' Button18 sets the download folder back to the default, so setting2 becomes {"0"}.
        f.Button18.PerformClick()
        CloseWith(f, DialogResult.Yes)
        Assert.That(RunKey().GetValue(Produit), [Is].Null)
        Assert.That(File.ReadAllLines(Sysaria.Module1.setting2), [Is].EqualTo({"0"}))
        Assert.That(File.ReadAllLines(Sysaria.Module1.setting)(0), [Is].EqualTo("0"))
        Directory.Delete(dossier)
    End Sub

    <Test>
    Public Sub NoSavesNothing()
        Dim f = OpenForm2()
        Clic(f.ChromeCheckbox1)
        CloseWith(f, DialogResult.No)
        ' After No, no setting file exists and the Run key holds no value.
        Assert.That(File.Exists(Sysaria.Module1.setting), [Is].False)
        Assert.That(RunKey().GetValue(Produit), [Is].Null)
    End Sub

    <Test>
    Public Sub TheUpdateCheckOpensForm14OnlyForANewerVersion()
        Dim f = OpenForm2()
        ' The server's version is newer here, so Button8 opens Form14.
        f.Button8.PerformClick()
        Assert.That(Ui.Forms.Form14.Visible, [Is].True)
        Ui.Forms.Form14.Close()

        ' The server now gives the program's own version, and the file is put back even if the
        ' click throws.
        File.WriteAllText(versionTxt, Sysaria.Module1.version & vbLf)
        Try
            f.Button8.PerformClick()
        Finally
            File.WriteAllText(versionTxt, "9.9" & vbLf)
        End Try
        Assert.That(Ui.Forms.Form14.Visible, [Is].False)
        ' With no newer version, the button is disabled and tells so; Timer1 enables it again and
        ' restores its text within 6 s.
        Assert.That(f.Button8.Enabled, [Is].False)
        StringAssert.Contains("aucune", f.Button8.Text)
        Assert.That(Ui.WaitFor(Function() f.Button8.Enabled, 6), "Timer1 gives the button back")
        Assert.That(f.Button8.Text, [Is].EqualTo("rechercher des mis a jours"))
    End Sub
End Class
