Imports System.IO
''' <summary>
''' Fetches the main executable and then an update executable into the dosmisajour folder, and
''' finally launches the update executable and ends the application. Button1 starts the chain, which
''' runs in a fixed order: main download, then écrireappli writing appli.txt, then dlupdate, then
''' dlfini. Each step has its own retry timer: Timer1 repeats the main download, Timer2 repeats the
''' update download and Timer3 repeats the launch. Each retry runs only that step and then continues
''' along the same chain. Button2 cancels instead of starting anything.
''' </summary>
Public Class Form14
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Hides Form1's NotifyIcon2 and closes this form without starting any download.
        Form1.NotifyIcon2.Visible = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Blocking download with no progress UI, a 100000 ms connection timeout and overwrite
            ' on. Success moves on to écrireappli, and any exception hands the retry to Timer1.
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders.exe", dosmisajour + "\Lormerix downloaders.exe", "", "", False, 100000, True)
            écrireappli()
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub
    Sub écrireappli()
        ' Overwrites appli.txt with the folder the running application started from, before the
        ' update file is fetched.
        Dim sw As New StreamWriter(dosmisajour + "appli.txt")
        sw.WriteLine(Application.StartupPath)
        sw.Close()
        dlupdate()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so it cannot tick again during the blocking download. It is
        ' restarted only on failure, so attempts repeat until one succeeds.
        Timer1.Stop()
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders.exe", dosmisajour + "\Lormerix downloaders.exe", "", "", False, 100000, True)
            écrireappli()
        Catch ex As Exception
            Timer1.Start()
        End Try
    End Sub
    Sub dlupdate()
        Try
            ' On failure, Timer2 repeats only this download; the main executable is not fetched
            ' again.
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders update.exe", dosmisajour + "\Lormerix downloaders update.exe", "", "", False, 100000, True)
            dlfini()
        Catch ex As Exception
            Timer2.Start()
        End Try

    End Sub
    Sub dlfini()
        Try
            ' End terminates the whole process right after the update executable starts, so
            ' nothing after it runs.
            Process.Start(dosmisajour + "\Lormerix downloaders update.exe")
            End
        Catch ex As Exception
            ' When the launch throws, the user is asked to click yes and Timer3 repeats the
            ' launch.
            MsgBox("merci de clique sur oui pour effectuer la mise a jours", MsgBoxStyle.Critical)
            Timer3.Start()

        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Try
            My.Computer.Network.DownloadFile("https://updates.example/lormerix downloaders/Lormerix downloaders update.exe", dosmisajour + "\Lormerix downloaders update.exe", "", "", False, 100000, True)
            dlfini()
        Catch ex As Exception
            Timer2.Start()

        End Try
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Same launch-then-End attempt as dlfini, repeated on each tick until Process.Start
        ' succeeds.
        Timer3.Stop()
        Try
            Process.Start(dosmisajour + "\Lormerix downloaders update.exe")
            End
        Catch ex As Exception
            MsgBox("merci de clique sur oui pour effectuer la mise a jours", MsgBoxStyle.Critical)
            Timer3.Start()

        End Try
    End Sub
End Class
