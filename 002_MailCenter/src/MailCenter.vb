' Holds the main mail center window's state and control fields, and prepares the window in the
' constructor. Construction fixes two data file paths beside the executable, lets the designer
' build the controls, and then extends both contact grids with a hidden date column. Dispose
' releases the designer's component container before the base form does its own cleanup. The grid
' setup depends on that order, since the grids do not exist until InitializeComponent has run.
Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MailCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initialisers like this one run before the constructor body, so the DataSet and the
    ''' MailUser below already exist when the constructor starts.
    ''' </summary>
    Dim mmds As New DataSet
    Dim SaveBlock As Boolean = False
    Dim mcuser As New MailUser
    ''' <summary>
    ''' Not initialised, so it holds False, the Boolean default, until something assigns it.
    ''' </summary>
    Dim actv As Boolean

    Dim befilename As String
    Sub New()
        ' Both paths are built by plain concatenation onto Application.StartupPath with a
        ' backslash. A program started from C:\App gives C:\App\data\maillist.bmc and
        ' C:\App\data\filteredMail.bmf. They are set before InitializeComponent, so they are ready
        ' before any control is created.
        csfilename = Application.StartupPath & "\data\maillist.bmc"
        befilename = Application.StartupPath & "\data\filteredMail.bmf"
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Rows are added as name, address, status and date. .NET drops a value that has no column,
        ' Mono refuses it, so the date is kept in a hidden fourth column of each grid.
        For Each grid As DataGridView In New DataGridView() {MailingClients, BlockMailClients}
            ' Must follow InitializeComponent, because that is where both grids are created, and
            ' calling it earlier would hit a Nothing grid. Columns.Add appends the new column
            ' after the designer's columns.
            grid.Columns.Add("Date", "Date")
            ' Index 3 is the appended Date column only when the designer gave the grid exactly
            ' three columns: the name, address and status noted above. With more designer columns,
            ' a different column would be hidden and the date would stay visible.
            grid.Columns(3).Visible = False
        Next

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if disposing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, and not
            ' during finalization. The container may be Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same flag on lets the base form decide for itself whether to release its
            ' own managed resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause subscribe to these controls' events. Assigning
    ''' a new object to one of these fields moves those subscriptions to the new object.
    ''' </summary>
    Friend WithEvents ViewFilteredMailListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MailCenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailSenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents mcstatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mcPgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CombineListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveFromListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailSenderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailSelectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailFullListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToCcAddressToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckMailListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MergeFilterFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFilterListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportFilterListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateFilterListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSelectionToFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents workspaceToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmailClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMailMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActivateMailcenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterMailcenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents UsersGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyCampaignsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReturnToSenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyCampaignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
