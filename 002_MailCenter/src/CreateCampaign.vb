''' <summary>
''' Dialog that asks a campaign name and creates its empty .mcc file in the campaigns folder, the
''' file CampaignMethod reads and writes. OK is returned only when the file was created.
''' </summary>
Public Class CreateCampaign

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If CampaignName.Text.Trim = String.Empty Then Exit Sub
        Dim file As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\" & CampaignName.Text.Trim & ".mcc"
        If My.Computer.FileSystem.FileExists(file) Then
            MsgBox("Campaign " & CampaignName.Text.Trim & " already exists", MsgBoxStyle.OkOnly, "ZENMEZO Mailcenter Campaign")
            Exit Sub
        End If
        Try
            My.Computer.FileSystem.WriteAllText(file, String.Empty, False)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        CampaignName.Text = String.Empty
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
