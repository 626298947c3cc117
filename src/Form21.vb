' Creates a named list for the current user as a folder on an FTP server, after checking the name
' locally and remotely. Button1 validates the typed name, then vérifiliste fetches the remote list
' names, mirrors them as empty folders under dostemps, tests whether the typed name is among them,
' clears those folders and, if the name is free, calls creerliste to make the remote folder. A
' failure in either step hands over to Timer1 (listing) or Timer2 (creation), whose Tick handlers
' repeat that step. Both handlers count their failures in the shared essais and give up once it
' reaches ten. Success runs fini, which updates Form2 and closes this form.
Imports System.Net
Imports System.IO

Public Class Form21
    ''' <summary>
    ''' Failed tries of Timer1 and Timer2 since the last click on Button1. At 10 the retries stop and
    ''' the user is told.
    ''' </summary>
    Dim essais As Integer = 0
   
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' Keeps the button caption showing the name that a click will create.
        Button1.Text = "créer: " + TextBox1.Text

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty name is refused before any disk or network work.
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un nom", vbExclamation)
            Exit Sub

        End If

        ' Rejects names that would resolve outside dostemps, such as ones holding ..\ segments.
        If Not DansDossierTemp(TextBox1.Text) Then
            MsgBox("le nom comporte de caratère interdit", vbExclamation)
            Exit Sub
        End If

        Try
            ' Creating and at once removing a local folder with this name checks that it is usable
            ' as a folder name; any exception here is reported as a forbidden character.
            System.IO.Directory.CreateDirectory(dostemps + TextBox1.Text)
            System.IO.Directory.Delete(dostemps + TextBox1.Text)

            ' Resets the shared counter so each click gets its own ten retries.
            essais = 0
            vérifiliste()

        Catch ex As Exception
            MsgBox("le nom comporte de caratère interdit", vbExclamation)
            Exit Sub
        End Try



    End Sub
    Sub vérifiliste()
        Try

            ' Lists the user's remote liste folder; each returned line is taken as one existing
            ' list name.
            Dim Request As FtpWebRequest = FtpWebRequest.Create(ipserver + "utilisateur/" + nomutilisateur + "/liste/")
            Request.Credentials = New NetworkCredential("ftpuser", passftp)
            Request.Method = WebRequestMethods.Ftp.ListDirectory
            Using Reader As StreamReader = New StreamReader(Request.GetResponse().GetResponseStream())


                Dim currentLine As String = Reader.ReadLine()
                While currentLine IsNot Nothing
                    ' Each remote name becomes an empty local folder so the typed name can be
                    ' looked up with Directory.Exists; names that would land outside dostemps are
                    ' skipped.
                    If DansDossierTemp(currentLine) Then
                        System.IO.Directory.CreateDirectory(dostemps + currentLine)
                    End If
                    currentLine = Reader.ReadLine()
                End While

                Reader.Close()
            End Using

            ' In both branches every subfolder of dostemps is removed afterwards, so the next
            ' check starts from an empty mirror.
            If Directory.Exists(dostemps + TextBox1.Text) Then
                Dim di As String()
                Dim s As String
                di = Directory.GetDirectories(dostemps)
                For Each s In di

                    ' FileInfo is used only for Name, the last path segment, e.g. C:\tmp\courses
                    ' gives courses.
                    Dim dor2 As New System.IO.FileInfo(s)
                    Directory.Delete(dostemps + dor2.Name)
                Next


                MsgBox("la liste: " + TextBox1.Text + " exsite dêjâ", vbExclamation)
            Else
                Dim di As String()
                Dim s As String
                di = Directory.GetDirectories(dostemps)
                For Each s In di

                    Dim dor2 As New System.IO.FileInfo(s)
                    Directory.Delete(dostemps + dor2.Name)
                Next
                ' Only this branch, where the name was not found remotely, asks the server to
                ' create it.
                creerliste()

            End If

        Catch ex As Exception
            ' Any failure restarts Timer1, which repeats the whole check up to 10 times.
            Timer1.Start()
        End Try


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped first so the timer cannot fire again while the FTP call runs; the Catch restarts
        ' it when another try is due.
        Timer1.Stop()
        Try
            Dim Request As FtpWebRequest = FtpWebRequest.Create(ipserver + "utilisateur/" + nomutilisateur + "/liste/")
            Request.Credentials = New NetworkCredential("ftpuser", passftp)
            Request.Method = WebRequestMethods.Ftp.ListDirectory
            Using Reader As StreamReader = New StreamReader(Request.GetResponse().GetResponseStream())


                Dim currentLine As String = Reader.ReadLine()
                While currentLine IsNot Nothing
                    If DansDossierTemp(currentLine) Then
                        System.IO.Directory.CreateDirectory(dostemps + currentLine)
                    End If
                    currentLine = Reader.ReadLine()
                End While

                Reader.Close()
            End Using

            If Directory.Exists(dostemps + TextBox1.Text) Then
                Dim di As String()
                Dim s As String
                di = Directory.GetDirectories(dostemps)
                For Each s In di

                    Dim dor2 As New System.IO.FileInfo(s)
                    Directory.Delete(dostemps + dor2.Name)
                Next


                MsgBox("la liste: " + TextBox1.Text + " exsite dêjâ", vbExclamation)
            Else
                Dim di As String()
                Dim s As String
                di = Directory.GetDirectories(dostemps)
                For Each s In di

                    Dim dor2 As New System.IO.FileInfo(s)
                    Directory.Delete(dostemps + dor2.Name)
                Next
                creerliste()

            End If

        Catch ex As Exception
            ' Example: after the tenth failed tick essais is 10, the timer stays stopped and the
            ' failure message is shown instead.
            essais += 1
            If essais < 10 Then Timer1.Start() Else MsgBox("la liste: " + TextBox1.Text + " n'a pas pu êtê créer", vbCritical)
        End Try
    End Sub
    Sub creerliste()
        Try

            ' The new list is a folder named after TextBox1 inside the user's liste folder on the
            ' server.
            Dim PATH As String = ipserver + "utilisateur/" + nomutilisateur + "/liste/" + TextBox1.Text
            Dim request As FtpWebRequest = CType(WebRequest.Create(PATH), FtpWebRequest)
            Dim response As FtpWebResponse
            Dim responseStream As Stream = Nothing
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            response = CType(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            ' The response stream is closed without being read; only reaching this point without
            ' an exception signals success.
            responseStream.Close()
            response.Close()
            fini()
        Catch ex As Exception
            ' Any MakeDirectory failure retries through Timer2, up to 10 times.
            Timer2.Start()
        End Try


    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try

            ' Repeats creerliste's request; essais carries on from whatever Timer1 already
            ' counted, e.g. three listing failures leave seven creation retries.
            Dim PATH As String = ipserver + "utilisateur/" + nomutilisateur + "/liste/" + TextBox1.Text
            Dim request As FtpWebRequest = CType(WebRequest.Create(PATH), FtpWebRequest)
            Dim response As FtpWebResponse
            Dim responseStream As Stream = Nothing
            request.Credentials = New NetworkCredential("ftpuser", passftp)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            response = CType(request.GetResponse(), FtpWebResponse)
            responseStream = response.GetResponseStream()
            responseStream.Close()
            response.Close()
            fini()
        Catch ex As Exception
            essais += 1
            If essais < 10 Then Timer2.Start() Else MsgBox("la liste: " + TextBox1.Text + " n'a pas pu êtê créer", vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when dostemps + nom resolves strictly inside the temp folder. Example with
    ''' dostemps C:\tmp\: nom a gives C:\tmp\a, True; ..\x gives C:\x, False; an empty nom gives
    ''' C:\tmp\ itself, False because the length must exceed the base. Any exception while resolving
    ''' paths yields False.
    ''' </summary>
    Private Function DansDossierTemp(nom As String) As Boolean
        Try
            ' An empty dostemps falls back to the current directory; trailing separators are
            ' trimmed and exactly one is added, so C:\tmpx does not count as inside C:\tmp.
            Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(dostemps), ".", dostemps)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar
            Dim cible As String = Path.GetFullPath(dostemps + nom)
            Return cible.Length > baseDir.Length AndAlso cible.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Closing the dialog here ends the retries, as the tenth failure does.
    ''' </summary>
    Sub fini()
        ' Reveals Form2's list controls, then adds and selects the new name so it is ready to use
        ' there.
        Form2.Button22.Show()
        Form2.ComboBox4.Show()
        Form2.TextBox15.Show()
        Form2.PictureBox9.Show()
        Form2.ComboBox4.Items.Add(TextBox1.Text)
        Form2.ComboBox4.SelectedItem = TextBox1.Text
        MsgBox("la liste: " + TextBox1.Text + " a bien êtê créer", vbInformation)
        Me.Close()


    End Sub
End Class
