Imports System.Net
Imports Microsoft.Win32
Imports MailCenter
Imports MailCenter.MailCenterMembers

''' <summary>
''' Sign-in, registration, activation, picture and campaign-log jobs through their dialogs and
''' clients against the stand-in services (stubs/), which must be running on 127.0.0.1:8090.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    ''' <summary>
    ''' No service answers at this address, and the unreachable-service tests depend on that.
    ''' PointAt uses it as its default.
    ''' </summary>
    Const Site As String = "http://127.0.0.1:8090/"
    Const Nowhere As String = "http://127.0.0.1:9/service.asmx"
    ''' <summary>
    ''' CreateSubKey opens each key for writing, and creates it first if it is missing. Writing
    ''' under LocalMachine needs write rights to that hive.
    ''' </summary>
    ReadOnly keys As RegistryKey() = {
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Dralaria Enterprise\ZENMEZO Mail Center\Registration"),
        Registry.CurrentUser.CreateSubKey("Software\Dralaria Enterprise\ZENMEZO Mail Center\User")}
    ''' <summary>
    ''' Snapshots every value of each key, in the same order as keys, so Dispose can pair a key with
    ''' its snapshot by index. Field initializers run in declaration order, so keys must be declared
    ''' before this line. They also run before the constructor body, so the snapshot comes before
    ''' the RegNum write in New.
    ''' </summary>
    ReadOnly saved As Dictionary(Of String, Object)() =
        keys.Select(Function(k) k.GetValueNames().ToDictionary(Function(n) n, Function(n) k.GetValue(n))).ToArray()
    ReadOnly hostFile As String = FileIO.SpecialDirectories.CurrentUserApplicationData & "/ZENMEZOMailCenter/mchcnfg.ini"
    ''' <summary>
    ''' Nothing records that no host file existed, so Dispose deletes any file a test creates rather
    ''' than restoring one.
    ''' </summary>
    ReadOnly savedHost As String = If(File.Exists(hostFile), File.ReadAllText(hostFile), Nothing)
    ReadOnly reg As New zenroRioReg
    ReadOnly members As New McMembersSoapClient
    ReadOnly host As New MailCenterHost.mcImageHost
    ReadOnly name As String = "t" & Guid.NewGuid().ToString("N").Substring(0, 12)

    Public Sub New()
        ' A first start stores a trial registration number of today.
        reg.RegNum = "ZENRORIO-169247358-" & Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
    End Sub

    ''' <summary>
    ''' Undoes the registry and host-file changes a test makes, so tests stay independent whatever
    ''' order they run in.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i = 0 To keys.Length - 1
            Dim key = keys(i), values = saved(i)
            ' First deletes values the test added. ToArray is not used, but the names come from
            ' GetValueNames, which returns an array that is already filled before any deletion.
            For Each n In key.GetValueNames().Where(Function(v) Not values.ContainsKey(v))
                key.DeleteValue(n)
            Next
            ' Then rewrites each saved value, which also restores values the test changed or
            ' deleted.
            For Each v In values
                key.SetValue(v.Key, v.Value)
            Next
        Next
        If savedHost Is Nothing Then File.Delete(hostFile) Else File.WriteAllText(hostFile, savedHost)
    End Sub

    ''' <summary>
    ''' The name and password match Fill's, so a member added through the service can log in through
    ''' the dialogs.
    ''' </summary>
    Function Member() As ZALTEREX_User.ZENRORIO_Member
        Return New ZALTEREX_User.ZENRORIO_Member With {.Name = name, .Password = "secret1", .EmailAdress = name & "@mail.example", .FirstName = "Ann", .LastName = "Lee"}
    End Function

    Sub Fill(ByVal form As RegisterMailCenter, ByVal user As String, ByVal email As String)
        form.UserName.Text = user
        form.EmailAddress.Text = email
        form.PasswordTextBox.Text = "secret1"
        form.VerifyPassword.Text = "secret1"
        form.FirstName.Text = "Ann"
        form.LastName.Text = "Lee"
    End Sub

    ''' <summary>Points the dialog's service client (a private field) at another address.</summary>
    Shared Sub PointAt(ByVal dialog As Form, ByVal field As String, Optional ByVal address As String = Nowhere)
        ' client is typed Object, so Endpoint is resolved by late binding at run time. If no
        ' private instance field has the given name, GetField returns Nothing and the call fails.
        Dim client = dialog.GetType().GetField(field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
        client.Endpoint.Address = New ServiceModel.EndpointAddress(address)
    End Sub

    ''' <summary>The picture URL of Options, at the stand-in's trial host.</summary>
    Sub SetPictureUrl()
        MailCenterSettings.EmailHostSettings.UpdateMailHost(New MailCenterSettings.mcMailHost With {.WebSite = Site, .ImageUrl = Site & "mchosttrial/"})
    End Sub

    <Fact>
    Public Sub RegisteringStoresTheMemberCreatesItsHostAfterTheLicenceDialog()
        Using form As New RegisterMailCenter, answerer As New DialogAnswerer
            Dim dialogs As New List(Of String)
            ' Records the Name of every dialog the form opens and cancels it. Cancelling the
            ' licence dialog keeps the copy a trial.
            answerer.FormHandler = Sub(f)
                                       dialogs.Add(f.Name)
                                       f.DialogResult = DialogResult.Cancel
                                   End Sub
            form.Show()
            Fill(form, name, name & "@mail.example")
            form.Submit.PerformClick()
            ' The trial's licence dialog ("Use trial"), and no box once the host is made.
            Assert.Equal({"LicenceKeyDialog"}, dialogs)
            Assert.Empty(answerer.Messages)
            Assert.Equal(DialogResult.OK, form.DialogResult)
        End Using
        ' The user name is read back through the registration class, so the form must have stored
        ' it there.
        Assert.Equal(name, reg.UserName)
        ' These go straight to the service to prove the member was really stored, not just
        ' accepted by the form.
        Assert.True(members.LoginValidate(name, "secret1"))
        Assert.Equal("Lee", members.GetMember(name).LastName)
    End Sub

    <Fact>
    Public Sub RegistrationSaysSoAndComesBackWhenTheHostIsUnreachable()
        Dim settings = Global.MailCenter.My.MySettings.Default
        Dim hostUrl = settings.MailCenter_MailCenterHost_mcImageHost
        ' The host client's address comes from this setting. The Finally restores it even when an
        ' assertion fails, so later tests see the real host.
        settings("MailCenter_MailCenterHost_mcImageHost") = Nowhere
        Try
            Using form As New RegisterMailCenter, answerer As New DialogAnswerer
                form.Show()
                Fill(form, name, name & "@mail.example")
                form.Submit.PerformClick()
                Assert.Single(answerer.Messages)
                Assert.False(form.SplitContainer1.Panel2Collapsed)
            End Using
        Finally
            settings("MailCenter_MailCenterHost_mcImageHost") = hostUrl
        End Try
    End Sub

    <Fact>
    Public Sub ValidFormRefusesAUsedNameOrAddress()
        Assert.Equal("ok", members.AddNewMember(Member()))
        Using form As New RegisterMailCenter
            form.Show()
            ' Same name with a fresh address: the name check fails first.
            Fill(form, name, "x" & name & "@mail.example")
            Assert.False(form.ValidForm())
            Assert.Equal("Username already Used", form.ErrMsg.Text)
            ' Only the domain's case differs from the stored address, yet it counts as used. The
            ' address check therefore ignores case.
            Fill(form, "x" & name, name & "@MAIL.example")
            Assert.False(form.ValidForm())
            Assert.Equal("EmailAddress already Used", form.ErrMsg.Text)
            Fill(form, "x" & name, "x" & name & "@mail.example")
            Assert.True(form.ValidForm())
        End Using
    End Sub

    <Fact>
    Public Sub ValidFormSaysSoWhenTheServiceIsUnreachable()
        Using form As New RegisterMailCenter, answerer As New DialogAnswerer
            form.Show()
            ' ValidForm asks the service through the private zenrorio_mem client, which now points
            ' nowhere.
            PointAt(form, "zenrorio_mem")
            Fill(form, name, name & "@mail.example")
            Assert.False(form.ValidForm())
            Assert.StartsWith("Cannot connect to server!", answerer.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ARegisteredMemberLogsInAndAWrongPasswordIsRefused()
        members.AddNewMember(Member())
        Using login As New BT_Login
            login.Show()
            login.UsernameTextBox.Text = name
            ' A wrong password must leave the login unset and show the error text. The same form
            ' then accepts the right password.
            login.PasswordTextBox.Text = "secret2"
            login.OK.PerformClick()
            Assert.Equal("Wrong Username or Password", login.Label1.Text)
            Assert.False(login.MCLogin)
            login.PasswordTextBox.Text = "secret1"
            login.OK.PerformClick()
            Assert.True(login.MCLogin)
            Assert.Equal("Ann", login.OnlineUser.FirstName)
        End Using
    End Sub

    <Fact>
    Public Sub UncheckingRememberMeIsKeptAtTheNextLogin()
        members.AddNewMember(Member())
        ' Each pass uses a new dialog, and a new MailUser reads the setting after the dialog is
        ' gone. The False pass proves that unchecking overrides the True stored by the pass
        ' before.
        For Each remember In {True, False}
            Using login As New BT_Login
                login.Show()
                login.UsernameTextBox.Text = name
                login.PasswordTextBox.Text = "secret1"
                login.rememberme.Checked = remember
                login.OK.PerformClick()
            End Using
            Assert.Equal(remember, New MailUser().Remember)
        Next
    End Sub

    <Fact>
    Public Sub LoginSaysSoWhenTheServiceIsUnreachable()
        Using login As New BT_Login, answerer As New DialogAnswerer
            login.Show()
            PointAt(login, "memberService")
            ' Calls the check directly instead of clicking OK, so only the service failure is
            ' tested.
            login.LoginValidate(name, "secret1")
            Assert.StartsWith("Connection Time out!", answerer.Messages.Single())
            Assert.Equal("Connection Timeout.", login.lblLoginStatus.Text)
            Assert.False(login.MCLogin)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndTheCopyStaysATrial()
        Dim trial = reg.RegNum
        Using dialog As New LicenceKeyDialog, answerer As New DialogAnswerer
            dialog.Show()
            dialog.TextBox1.Text = "ABCD-1234-EFGH"
            dialog.OK_Button.PerformClick()
            Assert.Equal({"invalid key"}, answerer.Messages)
            Assert.Equal("Enter Software Licence Key", dialog.Label1.Text)
        End Using
        Assert.Equal(trial, reg.RegNum)
        Assert.False(MailCenterSettings.CSMS_RegInfo.zenrorioActivate())
    End Sub

    <Theory>
    <InlineData("server busy", "Server Error Try again later")>
    <InlineData("already used", "Trial Version already registered")>
    <InlineData("blocked key", "blocked")>
    Public Sub RefusalWordsPickTheMessage(ByVal reply As String, ByVal shown As String)
        ' RegNumberReply answers the dialog's private mckey client with the given word. Each row
        ' checks which message that word selects.
        Using service As New RegNumberReply(reply), dialog As New LicenceKeyDialog, answerer As New DialogAnswerer
            dialog.Show()
            PointAt(dialog, "mckey", RegNumberReply.Address)
            dialog.OK_Button.PerformClick()
            Assert.Equal({shown}, answerer.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ATrialPicksASampleBanner()
        SetPictureUrl()
        Using picker As New BannerHTML
            picker.Show()
            Assert.False(picker.btnUpload.Enabled)
            Dim items = picker.ListView1.Items.Cast(Of ListViewItem)()
            Assert.Equal({"newsletter.png", "spring-sale.png"}, items.Select(Function(i) i.Text).OrderBy(Function(t) t))
            items.First(Function(i) i.Text = "newsletter.png").Selected = True
            picker.btnOK.PerformClick()
            Assert.Equal(Site & "samples/banner/newsletter.png", picker.SelectedImage)
        End Using
    End Sub

    Shared Sub DoubleClick(ByVal list As ListView)
        ' Raises the list's DoubleClick event by calling the protected OnDoubleClick through
        ' reflection, with no mouse input.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ADoubleClickPicksABannerOfTheFirstList()
        SetPictureUrl()
        Using picker As New BannerHTML
            picker.Show()
            picker.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "newsletter.png").Selected = True
            DoubleClick(picker.ListView1)
            Assert.Equal(Site & "samples/banner/newsletter.png", picker.SelectedImage)
        End Using
    End Sub

    <Fact>
    Public Sub AFolderEntryIsNoPictureAndADoubleClickOpensIt()
        SetPictureUrl()
        Using picker As New BannerHTML
            picker.Show()
            ' Selecting the root node makes the first list entry a folder. OK then picks no
            ' picture, and a double-click opens that folder as the Banner node.
            picker.TreeView1.SelectedNode = picker.TreeView1.Nodes(0)
            picker.ListView1.Items(0).Selected = True
            picker.btnOK.PerformClick()
            Assert.Null(picker.SelectedImage)
            DoubleClick(picker.ListView1)
            Assert.Equal("Banner", picker.TreeView1.SelectedNode.Text)
            picker.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "newsletter.png").Selected = True
            DoubleClick(picker.ListView1)
            Assert.Equal(Site & "samples/banner/newsletter.png", picker.SelectedImage)
        End Using
    End Sub

    <Fact>
    Public Sub TheLaunchLogReadsAndUnsubscribesShowInTheLogViews()
        ' The part after the name and dash is the key that GetMailStatus takes below.
        Dim mailid = name & "-12142026105"
        Assert.Equal("ok", host.LogMailStatus(mailid, 2, "Week 1"))
        Using web As New WebClient
            web.DownloadString(Site & "read.aspx?mailid=" & mailid & "&email=ann@mail.example")
            web.DownloadString(Site & "unsubscribe.aspx?mailid=" & mailid & "&email=bob@mail.example")
        End Using
        ' Turns each list row into its first four column texts joined by a bar, for example
        ' mailid|name|2|Week 1 for the log view.
        Dim rows = Function(view As LogStatusFolder) view.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(4).Select(Function(s) s.Text)))
        Using log As New LogStatusFolder(host.GetLogStatus(name)), reads As New LogStatusFolder(host.GetMailStatus(name, "12142026105")), unsubscribes As New LogStatusFolder(host.GetUnSubscribe(name))
            log.Show() : reads.Show() : unsubscribes.Show()
            Assert.Equal({mailid & "|" & name & "|2|Week 1"}, rows(log))
            Assert.Equal({name & "|" & mailid & "|ann@mail.example|127.0.0.1"}, rows(reads))
            Assert.Equal({name & "|" & mailid & "|bob@mail.example|127.0.0.1"}, rows(unsubscribes))
            Assert.Equal({"LogStatus Folder", "MailStatus Folder", "Unsubscribe Folder"}, {log.Text, reads.Text, unsubscribes.Text})
        End Using
    End Sub
End Class

''' <summary>Test helper: answers every GetRegNumber call on its address with one fixed reply.</summary>
Public Class RegNumberReply
    Implements IDisposable

    Public Const Address As String = "http://127.0.0.1:8091/"
    ReadOnly listener As New HttpListener

    Public Sub New(ByVal reply As String)
        ' The reply is pasted into the XML unescaped, so it must not contain < or &. The element
        ' names follow the wrapped SOAP response for GetRegNumber in the tempuri.org namespace
        ' that the client reads.
        Dim body = Text.Encoding.UTF8.GetBytes("<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><GetRegNumberResponse xmlns=""http://tempuri.org/""><GetRegNumberResult>" & reply & "</GetRegNumberResult></GetRegNumberResponse></s:Body></s:Envelope>")
        listener.Prefixes.Add(Address)
        ' The listener must be started before the serving thread calls GetContext.
        listener.Start()
        Dim serve As New Threading.Thread(
            Sub()
                Try
                    ' Serves requests one at a time and has no exit of its own. It stops only when
                    ' GetContext fails with an HttpListenerException after Dispose closes the
                    ' listener.
                    Do
                        Dim ctx = listener.GetContext()
                        ' Reads the request body to its end, then sends the same reply to every
                        ' request.
                        ctx.Request.InputStream.CopyTo(Stream.Null)
                        ctx.Response.ContentType = "text/xml; charset=utf-8"
                        ctx.Response.OutputStream.Write(body, 0, body.Length)
                        ctx.Response.Close()
                    Loop
                Catch ex As HttpListenerException
                End Try
            End Sub) With {.IsBackground = True}
        ' As a background thread it never keeps the test process alive.
        serve.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
