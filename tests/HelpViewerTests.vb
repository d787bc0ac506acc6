Imports Mail_Center_Help

Public Class HelpViewerTests
    <Fact>
    Public Sub ViewerShowsTheTreeAndBuildsPages()
        Using help As New ZALTEREXHelp()
            help.Show()
            ' The contents node is the second child of the first root node.
            Dim toc = help.TreeView1.Nodes(0).Nodes(1)
            Assert.Equal("Table Of Contents", toc.Text)
            ' HLPtoc is private, so reflection reads it; it must hold the contents markup that
            ' readtoc builds.
            Assert.Contains(New helpbookXML().readtoc(), CStr(GetType(Mail_Center_Help.ZALTEREXHelp).GetField("HLPtoc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(help)))
            Assert.Equal("Mailing Lists", toc.Nodes(0).Text)
            Assert.Equal("Opening a list", toc.Nodes(0).Nodes(0).Text)
            ' With a topic selected, ToolStripButton1 collapses the tree panel.
            help.TreeView1.SelectedNode = toc.Nodes(0).Nodes(0)
            help.ToolStripButton1.PerformClick()
            Assert.True(help.SplitContainer1.Panel1Collapsed)
        End Using
    End Sub
End Class

Public Class HelpBookReaderTests
    ReadOnly book As New helpbookXML

    <Fact>
    Public Sub TopicAndIntroFindTheirTitleOrNothing()
        ' readtopic gives the bold title and its text in a bodytext paragraph.
        Assert.Equal("<b>Trash</b><p class='bodytext'>Deleted rejects are kept in the trash until you empty it.<br /></p>", book.readtopic("Trash"))
        ' An unknown title gives "" from readtopic but "<hr/>" alone from readIntro.
        Assert.Equal("", book.readtopic("No such title"))
        Assert.StartsWith("<hr/><h3><u>Campaigns</u></h3><p class='bodytext'>A campaign groups", book.readIntro("Campaigns"))
        Assert.Equal("<hr/>", book.readIntro("No such topic"))
    End Sub

    <Fact>
    Public Sub ManualAndContentsWalkEveryNoteOfEveryTopic()
        Dim manual = book.readhelp()
        Assert.Contains("<b>Opening a list</b><p class='bodytext'>Use File, Open to load a .bmc, .txt or .raw list, or drop the files on the window.<br />Edit, Combine adds another list to the one that is open.<br /></p><b>Saving a list</b>", manual)
        Assert.Contains("main window holds your mailing list.<br/>&nbsp;&nbsp;Each entry", manual)
        ' The manual ends with the last note's paragraph and a rule.
        Assert.EndsWith("</p><hr/>", manual)
        Dim toc = book.readtoc()
        Assert.Contains("SelectIntro('Campaigns');", toc)
        Assert.Contains("SelectTopic('Launching an event');", toc)
        ' Splitting on "<ul>" gives one piece more than there are lists, so the contents hold
        ' four.
        Assert.Equal(4, toc.Split(New String() {"<ul>"}, StringSplitOptions.None).Length - 1)
    End Sub
End Class
