Imports MailCenter

''' <summary>
''' Campaign jobs: the campaigns folder (create, list, open, delete), events (from a list file or the
''' main window's selection, edit, delete, list view), launch and its trial limits, the status
''' report, the status window's unsubscribe list and mail filter, and the sender program's arguments and sending. The stand-in services (stubs/) must be running.
''' </summary>
Public Class CampaignTests
    Implements IDisposable

    ''' <summary>
    ''' Spaces in this name appear as "+" when it is passed to the sender program ("Campaign+Test").
    ''' </summary>
    Const Campaign As String = "Campaign Test"
    ''' <summary>
    ''' Written into MailServer.ini as the account's server; SmtpSink listens on this address at
    ''' port 2527 in the send test, so the sender's mail lands there.
    ''' </summary>
    Const Sink As String = "127.0.0.6"
    ''' <summary>
    ''' Campaigns.ini lives in the parent of this folder, reached below as Path.Combine(campaigns,
    ''' "..").
    ''' </summary>
    ReadOnly campaigns As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ZENMEZO MailCenter", "Campaigns")
    ReadOnly settings As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "ZENMEZOMailCenter")
    ''' <summary>
    ''' A fresh folder per test instance, made unique by a GUID and removed with its contents in
    ''' Dispose.
    ''' </summary>
    ReadOnly work As String = Path.Combine(Path.GetTempPath(), "mc-campaign-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Maps each file overwritten by Keep to its earlier text, or to Nothing when it did not exist,
    ''' so Dispose can restore or delete it.
    ''' </summary>
    ReadOnly kept As New Dictionary(Of String, String)
    ''' <summary>
    ''' Files the test makes or expects the application to make; Dispose deletes them, and
    ''' File.Delete does not throw for a file that is absent, so expected outputs can be listed
    ''' before they exist.
    ''' </summary>
    ReadOnly created As New List(Of String)
    ReadOnly registration As New zenroRioReg
    ''' <summary>
    ''' Field initializers run before the constructor body, so these read the registration values
    ''' before the constructor replaces them, and Dispose puts them back.
    ''' </summary>
    ReadOnly regNum As String = registration.RegNum
    ReadOnly userName As String = registration.UserName

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from this setup and Dispose
    ''' runs after each one.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(work)
        For Each folder In {"Emails", "MailList"}
            Directory.CreateDirectory(Path.Combine(campaigns, folder))
        Next
        Directory.CreateDirectory(settings)
        ' Account line fields are separated by "~"; the leading 1 is the number NewEvent puts in
        ' SenderEmail, and the server and port point at the sink.
        Keep(Path.Combine(settings, "MailServer.ini"), "1~shop@example.com~Shop Team~shop@example.com~pw~" & Sink & "~2527")
        Keep(Path.Combine(settings, "mchcnfg.ini"), "website~http://127.0.0.1/")
        ' Starts empty, so the launch tests can check exactly what a launch writes, or that a
        ' refused one writes nothing.
        Keep(Path.Combine(campaigns, "..", "Campaigns.ini"), "")
        registration.RegNum = "ZENRORIO-169247358-" & Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
        ' MailIDs and the launch log are keyed on this user name, hence the "tester-" prefixes
        ' checked below.
        registration.UserName = "tester"
        Create(Path.Combine(campaigns, Campaign & ".mcc"), "")
        Create(Path.Combine(campaigns, "Emails", "campaign-test.htm"), "<p>Hi cs_name, this is for cs_email_add</p>")
        ' Two entries separated by ";", one "Name<address>" and one bare address, which is why the
        ' editor shows a count of 2 and two messages are sent.
        Create(Path.Combine(campaigns, "MailList", "campaign-test.raw"), "Ann<ann@example.com>;bob@example.com;")
        Create(Path.Combine(work, "note.txt"), "NOTE-CONTENT")
        ' Every test starts with "Event 1" saved; its name is 7 characters long, so its MailID is
        ' "tester-7".
        Assert.Equal("ok", New CampaignMethod(Campaign).AddNewEvent(NewEvent("Event 1", "campaign-test.raw", Path.Combine(work, "note.txt"))))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In created
            File.Delete(f)
        Next
        For Each pair In kept
            ' Nothing means the file did not exist before Keep, so it is removed rather than
            ' rewritten.
            If pair.Value Is Nothing Then File.Delete(pair.Key) Else File.WriteAllText(pair.Key, pair.Value)
        Next
        If regNum IsNot Nothing Then registration.RegNum = regNum
        If userName IsNot Nothing Then registration.UserName = userName
        Directory.Delete(work, True)
    End Sub

    Private Sub Keep(ByVal file As String, ByVal content As String)
        kept(file) = If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        ' Non-empty content gets a trailing line feed; empty content stays empty, so the check on
        ' an unchanged Campaigns.ini can compare with "".
        IO.File.WriteAllText(file, content & If(content = "", "", vbLf))
    End Sub

    Private Sub Create(ByVal file As String, ByVal content As String)
        created.Add(file)
        IO.File.WriteAllText(file, content)
    End Sub

    ''' <summary>
    ''' MailID comes from the name's length: "Event 1" gives "tester-7" and "Big" gives "tester-3";
    ''' without an attachment AttachList holds one empty entry.
    ''' </summary>
    Private Function NewEvent(ByVal name As String, ByVal list As String, Optional ByVal attachment As String = "") As ZENMEZOCampaign
        Return New ZENMEZOCampaign With {.CampaignName = Campaign, .EventName = name, .EmailFile = "campaign-test.htm",
            .MailList = list, .LaunchDate = "2026-12-01", .LaunchTime = "10:00:00", .Status = "pending", .Read = "0",
            .SenderEmail = 1, .SenderName = "Shop Team", .Subject = "Spring news", .MailID = "tester-" & name.Length,
            .ListSource = 0, .Priority = 0, .IsHTML = True, .AttachList = {attachment}, .McWebHost = ""}
    End Function

    ''' <summary>
    ''' A new CampaignMethod each call, so the result reflects what is on disk; for an absent event
    ''' it returns an event whose EventName is Nothing.
    ''' </summary>
    Private Function Saved(ByVal name As String) As ZENMEZOCampaign
        Return New CampaignMethod(Campaign).GetEvent(name)
    End Function

    Private Function OpenForm(Of T As Form)() As T
        ' Single throws when no form or more than one form of that type is open, so this also
        ' checks that exactly one window opened.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Function ShownFolder() As CampaignsFolder
        Dim folder As New CampaignsFolder
        folder.Show()
        Return folder
    End Function

    Private Sub SelectItem(ByVal list As ListView, ByVal text As String)
        ' Item text must be unique; other items stay selected, so repeated calls build a
        ' multi-selection.
        list.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = text).Selected = True
    End Sub

    <Fact>
    Public Sub NewCampaignGetsAnEmptyFileAndIsListed()
        ' Registered before the click, so the new file is deleted even when an assertion fails.
        created.Add(Path.Combine(campaigns, "Campaign Test New.mcc"))
        Using folder = ShownFolder(), answerer As New DialogAnswerer
            ' The answerer hands the modal CreateCampaign dialog to this handler, which fills the
            ' name and confirms.
            answerer.FormHandler = Sub(f)
                                       CType(f, CreateCampaign).CampaignName.Text = "Campaign Test New"
                                       CType(f, CreateCampaign).OK_Button.PerformClick()
                                   End Sub
            folder.btnNew.PerformClick()
            ' A new campaign has no events, so its file is empty.
            Assert.Equal("", File.ReadAllText(Path.Combine(campaigns, "Campaign Test New.mcc")))
            Assert.Contains("Campaign Test New", folder.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub OpenedCampaignListsItsEvents()
        Using folder = ShownFolder()
            SelectItem(folder.ListView1, Campaign)
            folder.btnOpen.PerformClick()
            Using window = OpenForm(Of MyCampaign)()
                Assert.Equal(Campaign & " Email Marketing Campaign", window.Text)
                ' The first three columns are event name, email file and list file.
                Assert.Equal({"Event 1", "campaign-test.htm", "campaign-test.raw"}, window.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(s) s.Text))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DeletedCampaignLeavesTheFolder()
        Create(Path.Combine(campaigns, "Campaign Test Old.mcc"), "")
        ' A name with a dot before the extension, checking that the whole name, not just the part
        ' before the first dot, is used for the file.
        Create(Path.Combine(campaigns, "Campaign Test 1.5.mcc"), "")
        Using folder = ShownFolder(), answerer As New DialogAnswerer
            SelectItem(folder.ListView1, "Campaign Test Old")
            SelectItem(folder.ListView1, "Campaign Test 1.5")
            folder.btnDelete.PerformClick()
            Assert.False(File.Exists(Path.Combine(campaigns, "Campaign Test Old.mcc")))
            Assert.False(File.Exists(Path.Combine(campaigns, "Campaign Test 1.5.mcc")))
            Assert.DoesNotContain("Campaign Test Old", folder.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub EventFromAListFileIsSavedWithItsFiles()
        Create(Path.Combine(work, "club.htm"), "<p>club</p>")
        Create(Path.Combine(work, "club.raw"), "Dee<dee@example.net>;")
        ' Saving copies the chosen email and list files into the campaign's Emails and MailList
        ' folders; listed here so Dispose removes the copies.
        created.AddRange({Path.Combine(campaigns, "Emails", "club.htm"), Path.Combine(campaigns, "MailList", "club.raw")})
        Using launcher As New CampaignLauncher(New ZENMEZOCampaign With {.CampaignName = Campaign}, "new"), answerer As New DialogAnswerer
            launcher.Show()
            launcher.cmpname.Text = "Club"
            ' Each FileName is set before the click whose file dialog it answers: the email file,
            ' then the list, then the attachment.
            answerer.FileName = Path.Combine(work, "club.htm")
            launcher.Button2.PerformClick()
            answerer.FileName = Path.Combine(work, "club.raw")
            launcher.Button3.PerformClick()
            answerer.FileName = Path.Combine(work, "note.txt")
            launcher.AddAttachments()
            launcher.SenderName.Text = "Club Desk"
            launcher.mailsubject.Text = "Club night"
            launcher.btnSave.PerformClick()
            ' After a successful save the Cancel button reads "Close".
            Assert.Equal("Close", launcher.Cancel_Button.Text)
        End Using
        Dim ev = Saved("Club")
        ' The email and list are stored by file name, the attachment by its full path.
        Assert.Equal({"club.htm", "club.raw", "pending", "Club Desk", "Club night", Path.Combine(work, "note.txt")},
                     {ev.EmailFile, ev.MailList, ev.Status, ev.SenderName, ev.Subject, ev.AttachList(0)})
        Assert.Equal(1, ev.SenderEmail)
        Assert.StartsWith("tester-", ev.MailID)
        Assert.True(File.Exists(Path.Combine(campaigns, "Emails", "club.htm")))
    End Sub

    <Fact>
    Public Sub NewEventWithNoListNeitherCountsNorLaunches()
        Using launcher As New CampaignLauncher(New ZENMEZOCampaign With {.CampaignName = Campaign}, "new"), closer As New Timer With {.Interval = 150}
            launcher.Show()
            ' Selecting the first list source opens a modal window; the timer cancels it, leaving
            ' the event without a list.
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Cancel)
            closer.Start()
            launcher.ComboBox1.SelectedIndex = 0
            ' Stopped before OK, so the message box is left to the DialogAnswerer and can be
            ' checked.
            closer.Stop()
            Using answerer As New DialogAnswerer
                launcher.OK_Button.PerformClick()
                Assert.Equal("No mail list selected! Campaign will not launch!", answerer.Messages.Single())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub EventFromTheMainWindowSelectionWritesItsListFile()
        created.Add(Path.Combine(campaigns, "MailList", "Picked.raw"))
        ' Three clients, one per line, fields separated by "~".
        Create(Path.Combine(work, "clients.bmc"), "Ann~ann@example.com~ok~1" & vbLf & "Bob~bob@example.com~ok~2" & vbLf & "Cy~cy@example.org~ok~3")
        ' The default instance of the main form; set to Nothing in Finally so later tests get a
        ' fresh one.
        Dim main = Global.MailCenter.My.MyProject.Forms.MailCenter
        Try
            main.Show()
            Using answerer As New DialogAnswerer With {.FileName = Path.Combine(work, "clients.bmc")}
                main.OpenToolStripMenuItem.PerformClick()
            End Using
            main.MailingClients.ClearSelection()
            ' Rows 0 and 2 select Ann and Cy; Bob must not reach the list file.
            main.MailingClients.Rows(0).Selected = True
            main.MailingClients.Rows(2).Selected = True
            Using launcher As New CampaignLauncher(New ZENMEZOCampaign With {.CampaignName = Campaign}, "new")
                launcher.Show()
                launcher.cmpname.Text = "Picked"
                launcher.cmpemail.Text = "campaign-test.htm"
                ' Index 2 takes the list from the main window's selection; after saving, the box
                ' goes back to index 0.
                launcher.ComboBox1.SelectedIndex = 2
                launcher.btnSave.PerformClick()
                Assert.Equal(0, launcher.ComboBox1.SelectedIndex)
            End Using
        Finally
            ' Hides the tray icon before the form is dropped.
            main.NotifyIcon1.Visible = False
            Global.MailCenter.My.MyProject.Forms.MailCenter = Nothing
        End Try
        Assert.Equal("Picked.raw", Saved("Picked").MailList)
        Dim line = File.ReadAllLines(Path.Combine(campaigns, "MailList", "Picked.raw")).Single()
        ' The file holds one line ending in ";", so splitting yields the two entries and a
        ' trailing empty string; sorting puts the empty piece last and orders the rest, making
        ' selection order irrelevant.
        Assert.Equal({"Ann<ann@example.com>", "Cy<cy@example.org>", ""}, line.Split(";"c).OrderBy(Function(s) s.Length = 0).ThenBy(Function(s) s))
        Dim reread = New EmailFileMethod().GetMailListFile(Path.Combine(campaigns, "MailList", "Picked.raw"))
        ' The trailing empty piece is not read as an address, so two rows come back.
        Assert.Equal(2, reread.Rows.Count)
    End Sub

    <Fact>
    Public Sub EditedEventKeepsItsDateAndShowsItsAttachment()
        Using launcher As New CampaignLauncher(Saved("Event 1"), "edit")
            launcher.Show()
            Assert.Equal("note.txt", launcher.ListView1.Items(0).Text)
            ' The two entries of campaign-test.raw.
            Assert.Equal("Mail List count = 2", launcher.Label4.Text)
            launcher.mailsubject.Text = "Spring news, second try"
            launcher.btnSave.PerformClick()
        End Using
        Dim ev = Saved("Event 1")
        Assert.Equal("Spring news, second try", ev.Subject)
        ' Date and time are parsed separately and recombined, so the check does not depend on the
        ' exact stored text.
        Assert.Equal(New Date(2026, 12, 1, 10, 0, 0), DateTime.Parse(ev.LaunchDate).Date + DateTime.Parse(ev.LaunchTime).TimeOfDay)
        Assert.Equal(Path.Combine(work, "note.txt"), ev.AttachList(0))
    End Sub

    <Fact>
    Public Sub DeletedEventLeavesTheOthers()
        Call New CampaignMethod(Campaign).AddNewEvent(NewEvent("Event 2", "campaign-test.raw"))
        Using window As New MyCampaign(Campaign), answerer As New DialogAnswerer
            window.Show()
            SelectItem(window.ListView1, "Event 2")
            window.DeleteToolStripMenuItem.PerformClick()
            Assert.Equal({"Event 1"}, window.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
        ' A deleted event comes back with EventName Nothing.
        Assert.Null(Saved("Event 2").EventName)
    End Sub

    <Fact>
    Public Sub ListViewShowsTheEventsAddresses()
        Using launcher As New CampaignLauncher(Saved("Event 1"), "edit")
            launcher.Show()
            ' Button5 opens the QuickListView; column 1 of its grid holds the addresses.
            launcher.Button5.PerformClick()
            Using view = OpenForm(Of QuickListView)()
                Dim grid = view.Controls.OfType(Of DataGridView)().Single()
                Assert.Equal({"ann@example.com", "bob@example.com"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LaunchRecordsTheEventAndStartsTheSender()
        Using launcher As New CampaignLauncher(Saved("Event 1"), "launch")
            launcher.Show()
            launcher.OK_Button.PerformClick()
        End Using
        ' Finds the sender by its command line in /proc, where arguments are separated by NUL
        ' characters; this works only on Linux.
        Dim sender = Process.GetProcesses().FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso
            File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("mailsender.exe" & vbNullChar & "Campaign+Test" & vbNullChar & "Event+1"))
        Assert.NotNull(sender)
        ' Killed so that the launch test does not go on to send mail.
        sender.Kill()
        ' Only the start of what the launch writes to Campaigns.ini is checked.
        Assert.StartsWith("tester~7~Spring news~2~", File.ReadAllText(Path.Combine(campaigns, "..", "Campaigns.ini")))
        Assert.Equal("running", Saved("Event 1").Status)
        Dim log = New MailCenterHost.mcImageHost().GetLogStatus("tester")
        Assert.Contains(log.Rows.Cast(Of DataRow)(), Function(r) CStr(r("MailID")) = "tester-7" AndAlso CStr(r("EventName")) = "Event 1")
    End Sub

    <Fact>
    Public Sub LaunchPastTheTrialLimitIsRefused()
        ' 502 addresses, above the 500 that the message gives as the trial limit.
        Create(Path.Combine(campaigns, "MailList", "big.raw"), String.Concat(Enumerable.Range(1, 502).Select(Function(i) "P" & i & "<p" & i & "@example.com>;")))
        Call New CampaignMethod(Campaign).AddNewEvent(NewEvent("Big", "big.raw"))
        Using launcher As New CampaignLauncher(Saved("Big"), "launch"), answerer As New DialogAnswerer
            launcher.Show()
            launcher.OK_Button.PerformClick()
            Assert.Contains("maximum 500 emails for none register trial version, your list is 501emails", answerer.Messages.Single())
        End Using
        ' A refused launch leaves Campaigns.ini empty and the event pending.
        Assert.Equal("", File.ReadAllText(Path.Combine(campaigns, "..", "Campaigns.ini")))
        Assert.Equal("pending", Saved("Big").Status)
    End Sub

    <Fact>
    Public Sub StatusReportListsTheLoggedLaunches()
        ' Logged straight through the service, so the report must list it, with the event name in
        ' column 3.
        Call New MailCenterHost.mcImageHost().LogMailStatus("tester-42", 2, "Report event")
        Using folder = ShownFolder()
            folder.StatusReportToolStripMenuItem.PerformClick()
            Using report = OpenForm(Of LogStatusFolder)()
                Assert.Contains(report.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "tester-42" AndAlso i.SubItems(3).Text = "Report event")
            End Using
            ' Opening a status folder switches the campaign list to Details view.
            folder.StatusFolder("tester-42")
            Assert.Equal(View.Details, folder.ListView1.View)
        End Using
    End Sub

    <Fact>
    Public Sub UnsubscribedAddressAlreadyInTheFilterIsNotAddedAgain()
        ' The mail filter file in the application's data folder; Keep saves its content for
        ' Dispose.
        Dim filter = Path.Combine(Application.StartupPath, "data", "filteredMail.bmf")
        Keep(filter, "old@example.com" & vbLf & "gone@example.com")
        Using box As New CampaignBox, answerer As New DialogAnswerer
            box.Show()
            box.UnsubscribeEmailsToolStripMenuItem.PerformClick()
            ' The unsubscribe list is the box's second MDI child.
            Assert.True(box.MdiChildren(1).Visible)
            Dim grid = box.MdiChildren(1).Controls.OfType(Of DataGridView)().Single()
            ' The grid is cleared and filled by hand, so the check does not depend on what the
            ' server holds; the address in column 2 is already in the filter.
            grid.Rows.Clear()
            grid.Rows.Add("tester-1", "Shop Team", "gone@example.com", "", "")
            box.AddtoMailFilter.PerformClick()
        End Using
        ' The filter is unchanged: the address is not written a second time.
        Assert.Equal({"old@example.com", "gone@example.com"}, File.ReadAllLines(filter))
    End Sub

    <Fact>
    Public Sub CampaignMethodKeepsEventsByName()
        Dim events As New CampaignMethod(Campaign)
        Dim second = NewEvent("Event 2", "other.raw", "a.pdf")
        second.AttachList = {"a.pdf", "b.doc"}
        Assert.Equal("ok", events.AddNewEvent(second))
        Assert.Equal({"a.pdf", "b.doc"}, Saved("Event 2").AttachList)
        ' A second event with the same name is refused, and the first keeps its list.
        Assert.NotEqual("ok", events.AddNewEvent(NewEvent("Event 2", "dup.raw")))
        Assert.Equal("other.raw", Saved("Event 2").MailList)
        second.Subject = "Changed"
        Assert.Equal("ok", events.UpdateEvent(second))
        Assert.Equal("Changed", Saved("Event 2").Subject)
        second.Subject = "Spring ~ Summer"
        ' "~" separates the fields of an event line in the .mcc file, so a subject containing it
        ' is refused and the saved subject stays.
        Assert.NotEqual("ok", events.UpdateEvent(second))
        Assert.Equal("Changed", Saved("Event 2").Subject)
        Assert.Equal("not found", events.UpdateEvent(NewEvent("No such", "x.raw")))
        Assert.Equal("ok", events.DeleteEvent("Event 2"))
        ' Deleting twice: the second call finds nothing.
        Assert.Equal("not found", events.DeleteEvent("Event 2"))
        Assert.Equal({"Event 1"}, events.getCampaignEvents().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Dim mcc = Path.Combine(campaigns, Campaign & ".mcc")
        ' Prepends a line whose subject holds "~", so that line splits into one field more than an
        ' event has; adding must then fail without losing the "Event 1" line.
        File.WriteAllText(mcc, "Old~a.htm~a.raw~2026-12-01~10:00:00~pending~0~1~Shop~Spring ~ Summer~tester-3~0~0~True~~" & vbLf & File.ReadAllText(mcc))
        ' Adding to the damaged file raises a dialog, which the answerer handles.
        Using answerer As New DialogAnswerer
            Assert.NotEqual("ok", events.AddNewEvent(NewEvent("Event 3", "x.raw")))
        End Using
        Assert.Contains("Event 1~", File.ReadAllText(mcc))
    End Sub

    <Fact>
    Public Sub SenderNeedsASavedEventWithAnAccount()
        Dim noAccount = NewEvent("No account", "campaign-test.raw")
        noAccount.SenderEmail = 0
        Call New CampaignMethod(Campaign).AddNewEvent(noAccount)
        ' FromArguments gives Nothing without both arguments, for an unknown event, and for an
        ' event whose SenderEmail is 0.
        Assert.Null(MailSender.FromArguments({}))
        Assert.Null(MailSender.FromArguments({"Campaign+Test"}))
        Assert.Null(MailSender.FromArguments({"Campaign+Test", "No+such+event"}))
        Assert.Null(MailSender.FromArguments({"Campaign+Test", "No+account"}))
    End Sub

    <Fact>
    Public Sub SenderSendsTheEventToEveryAddressOfItsList()
        ' The sink listens where MailServer.ini sends account 1's mail and collects each message
        ' it receives.
        Using smtp As New SmtpSink(Sink, 2527), sender = MailSender.FromArguments({"Campaign+Test", "Event+1"})
            sender.Show()
            Dim buttons = sender.Controls.OfType(Of FlowLayoutPanel)().Single().Controls.OfType(Of Button)()
            buttons.Single(Function(b) b.Text = "&Go").PerformClick()
            Dim until = Now.AddSeconds(30)
            ' Sending runs while the UI thread pumps messages, so the loop keeps calling DoEvents,
            ' up to 30 seconds.
            Do While smtp.Messages.Count < 2 AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
            Assert.Equal(2, smtp.Messages.Count)
            ' Ann's name is quoted in the To header; bob has no name in the list, yet the body
            ' greets him as "bob".
            Assert.Contains("To: ""Ann"" <ann@example.com>", smtp.Messages(0))
            Assert.Contains("Hi Ann, this is for ann@example.com", smtp.Messages(0))
            Assert.Contains("Hi bob, this is for bob@example.com", smtp.Messages(1))
            ' The attached note.txt travels Base64-encoded in every message.
            Assert.All(smtp.Messages, Sub(m) Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("NOTE-CONTENT")), m))
        End Using
    End Sub

    <Fact>
    Public Sub SenderReportsAnAddressItCannotSendTo()
        ' Quotes inside the display name make the sender report a header error for this address.
        Create(Path.Combine(campaigns, "MailList", "quoted.raw"), "Ann ""Annie"" Lee<ann@example.com>;")
        Call New CampaignMethod(Campaign).AddNewEvent(NewEvent("Quoted", "quoted.raw"))
        Using sender = MailSender.FromArguments({"Campaign+Test", "Quoted"})
            sender.Show()
            Dim go = sender.Controls.OfType(Of FlowLayoutPanel)().Single().Controls.OfType(Of Button)().Single(Function(b) b.Text = "&Go")
            go.PerformClick()
            Dim until = Now.AddSeconds(30)
            ' Go is enabled again once the run ends, so this waits for the run to finish.
            Do While Not go.Enabled AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
            Dim output = sender.Controls.OfType(Of TextBox)().Single().Text
            ' The completed-list marker is absent after the failed address.
            Assert.DoesNotContain("**Completed List**", output)
            Assert.Contains("**An invalid character was found in the mail header", output)
        End Using
    End Sub
End Class
