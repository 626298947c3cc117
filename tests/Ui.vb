' Test helper: answers the dialogs the program opens (MsgBox and other modal forms) and runs the
' message loop while a job works.
Public Module Ui
    ''' <summary>Texts of the message boxes answered since the last Reset.</summary>
    Public Messages As New List(Of String)
    ''' <summary>How the next message boxes are answered.</summary>
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>Called once for every other modal form that opens; it should close it.</summary>
    Public OnDialog As Action(Of Form)

    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents watcher As New Timer With {.Interval = 100}

    Public Sub Reset(Optional answer As DialogResult = DialogResult.OK)
        Messages.Clear()
        seen.Clear()
        Ui.Answer = answer
        OnDialog = Nothing
        watcher.Start()
    End Sub

    Private Sub watcher_Tick(sender As Object, e As EventArgs) Handles watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(String.Join(" | ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                f.DialogResult = Answer
            ElseIf seen.Add(f) AndAlso OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    ''' <summary>Runs the message loop until done() is true; False after the time is out.</summary>
    Public Function WaitFor(done As Func(Of Boolean), Optional seconds As Double = 20) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until done()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Raises Click (or LinkClicked) as a user's click does.</summary>
    Public Sub Clic(c As Control)
        If TypeOf c Is LinkLabel Then
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(c, {New LinkLabelLinkClickedEventArgs(DirectCast(c, LinkLabel).Links(0))})
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>Answers Mono's file dialog with a path, as typed into "File name" then Open.</summary>
    Public Sub Choose(d As Form, fichier As String)
        d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fichier
        d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>The program's own form instances (My.Forms of Sysaria).</summary>
    Friend ReadOnly Property Forms As Global.Sysaria.My.MyProject.MyForms
        Get
            Return Global.Sysaria.My.MyProject.Forms
        End Get
    End Property

    Public Function Mailbox() As String
        Return File.ReadAllText(Path.Combine(StubRoot, "mailbox.txt"))
    End Function

    ''' <summary>The member's folder on the FTP stand-in (the site's utilisateur folder).</summary>
    Public Function MemberDir(pseudo As String) As String
        Return Path.Combine(StubRoot, "www", "lormerix downloaders", "utilisateur", pseudo)
    End Function

    ''' <summary>Puts a member on the stand-in as the account creation leaves it.</summary>
    Public Sub SeedMember(pseudo As String, pass As String, mail As String, Optional admin As Integer = 0)
        Dim d = MemberDir(pseudo)
        Directory.CreateDirectory(Path.Combine(d, "liste"))
        Directory.CreateDirectory(Path.Combine(d, "code de récupération"))
        For Each n In {"vérification", "money", "level", "XP", "up"}
            File.WriteAllText(Path.Combine(d, n & ".txt"), "0" & vbCrLf)
        Next
        File.WriteAllText(Path.Combine(d, "admin.txt"), admin & vbCrLf)
        File.WriteAllText(Path.Combine(d, "pass.txt"), Des(pass) & vbCrLf)
        File.WriteAllText(Path.Combine(d, "mail.txt"), Des(mail) & vbCrLf)
        Using b As New Drawing.Bitmap(8, 8)
            b.Save(Path.Combine(d, "photo.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>DES + base64 with the program's key, as the server's pass, mail and code files hold them.</summary>
    Public Function Des(text As String) As String
        Dim key = System.Text.Encoding.UTF8.GetBytes("CHANGEME")
        Dim c As New Security.Cryptography.DESCryptoServiceProvider With {.Key = key, .IV = key}
        Dim b = System.Text.Encoding.UTF8.GetBytes(text)
        Return Convert.ToBase64String(c.CreateEncryptor().TransformFinalBlock(b, 0, b.Length))
    End Function

    Public ReadOnly Property StubRoot As String
        Get
            Return If(Environment.GetEnvironmentVariable("SYSARIA_STUBS"), "/tmp/sysaria-stubs")
        End Get
    End Property
End Module
