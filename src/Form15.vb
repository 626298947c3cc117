Imports System.IO
''' <summary>
''' Downloads the same two executables in the background as soon as the form loads, and keeps the
''' form hidden throughout. It follows the same order as Form14: main download, then appli.txt, then
''' the update download, with Timer1 and Timer2 repeating a failed step. It ends differently: it
''' launches nothing, reports completion through Form1's NotifyIcon1 and Form1's misdl and misdlfini
''' fields, and closes.
''' </summary>
Public Class Form15
    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Marks on Form1 that a background download is running; dlfini sets it back to 0.
        Form1.misdl = 1
        Me.Visible = False
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders.exe", dosmisajour + "\Lormerix downloaders.exe", "", "", False, 100000, True)
            écrireappli()
        Catch ex As Exception
            Timer1.Start()
        End Try

    End Sub
    Sub écrireappli()
        ' Records the application's startup folder in appli.txt, then continues with the update
        ' download.
        Dim sw As New StreamWriter(dosmisajour + "appli.txt")
        sw.WriteLine(Application.StartupPath)
        sw.Close()
        dlupdate()
    End Sub
    Sub dlupdate()
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders update.exe", dosmisajour + "\Lormerix downloaders update.exe", "", "", False, 100000, True)
            dlfini()
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stops the timer, then retries the main download; a failure restarts the timer for
        ' another attempt.
        Timer1.Stop()
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders.exe", dosmisajour + "\Lormerix downloaders.exe", "", "", False, 100000, True)
            écrireappli()
        Catch ex As Exception
            Timer1.Start()
        End Try

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Stops the timer, then retries only the update download; success leads to dlfini.
        Timer2.Stop()
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders update.exe", dosmisajour + "\Lormerix downloaders update.exe", "", "", False, 100000, True)
            dlfini()
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub
    Sub dlfini()
        ' Tells the user through Form1's tray balloon that the update has downloaded and will
        ' install after the program closes.
        Form1.NotifyIcon1.BalloonTipTitle = "mis a jour"
        Form1.NotifyIcon1.BalloonTipText = "téléchargement de la mis a jour est terminer" + vbNewLine + "la mis a jour vas s'intaller après la fermature de Lormerix downloaders"
        Form1.NotifyIcon1.ShowBalloonTip(1)
        Form1.misdl = 0
        ' misdl goes back to 0 and misdlfini becomes 1, recording on Form1 that the download
        ' finished.
        Form1.misdlfini = 1
        Me.Close()
    End Sub

End Class
