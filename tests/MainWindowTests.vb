Imports MailCenter

''' <summary>
''' The main window's jobs: lists, reject grid, filter, trash, options, help; and the trial start.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' The data folder beside the program holds the filter, trash and list files that the
    ''' constructor resets and several tests write.
    ''' </summary>
    ReadOnly data As String = Path.Combine(Application.StartupPath, "data")
    ''' <summary>
    ''' A fresh temp folder per test object holds the lists the tests write; Dispose deletes it with
    ''' its contents.
    ''' </summary>
    ReadOnly work As String = Path.Combine(Path.GetTempPath(), "mc-main-" & Guid.NewGuid().ToString("N"))
    ReadOnly window As Global.MailCenter.MailCenter

    Public Sub New()
        Directory.CreateDirectory(work)
        Dim registration As New zenroRioReg
        ' Stamping the registration number with today's two-digit year, month, day and day of year
        ' starts the trial today, which the trial tests rely on for the full 15 days.
        registration.RegNum = "ZENRORIO-169247358-" & Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
        ' These files are deleted so each new window starts without a filter, trash or list left
        ' by another test.
        For Each name In {"filteredMail.bmf", "trashbin.txt", "maillist.bmc"}
            File.Delete(Path.Combine(data, name))
        Next
        ' A new window per test object, rather than the default instance, keeps grids and status
        ' apart between tests.
        window = New Global.MailCenter.MailCenter()
        window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Hiding the tray icon before Dispose keeps it from lingering in the notification area.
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
        ' Column 1 of both grids holds the address.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpenTildeListSortsEachEntry()
        File.WriteAllLines(Path.Combine(data, "filteredMail.bmf"), {"blocked@example.com"})
        ' Each line is name~address~further fields: Ann and Cy are added, Bob's non-address is err
        ' even with a fifth field, the second Ann is a repeat, Blocked is bad, and the line
        ' without "~" is skipped.
        Dim list = WriteFile("clients.bmc", "Ann~ann@example.com~x~1", "Bob~not-an-address~x~2~five",
                             "Ann again~ann@example.com~x~3", "Blocked~blocked@example.com~x~4", "no tilde here", "Cy~cy@example.org~x~5")
        Using answerer As New DialogAnswerer With {.FileName = list}
            window.OpenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"ann@example.com", "cy@example.org"}, Addresses(window.MailingClients))
        Assert.Equal({"not-an-address", "blocked@example.com"}, Addresses(window.BlockMailClients))
        Assert.Equal({"err", "bad"}, {window.BlockMailClients.Rows(0).Cells(2).Value, window.BlockMailClients.Rows(1).Cells(2).Value})
        ' The status adds the counts, 2 + 1 + 1 + 1 = 5; the line without "~" is not counted, and
        ' the repeat appears in neither grid.
        Assert.Equal("Add = 2 Err = 1 Bad = 1 rep = 1 Total = 5", window.mcstatus.Text)
    End Sub

    <Fact>
    Public Sub RawListAndCombineSortEntriesWithTheirTags()
        File.WriteAllLines(Path.Combine(data, "filteredMail.bmf"), {"blocked@example.com"})
        ' A raw line holds entries split by ";", bare or as "Name <address>"; the second line adds
        ' one more, so there are seven entries in all.
        window.LoadRaw(WriteFile("a.raw", "Ann <ann@example.com>;bare@example.com;nonsense;bare@example.com;Blocked <blocked@example.com>;Last <last@example.com>", "solo@example.com"))
        Assert.Equal({"ann@example.com", "bare@example.com", "last@example.com", "solo@example.com"}, Addresses(window.MailingClients))
        ' Entries with a name in angle brackets are tagged "---", bare addresses "ok".
        Assert.Equal({"---", "ok", "---", "ok"}, window.MailingClients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        ' Here the repeat is listed among the rejects as rep, in input order, unlike in a tilde
        ' list.
        Assert.Equal({"err", "rep", "bad"}, window.BlockMailClients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        Assert.Equal("Add = 4 Err = 1 Bad = 1 Rep = 1 Total = 7", window.mcstatus.Text)
        ' Entry 2 of the combo box selects the reject row tagged rep, the repeated bare address.
        window.ToolStripComboBox1.SelectedIndex = 2
        Assert.Equal({"bare@example.com"}, window.BlockMailClients.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
        ' Combine appends the second list after the rows already open.
        Using answerer As New DialogAnswerer With {.FileName = WriteFile("b.txt", "Dee~dee@example.com~x~1")}
            window.CombineListToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"ann@example.com", "bare@example.com", "last@example.com", "solo@example.com", "dee@example.com"}, Addresses(window.MailingClients))
        Dim dropped As New DataObject(DataFormats.FileDrop, New String() {WriteFile("c.bmc", "Fay~fay@example.com~x~1"), WriteFile("d.csv", "Gus~gus@example.com~x~1")})
        ' The drop handler is private, so reflection calls it with a file-drop DataObject; fay
        ' from the .bmc ends up as the last row, so nothing from the .csv dropped after it is
        ' appended at the end.
        window.GetType().GetMethod("MailingClients_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {window.MailingClients, New DragEventArgs(dropped, 0, 0, 0, DragDropEffects.All, DragDropEffects.All)})
        Assert.Equal("fay@example.com", Addresses(window.MailingClients).Last())
    End Sub

    <Fact>
    Public Sub AddNewContactsStoresEachContactAndListsTheBook()
        ' Deleting the contact book file starts the stored book afresh before the two contacts are
        ' added.
        File.Delete(Path.Combine(data, "ContactBook.accdb"))
        For Each name In {"Carl", "Dora"}
            ' Each pass opens the contact form from the menu; the handler fills name, address and
            ' country and presses OK.
            Using answerer As New DialogAnswerer With {.FormHandler = Sub(f)
                                                                           Dim book = CType(f, ContactBookForm)
                                                                           book.ContactNameTextBox.Text = name
                                                                           book.EmailAddressTextBox.Text = name.ToLower() & "@example.com"
                                                                           book.CountryTextBox.Text = "UK"
                                                                           book.OK_Button.PerformClick()
                                                                       End Sub}
                window.AddNewContactsToolStripMenuItem.PerformClick()
            End Using
        Next
        ' Two contacts give three rows with Carl twice; the first row carries the name and the tag
        ' cnt.
        Assert.Equal({"carl@example.com", "carl@example.com", "dora@example.com"}, Addresses(window.MailingClients))
        Assert.Equal({"Carl", "cnt"}, {window.MailingClients.Rows(0).Cells(0).Value, window.MailingClients.Rows(0).Cells(2).Value})
        Dim stored As New DataSet
        ' MCDB fills the DataSet with the stored book, and the row with key 2 holds the country
        ' typed.
        Assert.Equal("UK", New MailCenterClients.MailCenterDS().MCDB(stored).Tables("ContactBook").Rows.Find(2)("Country"))
        stored.Tables("ContactBook").Rows.Find(2)("Country") = "FR"
        ' updateRecord returns "ok" and writes the change, which a fresh read then finds.
        Assert.Equal("ok", New MailCenterClients.MailCenterDS().updateRecord(stored, 2))
        Assert.Equal("FR", New MailCenterClients.MailCenterDS().MCDB(New DataSet).Tables("ContactBook").Rows.Find(2)("Country"))
    End Sub

    <Fact>
    Public Sub MissingListIsCreatedEmpty()
        Dim missing = Path.Combine(work, "new.bmc")
        ' Opening a path that does not exist creates the file and loads no rows.
        window.csfilename = missing
        window.XOpenMailFile()
        Assert.True(File.Exists(missing))
        Assert.Equal(0, window.MailingClients.Rows.Count)
    End Sub

    <Theory>
    <InlineData("list.raw", "Ann<ann@example.com>;Bob<bob@example.com>;")>
    <InlineData("list.bmc", "Ann~ann@example.com~new")>
    <InlineData("list.txt", "Ann~ann@example.com~new")>
    <InlineData("list.lst", "Ann<ann@example.com>;Bob<bob@example.com>;")>
    Public Sub SaveAsWritesTheFormatOfItsExtension(ByVal name As String, ByVal firstLine As String)
        window.MailingClients.Rows.Add("Ann", "ann@example.com", "new")
        window.MailingClients.Rows.Add("Bob", "bob@example.com", "new")
        Dim target = Path.Combine(work, name)
        Using answerer As New DialogAnswerer With {.FileName = target}
            window.SaveAsToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(firstLine, File.ReadAllLines(target)(0))
        ' Clearing the grid and calling XOpenMailFile shows that Save As also made the target the
        ' current list file, read back in its own format.
        window.MailingClients.Rows.Clear()
        window.XOpenMailFile()
        Assert.Equal({"ann@example.com", "bob@example.com"}, Addresses(window.MailingClients))
        ' Save then rewrites the same file in the same format.
        window.SaveToolStripMenuItem.PerformClick()
        Assert.Equal(firstLine, File.ReadAllLines(target)(0))
    End Sub

    <Fact>
    Public Sub CampaignListReaderTakesTheListsTheWindowTakes()
        Dim reader As New EmailFileMethod
        Dim addressesOf = Function(t As DataTable) t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))).ToArray()
        ' GetMailListFile reads a tilde list as the window does, with the address in column 1.
        Assert.Equal({"ann@example.com", "bob@example.com"}, addressesOf(reader.GetMailListFile(WriteFile("saved.bmc", "Ann~ann@example.com~new", "Bob~bob@example.com~new"))))
        ' In a raw list it takes entries across lines and ";" and keeps only the address of "Name
        ' <address>".
        Assert.Equal({"ann@example.com", "bob@example.com", "cy@example.com"}, addressesOf(reader.GetMailListFile(WriteFile("open.raw", "Ann <ann@example.com>;bob@example.com", "cy@example.com"))))
    End Sub

    <Fact>
    Public Sub AddContactChecksTheAddress()
        Using answerer As New DialogAnswerer
            ' Only two messages come: a single format error among the empty and malformed entries,
            ' and the repeat refusal; the padded address is added trimmed, so the exact one after
            ' it counts as already listed.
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
        ' A contact added here takes the tag "new".
        Assert.Equal({"Eve", "eve@example.com", "new"}, {window.MailingClients.Rows(0).Cells(0).Value, window.MailingClients.Rows(0).Cells(1).Value, window.MailingClients.Rows(0).Cells(2).Value})
    End Sub

    <Fact>
    Public Sub RowsMoveBetweenGridsAndFindSelectsMatches()
        window.MailingClients.Rows.Add("Ann", "ann@example.com", "new")
        window.MailingClients.Rows.Add("Bob", "bob@other.org", "new")
        window.MailingClients.ClearSelection()
        window.MailingClients.Rows(1).Selected = True
        ' Removing the selected row moves Bob to the reject grid.
        window.RemoveFromListToolStripMenuItem.PerformClick()
        Assert.Equal({"bob@other.org"}, Addresses(window.BlockMailClients))
        window.searchtext.Text = "other"
        ' Find searches both grids for "other": it selects nothing in the list, from which Bob has
        ' gone, and selects his address cell among the rejects.
        window.btnFind.PerformClick()
        Assert.Empty(window.MailingClients.SelectedCells)
        Assert.Equal("bob@other.org", window.BlockMailClients.SelectedCells(0).Value)
        window.BlockMailClients.Rows(0).Selected = True
        ' Adding back appends Bob after Ann in the list.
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
        ' Delete writes each row as name~address~tag to the trash file, without the fourth column;
        ' the lines are sorted before comparing because their order is not checked.
        window.btnDelete.PerformClick()
        Assert.Equal({"Ann~ann@example.com~err", "Bob~bob@example.com~err"}, File.ReadAllLines(Path.Combine(data, "trashbin.txt")).OrderBy(Function(l) l))
        ' The trash can lists the deleted rows back in the reject grid.
        window.btnTrashcan.PerformClick()
        Assert.Equal({"ann@example.com", "bob@example.com"}, Addresses(window.BlockMailClients).OrderBy(Function(a) a))
        ' Emptying the bin clears the grid and leaves the trash file with zero length.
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
        ' Checking the list selects only the address cell of each listed row that the filter
        ' holds.
        window.CheckListToolStripMenuItem.PerformClick()
        Assert.Equal({"more@example.com"}, window.MailingClients.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
        window.ViewFilteredMailListToolStripMenuItem.PerformClick()
        window.BlockMailClients.Rows.RemoveAt(0)
        window.UpdateListToolStripMenuItem.PerformClick()
        Assert.Equal({"new@example.com", "more@example.com"}, File.ReadAllLines(filter))
        ' The export target starts with a stale line, so equal contents prove that export
        ' overwrites rather than appends.
        Dim exported = WriteFile("export.bmf", "stale@example.com")
        Using answerer As New DialogAnswerer With {.FileName = exported}
            window.ExportFilterToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(File.ReadAllLines(filter), File.ReadAllLines(exported))
    End Sub

    <Fact>
    Public Sub ReturnToSenderReadsFailedRecipients()
        Dim bounces = Path.Combine(work, "bounces")
        Directory.CreateDirectory(bounces)
        ' The first file has two failed-recipient headers and the second none; only the first
        ' header yields an address.
        File.WriteAllLines(Path.Combine(bounces, "1.eml"), {"From: mailer", "X-Failed-Recipients: gone@example.com", "X-Failed-Recipients: second@example.com"})
        File.WriteAllLines(Path.Combine(bounces, "2.eml"), {"From: mailer", "Subject: hello"})
        window.BlockMailClients.Rows.Add("Old", "old@example.com", "bad", "d")
        Using answerer As New DialogAnswerer With {.FolderPath = bounces}
            window.ReturnToSenderToolStripMenuItem.PerformClick()
        End Using
        ' The existing Old row is gone, so the grid is refilled rather than added to.
        Assert.Equal({"gone@example.com"}, Addresses(window.BlockMailClients))
        ' The name cell takes the address's local part after a space, and the row is tagged bad.
        Assert.Equal({" gone", "bad"}, {window.BlockMailClients.Rows(0).Cells(0).Value, window.BlockMailClients.Rows(0).Cells(2).Value})
    End Sub

    <Fact>
    Public Sub HelpAndAboutOpen()
        window.UserGuideToolStripMenuItem.PerformClick()
        ' The user guide opens non-modally, so the help window is found among the open forms while
        ' the test goes on.
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Global.MailCenter.ZALTEREXHelp)
        Dim shown As String = Nothing
        Using answerer As New DialogAnswerer With {.FormHandler = Sub(f)
                                                                       shown = f.GetType().Name
                                                                       f.Close()
                                                                   End Sub}
            ' About opens modally; the handler records its type and closes it so the click
            ' returns.
            window.AboutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("AboutBox1", shown)
        ' The help window opened above is closed through its default instance.
        Global.MailCenter.My.MyProject.Forms.ZALTEREXHelp.Close()
    End Sub

    <Fact>
    Public Sub TrialStartShowsDaysLeftAndBuyItem()
        Assert.Equal("The Mailing Center Trial", window.NotifyIcon1.BalloonTipTitle)
        ' The balloon shows 15 days because the constructor stamped the trial as begun today.
        Assert.Contains("You have 15 days to activate", window.NotifyIcon1.BalloonTipText)
        Assert.Contains(window.MenuStrip1.Items.Cast(Of ToolStripItem), Function(i) i.Text = "Buy ZENMEZO Mail Center")
        Dim shown As New List(Of String)
        Using answerer As New DialogAnswerer With {.FormHandler = Sub(f)
                                                                       shown.Add(f.GetType().Name)
                                                                       f.DialogResult = DialogResult.Cancel
                                                                   End Sub}
            ' The balloon-click handler is private and is called through reflection; it opens
            ' LicenceKeyDialog, Logout opens BT_Login, and the handler cancels both.
            window.GetType().GetMethod("NotifyIcon1_BalloonTipClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {Nothing, EventArgs.Empty})
            window.LogoutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"LicenceKeyDialog", "BT_Login"}, shown)
        ' After Logout the menu item reads "Login".
        Assert.Equal("Login", window.LogoutToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub OptionsAddEditAndDeleteAccounts()
        ' This is the account file the options dialog reads and writes; deleting it starts with no
        ' account.
        Dim accounts = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\MailServer.ini"
        File.Delete(accounts)
        ' Entry 0 of the account list stands for a new account; the port is left at its default,
        ' which the file stores as 25.
        Dim addAccount = Sub(options As OptionsPanelDialog)
                             options.MailAccountsList.SelectedIndex = 0
                             options.AccName.Text = "me@example.com"
                             options.SendName.Text = "Me"
                             options.ACEmail.Text = "login"
                             options.acPassword.Text = "secret"
                             options.SMPTServer.Text = "127.0.0.1"
                         End Sub
        Using answerer As New DialogAnswerer, options As New OptionsPanelDialog
            options.Show()
            addAccount(options)
            options.Apply_Button.PerformClick()
            ' Each account is one line: number, address, send name, login, password, server and
            ' port, joined by "~".
            Assert.Equal({"1~me@example.com~Me~login~secret~127.0.0.1~25"}, File.ReadAllLines(accounts))
            options.MailAccountsList.SelectedIndex = 1
            ' Moving away and back to entry 0 blanks the fields, so Apply refuses the empty name.
            options.MailAccountsList.SelectedIndex = 0
            options.Apply_Button.PerformClick()
            Assert.Contains("AccName cannot be blank", answerer.Messages)
            ' The blank new account is still pending: leaving it asks, and No drops it.
            answerer.MessageAnswer = DialogResult.No
            options.MailAccountsList.SelectedIndex = 1
            options.SendName.Text = "Renamed"
            options.OK_Button.PerformClick()
            ' OK saves the send name typed on account 1, and the file still holds one line.
            Assert.Equal({"1~me@example.com~Renamed~login~secret~127.0.0.1~25"}, File.ReadAllLines(accounts))
        End Using
        Using answerer As New DialogAnswerer With {.MessageAnswer = DialogResult.No}, options As New OptionsPanelDialog
            options.Show()
            options.MailAccountsList.SelectedIndex = 0
            options.MailAccountsList.SelectedIndex = 1
            ' With every prompt answered No, Delete on the only account still empties the file.
            options.btnDelete.PerformClick()
            Assert.Empty(File.ReadAllLines(accounts))
        End Using
        ' Settings > Options reuses one dialog: an account added with OK, then the dialog reopened.
        Dim opened = 0
        Using answerer As New DialogAnswerer With {.FormHandler = Sub(f)
                                                                       Dim options = CType(f, OptionsPanelDialog)
                                                                       opened += 1
                                                                       If opened = 1 Then
                                                                           addAccount(options)
                                                                           options.OK_Button.PerformClick()
                                                                       Else
                                                                           options.Cancel_Button.PerformClick()
                                                                       End If
                                                                   End Sub}
            window.OptionsToolStripMenuItem.PerformClick()
            window.OptionsToolStripMenuItem.PerformClick()
            Assert.Empty(answerer.Messages)
            ' There are two openings and no message, and the file holds the single account added
            ' on the first.
            Assert.Equal(2, opened)
        End Using
        Assert.Single(File.ReadAllLines(accounts))
        File.Delete(accounts)
    End Sub

    <Fact>
    Public Sub OptionsKeepsWhatIsTypedAndEveryAccount()
        Dim accounts = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\MailServer.ini"
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter")
        ' Two accounts, numbered 1 and 2, fill list entries 1 and 2 after the new-account entry 0.
        File.WriteAllLines(accounts, {"1~a@example.com~A~la~pa~127.0.0.1~25", "2~b@example.com~B~lb~pb~127.0.0.1~25"})
        Using answerer As New DialogAnswerer, options As New OptionsPanelDialog
            options.Show()
            ' OK, or Yes to the apply prompt, with a field left blank says so and keeps the edit.
            options.SMPTServer.Text = ""
            ' OK with the server blank shows the blank-field message and leaves the dialog open.
            options.OK_Button.PerformClick()
            Assert.True(options.Visible)
            options.Apply_Button.Enabled = True ' as leaving the field does
            ' The two messages come from OK and from the apply prompt on leaving; AccName shows
            ' that account 1 is still selected.
            options.MailAccountsList.SelectedIndex = 2
            Assert.Equal(2, answerer.Messages.FindAll(Function(m) m = "SMPTServer cannot be blank").Count)
            Assert.Equal("a@example.com", options.AccName.Text)
            ' Yes to the apply prompt saves the edit and shows the account chosen.
            options.SMPTServer.Text = "127.0.0.1"
            options.SendName.Text = "A2"
            options.MailAccountsList.SelectedIndex = 1
            Assert.Equal("1~a@example.com~A2~la~pa~127.0.0.1~25", File.ReadAllLines(accounts)(0))
            ' The list names each account as number-address.
            Assert.Equal({"1-a@example.com", "A2"}, {options.MailAccountsList.Text, options.SendName.Text})
            ' A change of the port alone is saved.
            options.smtpPort.Text = "2526"
            options.OK_Button.PerformClick()
        End Using
        ' The file written on OK carries the new port 2526.
        Assert.Equal("1~a@example.com~A2~la~pa~127.0.0.1~2526", File.ReadAllLines(accounts)(0))
        Using answerer As New DialogAnswerer, options As New OptionsPanelDialog
            options.Show()
            ' Delete removes the account shown on opening.
            options.btnDelete.PerformClick()
            Assert.Equal({"2~b@example.com~B~lb~pb~127.0.0.1~25"}, File.ReadAllLines(accounts))
            ' A password with "~" reads back whole, and the accounts after it stay.
            options.MailAccountsList.SelectedIndex = 0
            options.AccName.Text = "c@example.com"
            options.SendName.Text = "C"
            options.ACEmail.Text = "lc"
            options.acPassword.Text = "se~cret"
            options.SMPTServer.Text = "127.0.0.1"
            ' Apply stores the new account as number 3, after the highest number left, not in the
            ' freed number 1.
            options.Apply_Button.PerformClick()
            ' Apply leaves "new account" selected, so the next account typed is added as well.
            options.AccName.Text = "d@example.com"
            options.SendName.Text = "D"
            options.ACEmail.Text = "ld"
            options.acPassword.Text = "pd"
            options.SMPTServer.Text = "127.0.0.1"
            options.OK_Button.PerformClick()
        End Using
        Using answerer As New DialogAnswerer, options As New OptionsPanelDialog
            options.Show()
            options.MailAccountsList.SelectedIndex = 2
            ' Entry 2 is now account 3; its password comes back whole although the stored line has
            ' an extra "~".
            Assert.Equal("se~cret", options.acPassword.Text)
            options.MailAccountsList.SelectedIndex = 1
            options.SendName.Text = "B2"
            options.OK_Button.PerformClick()
        End Using
        ' Numbers 3 and 4 follow the highest number in use, and the password's "~" does not shift
        ' the fields of account 4 after it.
        Assert.Equal({"2~b@example.com~B2~lb~pb~127.0.0.1~25", "3~c@example.com~C~lc~se~cret~127.0.0.1~25", "4~d@example.com~D~ld~pd~127.0.0.1~25"}, File.ReadAllLines(accounts))
        File.Delete(accounts)
    End Sub

    <Fact>
    Public Sub CampaignBoxKeepsTheCampaignHistory()
        Dim history = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ZENMEZO MailCenter", "Campaigns.ini")
        Directory.CreateDirectory(Path.GetDirectoryName(history))
        ' The first subject holds a "~" and a "%"; opening and closing the campaign box must leave
        ' every line as written.
        Dim sent = {"tester~7~Save 10% ~ today~2~1/5/2026~10:00:00", "tester~8~News~2~1/6/2026~10:00:00"}
        File.WriteAllLines(history, sent)
        Using answerer As New DialogAnswerer, box As New CampaignBox
            box.Show()
        End Using
        Assert.Equal(sent, File.ReadAllLines(history))
        File.Delete(history)
    End Sub

    <Fact>
    Public Sub FirstRunStoresATrialRegistrationNumber()
        Dim registration As New zenroRioReg
        ' A blank number with Installed set to "1" makes the private startup handler, called by
        ' reflection, issue a trial number.
        registration.RegNum = ""
        Dim application As New Global.MailCenter.My.MyApplication
        Dim config As New ZENRORIO_Config
        config.Installed = "1"
        application.GetType().GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(application,
            {Nothing, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))})
        Dim expected = "ZENRORIO-169247358-" & Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
        ' The number issued carries today's date fields in the layout the trial check reads.
        Assert.Equal(expected, registration.RegNum)
        application.GetType().GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(application,
            {Nothing, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))})
        ' A second startup leaves the number as it was.
        Assert.Equal(expected, registration.RegNum)
    End Sub

    <Fact>
    Public Sub CommandLineFileOpensInItsWindow()
        Dim application As New Global.MailCenter.My.MyApplication
        Dim config As New ZENRORIO_Config
        config.Installed = "1"
        ' start runs the private startup handler with one command-line argument, as a launch with
        ' a file would.
        Dim start = Sub(arg As String) application.GetType().GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(application,
            {Nothing, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({arg}))})
        Dim forms = Global.MailCenter.My.MyProject.Forms
        Dim list = WriteFile("two.bmc", "Ann~ann@example.com~new", "Bob~bob@example.com~new")
        start(list)
        Assert.Equal({"ann@example.com", "bob@example.com"}, Addresses(forms.MailCenter.MailingClients))
        ' A list argument loads into the main window, whose title gains the file path.
        Assert.Equal("Mail Center - " & list, forms.MailCenter.Text)
        forms.MailCenter.SaveToolStripMenuItem.PerformClick()
        ' Save writes back to the file opened from the command line.
        Assert.Equal(2, File.ReadAllLines(list).Length)
        start(WriteFile("list.raw", "Cy <cy@example.com>;"))
        ' A raw list argument replaces the rows rather than adding to them.
        Assert.Equal({"cy@example.com"}, Addresses(forms.MailCenter.MailingClients))
        Dim mail = WriteFile("mail.htm", "<html>hello</html>")
        start(mail)
        ' An .htm argument opens in the composer, which records the file name.
        Assert.Equal(mail, forms.mailallclients.MailFileName)
        forms.mailallclients.Close()
        ' The default instances used here are closed and disposed so later tests start fresh.
        forms.MailCenter.NotifyIcon1.Visible = False
        forms.MailCenter.Dispose()
    End Sub

    <Fact>
    Public Sub TrialFiguresFollowTheRegistrationNumber()
        Dim registration As New zenroRioReg
        ' begun builds the number for a trial started on day d, in the constructor's layout.
        Dim begun = Function(d As Date) "ZENRORIO-169247358-" & Right(d.Year, 2) & "-" & d.Month & "-" & d.Day & "-" & d.DayOfYear
        registration.RegNum = begun(Today.AddDays(-5))
        Dim trial = MailCenterSettings.CSMS_RegInfo.GetTrial()
        ' A trial begun five days ago has 5 days used, 10 left and an end date 10 days ahead, so
        ' it runs 15 days.
        Assert.Equal({5.0, 10.0}, {trial.Duration, trial.TimeRemained})
        Assert.False(trial.Expired)
        Assert.Equal(Today.AddDays(10), trial.EndDate)
        registration.RegNum = begun(Today.AddDays(-16))
        ' Sixteen days in is past those 15 days.
        Assert.True(MailCenterSettings.CSMS_RegInfo.GetTrial().Expired)
        registration.RegNum = begun(Today.AddYears(-1).AddDays(-5))
        ' Month, day and day of year matching five days ago do not help when the year is one
        ' earlier, and zenrorioActivate returns False for it.
        Assert.True(MailCenterSettings.CSMS_RegInfo.GetTrial().Expired)
        Assert.False(MailCenterSettings.CSMS_RegInfo.zenrorioActivate())
        ' Restamping today leaves a fresh trial for the tests that follow.
        registration.RegNum = begun(Today)
    End Sub
End Class
