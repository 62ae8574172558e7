Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports BraneRia
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMain
Inherits System.Windows.Forms.Form

#Region "Windows Form Designer Generated Code"
    '
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' Do not modify it using the code editor.
    '
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.HomeStuffMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.mnuQuit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuInsertItem = New System.Windows.Forms.MenuItem()
        Me.mnuSaveUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuDeleteItem = New System.Windows.Forms.MenuItem()
        Me.mnuView = New System.Windows.Forms.MenuItem()
        Me.mnuToolTips = New System.Windows.Forms.MenuItem()
        Me.mnuStatusBar = New System.Windows.Forms.MenuItem()
        Me.mnuGenThumbNails = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuResetWindow = New System.Windows.Forms.MenuItem()
        Me.mnuShowMore = New System.Windows.Forms.MenuItem()
        Me.mnuOptions = New System.Windows.Forms.MenuItem()
        Me.mnuGeneral = New System.Windows.Forms.MenuItem()
        Me.mnuMaintenance = New System.Windows.Forms.MenuItem()
        Me.mnuReports = New System.Windows.Forms.MenuItem()
        Me.mnuSetPrintPreview = New System.Windows.Forms.MenuItem()
        Me.mnuSuppressGraphics = New System.Windows.Forms.MenuItem()
        Me.mnuRptUseFilters = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuRptItemDetail = New System.Windows.Forms.MenuItem()
        Me.mnuItemReceipt = New System.Windows.Forms.MenuItem()
        Me.mnuRptAllItems = New System.Windows.Forms.MenuItem()
        Me.mnuRptByDesc = New System.Windows.Forms.MenuItem()
        Me.mnuRptByItemType = New System.Windows.Forms.MenuItem()
        Me.mnuRptByLocation = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuExportCSV = New System.Windows.Forms.MenuItem()
        Me.HelpMenu = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuReadMe = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuBraneriaWeb = New System.Windows.Forms.MenuItem()
        Me.mnuHidden = New System.Windows.Forms.MenuItem()
        Me.mnuZymurgy = New System.Windows.Forms.MenuItem()
        Me.mnuEncryptionOFF = New System.Windows.Forms.MenuItem()
        Me.mnuVoidRegistration = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.pnlStatus = New System.Windows.Forms.StatusBarPanel()
        Me.pnlViewStats = New System.Windows.Forms.StatusBarPanel()
        Me.pnlAllStats = New System.Windows.Forms.StatusBarPanel()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.cboFilterRooms = New BraneRia.AutoTypeCombo()
        Me.btnSearchGo = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboFilterLocation = New BraneRia.AutoTypeCombo()
        Me.btnResetFilter = New System.Windows.Forms.Button()
        Me.cboFilterCategories = New BraneRia.AutoTypeCombo()
        Me.cboFilterItemTypes = New BraneRia.AutoTypeCombo()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton0 = New System.Windows.Forms.ToolBarButton()
        Me.pnlTabStrip = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Information = New System.Windows.Forms.TabPage()
        Me.cboRooms = New BraneRia.AutoTypeCombo()
        Me.dtpWarranty = New System.Windows.Forms.DateTimePicker()
        Me.dtpPurchase = New System.Windows.Forms.DateTimePicker()
        Me.lblRoom = New System.Windows.Forms.Label()
        Me.lblPbReceipt = New System.Windows.Forms.Label()
        Me.lblPbItem = New System.Windows.Forms.Label()
        Me.pbReceipt = New System.Windows.Forms.PictureBox()
        Me.cmReceiptPic = New System.Windows.Forms.ContextMenu()
        Me.cmMnuReceiptAdd = New System.Windows.Forms.MenuItem()
        Me.cmMnuReceiptView = New System.Windows.Forms.MenuItem()
        Me.cmMnuReceiptCopy = New System.Windows.Forms.MenuItem()
        Me.cmMnuReceiptPaste = New System.Windows.Forms.MenuItem()
        Me.cmMnuReceiptClearCopy = New System.Windows.Forms.MenuItem()
        Me.cmMnuReceiptDel = New System.Windows.Forms.MenuItem()
        Me.pbItem = New System.Windows.Forms.PictureBox()
        Me.cmItemPic = New System.Windows.Forms.ContextMenu()
        Me.cmMnuItemAdd = New System.Windows.Forms.MenuItem()
        Me.cmMnuItemView = New System.Windows.Forms.MenuItem()
        Me.cmMnuItemCopy = New System.Windows.Forms.MenuItem()
        Me.cmMnuItemPaste = New System.Windows.Forms.MenuItem()
        Me.cmMnuItemClearCopy = New System.Windows.Forms.MenuItem()
        Me.cmMnuItemDel = New System.Windows.Forms.MenuItem()
        Me.chkNew = New System.Windows.Forms.CheckBox()
        Me.DSinvItem = New HomeStuff.DSinvItem()
        Me.lblRepValue = New System.Windows.Forms.Label()
        Me.txtRepValue = New BraneRia.mnyTextBox()
        Me.cboLocs = New BraneRia.AutoTypeCombo()
        Me.cboTypes = New BraneRia.AutoTypeCombo()
        Me.cboMfg = New BraneRia.AutoTypeCombo()
        Me.cboRetailer = New BraneRia.AutoTypeCombo()
        Me.txtPrice = New BraneRia.mnyTextBox()
        Me.lblCboTypes = New System.Windows.Forms.Label()
        Me.lblCboLocs = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblWrtyNotes = New System.Windows.Forms.Label()
        Me.txtWrtyNotes = New System.Windows.Forms.TextBox()
        Me.btnExpand = New System.Windows.Forms.Button()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblCboPurchAt = New System.Windows.Forms.Label()
        Me.lblWarrantyDt = New System.Windows.Forms.Label()
        Me.lblPurchDt = New System.Windows.Forms.Label()
        Me.lblCboMake = New System.Windows.Forms.Label()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.btnDummy = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlGrid = New System.Windows.Forms.Panel()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.dgcID = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcPFlag = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcRFlag = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcNFlag = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcWFlag = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcDescription = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcLocRoom = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcPurchDt = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcPurchPrice = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgcRepValue = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.prtDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlViewStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAllStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToolBar.SuspendLayout()
        Me.pnlTabStrip.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Information.SuspendLayout()
        CType(Me.pbReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSinvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGrid.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.HomeStuffMenu, Me.mnuEdit, Me.mnuView, Me.mnuOptions, Me.mnuReports, Me.HelpMenu, Me.mnuHidden, Me.MenuItem4})
        '
        'HomeStuffMenu
        '
        Me.HomeStuffMenu.Index = 0
        Me.HomeStuffMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.mnuQuit})
        Me.HomeStuffMenu.Text = "File"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Export"
        '
        'mnuQuit
        '
        Me.mnuQuit.Index = 1
        Me.mnuQuit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuQuit.Text = "Quit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsertItem, Me.mnuSaveUpdate, Me.mnuDeleteItem})
        Me.mnuEdit.Text = "Edit"
        '
        'mnuInsertItem
        '
        Me.mnuInsertItem.Index = 0
        Me.mnuInsertItem.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuInsertItem.Text = "New Item"
        '
        'mnuSaveUpdate
        '
        Me.mnuSaveUpdate.Index = 1
        Me.mnuSaveUpdate.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSaveUpdate.Text = "Save / Update"
        '
        'mnuDeleteItem
        '
        Me.mnuDeleteItem.Index = 2
        Me.mnuDeleteItem.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuDeleteItem.Text = "Delete Item"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolTips, Me.mnuStatusBar, Me.mnuGenThumbNails, Me.MenuItem2, Me.mnuResetWindow, Me.mnuShowMore})
        Me.mnuView.Text = "View"
        '
        'mnuToolTips
        '
        Me.mnuToolTips.Index = 0
        Me.mnuToolTips.Text = "Tool Tips"
        '
        'mnuStatusBar
        '
        Me.mnuStatusBar.Index = 1
        Me.mnuStatusBar.Text = "Status Messages"
        '
        'mnuGenThumbNails
        '
        Me.mnuGenThumbNails.Index = 2
        Me.mnuGenThumbNails.Text = "Generate Thumbnails"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'mnuResetWindow
        '
        Me.mnuResetWindow.Index = 4
        Me.mnuResetWindow.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuResetWindow.Text = "Reset Window"
        '
        'mnuShowMore
        '
        Me.mnuShowMore.Index = 5
        Me.mnuShowMore.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.mnuShowMore.Text = "Show More"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 3
        Me.mnuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGeneral, Me.mnuMaintenance})
        Me.mnuOptions.Text = "Options"
        '
        'mnuGeneral
        '
        Me.mnuGeneral.Index = 0
        Me.mnuGeneral.Text = "General Settings"
        '
        'mnuMaintenance
        '
        Me.mnuMaintenance.Index = 1
        Me.mnuMaintenance.Text = "Selector Maintenance"
        '
        'mnuReports
        '
        Me.mnuReports.Index = 4
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetPrintPreview, Me.mnuSuppressGraphics, Me.mnuRptUseFilters, Me.MenuItem8, Me.MenuItem3, Me.mnuRptAllItems, Me.MenuItem5, Me.mnuExportCSV})
        Me.mnuReports.Text = "Reports"
        '
        'mnuSetPrintPreview
        '
        Me.mnuSetPrintPreview.Index = 0
        Me.mnuSetPrintPreview.Text = "Preview before printing"
        '
        'mnuSuppressGraphics
        '
        Me.mnuSuppressGraphics.Index = 1
        Me.mnuSuppressGraphics.Text = "Suppress graphics"
        '
        'mnuRptUseFilters
        '
        Me.mnuRptUseFilters.Index = 2
        Me.mnuRptUseFilters.Text = "Use filters"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRptItemDetail, Me.mnuItemReceipt})
        Me.MenuItem3.Text = "Current Item"
        '
        'mnuRptItemDetail
        '
        Me.mnuRptItemDetail.Index = 0
        Me.mnuRptItemDetail.Text = "Detail"
        '
        'mnuItemReceipt
        '
        Me.mnuItemReceipt.Index = 1
        Me.mnuItemReceipt.Text = "Receipt"
        '
        'mnuRptAllItems
        '
        Me.mnuRptAllItems.Index = 5
        Me.mnuRptAllItems.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRptByDesc, Me.mnuRptByItemType, Me.mnuRptByLocation})
        Me.mnuRptAllItems.Text = "All Items"
        '
        'mnuRptByDesc
        '
        Me.mnuRptByDesc.Index = 0
        Me.mnuRptByDesc.Text = "By Description"
        '
        'mnuRptByItemType
        '
        Me.mnuRptByItemType.Index = 1
        Me.mnuRptByItemType.Text = "By Item Type"
        '
        'mnuRptByLocation
        '
        Me.mnuRptByLocation.Index = 2
        Me.mnuRptByLocation.Text = "By Location"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 6
        Me.MenuItem5.Text = "-"
        '
        'mnuExportCSV
        '
        Me.mnuExportCSV.Index = 7
        Me.mnuExportCSV.Text = "Export Items to CSV File"
        '
        'HelpMenu
        '
        Me.HelpMenu.Index = 5
        Me.HelpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp, Me.mnuReadMe, Me.MenuItem44, Me.mnuAbout, Me.MenuItem1, Me.mnuBraneriaWeb})
        Me.HelpMenu.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 0
        Me.mnuHelp.Text = "Help Content"
        '
        'mnuReadMe
        '
        Me.mnuReadMe.Index = 1
        Me.mnuReadMe.Text = "Read Me"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 2
        Me.MenuItem44.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 3
        Me.mnuAbout.Text = "About HomeStuff"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'mnuBraneriaWeb
        '
        Me.mnuBraneriaWeb.Index = 5
        Me.mnuBraneriaWeb.Text = "Braneria on the Web"
        '
        'mnuHidden
        '
        Me.mnuHidden.Index = 6
        Me.mnuHidden.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZymurgy, Me.mnuEncryptionOFF, Me.mnuVoidRegistration})
        Me.mnuHidden.Text = "Hidden"
        Me.mnuHidden.Visible = False
        '
        'mnuZymurgy
        '
        Me.mnuZymurgy.Index = 0
        Me.mnuZymurgy.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF12
        Me.mnuZymurgy.Text = "Zymurgy"
        '
        'mnuEncryptionOFF
        '
        Me.mnuEncryptionOFF.Index = 1
        Me.mnuEncryptionOFF.Shortcut = System.Windows.Forms.Shortcut.CtrlShift0
        Me.mnuEncryptionOFF.Text = "Encryption OFF"
        '
        'mnuVoidRegistration
        '
        Me.mnuVoidRegistration.Index = 2
        Me.mnuVoidRegistration.Shortcut = System.Windows.Forms.Shortcut.CtrlShift1
        Me.mnuVoidRegistration.Text = "Void Registration"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 7
        Me.MenuItem4.Text = "Buy/Register"
        '
        'StatusBar1
        '
        Me.StatusBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StatusBar1.Location = New System.Drawing.Point(0, 553)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlStatus, Me.pnlViewStats, Me.pnlAllStats})
        Me.HelpProvider.SetShowHelp(Me.StatusBar1, False)
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(758, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 1
        '
        'pnlStatus
        '
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Width = 320
        '
        'pnlViewStats
        '
        Me.pnlViewStats.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlViewStats.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlViewStats.Name = "pnlViewStats"
        Me.pnlViewStats.ToolTipText = "Items/Total Purchase Price/Total Replacement Cost in current view."
        Me.pnlViewStats.Width = 221
        '
        'pnlAllStats
        '
        Me.pnlAllStats.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlAllStats.Name = "pnlAllStats"
        Me.pnlAllStats.ToolTipText = "Items/Total Purchase Price/Total Replacement Cost in database."
        Me.pnlAllStats.Width = 217
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "HomeStuff.chm"
        '
        'pnlToolBar
        '
        Me.pnlToolBar.Controls.Add(Me.cboFilterRooms)
        Me.pnlToolBar.Controls.Add(Me.btnSearchGo)
        Me.pnlToolBar.Controls.Add(Me.txtSearch)
        Me.pnlToolBar.Controls.Add(Me.cboFilterLocation)
        Me.pnlToolBar.Controls.Add(Me.btnResetFilter)
        Me.pnlToolBar.Controls.Add(Me.cboFilterCategories)
        Me.pnlToolBar.Controls.Add(Me.cboFilterItemTypes)
        Me.pnlToolBar.Controls.Add(Me.ToolBar1)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.HelpProvider.SetShowHelp(Me.pnlToolBar, False)
        Me.pnlToolBar.Size = New System.Drawing.Size(758, 32)
        Me.pnlToolBar.TabIndex = 5
        '
        'cboFilterRooms
        '
        Me.cboFilterRooms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterRooms.Location = New System.Drawing.Point(343, 6)
        Me.cboFilterRooms.Name = "cboFilterRooms"
        Me.cboFilterRooms.Size = New System.Drawing.Size(136, 21)
        Me.cboFilterRooms.TabIndex = 15
        Me.cboFilterRooms.TabStop = False
        '
        'btnSearchGo
        '
        Me.btnSearchGo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchGo.Location = New System.Drawing.Point(171, 5)
        Me.btnSearchGo.Name = "btnSearchGo"
        Me.btnSearchGo.Size = New System.Drawing.Size(32, 23)
        Me.btnSearchGo.TabIndex = 14
        Me.btnSearchGo.TabStop = False
        Me.btnSearchGo.Text = "Go"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(58, 6)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(109, 20)
        Me.txtSearch.TabIndex = 13
        Me.txtSearch.TabStop = False
        Me.txtSearch.Text = "<Search>"
        '
        'cboFilterLocation
        '
        Me.cboFilterLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterLocation.ItemHeight = 13
        Me.cboFilterLocation.Location = New System.Drawing.Point(206, 6)
        Me.cboFilterLocation.Name = "cboFilterLocation"
        Me.HelpProvider.SetShowHelp(Me.cboFilterLocation, False)
        Me.cboFilterLocation.Size = New System.Drawing.Size(136, 21)
        Me.cboFilterLocation.TabIndex = 12
        Me.cboFilterLocation.TabStop = False
        '
        'btnResetFilter
        '
        Me.btnResetFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResetFilter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnResetFilter.Location = New System.Drawing.Point(5, 5)
        Me.btnResetFilter.Name = "btnResetFilter"
        Me.HelpProvider.SetShowHelp(Me.btnResetFilter, False)
        Me.btnResetFilter.Size = New System.Drawing.Size(47, 23)
        Me.btnResetFilter.TabIndex = 11
        Me.btnResetFilter.Text = "Reset"
        '
        'cboFilterCategories
        '
        Me.cboFilterCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterCategories.ItemHeight = 13
        Me.cboFilterCategories.Location = New System.Drawing.Point(618, 6)
        Me.cboFilterCategories.Name = "cboFilterCategories"
        Me.HelpProvider.SetShowHelp(Me.cboFilterCategories, False)
        Me.cboFilterCategories.Size = New System.Drawing.Size(136, 21)
        Me.cboFilterCategories.TabIndex = 10
        Me.cboFilterCategories.TabStop = False
        '
        'cboFilterItemTypes
        '
        Me.cboFilterItemTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterItemTypes.ItemHeight = 13
        Me.cboFilterItemTypes.Location = New System.Drawing.Point(481, 6)
        Me.cboFilterItemTypes.Name = "cboFilterItemTypes"
        Me.HelpProvider.SetShowHelp(Me.cboFilterItemTypes, False)
        Me.cboFilterItemTypes.Size = New System.Drawing.Size(136, 21)
        Me.cboFilterItemTypes.TabIndex = 8
        Me.cboFilterItemTypes.TabStop = False
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton0})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(23, 22)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.HelpProvider.SetShowHelp(Me.ToolBar1, False)
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(758, 28)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton0
        '
        Me.ToolBarButton0.Name = "ToolBarButton0"
        Me.ToolBarButton0.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'pnlTabStrip
        '
        Me.pnlTabStrip.Controls.Add(Me.TabControl1)
        Me.pnlTabStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTabStrip.Location = New System.Drawing.Point(0, 273)
        Me.pnlTabStrip.Name = "pnlTabStrip"
        Me.pnlTabStrip.Padding = New System.Windows.Forms.Padding(1)
        Me.HelpProvider.SetShowHelp(Me.pnlTabStrip, False)
        Me.pnlTabStrip.Size = New System.Drawing.Size(758, 280)
        Me.pnlTabStrip.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Information)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(96, 18)
        Me.TabControl1.Location = New System.Drawing.Point(1, 1)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.TabControl1, False)
        Me.TabControl1.Size = New System.Drawing.Size(756, 278)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'Information
        '
        Me.Information.Controls.Add(Me.cboRooms)
        Me.Information.Controls.Add(Me.dtpWarranty)
        Me.Information.Controls.Add(Me.dtpPurchase)
        Me.Information.Controls.Add(Me.lblRoom)
        Me.Information.Controls.Add(Me.lblPbReceipt)
        Me.Information.Controls.Add(Me.lblPbItem)
        Me.Information.Controls.Add(Me.pbReceipt)
        Me.Information.Controls.Add(Me.pbItem)
        Me.Information.Controls.Add(Me.chkNew)
        Me.Information.Controls.Add(Me.lblRepValue)
        Me.Information.Controls.Add(Me.txtRepValue)
        Me.Information.Controls.Add(Me.cboLocs)
        Me.Information.Controls.Add(Me.cboTypes)
        Me.Information.Controls.Add(Me.cboMfg)
        Me.Information.Controls.Add(Me.cboRetailer)
        Me.Information.Controls.Add(Me.txtPrice)
        Me.Information.Controls.Add(Me.lblCboTypes)
        Me.Information.Controls.Add(Me.lblCboLocs)
        Me.Information.Controls.Add(Me.btnUpdate)
        Me.Information.Controls.Add(Me.btnAdd)
        Me.Information.Controls.Add(Me.btnDelete)
        Me.Information.Controls.Add(Me.lblWrtyNotes)
        Me.Information.Controls.Add(Me.txtWrtyNotes)
        Me.Information.Controls.Add(Me.btnExpand)
        Me.Information.Controls.Add(Me.lblNotes)
        Me.Information.Controls.Add(Me.txtNotes)
        Me.Information.Controls.Add(Me.lblPrice)
        Me.Information.Controls.Add(Me.lblCboPurchAt)
        Me.Information.Controls.Add(Me.lblWarrantyDt)
        Me.Information.Controls.Add(Me.lblPurchDt)
        Me.Information.Controls.Add(Me.lblCboMake)
        Me.Information.Controls.Add(Me.lblSerial)
        Me.Information.Controls.Add(Me.txtSerial)
        Me.Information.Controls.Add(Me.lblModel)
        Me.Information.Controls.Add(Me.txtModel)
        Me.Information.Controls.Add(Me.lblDescription)
        Me.Information.Controls.Add(Me.txtDescription)
        Me.Information.Location = New System.Drawing.Point(4, 22)
        Me.Information.Name = "Information"
        Me.HelpProvider.SetShowHelp(Me.Information, False)
        Me.Information.Size = New System.Drawing.Size(748, 252)
        Me.Information.TabIndex = 0
        Me.Information.Text = "Information"
        '
        'cboRooms
        '
        Me.cboRooms.Location = New System.Drawing.Point(520, 104)
        Me.cboRooms.MaxLength = 20
        Me.cboRooms.Name = "cboRooms"
        Me.cboRooms.Size = New System.Drawing.Size(136, 21)
        Me.cboRooms.TabIndex = 10
        Me.cboRooms.Tag = "AUTOENABLED"
        '
        'dtpWarranty
        '
        Me.dtpWarranty.Checked = False
        Me.dtpWarranty.CustomFormat = "MM/dd/yyyy"
        Me.dtpWarranty.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWarranty.Location = New System.Drawing.Point(472, 64)
        Me.dtpWarranty.Name = "dtpWarranty"
        Me.dtpWarranty.Size = New System.Drawing.Size(88, 20)
        Me.dtpWarranty.TabIndex = 13
        Me.dtpWarranty.Tag = "AUTOENABLED"
        '
        'dtpPurchase
        '
        Me.dtpPurchase.Checked = False
        Me.dtpPurchase.CustomFormat = "MM/dd/yyyy"
        Me.dtpPurchase.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPurchase.Location = New System.Drawing.Point(376, 64)
        Me.dtpPurchase.Name = "dtpPurchase"
        Me.dtpPurchase.Size = New System.Drawing.Size(88, 20)
        Me.dtpPurchase.TabIndex = 12
        Me.dtpPurchase.Tag = "AUTOENABLED"
        '
        'lblRoom
        '
        Me.lblRoom.AutoSize = True
        Me.lblRoom.Location = New System.Drawing.Point(520, 88)
        Me.lblRoom.Name = "lblRoom"
        Me.lblRoom.Size = New System.Drawing.Size(35, 13)
        Me.lblRoom.TabIndex = 56
        Me.lblRoom.Text = "Room"
        '
        'lblPbReceipt
        '
        Me.lblPbReceipt.AutoSize = True
        Me.lblPbReceipt.BackColor = System.Drawing.Color.Transparent
        Me.lblPbReceipt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPbReceipt.Location = New System.Drawing.Point(381, 141)
        Me.lblPbReceipt.Name = "lblPbReceipt"
        Me.HelpProvider.SetShowHelp(Me.lblPbReceipt, False)
        Me.lblPbReceipt.Size = New System.Drawing.Size(82, 13)
        Me.lblPbReceipt.TabIndex = 54
        Me.lblPbReceipt.Text = "View of Receipt"
        '
        'lblPbItem
        '
        Me.lblPbItem.AutoSize = True
        Me.lblPbItem.BackColor = System.Drawing.Color.Transparent
        Me.lblPbItem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPbItem.Location = New System.Drawing.Point(285, 141)
        Me.lblPbItem.Name = "lblPbItem"
        Me.HelpProvider.SetShowHelp(Me.lblPbItem, False)
        Me.lblPbItem.Size = New System.Drawing.Size(65, 13)
        Me.lblPbItem.TabIndex = 53
        Me.lblPbItem.Text = "View of Item"
        '
        'pbReceipt
        '
        Me.pbReceipt.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pbReceipt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbReceipt.ContextMenu = Me.cmReceiptPic
        Me.pbReceipt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbReceipt.Location = New System.Drawing.Point(384, 160)
        Me.pbReceipt.Name = "pbReceipt"
        Me.HelpProvider.SetShowHelp(Me.pbReceipt, False)
        Me.pbReceipt.Size = New System.Drawing.Size(80, 80)
        Me.pbReceipt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbReceipt.TabIndex = 52
        Me.pbReceipt.TabStop = False
        Me.pbReceipt.Tag = "AUTOENABLED"
        '
        'cmReceiptPic
        '
        Me.cmReceiptPic.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmMnuReceiptAdd, Me.cmMnuReceiptView, Me.cmMnuReceiptCopy, Me.cmMnuReceiptPaste, Me.cmMnuReceiptClearCopy, Me.cmMnuReceiptDel})
        '
        'cmMnuReceiptAdd
        '
        Me.cmMnuReceiptAdd.Index = 0
        Me.cmMnuReceiptAdd.Text = "New Receipt"
        '
        'cmMnuReceiptView
        '
        Me.cmMnuReceiptView.Index = 1
        Me.cmMnuReceiptView.Text = "View Receipt"
        '
        'cmMnuReceiptCopy
        '
        Me.cmMnuReceiptCopy.Index = 2
        Me.cmMnuReceiptCopy.Text = "Copy Receipt"
        '
        'cmMnuReceiptPaste
        '
        Me.cmMnuReceiptPaste.Index = 3
        Me.cmMnuReceiptPaste.Text = "Paste Receipt"
        '
        'cmMnuReceiptClearCopy
        '
        Me.cmMnuReceiptClearCopy.Index = 4
        Me.cmMnuReceiptClearCopy.Text = "Clear Copy"
        '
        'cmMnuReceiptDel
        '
        Me.cmMnuReceiptDel.Index = 5
        Me.cmMnuReceiptDel.Text = "Remove Receipt"
        '
        'pbItem
        '
        Me.pbItem.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pbItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbItem.ContextMenu = Me.cmItemPic
        Me.pbItem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbItem.Location = New System.Drawing.Point(280, 160)
        Me.pbItem.Name = "pbItem"
        Me.HelpProvider.SetShowHelp(Me.pbItem, False)
        Me.pbItem.Size = New System.Drawing.Size(80, 80)
        Me.pbItem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbItem.TabIndex = 51
        Me.pbItem.TabStop = False
        Me.pbItem.Tag = "AUTOENABLED"
        '
        'cmItemPic
        '
        Me.cmItemPic.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmMnuItemAdd, Me.cmMnuItemView, Me.cmMnuItemCopy, Me.cmMnuItemPaste, Me.cmMnuItemClearCopy, Me.cmMnuItemDel})
        '
        'cmMnuItemAdd
        '
        Me.cmMnuItemAdd.Index = 0
        Me.cmMnuItemAdd.Text = "New Picture"
        '
        'cmMnuItemView
        '
        Me.cmMnuItemView.Index = 1
        Me.cmMnuItemView.Text = "View Picture"
        '
        'cmMnuItemCopy
        '
        Me.cmMnuItemCopy.Index = 2
        Me.cmMnuItemCopy.Text = "Copy Picture"
        '
        'cmMnuItemPaste
        '
        Me.cmMnuItemPaste.Index = 3
        Me.cmMnuItemPaste.Text = "Paste Picture"
        '
        'cmMnuItemClearCopy
        '
        Me.cmMnuItemClearCopy.Index = 4
        Me.cmMnuItemClearCopy.Text = "Clear Copy"
        '
        'cmMnuItemDel
        '
        Me.cmMnuItemDel.Index = 5
        Me.cmMnuItemDel.Text = "Remove Picture"
        '
        'chkNew
        '
        Me.chkNew.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DSinvItem, "selInvItem.newItem", True))
        Me.chkNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkNew.Location = New System.Drawing.Point(312, 24)
        Me.chkNew.Name = "chkNew"
        Me.HelpProvider.SetShowHelp(Me.chkNew, False)
        Me.chkNew.Size = New System.Drawing.Size(56, 24)
        Me.chkNew.TabIndex = 1
        Me.chkNew.Tag = "AUTOENABLED"
        Me.chkNew.Text = "New"
        '
        'DSinvItem
        '
        Me.DSinvItem.DataSetName = "DSinvItem"
        Me.DSinvItem.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DSinvItem.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblRepValue
        '
        Me.lblRepValue.AutoSize = True
        Me.lblRepValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblRepValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRepValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepValue.Location = New System.Drawing.Point(568, 48)
        Me.lblRepValue.Name = "lblRepValue"
        Me.HelpProvider.SetShowHelp(Me.lblRepValue, False)
        Me.lblRepValue.Size = New System.Drawing.Size(88, 13)
        Me.lblRepValue.TabIndex = 49
        Me.lblRepValue.Text = " Replacement $  "
        '
        'txtRepValue
        '
        Me.txtRepValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DSinvItem, "selInvItem.RepValue", True))
        Me.txtRepValue.Location = New System.Drawing.Point(568, 64)
        Me.txtRepValue.MaxLength = 12
        Me.txtRepValue.Name = "txtRepValue"
        Me.txtRepValue.Size = New System.Drawing.Size(88, 20)
        Me.txtRepValue.TabIndex = 6
        Me.txtRepValue.Tag = "AUTOENABLED"
        Me.txtRepValue.Text = "$0.00"
        Me.txtRepValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRepValue.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'cboLocs
        '
        Me.cboLocs.ItemHeight = 13
        Me.cboLocs.Location = New System.Drawing.Point(376, 104)
        Me.cboLocs.MaxLength = 20
        Me.cboLocs.Name = "cboLocs"
        Me.HelpProvider.SetShowHelp(Me.cboLocs, False)
        Me.cboLocs.Size = New System.Drawing.Size(136, 21)
        Me.cboLocs.TabIndex = 9
        Me.cboLocs.Tag = "AUTOENABLED"
        '
        'cboTypes
        '
        Me.cboTypes.ItemHeight = 13
        Me.cboTypes.Location = New System.Drawing.Point(216, 64)
        Me.cboTypes.MaxLength = 20
        Me.cboTypes.Name = "cboTypes"
        Me.HelpProvider.SetShowHelp(Me.cboTypes, False)
        Me.cboTypes.Size = New System.Drawing.Size(152, 21)
        Me.cboTypes.TabIndex = 5
        Me.cboTypes.Tag = "AUTOENABLED"
        '
        'cboMfg
        '
        Me.cboMfg.ItemHeight = 13
        Me.cboMfg.Location = New System.Drawing.Point(8, 64)
        Me.cboMfg.MaxLength = 35
        Me.cboMfg.Name = "cboMfg"
        Me.HelpProvider.SetShowHelp(Me.cboMfg, False)
        Me.cboMfg.Size = New System.Drawing.Size(200, 21)
        Me.cboMfg.TabIndex = 4
        Me.cboMfg.Tag = "AUTOENABLED"
        '
        'cboRetailer
        '
        Me.cboRetailer.ItemHeight = 13
        Me.cboRetailer.Location = New System.Drawing.Point(376, 24)
        Me.cboRetailer.MaxLength = 35
        Me.cboRetailer.Name = "cboRetailer"
        Me.HelpProvider.SetShowHelp(Me.cboRetailer, False)
        Me.cboRetailer.Size = New System.Drawing.Size(184, 21)
        Me.cboRetailer.TabIndex = 2
        Me.cboRetailer.Tag = "AUTOENABLED"
        '
        'txtPrice
        '
        Me.txtPrice.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DSinvItem, "selInvItem.PurchPrice", True))
        Me.txtPrice.Location = New System.Drawing.Point(568, 24)
        Me.txtPrice.MaxLength = 12
        Me.txtPrice.Name = "txtPrice"
        Me.HelpProvider.SetShowHelp(Me.txtPrice, True)
        Me.txtPrice.Size = New System.Drawing.Size(88, 20)
        Me.txtPrice.TabIndex = 3
        Me.txtPrice.Tag = "AUTOENABLED"
        Me.txtPrice.Text = "$0.00"
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'lblCboTypes
        '
        Me.lblCboTypes.AutoSize = True
        Me.lblCboTypes.BackColor = System.Drawing.SystemColors.Control
        Me.lblCboTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCboTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCboTypes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCboTypes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCboTypes.Location = New System.Drawing.Point(216, 48)
        Me.lblCboTypes.Name = "lblCboTypes"
        Me.HelpProvider.SetShowHelp(Me.lblCboTypes, False)
        Me.lblCboTypes.Size = New System.Drawing.Size(63, 13)
        Me.lblCboTypes.TabIndex = 40
        Me.lblCboTypes.Text = " Item Type  "
        '
        'lblCboLocs
        '
        Me.lblCboLocs.AutoSize = True
        Me.lblCboLocs.BackColor = System.Drawing.SystemColors.Control
        Me.lblCboLocs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCboLocs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCboLocs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCboLocs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCboLocs.Location = New System.Drawing.Point(376, 88)
        Me.lblCboLocs.Name = "lblCboLocs"
        Me.HelpProvider.SetShowHelp(Me.lblCboLocs, False)
        Me.lblCboLocs.Size = New System.Drawing.Size(57, 13)
        Me.lblCboLocs.TabIndex = 37
        Me.lblCboLocs.Text = " Location  "
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUpdate.Location = New System.Drawing.Point(664, 48)
        Me.btnUpdate.Name = "btnUpdate"
        Me.HelpProvider.SetShowHelp(Me.btnUpdate, False)
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Tag = "AUTOENABLED"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(664, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.HelpProvider.SetShowHelp(Me.btnAdd, False)
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.TabStop = False
        Me.btnAdd.Tag = "AUTOENABLED"
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(664, 72)
        Me.btnDelete.Name = "btnDelete"
        Me.HelpProvider.SetShowHelp(Me.btnDelete, False)
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.TabStop = False
        Me.btnDelete.Tag = "AUTOENABLED"
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblWrtyNotes
        '
        Me.lblWrtyNotes.AutoSize = True
        Me.lblWrtyNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblWrtyNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWrtyNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblWrtyNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWrtyNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWrtyNotes.Location = New System.Drawing.Point(479, 141)
        Me.lblWrtyNotes.Name = "lblWrtyNotes"
        Me.HelpProvider.SetShowHelp(Me.lblWrtyNotes, False)
        Me.lblWrtyNotes.Size = New System.Drawing.Size(90, 13)
        Me.lblWrtyNotes.TabIndex = 32
        Me.lblWrtyNotes.Text = " Warranty Notes  "
        '
        'txtWrtyNotes
        '
        Me.txtWrtyNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DSinvItem, "selInvItem.WrtyNotes", True))
        Me.txtWrtyNotes.Location = New System.Drawing.Point(480, 160)
        Me.txtWrtyNotes.Multiline = True
        Me.txtWrtyNotes.Name = "txtWrtyNotes"
        Me.txtWrtyNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider.SetShowHelp(Me.txtWrtyNotes, False)
        Me.txtWrtyNotes.Size = New System.Drawing.Size(256, 80)
        Me.txtWrtyNotes.TabIndex = 12
        Me.txtWrtyNotes.TabStop = False
        Me.txtWrtyNotes.Tag = "AUTOENABLED"
        '
        'btnExpand
        '
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExpand.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExpand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExpand.Location = New System.Drawing.Point(664, 96)
        Me.btnExpand.Name = "btnExpand"
        Me.HelpProvider.SetShowHelp(Me.btnExpand, False)
        Me.btnExpand.Size = New System.Drawing.Size(75, 23)
        Me.btnExpand.TabIndex = 16
        Me.btnExpand.TabStop = False
        Me.btnExpand.Tag = "AUTOENABLED"
        Me.btnExpand.Text = "Show More"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNotes.Location = New System.Drawing.Point(7, 141)
        Me.lblNotes.Name = "lblNotes"
        Me.HelpProvider.SetShowHelp(Me.lblNotes, False)
        Me.lblNotes.Size = New System.Drawing.Size(44, 13)
        Me.lblNotes.TabIndex = 29
        Me.lblNotes.Text = " Notes  "
        '
        'txtNotes
        '
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DSinvItem, "selInvItem.Notes", True))
        Me.txtNotes.Location = New System.Drawing.Point(8, 160)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider.SetShowHelp(Me.txtNotes, False)
        Me.txtNotes.Size = New System.Drawing.Size(256, 80)
        Me.txtNotes.TabIndex = 11
        Me.txtNotes.TabStop = False
        Me.txtNotes.Tag = "AUTOENABLED"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrice.Location = New System.Drawing.Point(568, 8)
        Me.lblPrice.Name = "lblPrice"
        Me.HelpProvider.SetShowHelp(Me.lblPrice, False)
        Me.lblPrice.Size = New System.Drawing.Size(67, 13)
        Me.lblPrice.TabIndex = 27
        Me.lblPrice.Text = "Purchase $  "
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblCboPurchAt
        '
        Me.lblCboPurchAt.AutoSize = True
        Me.lblCboPurchAt.BackColor = System.Drawing.SystemColors.Control
        Me.lblCboPurchAt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCboPurchAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCboPurchAt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCboPurchAt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCboPurchAt.Location = New System.Drawing.Point(376, 8)
        Me.lblCboPurchAt.Name = "lblCboPurchAt"
        Me.HelpProvider.SetShowHelp(Me.lblCboPurchAt, False)
        Me.lblCboPurchAt.Size = New System.Drawing.Size(93, 13)
        Me.lblCboPurchAt.TabIndex = 26
        Me.lblCboPurchAt.Text = " Purchased From  "
        '
        'lblWarrantyDt
        '
        Me.lblWarrantyDt.BackColor = System.Drawing.SystemColors.Control
        Me.lblWarrantyDt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWarrantyDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblWarrantyDt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWarrantyDt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWarrantyDt.Location = New System.Drawing.Point(472, 48)
        Me.lblWarrantyDt.Name = "lblWarrantyDt"
        Me.HelpProvider.SetShowHelp(Me.lblWarrantyDt, False)
        Me.lblWarrantyDt.Size = New System.Drawing.Size(88, 13)
        Me.lblWarrantyDt.TabIndex = 23
        Me.lblWarrantyDt.Text = " Warranty Ends"
        '
        'lblPurchDt
        '
        Me.lblPurchDt.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchDt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPurchDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPurchDt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPurchDt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPurchDt.Location = New System.Drawing.Point(376, 48)
        Me.lblPurchDt.Name = "lblPurchDt"
        Me.HelpProvider.SetShowHelp(Me.lblPurchDt, False)
        Me.lblPurchDt.Size = New System.Drawing.Size(88, 13)
        Me.lblPurchDt.TabIndex = 21
        Me.lblPurchDt.Text = " Purchased On"
        '
        'lblCboMake
        '
        Me.lblCboMake.AutoSize = True
        Me.lblCboMake.BackColor = System.Drawing.SystemColors.Control
        Me.lblCboMake.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCboMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCboMake.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCboMake.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCboMake.Location = New System.Drawing.Point(8, 48)
        Me.lblCboMake.Name = "lblCboMake"
        Me.HelpProvider.SetShowHelp(Me.lblCboMake, False)
        Me.lblCboMake.Size = New System.Drawing.Size(43, 13)
        Me.lblCboMake.TabIndex = 17
        Me.lblCboMake.Text = " Make  "
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSerial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerial.Location = New System.Drawing.Point(216, 88)
        Me.lblSerial.Name = "lblSerial"
        Me.HelpProvider.SetShowHelp(Me.lblSerial, False)
        Me.lblSerial.Size = New System.Drawing.Size(42, 13)
        Me.lblSerial.TabIndex = 15
        Me.lblSerial.Text = " Serial  "
        '
        'txtSerial
        '
        Me.txtSerial.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DSinvItem, "selInvItem.SerialNumber", True))
        Me.txtSerial.Location = New System.Drawing.Point(216, 104)
        Me.txtSerial.MaxLength = 20
        Me.txtSerial.Name = "txtSerial"
        Me.HelpProvider.SetShowHelp(Me.txtSerial, False)
        Me.txtSerial.Size = New System.Drawing.Size(152, 20)
        Me.txtSerial.TabIndex = 8
        Me.txtSerial.Tag = "AUTOENABLED"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblModel.Location = New System.Drawing.Point(8, 88)
        Me.lblModel.Name = "lblModel"
        Me.HelpProvider.SetShowHelp(Me.lblModel, False)
        Me.lblModel.Size = New System.Drawing.Size(45, 13)
        Me.lblModel.TabIndex = 13
        Me.lblModel.Text = " Model  "
        '
        'txtModel
        '
        Me.txtModel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DSinvItem, "selInvItem.Model", True))
        Me.txtModel.Location = New System.Drawing.Point(8, 104)
        Me.txtModel.MaxLength = 20
        Me.txtModel.Name = "txtModel"
        Me.HelpProvider.SetShowHelp(Me.txtModel, False)
        Me.txtModel.Size = New System.Drawing.Size(200, 20)
        Me.txtModel.TabIndex = 7
        Me.txtModel.Tag = "AUTOENABLED"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(8, 8)
        Me.lblDescription.Name = "lblDescription"
        Me.HelpProvider.SetShowHelp(Me.lblDescription, False)
        Me.lblDescription.Size = New System.Drawing.Size(69, 13)
        Me.lblDescription.TabIndex = 13
        Me.lblDescription.Text = " Description  "
        '
        'txtDescription
        '
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DSinvItem, "selInvItem.Description", True))
        Me.HelpProvider.SetHelpKeyword(Me.txtDescription, "1010")
        Me.HelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider.SetHelpString(Me.txtDescription, "UserInterface")
        Me.txtDescription.Location = New System.Drawing.Point(8, 24)
        Me.txtDescription.MaxLength = 40
        Me.txtDescription.Name = "txtDescription"
        Me.HelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(296, 20)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.Tag = "AUTOENABLED"
        '
        'btnDummy
        '
        Me.btnDummy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDummy.Location = New System.Drawing.Point(16, 560)
        Me.btnDummy.Name = "btnDummy"
        Me.HelpProvider.SetShowHelp(Me.btnDummy, False)
        Me.btnDummy.Size = New System.Drawing.Size(40, 16)
        Me.btnDummy.TabIndex = 51
        Me.btnDummy.Text = "dmy"
        Me.btnDummy.Visible = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter1.Location = New System.Drawing.Point(0, 270)
        Me.Splitter1.Name = "Splitter1"
        Me.HelpProvider.SetShowHelp(Me.Splitter1, False)
        Me.Splitter1.Size = New System.Drawing.Size(758, 3)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'pnlGrid
        '
        Me.pnlGrid.Controls.Add(Me.DataGrid1)
        Me.pnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGrid.Location = New System.Drawing.Point(0, 32)
        Me.pnlGrid.Name = "pnlGrid"
        Me.HelpProvider.SetShowHelp(Me.pnlGrid, False)
        Me.pnlGrid.Size = New System.Drawing.Size(758, 238)
        Me.pnlGrid.TabIndex = 9
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowNavigation = False
        Me.DataGrid1.AlternatingBackColor = System.Drawing.SystemColors.ControlLight
        Me.DataGrid1.CaptionFont = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.DataGrid1.CaptionText = "All Stuff Recorded to Date"
        Me.DataGrid1.CausesValidation = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.DataSource = Me.DSinvItem.MainView
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.PreferredColumnWidth = 0
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.RowHeaderWidth = 15
        Me.HelpProvider.SetShowHelp(Me.DataGrid1, False)
        Me.DataGrid1.Size = New System.Drawing.Size(758, 238)
        Me.DataGrid1.TabIndex = 0
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.DataGrid1.TabStop = False
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AlternatingBackColor = System.Drawing.Color.LightYellow
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dgcID, Me.dgcPFlag, Me.dgcRFlag, Me.dgcNFlag, Me.dgcWFlag, Me.dgcDescription, Me.dgcLocRoom, Me.dgcPurchDt, Me.dgcPurchPrice, Me.dgcRepValue})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "MainView"
        Me.DataGridTableStyle1.PreferredColumnWidth = 0
        Me.DataGridTableStyle1.ReadOnly = True
        Me.DataGridTableStyle1.RowHeaderWidth = 15
        '
        'dgcID
        '
        Me.dgcID.Format = ""
        Me.dgcID.FormatInfo = Nothing
        Me.dgcID.MappingName = "invItemID"
        Me.dgcID.NullText = ""
        Me.dgcID.ReadOnly = True
        Me.dgcID.Width = 0
        '
        'dgcPFlag
        '
        Me.dgcPFlag.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.dgcPFlag.Format = ""
        Me.dgcPFlag.FormatInfo = Nothing
        Me.dgcPFlag.HeaderText = "p"
        Me.dgcPFlag.MappingName = "PFlag"
        Me.dgcPFlag.Width = 15
        '
        'dgcRFlag
        '
        Me.dgcRFlag.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.dgcRFlag.Format = ""
        Me.dgcRFlag.FormatInfo = Nothing
        Me.dgcRFlag.HeaderText = "r"
        Me.dgcRFlag.MappingName = "RFlag"
        Me.dgcRFlag.Width = 15
        '
        'dgcNFlag
        '
        Me.dgcNFlag.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.dgcNFlag.Format = ""
        Me.dgcNFlag.FormatInfo = Nothing
        Me.dgcNFlag.HeaderText = "n"
        Me.dgcNFlag.MappingName = "NFlag"
        Me.dgcNFlag.Width = 15
        '
        'dgcWFlag
        '
        Me.dgcWFlag.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.dgcWFlag.Format = ""
        Me.dgcWFlag.FormatInfo = Nothing
        Me.dgcWFlag.HeaderText = "w"
        Me.dgcWFlag.MappingName = "WFlag"
        Me.dgcWFlag.Width = 15
        '
        'dgcDescription
        '
        Me.dgcDescription.Format = ""
        Me.dgcDescription.FormatInfo = Nothing
        Me.dgcDescription.HeaderText = "Description"
        Me.dgcDescription.MappingName = "Description"
        Me.dgcDescription.NullText = ""
        Me.dgcDescription.ReadOnly = True
        Me.dgcDescription.Width = 226
        '
        'dgcLocRoom
        '
        Me.dgcLocRoom.Format = ""
        Me.dgcLocRoom.FormatInfo = Nothing
        Me.dgcLocRoom.HeaderText = "Location"
        Me.dgcLocRoom.MappingName = "LocRoom"
        Me.dgcLocRoom.Width = 190
        '
        'dgcPurchDt
        '
        Me.dgcPurchDt.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.dgcPurchDt.Format = "MM/dd/yyyy"
        Me.dgcPurchDt.FormatInfo = Nothing
        Me.dgcPurchDt.HeaderText = "Purchased"
        Me.dgcPurchDt.MappingName = "PurchDt"
        Me.dgcPurchDt.NullText = ""
        Me.dgcPurchDt.ReadOnly = True
        Me.dgcPurchDt.Width = 80
        '
        'dgcPurchPrice
        '
        Me.dgcPurchPrice.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.dgcPurchPrice.Format = "$#,##0.00"
        Me.dgcPurchPrice.FormatInfo = Nothing
        Me.dgcPurchPrice.HeaderText = "Purchase Price"
        Me.dgcPurchPrice.MappingName = "PurchPrice"
        Me.dgcPurchPrice.NullText = "$0.00"
        Me.dgcPurchPrice.ReadOnly = True
        Me.dgcPurchPrice.Width = 85
        '
        'dgcRepValue
        '
        Me.dgcRepValue.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.dgcRepValue.Format = "$#,##0.00"
        Me.dgcRepValue.FormatInfo = Nothing
        Me.dgcRepValue.HeaderText = "Replacement"
        Me.dgcRepValue.MappingName = "RepValue"
        Me.dgcRepValue.NullText = "$0.00"
        Me.dgcRepValue.ReadOnly = True
        Me.dgcRepValue.Width = 85
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        Me.ErrorProvider.DataMember = ""
        Me.ErrorProvider.Icon = CType(resources.GetObject("ErrorProvider.Icon"), System.Drawing.Icon)
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 15000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'prtDialog
        '
        Me.prtDialog.AllowPrintToFile = False
        Me.prtDialog.AllowSomePages = True
        Me.prtDialog.Document = Me.PrintDocument1
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnDummy
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(758, 575)
        Me.Controls.Add(Me.pnlGrid)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlTabStrip)
        Me.Controls.Add(Me.pnlToolBar)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnDummy)
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu
        Me.Name = "frmMain"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "HomeStuff"
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlViewStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAllStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.pnlTabStrip.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Information.ResumeLayout(False)
        Me.Information.PerformLayout()
        CType(Me.pbReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSinvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGrid.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
