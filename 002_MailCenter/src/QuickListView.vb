''' <summary>
''' Shows an event's mail list table in a grid.
''' </summary>
Public Class QuickListView
    Public Sub New(ByVal dtbl As DataTable)
        InitializeComponent()
        DataGridView1.DataSource = dtbl
        If dtbl IsNot Nothing Then Me.Text = "Mail List: " & dtbl.Rows.Count & " Clients listed"
    End Sub
End Class
