''' <summary>
''' Edits a CSS style string, one declaration a line. The caller sets StyleString, shows the dialog
''' and reads StyleString back after OK, joined with ";".
''' </summary>
Public Class StyleDialog
    Public Property StyleString As String

    Private Sub StyleDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StyleText.Lines = Split(StyleString & "", ";").Select(Function(d) d.Trim).Where(Function(d) d.Length > 0).ToArray
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        StyleString = String.Join(";", StyleText.Lines.Select(Function(d) d.Trim(" "c, ";"c)).Where(Function(d) d.Length > 0))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
