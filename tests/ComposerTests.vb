Imports System.Linq
Imports System.Windows.Forms
Imports MailCenter
Imports MailCenter.MailCenterSettings

''' <summary>
''' The mail composer mailallclients, its tag dialogs and sending through MailSender to an SmtpSink
''' on port 2527 of 127.0.0.51. Account 0 sends there, account 1 to 127.0.0.59, where nothing listens.
''' </summary>
Public Class ComposerTests
    Implements IDisposable

    ''' <summary>
    ''' forms is the application's My.Forms collection, so composer and forms.MailCenter are its
    ''' shared default instances.
    ''' </summary>
    ReadOnly forms As Global.MailCenter.My.MyProject.MyForms = Global.MailCenter.My.MyProject.Forms
    ReadOnly composer As mailallclients = forms.mailallclients
    ReadOnly accounts As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\MailServer.ini"

    Public Sub New()
        ' Accounts keep this order: MailFrom index 0 reaches the sink host and index 1 the host
        ' where nothing listens.
        For Each host In {"127.0.0.51", "127.0.0.59"}
            MC_EmailAccount.AddNewAccount(New mcAccounts With {.SendEmail = "shop@x.test", .SendName = "Shop", .LoginID = "shop@x.test", .Password = "pw", .SMTP_Server = host, .Port = "2527"})
        Next
        With forms.MailCenter.MailingClients
            .Rows.Add("Ann", "ann@x.test", "")
            .Rows.Add("Bob", "bob@x.test", "")
            .Rows.Add("Cy", "cy@x.test", "")
            ' Selecting Ann and Cy but not Bob lets the tests tell SendToList index 1, selected
            ' rows only, from index 2, every row.
            .Rows(0).Selected = True
            .Rows(2).Selected = True
        End With
        composer.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        composer.Close()
        ' The grid belongs to the default main window, which outlives this object; without
        ' clearing, the next constructor's rows would pile onto these.
        forms.MailCenter.MailingClients.Rows.Clear()
        IO.File.Delete(accounts)
    End Sub

    ''' <summary>
    ''' Runs step on each tick while a T is open until it returns True: it answers the modal dialogs.
    ''' </summary>
    Private Shared Sub WhenOpen(Of T As Form)(ByVal [step] As Func(Of T, Boolean))
        ' A Windows Forms timer ticks on the UI thread, also inside a modal dialog's message loop,
        ' so it must be started before the click that opens the dialog, which returns only once
        ' the dialog closes.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Stopping first keeps a later tick out of step while step is
                                   ' busy, for instance in a nested modal dialog; the timer
                                   ' restarts only when no visible T is found or step returns
                                   ' False.
                                   timer.Stop()
                                   Dim dialog = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   If dialog Is Nothing OrElse Not dialog.Visible OrElse Not [step](dialog) Then timer.Start()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Selects length characters at start of body, lets fill answer the dialog, clicks the button.
    ''' </summary>
    Private Function Edit(Of T As Form)(ByVal button As ToolStripButton, ByVal body As String, ByVal start As Integer, ByVal length As Integer, ByVal fill As Func(Of T, Button)) As String
        composer.MailBody.Text = body
        ' A zero length marks an insertion point. With body "<p><td>x</td></p>", start 3 and
        ' length 10 cover "<td>x</td>", and only that span is replaced.
        composer.MailBody.Select(start, length)
        ' The answer is armed before the click, since the click blocks until fill's button closes
        ' the dialog; returning True ends polling after one answer.
        WhenOpen(Of T)(Function(d)
                           fill(d).PerformClick()
                           Return True
                       End Function)
        button.PerformClick()
        Return composer.MailBody.Text
    End Function

    <Fact>
    Public Sub NewMailStartsFromTheChosenTemplate()
        ' List entry 1 with its first item gives a template with a cs_name title paragraph and the
        ' classes .page, .title and .text.
        WhenOpen(Of CreateNewMail)(Function(d)
                                       d.ListBox1.SelectedIndex = 1
                                       d.ListView1.Items(0).Selected = True
                                       d.OK_Button.PerformClick()
                                       Return True
                                   End Function)
        composer.btnNew.PerformClick()
        Assert.Contains("<p class=""title"">Dear cs_name,</p>", composer.MailBody.Text)
        Assert.Equal({"", ".page", ".title", ".text"}, composer.GetCssClass())
        Dim listed = -1
        ' Moving the list from entry 1 to 6 must empty the item view; listed keeps the count seen
        ' inside the dialog.
        WhenOpen(Of CreateNewMail)(Function(d)
                                       d.ListBox1.SelectedIndex = 1
                                       d.ListBox1.SelectedIndex = 6
                                       listed = d.ListView1.Items.Count
                                       d.Cancel_Button.PerformClick()
                                       Return True
                                   End Function)
        composer.btnNew.PerformClick()
        Assert.Equal(0, listed)
    End Sub

    <Fact>
    Public Sub SaveWritesAnMcfFileThatOpenReadsBack()
        Dim file = Path.Combine(Path.GetTempPath(), "composer-" & Guid.NewGuid().ToString("N") & ".mcf")
        composer.MailBody.Text = "<html><body>Saved mail</body></html>"
        ' One answerer types the same name into the save and the open dialog; emptying the body
        ' between them proves Open read the file back.
        Using answerer As New DialogAnswerer With {.FileName = file}
            composer.btnSave.PerformClick()
            composer.MailBody.Text = ""
            composer.btnOpen.PerformClick()
        End Using
        Assert.Equal("<html><body>Saved mail</body></html>", IO.File.ReadAllText(file))
        IO.File.Delete(file)
        Assert.Equal("<html><body>Saved mail</body></html>", composer.MailBody.Text)
        Assert.Equal(file, composer.MailFileName)
    End Sub

    <Fact>
    Public Sub TagDialogsPutTheirMarkupAtTheSelection()
        ' The dialog writes id and width into the selected "<td>x</td>" and leaves the surrounding
        ' paragraph tags untouched.
        Assert.Equal("<p><td id=""cell"" width=""50"">x</td></p>", Edit(Of TagProperty)(composer.btnTag, "<p><td>x</td></p>", 3, 10,
            Function(d)
                d.FormID.Text = "cell"
                d.tgwidth.Text = "50"
                Return d.OK_Button
            End Function))
        ' Start 8 with length 0 is the end of "<b>a</b>", so the image follows the text and gets
        ' the first free id, Image1.
        Assert.Equal("<b>a</b><img id=""Image1""  src=""http://x.test/a.png"" alt=""logo""/>", Edit(Of PictureDialog)(composer.btnPicture, "<b>a</b>", 8, 0,
            Function(d)
                d.ImageUrl.Text = "http://x.test/a.png"
                d.ImageAlt.Text = "logo"
                Return d.Button1
            End Function))
        ' Selecting all of "<p>x</p>" wraps it: opening tag, vbCr, selection, vbCr, closing tag.
        Assert.Equal("<form action=""/f""  method=""post"" >" & vbCr & "<p>x</p>" & vbCr & "</form>", Edit(Of FormTagProperty)(composer.btnForm, "<p>x</p>", 0, 8,
            Function(d)
                d.FormAction.Text = "/f"
                d.FormMethod.Text = "post"
                Return d.OK_Button
            End Function))
        Assert.Equal("<input type=""submit"" value=""Go"" />", Edit(Of InputTagProperty)(composer.btnInput, "", 0, 0,
            Function(d)
                d.itype.Text = "submit"
                d.iValue.Text = "Go"
                Return d.OK_Button
            End Function))
    End Sub

    <Fact>
    Public Sub TagDialogsReadAndKeepEveryAttributeOfTheTagTheyEdit()
        ' The result keeps the class value with its space, nowrap and colspan, puts width right
        ' after class and drops the empty single-quoted style.
        Dim td = "<td class=""a b""  nowrap colspan=""2"" style=''>x</td>"
        Assert.Equal("<td class=""a b"" width=""50"" nowrap colspan=""2"">x</td>", Edit(Of TagProperty)(composer.btnTag, td, 0, td.Length,
            Function(d)
                d.tgwidth.Text = "50"
                Return d.OK_Button
            End Function))
        Dim form = "<form class=""a b""  action=""/f?x=1"" enctype=""multipart/form-data"" novalidate><p>x</p></form>"
        ' method goes right after class; the query string, the enctype, the valueless novalidate
        ' and the contents stay as they were.
        Assert.Equal("<form class=""a b"" method=""post"" action=""/f?x=1"" enctype=""multipart/form-data"" novalidate><p>x</p></form>", Edit(Of FormTagProperty)(composer.btnForm, form, 0, form.Length,
            Function(d)
                d.FormMethod.Text = "post"
                Return d.OK_Button
            End Function))
        Dim input = "<input type=""checkbox"" checked  size=""3"" title=""a b"">"
        ' name comes first, the valueless checked becomes checked="checked", and the tag is closed
        ' with "/>".
        Assert.Equal("<input name=""n"" type=""checkbox"" checked=""checked"" size=""3"" title=""a b""/>", Edit(Of InputTagProperty)(composer.btnInput, input, 0, input.Length,
            Function(d)
                d.iname.Text = "n"
                Return d.OK_Button
            End Function))
        Assert.Equal("<input name=""n"" />", Edit(Of InputTagProperty)(composer.btnInput, "<input>", 0, 7,
            Function(d)
                d.iname.Text = "n"
                Return d.OK_Button
            End Function))
    End Sub

    <Fact>
    Public Sub TableDialogInsertsATableNumberedAfterTheIdsInUse()
        ' Position 28 is just before "|". One row of two columns gets Td_2 and Td_3 with [Insert2]
        ' and [Insert3], since Td_1 and Insert1 are taken, and the table gets Table1.
        Dim body = Edit(Of TableDialog)(composer.btnTable, "<td id=""Td_1"">[Insert1]</td>|", 28, 0,
            Function(d)
                d.tbrows.Value = 1
                d.tbcolomns.Value = 2
                Return d.Button1
            End Function)
        Assert.StartsWith("<td id=""Td_1"">[Insert1]</td><table id=""Table1""  width=""100%"" >", body)
        Assert.Contains("<td id=""Td_2"">[Insert2]</td>" & vbCr & "        <td id=""Td_3"">[Insert3]</td>", body)
        Assert.EndsWith("</table>|", body)
    End Sub

    <Fact>
    Public Sub LinkDialogTakesItsStyleFromTheStyleDialog()
        ' This answer is armed first because the StyleDialog opens from inside the LinkDialog;
        ' "color: red;" arrives as one line without its semicolon, and the two lines typed come
        ' back joined by ";" with the last semicolon dropped.
        WhenOpen(Of StyleDialog)(Function(d)
                                     Assert.Equal({"color: red"}, d.StyleText.Lines)
                                     d.StyleText.Text = "color: blue" & vbCrLf & "font-weight: bold;"
                                     d.OK_Button.PerformClick()
                                     Return True
                                 End Function)
        Dim body = Edit(Of LinkDialog)(composer.btnLink, "Click here", 6, 4,
            Function(d)
                d.hlinkUrl.Text = "http://x.test/"
                d.tbStyle.Text = "color: red;"
                ' Style opens the StyleDialog modally within this tick; the LinkDialog timer is
                ' stopped meanwhile, so fill returns OK only after the StyleDialog closes.
                d.Style.PerformClick()
                Return d.OK_Button
            End Function)
        Assert.Equal("Click <a id=""Hlink_1""  href=""http://x.test/""  style=""color: blue;font-weight: bold"" >here</a>", body)
    End Sub

    ''' <summary>
    ''' OK on an existing tag writes back what it held, but for an empty style and a valueless attribute.
    ''' </summary>
    <Fact>
    Public Sub TagDialogsEditAnExistingTagKeepingItsAttributes()
        For Each link In {"<a href=""http://x.test/?a=1"">here</a>", "<a href=""x"" title=""my link"" download>t</a>", "<a href=""x"" style="""">t</a>"}
            ' OK without edits writes each link back; only the valueless download and the empty
            ' style are dropped, as the Replace calls show.
            Assert.Equal(link.Replace(" download", "").Replace(" style=""""", ""), Edit(Of LinkDialog)(composer.btnLink, link, 0, link.Length, Function(d) d.OK_Button))
        Next
        For Each img In {"<img src=""a.png"" alt=""x"" title=""my pic"" ismap/>", "<img src=""a.png"" alt=""100"" width=""100""/>"}
            ' alt and width both "100" must not be confused; only the valueless ismap is dropped.
            Assert.Equal(img.Replace(" ismap", ""), Edit(Of PictureDialog)(composer.btnPicture, img, 0, img.Length, Function(d) d.Button1))
        Next
        For Each table In {"<table ><tr><td>x</td></tr></table>", "<table id=""t"" title=""my table""><tr><td>x</td></tr></table>", "<table id=""t"" bgcolor=""red""><tr><td>x</td></tr></table>", "<table id=""t"" style=""""><tr><td>x</td></tr></table>"}
            ' "<table >" without an id comes back as written; title and bgcolor stay, and the
            ' empty style goes.
            Assert.Equal(table.Replace(" style=""""", ""), Edit(Of TableDialog)(composer.btnTable, table, 0, table.Length, Function(d) d.Button1))
        Next
    End Sub

    <Fact>
    Public Sub PreviewOpensOnTheMailWithTheFooterBeforeTheBodyEnd()
        composer.btnPreview.PerformClick()
        Assert.True(forms.MailPreview.Visible)
        forms.MailPreview.Close()
        Dim footer = IO.File.ReadAllText(Application.StartupPath & "/data/footer.htm")
        ' Template 0 puts the footer file's text and a vbCr before "</body>".
        Assert.Equal("<body>Hi" & footer & vbCr & "</body>", New templateCollection().SelectTemplate(0, "<body>Hi</body>"))
        Assert.Contains("csmail.aspx?mailuid=ann%40x.test&subject=Tom%27s%20%26%20Co'", New templateCollection().CitySmalltrack("Ann<ann@x.test>", "", "Tom's & Co"))
    End Sub

    <Fact>
    Public Sub GetCssClassListsEachClassSelectorOnceAfterAnEmptyFirst()
        ' Only style blocks count, in any letter case: ".a" counts once despite two rules,
        ' "p.b:hover" gives ".b", "1.5em" and "#e" give nothing, and ".d" in paragraph text is
        ' ignored.
        composer.MailBody.Text = "<style>.a, p.b:hover { margin: 1.5em } .a{}</style><p class='c'>.d</p><STYLE type='text/css'>#e .f>.g{}</STYLE>"
        Assert.Equal({"", ".a", ".b", ".f", ".g"}, composer.GetCssClass())
        composer.MailBody.Text = "<p>no style</p>"
        Assert.Equal({""}, composer.GetCssClass())
    End Sub

    <Fact>
    Public Sub GetIdNameGivesTheFirstNumberNotUsedAsAWholeName()
        ' Names count anywhere in the body, in either quote or bare as [Insert1]; Td_1 and Td_2
        ' give Td_3 despite Td_10, and an unused prefix starts at 1.
        composer.MailBody.Text = "<td id=""Td_1""></td><td id='Td_2'></td><td id=""Td_10""></td>[Insert1]"
        Assert.Equal("Td_3", composer.GetIdName("Td_"))
        Assert.Equal("Insert2", composer.GetIdName("Insert"))
        Assert.Equal("Table1", composer.GetIdName("Table"))
    End Sub

    <Fact>
    Public Sub SendListFollowsSendToList()
        composer.mailsubject.Text = "News"
        composer.MailBody.Text = "<p>Dear cs_name</p>"
        ' SendList removes the space after a semicolon, the trailing semicolon and the line break.
        composer.ccs.Text = "a@x.test; Bo<b@x.test>;" & vbCrLf
        ' In column 0, rows 0 to 3 hold subject, body, sender and cc; each further column holds
        ' one recipient in row 1. Index 0 sends to the typed addresses as one recipient.
        composer.SendToList.SelectedIndex = 0
        Dim list = composer.SendList()
        Assert.Equal({"News", "<p>Dear cs_name</p>", "Shop<shop@x.test>", "", "a@x.test;Bo<b@x.test>"}, {list(0, 0), list(1, 0), list(2, 0), list(3, 0), list(1, 1)})
        Assert.Equal(1, list.GetUpperBound(1))
        ' Index 1 moves the typed addresses into the cc and sends to the selected rows as
        ' "Name<address>".
        composer.SendToList.SelectedIndex = 1
        list = composer.SendList()
        Assert.Equal({"a@x.test;Bo<b@x.test>", "Ann<ann@x.test>", "Cy<cy@x.test>"}, {list(3, 0), list(1, 1), list(1, 2)})
        Assert.Equal(2, list.GetUpperBound(1))
        composer.SendToList.SelectedIndex = 2
        list = composer.SendList()
        Assert.Equal({"Ann<ann@x.test>", "Bob<bob@x.test>", "Cy<cy@x.test>"}, {list(1, 1), list(1, 2), list(1, 3)})
    End Sub

    ''' <summary>
    ''' Clicks Send, then Go in MailSender (and Cancel once it works, when cancel is set), and
    ''' returns its output when the list is done.
    ''' </summary>
    Private Function Send(ByVal Optional cancel As Boolean = False) As String
        ' The first visible tick sets output to "" and presses Go, the first button of the first
        ' FlowLayoutPanel.
        Dim output As String = Nothing
        WhenOpen(Of MailSender)(Function(d)
                                    Dim buttons = d.Controls.OfType(Of FlowLayoutPanel).First.Controls.OfType(Of Button).ToArray
                                    Dim text = d.Controls.OfType(Of TextBox).First.Text
                                    Dim status = d.Controls.OfType(Of StatusStrip).First.Items(1).Text
                                    If output Is Nothing Then
                                        output = ""
                                        buttons(0).PerformClick()
                                    ElseIf cancel AndAlso status = "Processing Working..." Then
                                        cancel = False
                                        buttons(1).PerformClick()
                                    ElseIf text.Contains("**Completed List**") Then
                                        output = text
                                        buttons(1).PerformClick()
                                        Return True
                                    End If
                                    Return False
                                End Function)
        ' The click returns only after MailSender closes, so output is final here.
        composer.btnSend.PerformClick()
        Return output
    End Function

    <Fact>
    Public Sub SendMailsEachSelectedClientPersonalisedWithTheCc()
        ' cs_name and cs_email_add are filled per recipient; MailFrom is left alone, and the sink
        ' listens where account 0 sends.
        composer.MailBody.Text = "<p>Dear cs_name at cs_email_add</p>"
        composer.SendToList.SelectedIndex = 1
        composer.ccs.Text = "Dee<dee@x.test>;"
        Using sink As New SmtpSink("127.0.0.51", 2527)
            Dim output = Send()
            Assert.Contains("1-Ann<ann@x.test> Sent ok", output)
            Assert.Contains("2-Cy<cy@x.test> Sent ok", output)
            Assert.Equal(2, sink.Messages.Count)
            Assert.All(sink.Messages, Sub(m) Assert.Contains("dee@x.test", m))
            Assert.Contains("Dear Ann at ann@x.test", sink.Messages(0))
            Assert.Contains("Dear Cy at cy@x.test", sink.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub SendMailsTypedAddressesOneMessageAsWritten()
        ' Typed recipients share one message, with the placeholder left as written.
        composer.MailBody.Text = "<p>Dear cs_name</p>"
        composer.SendToList.SelectedIndex = 0
        composer.ccs.Text = "a@x.test;b@x.test"
        Using sink As New SmtpSink("127.0.0.51", 2527)
            Assert.Contains("1-a@x.test;b@x.test Sent ok", Send())
            Assert.Equal(1, sink.Messages.Count)
            Assert.Contains("Dear cs_name", sink.Messages(0))
            Assert.Contains("b@x.test", sink.Messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub CancelStopsAfterTheMessageBeingSent()
        ' Cancelling while the first of three messages is sent still lets that one finish, and no
        ' line starts with "2-".
        composer.MailBody.Text = "<p>News</p>"
        composer.SendToList.SelectedIndex = 2
        Using sink As New SmtpSink("127.0.0.51", 2527)
            Dim output = Send(cancel:=True)
            Assert.Contains("1-Ann<ann@x.test> Sent ok", output)
            Assert.DoesNotContain("2-", output)
            Assert.Equal(1, sink.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MailSenderWritesAFailedLineForEachMessageItCannotSend()
        composer.SendToList.SelectedIndex = 1
        ' Account 1 cannot connect, so each recipient gets a Failed line and the list still ends
        ' with the marker.
        composer.MailFrom.SelectedIndex = 1
        Dim lines = Send().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.StartsWith("1-Ann<ann@x.test> Failed ", lines(0))
        Assert.StartsWith("2-Cy<cy@x.test> Failed ", lines(1))
        Assert.Equal("**Completed List**", lines(2))
    End Sub

    <Fact>
    Public Sub SendWithNoAccountSaysSoAndOpensNoSender()
        IO.File.Delete(accounts)
        Using answerer As New DialogAnswerer With {.MessageAnswer = DialogResult.OK}
            composer.btnSend.PerformClick()
            ' Send shows this single message, answered OK, and leaves MailFrom unselected instead
            ' of opening MailSender.
            Assert.Equal({"No SMTP Server found, go in option under setting to set up Email account."}, answerer.Messages)
        End Using
        Assert.Equal(-1, composer.MailFrom.SelectedIndex)
        Assert.Empty(Application.OpenForms.OfType(Of MailSender))
    End Sub
End Class
