' A dialog for choosing an image hosted on a mail server: it shows server folders in a tree, lists
' each folder's images, previews the selected one, uploads local files into a folder and hands the
' chosen image's location back through SelectedImage. Load, AfterSelect, the list double-click and
' upload all branch the same way: activated users get "registered" lists, registered trial users
' get "trial" lists, and guests get only the sample folders. Tree and list share state: selecting
' a root lists its child folders as icons, and selecting a child folder lists that folder's
' images, whose second column holds the location used for preview and for the result.
Imports MailCenter.MailCenterSettings


<System.Runtime.InteropServices.ComVisible(True)> _
<System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public Class BannerHTML

    ''' <summary>
    ''' Read once when the form is built; its ImageUrl is the base of the upload address.
    ''' </summary>
    Dim mailHost As MailCenterSettings.mcMailHost = MailCenterSettings.EmailHostSettings.getMailHost()

    Dim mytrial As MailCenterSettings.TrialVersion
    ''' <summary>
    ''' Its UserName goes into every per-user image query and into the upload query string.
    ''' </summary>
    Dim mycsMCReg As New zenroRioReg
    Private Sub BannerHTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 (picture) marks image rows from PopListView; index 1 (folder) marks folder
        ' entries built in AfterSelect.
        Dim myImgList As New System.Windows.Forms.ImageList
        myImgList.Images.Add(My.Resources.picture)
        myImgList.Images.Add(My.Resources.folder)
        myImgList.ImageSize = New Size(32, 32)
        Me.ListView1.LargeImageList = myImgList
        Me.ListView1.View = View.LargeIcon

        ' The tree builders add roots and then reach them by position (Nodes(0), Nodes(1)), so the
        ' tree must start empty.
        Me.TreeView1.Nodes.Clear()
        Dim dt As DataTable
        If CSMS_RegInfo.zenrorioActivate Then
            PopulateTreeView()
            dt = imghst.ImagesList("picture", mycsMCReg.UserName, "registered")

            PopListView(dt)
        Else
            ' mytrial is assigned only on this path. Later handlers test zenrorioActivate first, so
            ' they read mytrial only when it was set here.
            mytrial = CSMS_RegInfo.GetTrial()
            If mytrial.IsRegistered Then
                PopulateTreeView()
                dt = imghst.ImagesList("picture", mycsMCReg.UserName, "trial")
                PopListView(dt)
            Else
                ' Guests cannot upload, so they only see the sample banner list.
                Me.btnUpload.Enabled = False
                dt = imghst.GuestImagesList("banner", "banner")
                PopListView(dt)
                SampleTreeView()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the list and then adds one item per row: column 0 becomes the item text and column 1
    ''' becomes its single subitem, the location that preview, OK and double-click read back. Rows
    ''' whose column 0 is null are skipped.
    ''' </summary>
    Public Sub PopListView(ByVal imglst As DataTable)
        Me.ListView1.Items.Clear()
        For Each r As DataRow In imglst.Rows
            If Not IsDBNull(r(0)) Then
                Dim item As New System.Windows.Forms.ListViewItem(CStr(r(0)), 0)
                item.SubItems.Add(CStr(r(1)))
                Me.ListView1.Items.Add(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A field initialiser, so it runs in the constructor before Load uses it, even though it is
    ''' declared below Load.
    ''' </summary>
    Dim imghst As New MailCenterHost.mcImageHost

    ''' <summary>
    ''' The only root is Nodes(0); handlers spot sample folders by the first word of the root text,
    ''' so "Sample Pictures" must keep "Sample" as its first word.
    ''' </summary>
    Public Sub SampleTreeView()
        Me.TreeView1.BeginUpdate()
        Me.TreeView1.Nodes.Add("Sample Pictures")
        Me.TreeView1.Nodes(0).Nodes.Add("Banner")
        Me.TreeView1.Nodes(0).Nodes.Add("Logo")
        Me.TreeView1.Nodes(0).Nodes.Add("Picture")
        Me.TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Root order matters: "My Pictures" is Nodes(0) and "Sample Pictures" is Nodes(1). Child order
    ''' must also stay stable, because a double-click maps a folder item's list index back to the
    ''' child node at that index.
    ''' </summary>
    Public Sub PopulateTreeView()
        Me.TreeView1.BeginUpdate()
        Me.TreeView1.Nodes.Add("My Pictures")
        Me.TreeView1.Nodes(0).Nodes.Add("Background")
        Me.TreeView1.Nodes(0).Nodes.Add("Banner")
        Me.TreeView1.Nodes(0).Nodes.Add("Button")
        Me.TreeView1.Nodes(0).Nodes.Add("Line")
        Me.TreeView1.Nodes(0).Nodes.Add("Logo")
        Me.TreeView1.Nodes(0).Nodes.Add("Picture")

        Me.TreeView1.Nodes.Add("Sample Pictures")
        Me.TreeView1.Nodes(1).Nodes.Add("Banner")
        Me.TreeView1.Nodes(1).Nodes.Add("Logo")
        Me.TreeView1.Nodes(1).Nodes.Add("Picture")

        Me.TreeView1.EndUpdate()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private _SelectedImage As String
    Public ReadOnly Property SelectedImage() As String
        Get
            Return _SelectedImage
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Folder items have no subitem, so OK does nothing while a folder, rather than an image,
        ' is selected.
        If Me.ListView1.SelectedIndices.Count > 0 AndAlso Me.ListView1.SelectedItems(0).SubItems.Count > 1 Then
            _SelectedImage = Me.ListView1.SelectedItems(0).SubItems(1).Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Image  files (*.jpg *.bmp *.gif *.png)|*.jpg;*.bmp;*.gif;*.png|all files (*.*)|*.*"
        dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
        If dlg.ShowDialog() = DialogResult.OK Then
            Me.FileTextBox.Text = dlg.FileName
        End If
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click

        ' Root nodes are not upload targets. The sample root returns silently, and the other root,
        ' or no folder selected, asks for a subfolder.
        If Me.TreeView1.SelectedNode Is Nothing OrElse Me.TreeView1.SelectedNode.Level = 0 Then
            If Me.TreeView1.SelectedNode IsNot Nothing AndAlso Me.TreeView1.SelectedNode.Text = "Sample Pictures" Then
                Exit Sub
            Else
                MsgBox("Cannot upload picture to this folder. Select another folder and try again", MsgBoxStyle.OkOnly, "CS Mail Center")
                Me.TreeView1.Focus()
                Exit Sub
            End If
        End If

        Dim vr As String = Me.FileTextBox.Text
        Dim parts() As String = vr.Split("\"c)
        Array.Reverse(parts)

        Dim vpath As String = mailHost.ImageUrl

        Try
            ' For example, with the folder "Banner" selected, this appends "upload.aspx?uname="
            ' plus the user name plus "&folder=Banner" to the host's ImageUrl.
            vpath = vpath & "upload.aspx?uname=" & mycsMCReg.UserName & "&folder=" & Me.TreeView1.SelectedNode.Text
            ' Empty user name and password, no progress window (Mono's VB runtime fails to
            ' build it) and the default 100 s connection timeout.
            My.Computer.Network.UploadFile(Me.FileTextBox.Text, _
                        vpath, _
                        "", _
                        "", False, 100000)
            Dim dt As DataTable
            ' After a successful upload the selected folder is listed again, so the new file shows
            ' at once.
            If CSMS_RegInfo.zenrorioActivate Then
                dt = imghst.ImagesList(Me.TreeView1.SelectedNode.Text, mycsMCReg.UserName, "registered")
            Else
                dt = imghst.ImagesList(Me.TreeView1.SelectedNode.Text, mycsMCReg.UserName, "trial")
            End If

            PopListView(dt)

        Catch ex As Exception
            ' The message includes vpath, so it shows the full upload address with its query
            ' string.
            MsgBox("Upload Failed! " & vpath & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If Me.TreeView1.SelectedNode IsNot Nothing AndAlso Me.TreeView1.SelectedNode.Level > 0 Then
            ' Chr(13) puts the question on its own line below the warning.
            Dim confirm As MsgBoxResult = MsgBox("The file  will be deleted from the Server!" & Chr(13) & "Are you sure?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Dralaria Mailcenter")
            If confirm = MsgBoxResult.Yes Then
                If CSMS_RegInfo.zenrorioActivate Then

                End If
            End If
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim item As ListViewItem
        ' A root selection replaces the list with its child folders as folder icons, each carrying
        ' no location subitem.
        If Me.TreeView1.SelectedNode.Level = 0 Then
            Me.ListView1.Items.Clear()
            For Each nd As TreeNode In Me.TreeView1.SelectedNode.Nodes
                item = New ListViewItem(nd.Text, 1)
                Me.ListView1.Items.Add(item)
            Next
        ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
            ' key is the folder name and typ the root's text. LCase makes the test
            ' case-insensitive, so "Sample Pictures" splits to "Sample" and matches "sample".
            Dim key As String = Me.TreeView1.SelectedNode.Text
            Dim typ As String = Me.TreeView1.SelectedNode.Parent.Text
            Dim parts() As String = typ.Split(" "c)
            Dim dt As DataTable
            If LCase(parts(0)) = "sample" Then

                SetUpLoad(False)
                ' Sample lists are fetched with the folder name as both arguments.
                dt = imghst.GuestImagesList(key, key)

            ElseIf CSMS_RegInfo.zenrorioActivate Then
                SetUpLoad(True)
                dt = imghst.ImagesList(key, mycsMCReg.UserName, "registered")
            ElseIf mytrial.IsRegistered Then
                SetUpLoad(True)
                dt = imghst.ImagesList(key, mycsMCReg.UserName, "trial")
            Else
                ' A trial user who is not registered may still open sample folders, but selecting
                ' one of their own folders disables the buttons and leaves the list as it was.
                SetUpLoad(False)
                Exit Sub
            End If
            PopListView(dt)
        End If

    End Sub
    ''' <summary>
    ''' Upload, browse and delete are always switched together.
    ''' </summary>
    Public Sub SetUpLoad(ByVal enabled As Boolean)
        Me.btnUpload.Enabled = enabled
        Me.btnBrowse.Enabled = enabled
        Me.btnDelete.Enabled = enabled
    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' With no tree selection or a child folder selected, the list holds images, so a
        ' double-click accepts the item like OK does.
        If Me.TreeView1.SelectedNode Is Nothing OrElse Me.TreeView1.SelectedNode.Level > 0 Then
            If Me.ListView1.SelectedIndices.Count > 0 Then
                _SelectedImage = Me.ListView1.SelectedItems(0).SubItems(1).Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
            Exit Sub
        Else
            ' At root level a double-click opens the clicked folder by its text, following the
            ' same rules as AfterSelect, and the tree then selects that folder.
            Dim key As String = Me.ListView1.SelectedItems(0).Text
            Dim typ As String = Me.TreeView1.SelectedNode.Text
            Dim parts() As String = typ.Split(" "c)
            Dim dt As DataTable
            If LCase(parts(0)) = "sample" Then

                SetUpLoad(False)
                dt = imghst.GuestImagesList(key, key)

            ElseIf CSMS_RegInfo.zenrorioActivate Then
                SetUpLoad(True)
                dt = imghst.ImagesList(key, mycsMCReg.UserName, "registered")
            ElseIf mytrial.IsRegistered Then
                SetUpLoad(True)
                dt = imghst.ImagesList(key, mycsMCReg.UserName, "trial")
            Else
                SetUpLoad(False)
                Exit Sub
            End If
            ' Setting SelectedNode raises AfterSelect, which loads that folder's list itself, and
            ' then PopListView fills it again from dt.
            Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.Nodes(Me.ListView1.SelectedItems(0).Index)
            PopListView(dt)
        End If
    End Sub
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.SelectedIndices.Count > 0 Then
            If Me.ListView1.SelectedItems(0).SubItems.Count > 1 Then
                ' The PictureBox loads the preview from the item's location string.
                Me.PictureBox1.ImageLocation = Me.ListView1.SelectedItems(0).SubItems(1).Text
            End If
        End If
    End Sub
End Class
