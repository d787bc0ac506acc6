''' <summary>
''' Dialog that lists the .htm templates of one category folder. When OK is pressed, TempFile
''' holds the full path of the chosen template.
''' </summary>
Public Class CreateNewMail
    ''' <summary>
    ''' Set only in OK_Button_Click, so it stays Nothing after Cancel or closing the dialog.
    ''' </summary>
    Private _TempFile As String

    Private Sub CreateNewMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnPreview.Visible = False
        TmplName.Enabled = False
        Dim il As New ImageList
        Dim size As New Size
        size.Width = 32
        size.Height = 32
        il.Images.Add(My.Resources.blueprint)
        il.Images.Add(My.Resources.blog)
        il.ImageSize = size
        ListView1.LargeImageList = il
        ListView1.View = View.LargeIcon
        ' Setting SelectedIndex raises SelectedIndexChanged, which fills the list with the
        ' first category.
        If ListBox1.SelectedIndex < 0 Then ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists only the top-level *.htm files under Templates\stype. A missing folder shows a
    ''' message box and leaves the list empty.
    ''' </summary>
    Public Sub TemplatesListView(ByVal stype As String)
        Dim Templates As String = Application.StartupPath & "\Templates\" & stype & "\"
        Dim filedir() As String
        Dim FileName() As String
        ListView1.Items.Clear()

        Try
            Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            files = FileIO.FileSystem.GetFiles(Templates, FileIO.SearchOption.SearchTopLevelOnly, "*.htm")

            Dim imageIndex As Integer = 0
            ' Image 0 is used for the first category and image 1 for all the others.
            If ListBox1.SelectedIndex > 0 Then imageIndex = 1
            For Each file As String In files
                filedir = file.Split(IO.Path.DirectorySeparatorChar)
                ' After reversing, element 0 is the file name without its folder.
                Array.Reverse(filedir)
                FileName = filedir(0).Split("."c)
                ' The item text is cut at the first dot, and subitem 1 keeps the whole name.
                ' For example, "Spring.Sale.htm" is shown as "Spring".
                Dim item As New ListViewItem(FileName(0), imageIndex)
                item.SubItems.Add(filedir(0))
                ListView1.Items.Add(item)

            Next
        Catch err As Exception
            MsgBox(err.Message)

        End Try

    End Sub

    Public ReadOnly Property TempFile() As String
        Get
            Return _TempFile
        End Get
    End Property

    Sub SelectTemplate(ByVal tmpl As String)
        TmplName.Text = tmpl
        btnPreview.Text = tmpl
        btnPreview.Visible = True
        OK_Button.Enabled = True
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If TmplName.Text = String.Empty Then Exit Sub


        ' The path is rebuilt from the current category and TmplName. Changing the category
        ' clears TmplName, so the two always match.
        Dim root As String = Application.StartupPath + "\Templates\" + ListBox1.SelectedItem + "\"
        _TempFile = root & TmplName.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Index 6, Online Templates, has no folder: its list is emptied, and the reset below
        ' still runs.
        If ListBox1.SelectedIndex < 6 Then
            Call TemplatesListView(ListBox1.SelectedItem)
        Else
            ListView1.Items.Clear()
        End If
        TmplName.Text = String.Empty
        btnPreview.Visible = False
        OK_Button.Enabled = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If TmplName.Text = String.Empty Then Exit Sub
        Dim f As String = Application.StartupPath + "\Templates\" + ListBox1.SelectedItem + "\" + TmplName.Text
        ' Always opens Internet Explorer, whatever the default browser is.
        Process.Start("IExplore.exe", f)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedIndices.Count > 0 Then
            ' Uses subitem 1, because the display text has lost its extension.
            SelectTemplate(ListView1.SelectedItems(0).SubItems.Item(1).Text)
        End If
    End Sub
End Class
