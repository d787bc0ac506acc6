''' <summary>
''' Shows the DataTable given to the constructor in a ListView window; the table must be set before
''' Load runs. Load picks the view mode and a single icon from the table's name, then adds one
''' column per data column and one item per row. Double-clicking asks the image host web service for
''' mail status on each selected item and opens another window of this form for each result.
''' </summary>
Public Class LogStatusFolder
    Dim VwDtble As DataTable
    'inisialiasi webservice
    Dim ImgHost As New MailCenterHost.mcImageHost
    'konstruktor
    Sub New(ByVal dtbl As DataTable)
        InitializeComponent()
        VwDtble = dtbl
    End Sub
    Private Sub LogStatusFolder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim imgL As New ImageList
        Dim imgS As New ImageList
        imgL.ImageSize = New Size(32, 32)
        ' Other table names leave both image lists empty and the view unchanged, while items still
        ' point at image index 0.
        Select Case VwDtble.TableName
            Case "LogStatus"
                Me.ListView1.View = View.Details
                imgL.Images.Add(My.Resources.folder)
                imgS.Images.Add(My.Resources.folder)
            Case "MailStatus"
                Me.ListView1.View = View.Details
                imgL.Images.Add(My.Resources.page_white_text)
                imgS.Images.Add(My.Resources.page_white_text)
            Case "Unsubscribe"
                Me.ListView1.View = View.LargeIcon
                imgL.Images.Add(My.Resources.page_white_delete)
                imgS.Images.Add(My.Resources.page_white_delete)
        End Select
        Me.ListView1.LargeImageList = imgL
        Me.ListView1.SmallImageList = imgS
        ' Masukkan Dataset Log ke listview 1
        For Each col As DataColumn In VwDtble.Columns
            Me.ListView1.Columns.Add(col.ColumnName)
        Next
        For Each row As DataRow In VwDtble.Rows
            ' The first column becomes the item text; CStr fails on a DBNull cell.
            Dim item As New ListViewItem(CStr(row(0)), 0)
            For i As Integer = 1 To VwDtble.Columns.Count - 1
                item.SubItems.Add(CStr(row(i)))
            Next
            Me.ListView1.Items.Add(item)
        Next
        Me.Text = VwDtble.TableName & " Folder"
    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        For Each item As ListViewItem In ListView1.SelectedItems
            ' The table needs at least two columns, since SubItems(1) holds the second column.
            Dim dtbl As DataTable = ImgHost.GetMailStatus(item.SubItems(1).Text, item.Text)
            ' Each selected item opens its own window, so three selected items open three forms.
            Dim logM As New LogStatusFolder(dtbl)
            logM.Show()
        Next
    End Sub
End Class
