Imports System.Reflection

''' <summary>
''' Test helper: answers the modal dialogs a job opens, as a user would. Message boxes get
''' MessageAnswer and their text is kept in Messages; file dialogs get FileName typed and Open or
''' Save pressed; folder dialogs get FolderPath and OK; other modal forms go to FormHandler, or are
''' cancelled.
''' </summary>
Public Class DialogAnswerer
    Implements IDisposable

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private WithEvents ticker As New Timer With {.Interval = 150}
    Private ReadOnly answered As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)
    Public MessageAnswer As DialogResult = DialogResult.Yes
    Public FileName As String
    Public FolderPath As String
    Public FormHandler As Action(Of Form)

    Public Sub New()
        ticker.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim typeName = f.GetType().FullName
            If typeName.EndsWith("MessageBoxForm") Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                f.DialogResult = MessageAnswer
            ElseIf typeName.EndsWith("DialogForm") Then
                Dim dialog = f.GetType().GetField("owner", Hidden).GetValue(f)
                If TypeOf dialog Is FileDialog Then
                    CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = FileName
                    Dim openSave = CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button)
                    If answered.Add(f) Then f.BeginInvoke(New MethodInvoker(AddressOf openSave.PerformClick))
                Else
                    CType(dialog, FolderBrowserDialog).SelectedPath = FolderPath
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf FormHandler IsNot Nothing Then
                FormHandler(f)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
