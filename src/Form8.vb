' Mails the text typed in this form as a message to several fixed recipients, after checking the
' network and that the text is not empty. The button handler pings a host first, then vérifi
' either warns about an empty message or calls mail. mail adds the version and the OS name to the
' text and sends it by SMTP on port 587 with SSL and credentials from Module1. Any exception from
' this path ends in the handler's Catch blocks.
Imports System.Net
Imports System.Net.Mail

Public Class Form8
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If My.Computer.Network.Ping("www.google.fr") Then
                vérifi()
            Else
                MsgBox("vous êtes pas connecter a internet", MsgBoxStyle.Critical)
            End If
        Catch ex As SmtpException
            MsgBox("le message n'a pas pu être envoyé: " & ex.Message, MsgBoxStyle.Critical)
        Catch ex As Exception
            ' Any other exception, such as one raised by Ping or while building the mail, shows
            ' the same no-connection message.
            MsgBox("vous êtes pas connecter a internet", MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub vérifi()
        ' Only an exactly empty text is refused; text made only of spaces is still sent.
        If TextBox1.Text = "" Then
            MsgBox("merci d'entrer un message", MsgBoxStyle.Exclamation)
        Else
            mail()
        End If
    End Sub

    Public Sub mail()
        ' With Module1.version 2.2, a message "hi" produces "hi", a blank line,
        ' "version: 2.2", then the OS line.
        Dim message As String = TextBox1.Text & vbNewLine & vbNewLine & "version: " & version & vbNewLine & "OS: " & My.Computer.Info.OSFullName
        Dim Courrier As New System.Net.Mail.MailMessage
        Dim Smtp As New System.Net.Mail.SmtpClient("mail51.lwspanel.com")
        Dim MesIds As New System.Net.NetworkCredential("noreply@mailer.example", passmail)
        Courrier.From = New MailAddress("noreply@mailer.example")
        Courrier.To.Add("contact@mailer.example")
        Courrier.To.Add("dev1@mailer.example")
        Courrier.To.Add("dev2@mailer.example")
        Courrier.Subject = "message pour le dev"
        Courrier.Body = message
        Smtp.Port = "587"
        Smtp.Credentials = MesIds
        Smtp.EnableSsl = True
        ' A failure here propagates to Button1_Click's Try, shows why the send failed and leaves
        ' the form open.
        Smtp.Send(Courrier)
        MsgBox("Le message a été envoyé", MsgBoxStyle.Information)
        ' The form closes only after Send returns without throwing.
        Close()
    End Sub

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Clear()
    End Sub
End Class
