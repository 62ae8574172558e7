Imports BraneRia
Imports System.Drawing
Imports HomeStuff.modCSV
Imports System.Drawing.Printing
Imports System.Exception

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays 0 until some code assigns it, so any width calculation that reads it before then works
    ''' from a zero width.
    ''' </summary>
    Dim intDataGridWidth As Integer
    ''' <summary>
    ''' Stays Nothing until an array is assigned, so indexing it before then throws a
    ''' NullReferenceException rather than returning 0.
    ''' </summary>
    Dim arrDataGridWidths As Integer()
    Dim intMainFormInitialWidth As Integer
    Dim intMainFormInitialHeight As Integer
    ''' <summary>
    ''' Both flags start False, so any check on them before frmMain_Activated sets them treats the form as not
    ''' yet ready.
    ''' </summary>
    Dim blnResizeEnabled As Boolean
    Dim blnFormInitialized As Boolean
    Dim tsExpanded As Boolean 'True if tabstrip displayed, false if hidden
    Dim blnAddingItem As Boolean 'User is currently adding an Inventory type record.
    Dim blnDeletingItem As Boolean 'User has opted to delete the record being viewed.
    Dim blnCancelingItem As Boolean 'User is canceling action on a form record.
    Dim blnFiltered As Boolean 'The datagrid rows are currently being filtered.
    ''' <summary>
    ''' Starts at 0, which is also the index of the first grid row, so the value alone cannot tell
    ''' "no row chosen" apart from "first row chosen".
    ''' </summary>
    Dim ActiveRow As Integer
    ''' <summary>
    ''' Starts False, so the view counts as unsorted until code sets it.
    ''' </summary>
    Dim ViewIsSorted As Boolean
    ''' <summary>
    ''' Friend makes this visible to other code in the same assembly but not outside it, and it
    ''' holds 0 until assigned.
    ''' </summary>
    Friend InvitemID As Integer
    ''' <summary>
    ''' Both start as a zero-length string rather than Nothing, so code that reads them before any
    ''' picture is copied gets an empty string instead of a null reference.
    ''' </summary>
    Dim CPItemFileName As String = ""
    Dim CPReceiptFileName As String = ""
    ''' <summary>
    ''' Starts False like every Boolean field, so whatever it guards stays off until code sets it.
    ''' </summary>
    Dim zymurgy As Boolean
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to whatever object the field holds, and assigning a
    ''' new object moves those handlers to it.
    ''' </summary>
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReadMe As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Field initializers run after MyBase.New and before InitializeComponent, so this keeps
    ''' whatever modHomeStuff.FileSweeper holds at construction and does not follow a later
    ''' reassignment of that module member.
    ''' </summary>
    Dim FileSweeper As FileSweeper = modHomeStuff.FileSweeper
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The order matters: the base form is built first, then the field initializers run, then
    ''' InitializeComponent creates the controls, and main() runs last, so any control it touches
    ''' already exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'My Main Module procedure that I run to initialize the variables etc.
        modHomeStuff.main()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True), and the
        ' finalizer path skips them.
        If disposing Then
            ' The container stays Nothing when the designer had no components that needed it, and
            ' this check covers that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always frees its own window resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls below are created and placed by InitializeComponent, and each is WithEvents so
    ''' that Handles clauses can wire their events.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton0 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Splitter resizes the control docked just before it on the same edge, so changing the
    ''' docking order changes which panel it drags.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents lblWarrantyDt As System.Windows.Forms.Label
    Friend WithEvents lblPurchDt As System.Windows.Forms.Label
    Friend WithEvents pnlTabStrip As System.Windows.Forms.Panel
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents txtWrtyNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblWrtyNotes As System.Windows.Forms.Label
    Friend WithEvents Information As System.Windows.Forms.TabPage
    Friend WithEvents lblCboTypes As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents mnuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents txtPrice As BraneRia.mnyTextBox
    Friend WithEvents cboRetailer As BraneRia.AutoTypeCombo
    Friend WithEvents cboMfg As BraneRia.AutoTypeCombo
    Friend WithEvents cboTypes As BraneRia.AutoTypeCombo
    Friend WithEvents cboLocs As BraneRia.AutoTypeCombo
    Friend WithEvents cboFilterItemTypes As BraneRia.AutoTypeCombo
    ''' <summary>
    ''' A DataGridTextBoxColumn only shows when it sits in a table style whose MappingName matches
    ''' the bound list, so renaming a table hides these columns.
    ''' </summary>
    Friend WithEvents dgcDescription As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcPurchDt As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcPurchPrice As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents btnResetFilter As System.Windows.Forms.Button
    Friend WithEvents cboFilterLocation As BraneRia.AutoTypeCombo
    ''' <summary>
    ''' The field has the same name as its type. Inside this class an unqualified ErrorProvider
    ''' means the field, which is why the declaration spells out the full type name. ToolTip and
    ''' HelpProvider work the same way.
    ''' </summary>
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Status bar panels only appear when StatusBar1.ShowPanels is True, and otherwise the bar
    ''' shows its plain Text.
    ''' </summary>
    Friend WithEvents pnlStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlViewStats As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlAllStats As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblCboLocs As System.Windows.Forms.Label
    Friend WithEvents lblCboPurchAt As System.Windows.Forms.Label
    Friend WithEvents lblCboMake As System.Windows.Forms.Label
    ''' <summary>
    ''' A MainMenu shows only once it is assigned to the form's Menu property.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblRepValue As System.Windows.Forms.Label
    Friend WithEvents chkNew As System.Windows.Forms.CheckBox
    Friend WithEvents dgcID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents HomeStuffMenu As System.Windows.Forms.MenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGeneral As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMaintenance As System.Windows.Forms.MenuItem
    Friend WithEvents mnuResetWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBraneriaWeb As System.Windows.Forms.MenuItem
    Friend WithEvents btnDummy As System.Windows.Forms.Button
    Friend WithEvents pbItem As System.Windows.Forms.PictureBox
    Friend WithEvents pbReceipt As System.Windows.Forms.PictureBox
    Friend WithEvents lblPbItem As System.Windows.Forms.Label
    Friend WithEvents lblPbReceipt As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenu opens on right-click only for a control whose ContextMenu property points to
    ''' it.
    ''' </summary>
    Friend WithEvents cmItemPic As System.Windows.Forms.ContextMenu
    Friend WithEvents cmMnuItemAdd As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuItemDel As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuItemView As System.Windows.Forms.MenuItem
    Friend WithEvents cmReceiptPic As System.Windows.Forms.ContextMenu
    Friend WithEvents cmMnuReceiptAdd As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuReceiptView As System.Windows.Forms.MenuItem
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchGo As System.Windows.Forms.Button
    ''' <summary>
    ''' When a toolbar uses this list, each button's ImageIndex is a position in it, so reordering
    ''' the images changes the button icons.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmMnuReceiptCopy As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuReceiptPaste As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuItemCopy As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuItemPaste As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuItemClearCopy As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuReceiptDel As System.Windows.Forms.MenuItem
    Friend WithEvents cmMnuReceiptClearCopy As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents prtDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRptByDesc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRptByItemType As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRptByLocation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportCSV As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolTips As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatusBar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRptAllItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRptItemDetail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemReceipt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSuppressGraphics As System.Windows.Forms.MenuItem
    Friend WithEvents lblRoom As System.Windows.Forms.Label
    Friend WithEvents cboFilterRooms As BraneRia.AutoTypeCombo
    Friend WithEvents mnuRptUseFilters As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A DateTimePicker's Value always holds a date and can never be empty, so an unset purchase or
    ''' warranty date cannot be told apart by the picker alone.
    ''' </summary>
    Friend WithEvents dtpPurchase As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpWarranty As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboRooms As BraneRia.AutoTypeCombo
    ''' <summary>
    ''' The field shares its name with the HomeStuff.DSinvItem type, so unqualified uses in this
    ''' class refer to this instance.
    ''' </summary>
    Friend WithEvents DSinvItem As HomeStuff.DSinvItem
    Friend WithEvents dgcPFlag As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcRFlag As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcNFlag As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcWFlag As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcLocRoom As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgcRepValue As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsertItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowMore As System.Windows.Forms.MenuItem
    Friend WithEvents cboFilterCategories As BraneRia.AutoTypeCombo
    Friend WithEvents mnuHidden As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEncryptionOFF As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVoidRegistration As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Uses the same odd name as the zymurgy flag declared above.
    ''' </summary>
    Friend WithEvents mnuZymurgy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGenThumbNails As System.Windows.Forms.MenuItem
#End Region

End Class
