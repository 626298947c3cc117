''' <summary>
''' Logs a member in: the pseudo must be among the entries listed under utilisateur/ on the FTP
''' server, then pass.txt is downloaded and its first line decrypted and compared with the typed
''' password. On success connexion records the login in connecter and compte, and photoco fetches
''' the photo before Form1 is shown and this form hidden. Each network step that fails starts its
''' own timer, whose tick stops it and repeats only that step. Form18 reuses décrypter and connexion
''' for recovery codes.
''' </summary>
Public Class Form3

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un pseudo", MsgBoxStyle.Critical)
        ElseIf TextBox2.Text = "" Then
            MsgBox("merci d'entrer un mots de passe", MsgBoxStyle.Critical)
        Else
            vérifico()
        End If
    End Sub

    Public Sub vérifico()
        Try
            If Form2.listeftp(ipserver & "utilisateur/").Contains(TextBox1.Text) Then
                vérifico2()
            Else
                MsgBox("Le pseudo: " & TextBox1.Text & " exsite pas", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Timer1.Start()
            Exit Sub
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        vérifico()
    End Sub

    Public Sub vérifico2()
        Try
            ' Overwrites any earlier pass.txt in dostemps, with no credentials and a 100000 ms
            ' timeout.
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & TextBox1.Text & "/pass.txt", dostemps & "pass.txt", "", "", False, 100000, True)
        Catch ex As Exception
            Timer2.Start()
            Exit Sub
        End Try

        Dim strings As String() = System.IO.File.ReadAllLines(dostemps & "pass.txt")
        ' Deleted as soon as it is read, so the encrypted password does not stay in dostemps.
        System.IO.File.Delete(dostemps & "pass.txt")

        If décrypter(strings(0)) = TextBox2.Text Then
            connexion(TextBox1.Text)
        Else
            MsgBox("le mots de passe est incorrect", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        vérifico2()
    End Sub

    ''' <summary>
    ''' A password or recovery code as the server keeps it (DES, base 64), in clear (Form18 too).
    ''' </summary>
    Public Function décrypter(texte As String) As String
        ' Key and IV are the same 8 UTF-8 bytes, the size DES requires; only the bytes that
        ' encrypted the server's text can decrypt it.
        Dim BC() As Byte = System.Convert.FromBase64String(texte)
        Dim CL() As Byte = System.Text.Encoding.UTF8.GetBytes("CHANGEME")

        Dim DEC As System.Security.Cryptography.DESCryptoServiceProvider =
        New System.Security.Cryptography.DESCryptoServiceProvider()

        DEC.Key = CL
        DEC.IV = CL

        Dim decrypteur As System.Security.Cryptography.ICryptoTransform = DEC.CreateDecryptor()

        ' TransformFinalBlock also strips the block padding; a wrong key or damaged text makes it
        ' throw.
        Dim BD() As Byte = decrypteur.TransformFinalBlock(BC, 0, BC.Length)
        Return System.Text.Encoding.UTF8.GetString(BD)
    End Function

    ''' <summary>
    ''' Connecte le compte sur cet ordinateur (Form18 l'utilise aussi avec un code de récupération).
    ''' </summary>
    Public Sub connexion(pseudo As String)
        ' A new StreamWriter replaces the file, so connecter holds only 1, the value Form1_Load
        ' and Form32.admin test.
        Dim file1 = New System.IO.StreamWriter(connecter)
        file1.WriteLine(1)
        file1.Close()

        Dim file2 = New System.IO.StreamWriter(compte)
        file2.WriteLine(pseudo)
        file2.Close()

        nomutilisateur = pseudo

        photoco()
    End Sub

    Public Sub photoco()
        Try
            ' The old photo is released first, otherwise the download could not replace photo.png
            ' while it is still open.
            Form1.enleverphoto()
            My.Computer.Network.DownloadFile(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/photo.png", doscompte & "photo.png", "", "", False, 100000, True)
            Form1.PictureBox11.Image = Image.FromFile(doscompte & "photo.png")
        Catch ex As Exception
            Timer3.Start()
            Exit Sub
        End Try

        Form1.Show()
        Me.Hide()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        photoco()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form2.startpara = 1
        Form2.Show()
        Me.Hide()
    End Sub
End Class
