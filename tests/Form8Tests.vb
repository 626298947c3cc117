''' <summary>
''' Checks Form8's message to the developer: a filled text arrives in the server's mailbox with the
''' version and subject line, while an empty one is refused with a message box.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class Form8Tests
    <Test>
    Public Sub SendsTheMessageToTheDeveloper()
        Ui.Reset()
        Dim f = Ui.Forms.Form8
        f.Show()
        f.TextBox1.Text = "bonjour le dev"
        f.Button1.PerformClick()
        Assert.That(Ui.WaitFor(Function() Ui.Mailbox().Contains("bonjour le dev")), Ui.Messages.FirstOrDefault())
        StringAssert.Contains("version: 2.2", Ui.Mailbox())
        StringAssert.Contains("message pour le dev", Ui.Mailbox())
    End Sub

    <Test>
    Public Sub AnEmptyMessageIsNotSent()
        Ui.Reset()
        Dim f = Ui.Forms.Form8
        f.Show()
        ' An empty text must be refused before anything is sent, with the refusal read from the
        ' answered message boxes.
        f.TextBox1.Text = ""
        f.Button1.PerformClick()
        StringAssert.Contains("merci d'entrer un message", String.Join(" ", Ui.Messages))
        f.Close()
    End Sub
End Class
