Imports MailCenter

''' <summary>
''' The main window's jobs: lists, reject grid, filter, trash, options, help; and the trial start.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ReadOnly data As String = Path.Combine(Application.StartupPath, "data")
    ReadOnly work As String = Path.Combine(Path.GetTempPath(), "mc-main-" & Guid.NewGuid().ToString("N"))
    ReadOnly window As Global.MailCenter.MailCenter

    Public Sub New()
        Directory.CreateDirectory(work)
        Dim registration As New zenroRioReg
        registration.RegNum = "ZENRORIO-169247358-" & Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
        For Each name In {"filteredMail.bmf", "trashbin.txt", "maillist.bmc"}
            File.Delete(Path.Combine(data, name))
        Next
        window = New Global.MailCenter.MailCenter()
        window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.NotifyIcon1.Visible = False
        window.Dispose()
        Directory.Delete(work, True)
    End Sub

    Private Function WriteFile(ByVal name As String, ByVal ParamArray lines() As String) As String
        Dim filePath = Path.Combine(work, name)
        File.WriteAllLines(filePath, lines)
        Return filePath
    End Function

    Private Function Addresses(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpenTildeListSortsEachEntry()
        File.WriteAllLines(Path.Combine(data, "filteredMail.bmf"), {"blocked@example.com"})
        Dim list = WriteFile("clients.bmc", "Ann~ann@example.com~x~1", "Bob~not-an-address~x~2",
                             "Ann again~ann@example.com~x~3", "Blocked~blocked@example.com~x~4", "no tilde here", "Cy~cy@example.org~x~5")
        Using answerer As New DialogAnswerer With {.FileName = list}
            window.OpenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"ann@example.com", "cy@example.org"}, Addresses(window.MailingClients))
        Assert.Equal({"not-an-address", "blocked@example.com"}, Addresses(window.BlockMailClients))
        Assert.Equal("bad", window.BlockMailClients.Rows(1).Cells(2).Value)
        Assert.Equal("Add = 2 Err = 1 Bad = 1 rep = 1 Total = 5", window.mcstatus.Text)
    End Sub
End Class
