''' <summary>
''' Previews the mail body typed on the mailallclients form as HTML in an embedded browser, wrapped
''' in the template chosen in MyTemplate. The template collection is indexed by the selected
''' template number and the body text, and the result becomes the browser's page each time the
''' choice changes or a refresh button is pressed.
''' </summary>
Public Class MailPreview
    Dim templates As New templateCollection

    Private Sub MailPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        ' Gives script in the previewed page access to this form's public members through
        ' window.external.
        WebBrowser1.ObjectForScripting = Me
        ' Setting the index raises SelectedIndexChanged, which renders the first template when the
        ' form opens.
        MyTemplate.SelectedIndex = 0
    End Sub

    Private Sub MyTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MyTemplate.SelectedIndexChanged
        WebBrowser1.DocumentText = templates(MyTemplate.SelectedIndex, mailallclients.MailBody.Text)
        WebBrowser1.Focus()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.DocumentText = templates(MyTemplate.SelectedIndex, mailallclients.MailBody.Text)
    End Sub

    Private Sub bttnView_Click(sender As Object, e As EventArgs) Handles bttnView.Click
        WebBrowser1.DocumentText = templates(MyTemplate.SelectedIndex, mailallclients.MailBody.Text)

        Dim imgtags As System.Windows.Forms.HtmlElementCollection

        imgtags = WebBrowser1.Document.Body.GetElementsByTagName("img")

    End Sub
End Class
