' Turns a helpbook.xml file beside the executable into HTML pages and a contents tree for a help
' form. helpbookXML opens the file anew on every call and walks it forward-only, expecting topic
' elements (name attribute, one intro) that hold notes elements (title attribute), each holding
' note elements. The form builds a TreeView from the same structure, drops each HTML fragment into
' a page template at {texthere}, and shows it in a WebBrowser. Links in the generated HTML call
' back into the form through window.external. Load builds the template and the contents page that
' later calls reuse.
Imports System.IO
Imports System.Xml
Imports System.Security.Permissions
Public Class helpbookXML
    ''' <summary>
    ''' Each method sets this again before opening the file, so nothing carries over between calls.
    ''' </summary>
    Dim xmlPath As String
    ''' <summary>
    ''' List topics for each notes titles
    ''' </summary>
    Public Function readhelp() As String

        ' Every topic in document order, each with a rule, an underlined heading, its intro and
        ' all its notes blocks.
        Dim helpnote As String = ""
        xmlPath = Application.StartupPath + "\helpbook.xml"
        Using reader As XmlReader = XmlReader.Create(xmlPath)
            Do While reader.Read()

                ' When no topic remains the reader hits end of file and Name becomes "". The rule
                ' appended next is added before that check, so the output always ends with one
                ' extra rule.
                reader.ReadToFollowing("topic")
                helpnote = helpnote & "<hr/>"
                If reader.Name = "" Then Exit Do
                helpnote = helpnote & "<h3><u>" & reader.GetAttribute("name") & "</u></h3>"
                reader.ReadToFollowing("intro")
                Dim introduction As String = reader.ReadElementContentAsString
                ' Each line feed becomes a break plus two non-breaking spaces, so "a" LF "b"
                ' renders "a<br/>&nbsp;&nbsp;b".
                introduction = Replace(introduction, vbLf, "<br/>&nbsp;&nbsp;", , , vbBinaryCompare)
                helpnote = helpnote & "<p class='bodytext'>" & introduction & "</p>"
                ' Stops on the first notes element of this topic. The reader sits on that start
                ' tag as the loop below begins.
                reader.ReadToFollowing("notes")

                Do While reader.Name = "notes"
                    ' After a notes block's last note the reader rests on the </notes> end tag. It
                    ' has no title, and Nothing = "" is True in VB. Read plus IsStartElement then
                    ' skips whitespace, so a following notes element keeps the loop going and
                    ' anything else, such as </topic>, ends it.
                    If reader.GetAttribute("title") = "" Then
                        reader.Read()
                        If Not reader.IsStartElement() Then Exit Do
                    End If
                    helpnote = helpnote & "<b>" & reader.GetAttribute("title") & "</b><p class='bodytext'>"

                    reader.ReadToFollowing("note")

                    Do While reader.Name = "note"
                        ' ReadElementContentAsString leaves the reader past </note>. Read then
                        ' steps to the next node, and the loop ends once that node is no longer a
                        ' note.
                        helpnote = helpnote & reader.ReadElementContentAsString & "<br />"
                        reader.Read()
                    Loop
                    helpnote = helpnote & "</p>"
                Loop
            Loop
        End Using
        Return helpnote
    End Function
    Public Function readtoc() As String

        ' Same walk as readhelp, but only names and titles are kept. Each becomes a link whose
        ' href calls a public method of the form hosting the page.
        Dim helpnote As String = "<div class='conbody'><a class=""contitletext"" href=""javascript:window.external.SelectManual();"">ZALTEREX GETTING STARTED USERS MANUAL</a><br /><br/>"
        xmlPath = Application.StartupPath + "\helpbook.xml"
        Using reader As XmlReader = XmlReader.Create(xmlPath)
            Do While reader.Read()
                reader.ReadToFollowing("topic")
                If reader.Name = "" Then Exit Do
                ' The topic name is passed back verbatim, and readIntro matches it against the
                ' name attribute.
                helpnote = helpnote & "<a href=""javascript:window.external.SelectIntro('" & reader.GetAttribute("name") & "');"">" & reader.GetAttribute("name") & "</a>"
                reader.ReadToFollowing("notes")
                helpnote = helpnote & "<ul>"
                Do While reader.Name = "notes"
                    If reader.GetAttribute("title") = "" Then
                        reader.Read()
                        If Not reader.IsStartElement() Then Exit Do
                    End If
                    Dim topictitle As String = reader.GetAttribute("title")
                    helpnote = helpnote & "<li><a href=""javascript:window.external.SelectTopic('" & topictitle & "');"" class='context'>" & topictitle & "</a></li>"
                    reader.ReadToFollowing("note")
                    Do While reader.Name = "note"
                        ' The note text is read only to move the reader, so the notes loop lands
                        ' where it does in readhelp.
                        reader.ReadElementContentAsString()
                        reader.Read()
                    Loop
                Loop
                helpnote = helpnote & "</ul>"
            Loop
            helpnote = helpnote & "</div>"
        End Using
        Return helpnote
    End Function
    Public Function readtopic(ByVal topic As String) As String

        ' Stays "" when no notes title matches, because Read returns False at end of file and the
        ' loop ends.
        Dim helpnote As String = ""
        xmlPath = Application.StartupPath + "\helpbook.xml"
        Using reader As XmlReader = XmlReader.Create(xmlPath)
            Do While reader.Read()

                reader.ReadToFollowing("notes")
                ' Titles are searched across all topics. If two notes share a title, only the
                ' first in the file is returned.
                If reader.GetAttribute("title") = topic Then
                    helpnote = "<b>" & reader.GetAttribute("title") & "</b><p class='bodytext'>"
                    reader.ReadToFollowing("note")
                    Do While reader.Name = "note"
                        helpnote = helpnote & reader.ReadElementContentAsString & "<br />"
                        reader.Read()
                    Loop
                    helpnote = helpnote & "</p>"
                    Exit Do
                End If
            Loop
        End Using
        Return helpnote
    End Function
    Public Function readIntro(ByVal title As String) As String

        ' An unmatched name returns just this rule.
        Dim helpnote As String = "<hr/>"
        xmlPath = Application.StartupPath + "\helpbook.xml"
        Using reader As XmlReader = XmlReader.Create(xmlPath)
            Do While reader.Read()
                reader.ReadToFollowing("topic")
                If reader.GetAttribute("name") = title Then
                    helpnote = helpnote & "<h3><u>" & reader.GetAttribute("name") & "</u></h3>"
                    reader.ReadToFollowing("intro")
                    Dim introduction As String = reader.ReadElementContentAsString
                    ' Indents by four non-breaking spaces here, against two in readhelp.
                    introduction = Replace(introduction, vbLf, "<br/>&nbsp;&nbsp;&nbsp;&nbsp;", , , vbBinaryCompare)
                    helpnote = helpnote & "<p class='bodytext'>" & introduction & "</p>"
                    Exit Do
                End If
            Loop
        End Using
        Return helpnote
    End Function
End Class
<System.Runtime.InteropServices.ComVisible(True)> _
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
Partial Public Class ZALTEREXHelp

    ''' <summary>
    ''' Page shell. Every view replaces {texthere} with a fragment.
    ''' </summary>
    Dim xml2html As String
    ''' <summary>
    ''' Cached contents page, shown again when the "toc" node is selected.
    ''' </summary>
    Dim HLPtoc As String
    Private Sub ZALTEREXHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets window.external calls in the page reach this form's public methods. The class is
        ' ComVisible for that.
        WebBrowser1.ObjectForScripting = Me
        Dim helpbook As New helpbookXML
        xml2html = "<html><head><link rel='Stylesheet' href='" & Application.StartupPath & "\helpstyle.css' /></head><body>"
        xml2html = xml2html & "<table width='100%'><tr><td class='contop'><a class='manualtop'>ZENMEZO MAILCENTER GETTING STARTING MANUAL</a></td></tr><tr><td><div class='manualbody'>{texthere}</div></td></tr><tr><td><span class='footer'>ZENMEZO MailCenter&reg; Dralaria Enterprise &copy; 2011</span></td></tr></table></body></html>"

        Dim ImageList1 As New ImageList()
        ImageList1.Images.Add(My.Resources.openbook)
        ImageList1.Images.Add(My.Resources.closebook)
        ImageList1.Images.Add(My.Resources.page)
        TreeView1.ImageList = ImageList1
        ReadTocTree()
        ' These indexes depend on ReadTocTree having added the root and then "intro" (0) and "toc"
        ' (1) under it.
        TreeView1.Nodes(0).Expand()
        TreeView1.Nodes(0).Nodes(1).Expand()
        HLPtoc = xml2html.Replace("{texthere}", helpbook.readtoc)
        WebBrowser1.DocumentText = HLPtoc

    End Sub
    Public Sub ReadTocTree()
        Dim xmlPath As String = Application.StartupPath + "\helpbook.xml"
        TreeView1.BeginUpdate()
        ' Image indexes follow the ImageList order: 0 openbook, 1 closebook, 2 page.
        TreeView1.Nodes.Add("top", "ZALTEREX GETTING STARTED USERS MANUAL", 1)
        TreeView1.Nodes(0).Nodes.Add("intro", "Introduction", 2)
        TreeView1.Nodes(0).Nodes.Add("toc", "Table Of Contents", 1)
        Using reader As XmlReader = XmlReader.Create(xmlPath)
            Do While reader.Read()
                reader.ReadToFollowing("topic")
                If reader.Name = "" Then Exit Do
                ' Topics go under "toc" at level 2, so AfterSelect sends them to SelectIntro.
                TreeView1.Nodes(0).Nodes(1).Nodes.Add(reader.GetAttribute("name"))
                reader.ReadToFollowing("notes")
                Do While reader.Name = "notes"
                    If reader.GetAttribute("title") = "" Then
                        reader.Read()
                        If Not reader.IsStartElement() Then Exit Do
                    End If
                    ' Adds the title under the last topic added, which is the one just read. These
                    ' level-3 nodes go to SelectTopic.
                    TreeView1.Nodes(0).Nodes(1).Nodes(TreeView1.Nodes(0).Nodes(1).Nodes.Count - 1).Nodes.Add(reader.GetAttribute("title"))
                    reader.ReadToFollowing("note")
                    Do While reader.Name = "note"
                        reader.ReadElementContentAsString()
                        reader.Read()
                    Loop
                Loop
            Loop
        End Using
        TreeView1.EndUpdate()
    End Sub
    Public Sub SelectManual()
        Dim helpbook As New helpbookXML
        ' Builds a new helpbookXML, so the file is reread on every selection.
        WebBrowser1.DocumentText = xml2html.Replace("{texthere}", helpbook.readhelp)
    End Sub
    Public Sub SelectTopic(ByVal topic As String)
        Dim helpbook As New helpbookXML
        WebBrowser1.DocumentText = xml2html.Replace("{texthere}", helpbook.readtopic(topic))
    End Sub
    Public Sub SelectIntro(ByVal title As String)
        Dim helpbook As New helpbookXML
        WebBrowser1.DocumentText = xml2html.Replace("{texthere}", helpbook.readIntro(title))
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Hides or shows the tree panel and sets the button icon to match.
        If SplitContainer1.Panel1Collapsed = True Then
            SplitContainer1.Panel1Collapsed = False
            ToolStripButton1.Image = My.Resources.openbook
        Else
            SplitContainer1.Panel1Collapsed = True
            ToolStripButton1.Image = My.Resources.closebook
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Level 1 shows the contents page for "Table Of Contents"; Introduction leaves the page unchanged.
        Select Case TreeView1.SelectedNode.Level
            Case 0
                SelectManual()
            Case 1
                If TreeView1.SelectedNode.Name = "toc" Then WebBrowser1.DocumentText = HLPtoc
            Case 2
                SelectIntro(TreeView1.SelectedNode.Text)
            Case 3
                SelectTopic(TreeView1.SelectedNode.Text)
            ' The tree has no level beyond 3, so nothing is done here.
            Case Else

        End Select
    End Sub
End Class
