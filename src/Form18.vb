Imports System.Net

Public Class Form18

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un code de récupération", MsgBoxStyle.Critical)
        Else
            vérifcode()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the member's three recovery codes, numbered 1 to 3, decrypts each with
    ''' Form3.décrypter and accepts the entry when any one matches; all three are fetched even after
    ''' a match.
    ''' </summary>
    Public Sub vérifcode()
        Dim trouver As Integer = 0

        Try
            For i As Integer = 1 To 3
                Dim clien As New WebClient
                Dim code = clien.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & Form2.TextBox8.Text & "/code de récupération/code " & i & " de récupération " & Form2.TextBox8.Text & ".txt")

                If Form3.décrypter(code.Trim()) = TextBox1.Text Then
                    trouver = 1
                End If
            Next
        Catch ex As Exception
            ' A failure on any download or decryption restarts the whole check from Timer1, with
            ' no message.
            Timer1.Start()
            Exit Sub
        End Try

        If trouver = 1 Then
            ' A matching code logs the member in exactly as a password does, through
            ' Form3.connexion.
            Form3.connexion(Form2.TextBox8.Text)
            MsgBox("le compte: " & Form2.TextBox8.Text & " est bien connecter", MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox("le code de récupération est incorrect", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        vérifcode()
    End Sub
End Class
