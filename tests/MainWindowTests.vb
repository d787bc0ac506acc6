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

    <Fact>
    Public Sub RawListAndCombineSortEntriesWithTheirTags()
        File.WriteAllLines(Path.Combine(data, "filteredMail.bmf"), {"blocked@example.com"})
        window.LoadRaw(WriteFile("a.raw", "Ann <ann@example.com>;bare@example.com;nonsense;bare@example.com;Blocked <blocked@example.com>;Last <last@example.com>"))
        Assert.Equal({"ann@example.com", "bare@example.com"}, Addresses(window.MailingClients))
        Assert.Equal({"---", "ok"}, window.MailingClients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        Assert.Equal({"err", "rep", "bad"}, window.BlockMailClients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        Assert.Equal("Add = 2 Err = 1 Bad = 1 Rep = 1 Total = 4", window.mcstatus.Text)
        window.ToolStripComboBox1.SelectedIndex = 2
        Assert.Equal({"bare@example.com"}, window.BlockMailClients.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
        Using answerer As New DialogAnswerer With {.FileName = WriteFile("b.txt", "Dee~dee@example.com~x~1")}
            window.CombineListToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"ann@example.com", "bare@example.com", "dee@example.com"}, Addresses(window.MailingClients))
    End Sub

    <Fact>
    Public Sub MissingListIsCreatedEmpty()
        Dim missing = Path.Combine(work, "new.bmc")
        window.csfilename = missing
        window.XOpenMailFile()
        Assert.True(File.Exists(missing))
        Assert.Equal(0, window.MailingClients.Rows.Count)
    End Sub

    <Theory>
    <InlineData("list.raw", "Ann<ann@example.com>;Bob<bob@example.com>;")>
    <InlineData("list.bmc", "Ann~ann@example.com~new")>
    <InlineData("list.txt", "Ann~ann@example.com~new")>
    Public Sub SaveAsWritesTheFormatOfItsExtension(ByVal name As String, ByVal firstLine As String)
        window.MailingClients.Rows.Add("Ann", "ann@example.com", "new")
        window.MailingClients.Rows.Add("Bob", "bob@example.com", "new")
        Dim target = Path.Combine(work, name)
        Using answerer As New DialogAnswerer With {.FileName = target}
            window.SaveAsToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(firstLine, File.ReadAllLines(target)(0))
        window.MailingClients.Rows.Clear()
        window.XOpenMailFile()
        Assert.Equal({"ann@example.com", "bob@example.com"}, Addresses(window.MailingClients))
    End Sub

    <Fact>
    Public Sub AddContactChecksTheAddress()
        Using answerer As New DialogAnswerer
            window.cntct_email.Text = ""
            window.btnAddtocntct.PerformClick()
            window.cntct_email.Text = "wrong"
            window.btnAddtocntct.PerformClick()
            window.cntct_name.Text = "Eve"
            window.cntct_email.Text = " eve@example.com "
            window.btnAddtocntct.PerformClick()
            window.cntct_email.Text = "eve@example.com"
            window.btnAddtocntct.PerformClick()
            Assert.Equal({"Email Address format error", "this Email address already in your list"}, answerer.Messages)
        End Using
        Assert.Equal(1, window.MailingClients.Rows.Count)
        Assert.Equal({"Eve", "eve@example.com", "new"}, {window.MailingClients.Rows(0).Cells(0).Value, window.MailingClients.Rows(0).Cells(1).Value, window.MailingClients.Rows(0).Cells(2).Value})
    End Sub

    <Fact>
    Public Sub RowsMoveBetweenGridsAndFindSelectsMatches()
        window.MailingClients.Rows.Add("Ann", "ann@example.com", "new")
        window.MailingClients.Rows.Add("Bob", "bob@other.org", "new")
        window.MailingClients.ClearSelection()
        window.MailingClients.Rows(1).Selected = True
        window.RemoveFromListToolStripMenuItem.PerformClick()
        Assert.Equal({"bob@other.org"}, Addresses(window.BlockMailClients))
        window.searchtext.Text = "other"
        window.btnFind.PerformClick()
        Assert.Empty(window.MailingClients.SelectedCells)
        Assert.Equal("bob@other.org", window.BlockMailClients.SelectedCells(0).Value)
        window.BlockMailClients.Rows(0).Selected = True
        window.AddToMailingListToolStripMenuItem.PerformClick()
        Assert.Equal({"ann@example.com", "bob@other.org"}, Addresses(window.MailingClients))
        window.SelectAllToolStripMenuItem.PerformClick()
        Assert.Equal(2, window.MailingClients.SelectedRows.Count)
    End Sub

    <Fact>
    Public Sub TrashKeepsDeletedRejectsUntilEmptied()
        window.BlockMailClients.Rows.Add("Ann", "ann@example.com", "err", "d")
        window.BlockMailClients.Rows.Add("Bob", "bob@example.com", "err", "d")
        window.BlockMailClients.SelectAll()
        window.btnDelete.PerformClick()
        Assert.Equal({"Ann~ann@example.com~err", "Bob~bob@example.com~err"}, File.ReadAllLines(Path.Combine(data, "trashbin.txt")).OrderBy(Function(l) l))
        window.btnTrashcan.PerformClick()
        Assert.Equal({"ann@example.com", "bob@example.com"}, Addresses(window.BlockMailClients).OrderBy(Function(a) a))
        window.btnEmptyBin.PerformClick()
        Assert.Equal(0, window.BlockMailClients.Rows.Count)
        Assert.Equal(0, New FileInfo(Path.Combine(data, "trashbin.txt")).Length)
    End Sub

    <Fact>
    Public Sub FilterAddsMergesChecksAndExports()
        Dim filter = Path.Combine(data, "filteredMail.bmf")
        File.WriteAllLines(filter, {"old@example.com"})
        window.BlockMailClients.Rows.Add("Old", "old@example.com", "bad", "d")
        window.BlockMailClients.Rows.Add("New", "new@example.com", "err", "d")
        window.BlockMailClients.SelectAll()
        window.btnAddToFilter.PerformClick()
        Assert.Equal("1 of 2 added successfully", window.mcstatus.Text)
        Assert.Equal({"old@example.com", "new@example.com"}, File.ReadAllLines(filter))
        Using answerer As New DialogAnswerer With {.FileName = WriteFile("more.bmf", "new@example.com", "more@example.com")}
            window.ChangeMailListToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("1 of 2 added successfully", window.mcstatus.Text)
        Assert.Equal({"old@example.com", "new@example.com", "more@example.com"}, File.ReadAllLines(filter))
        window.MailingClients.Rows.Add("More", "more@example.com", "new")
        window.MailingClients.Rows.Add("Fine", "fine@example.com", "new")
        window.CheckListToolStripMenuItem.PerformClick()
        Assert.Equal({"more@example.com"}, window.MailingClients.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
        window.ViewFilteredMailListToolStripMenuItem.PerformClick()
        window.BlockMailClients.Rows.RemoveAt(0)
        window.UpdateListToolStripMenuItem.PerformClick()
        Assert.Equal({"new@example.com", "more@example.com"}, File.ReadAllLines(filter))
        Dim exported = Path.Combine(work, "export.bmf")
        Using answerer As New DialogAnswerer With {.FileName = exported}
            window.ExportFilterToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(File.ReadAllLines(filter), File.ReadAllLines(exported))
    End Sub

    <Fact>
    Public Sub ReturnToSenderReadsFailedRecipients()
        Dim bounces = Path.Combine(work, "bounces")
        Directory.CreateDirectory(bounces)
        File.WriteAllLines(Path.Combine(bounces, "1.eml"), {"From: mailer", "X-Failed-Recipients: gone@example.com", "X-Failed-Recipients: second@example.com"})
        File.WriteAllLines(Path.Combine(bounces, "2.eml"), {"From: mailer", "Subject: hello"})
        window.BlockMailClients.Rows.Add("Old", "old@example.com", "bad", "d")
        Using answerer As New DialogAnswerer With {.FolderPath = bounces}
            window.ReturnToSenderToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"gone@example.com"}, Addresses(window.BlockMailClients))
        Assert.Equal({" gone", "bad"}, {window.BlockMailClients.Rows(0).Cells(0).Value, window.BlockMailClients.Rows(0).Cells(2).Value})
    End Sub

    <Fact>
    Public Sub HelpAndAboutOpen()
        window.UserGuideToolStripMenuItem.PerformClick()
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Global.MailCenter.ZALTEREXHelp)
        Dim shown As String = Nothing
        Using answerer As New DialogAnswerer With {.FormHandler = Sub(f)
                                                                       shown = f.GetType().Name
                                                                       f.Close()
                                                                   End Sub}
            window.AboutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("AboutBox1", shown)
        Global.MailCenter.My.MyProject.Forms.ZALTEREXHelp.Close()
    End Sub
End Class
