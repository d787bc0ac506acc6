''' <summary>
''' Test helper: while alive, answers every modal dialog (message boxes included) that opens on the
''' test's thread with the given result, and keeps what each one said (a message box's text, or
''' the dialog's type name).
''' </summary>
Public Class ModalCloser
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Private ReadOnly answer As DialogResult

    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.Cancel)
        Me.answer = answer
        AddHandler timer.Tick, AddressOf CloseModals
        timer.Start()
    End Sub

    Private Sub CloseModals(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Seen.Add(If(text IsNot Nothing, CStr(text.GetValue(f)), f.GetType().Name))
                f.DialogResult = answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
