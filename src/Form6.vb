' Hidden form that polls on Timer1: it pings a host, downloads a status text, and on maintenance
' status or failure shows a balloon on Form1's tray icon and starts Timer2, which ends the
' application; otherwise Timer1 restarts to poll again.
Imports System.Net

Public Class Form6
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Visible = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first means the blocking ping and download never overlap with another tick, and
        ' only the normal branch restarts polling.
        Timer1.Stop()
        Try
            If My.Computer.Network.Ping("www.google.com") Then
                Dim downloader As New WebClient()
                Dim list1 = downloader.DownloadString("http://logiciels2.updates.example/status/server temps.txt")
                ' The downloaded String is converted to a number for this comparison, so "1"
                ' matches and non-numeric text throws into Catch.
                If list1 = 1 Then
                    Form1.NotifyIcon1.BalloonTipText = "Le serveur de lormerix downloaders est en maintence, merci de relancer Lormerix Downloaders plus tard"
                    Form1.NotifyIcon1.BalloonTipTitle = "serveur"
                    Form1.NotifyIcon1.ShowBalloonTip(1)
                    Timer2.Start()
                Else
                    Timer1.Start()
                End If
            Else
                Form1.NotifyIcon1.BalloonTipText = "vous êtes pas connecter a internet"
                Form1.NotifyIcon1.BalloonTipTitle = "connection"
                Form1.NotifyIcon1.ShowBalloonTip(1)
                Timer2.Start()
            End If
        Catch ex As Exception
            Form1.NotifyIcon1.BalloonTipText = "vous êtes pas connecter a internet"
            Form1.NotifyIcon1.BalloonTipTitle = "connection"
            Form1.NotifyIcon1.ShowBalloonTip(1)
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' End terminates the process at once, so the balloon shows only until Timer2's first tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        End
    End Sub
End Class
