Imports System.IO
Imports System.Net

''' <summary>
''' Page of an online file: Form1 sets urldl (its folder on the site), nommisenligne (the member
''' who put it online) and Text (its name) before showing it.
''' </summary>
Public Class Form32
    Public urldl As String = ""
    Public nommisenligne As String = ""

    Private Sub Form32_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        admin()
    End Sub

    ''' <summary>
    ''' A logged-in team member (admin.txt = 1 on the site) may remove the file (Form41).
    ''' </summary>
    Sub admin()
        Try
            If File.ReadAllLines(connecter)(0) = 1 Then
                Dim client As New WebClient
                If client.DownloadString(ipsite & "lormerix downloaders/utilisateur/" & nomutilisateur & "/admin.txt") = 1 Then
                    Button4.Show()
                End If
            End If
        Catch ex As Exception
            Timer2.Start()
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        admin()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        télécharger()
    End Sub

    Sub télécharger()
        Try
            My.Computer.Network.DownloadFile(urldl & "/" & Text, Form2.dossiertéléchargement() & "\" & Text, "", "", False, 100000, True)
            MsgBox("le fichier: " & Text & " a bien êtê télécharger", MsgBoxStyle.Information)
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        télécharger()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form33.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form34.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form41.Show()
    End Sub

    ''' <summary>
    ''' Called by Form41 once its mail is sent: the file's folder and its files leave the FTP server.
    ''' </summary>
    Public Sub supprimer()
        Dim chemin As String = urldl.Replace(ipsite & "lormerix downloaders/", "")
        Try
            Form2.supprimerdossier(ipserver & chemin)
            Form1.catalogue()
            Me.Close()
        Catch ex As Exception
            Timer3.Start()
        End Try
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        supprimer()
    End Sub
End Class
