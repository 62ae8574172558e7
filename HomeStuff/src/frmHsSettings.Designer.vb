Partial Class frmHsSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents chkTips As System.Windows.Forms.CheckBox
    Friend WithEvents grpPictures As System.Windows.Forms.GroupBox
    Friend WithEvents lblReciepts As System.Windows.Forms.Label
    Friend WithEvents lblItems As System.Windows.Forms.Label
    Friend WithEvents txtRcptsPictDir As System.Windows.Forms.TextBox
    Friend WithEvents txtItemsPictDir As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkStatusTips As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tabSettings As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tabCatMaint As System.Windows.Forms.TabPage
    Friend WithEvents dgStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dgColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents btnUpdSelectors As System.Windows.Forms.Button
    Friend WithEvents dgSelectors As System.Windows.Forms.DataGrid
    Friend WithEvents DSSelectors As System.Data.DataSet
    Friend WithEvents btnDelSelector As System.Windows.Forms.Button
    Friend WithEvents dgKeyColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnCleanUp As System.Windows.Forms.Button
    Friend WithEvents txtSelector As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveSelector As System.Windows.Forms.Button
    Friend WithEvents btnCancelChanges As System.Windows.Forms.Button
    Friend WithEvents chkPrintPreview As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSuppressGraphics As System.Windows.Forms.CheckBox
    Friend WithEvents gboxCategories As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSoftware As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVideo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPublication As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMusic As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGeneric As System.Windows.Forms.RadioButton
    Friend WithEvents gboxSelectors As System.Windows.Forms.GroupBox
    Friend WithEvents radInvRooms As System.Windows.Forms.RadioButton
    Friend WithEvents radInvMfg As System.Windows.Forms.RadioButton
    Friend WithEvents radInvPOS As System.Windows.Forms.RadioButton
    Friend WithEvents radInvLocs As System.Windows.Forms.RadioButton
    Friend WithEvents radInvTypes As System.Windows.Forms.RadioButton
    Friend WithEvents dgCategory As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents chkThumbNails As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents chkUseFilters As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHsSettings))
        Me.pnlSettings = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.tabSettings = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkThumbNails = New System.Windows.Forms.CheckBox
        Me.chkTips = New System.Windows.Forms.CheckBox
        Me.chkStatusTips = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkUseFilters = New System.Windows.Forms.CheckBox
        Me.chkSuppressGraphics = New System.Windows.Forms.CheckBox
        Me.chkPrintPreview = New System.Windows.Forms.CheckBox
        Me.grpPictures = New System.Windows.Forms.GroupBox
        Me.btnDefaults = New System.Windows.Forms.Button
        Me.txtRcptsPictDir = New System.Windows.Forms.TextBox
        Me.lblReciepts = New System.Windows.Forms.Label
        Me.lblItems = New System.Windows.Forms.Label
        Me.txtItemsPictDir = New System.Windows.Forms.TextBox
        Me.tabCatMaint = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gboxSelectors = New System.Windows.Forms.GroupBox
        Me.radInvRooms = New System.Windows.Forms.RadioButton
        Me.radInvMfg = New System.Windows.Forms.RadioButton
        Me.radInvPOS = New System.Windows.Forms.RadioButton
        Me.radInvLocs = New System.Windows.Forms.RadioButton
        Me.radInvTypes = New System.Windows.Forms.RadioButton
        Me.gboxCategories = New System.Windows.Forms.GroupBox
        Me.rdoSoftware = New System.Windows.Forms.RadioButton
        Me.rdoVideo = New System.Windows.Forms.RadioButton
        Me.rdoPublication = New System.Windows.Forms.RadioButton
        Me.rdoMusic = New System.Windows.Forms.RadioButton
        Me.rdoGeneric = New System.Windows.Forms.RadioButton
        Me.btnCancelChanges = New System.Windows.Forms.Button
        Me.btnSaveSelector = New System.Windows.Forms.Button
        Me.txtSelector = New System.Windows.Forms.TextBox
        Me.btnCleanUp = New System.Windows.Forms.Button
        Me.btnDelSelector = New System.Windows.Forms.Button
        Me.btnUpdSelectors = New System.Windows.Forms.Button
        Me.dgSelectors = New System.Windows.Forms.DataGrid
        Me.dgStyle = New System.Windows.Forms.DataGridTableStyle
        Me.dgKeyColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgCategory = New System.Windows.Forms.DataGridTextBoxColumn
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DSSelectors = New System.Data.DataSet
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.pnlSettings.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpPictures.SuspendLayout()
        Me.tabCatMaint.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gboxSelectors.SuspendLayout()
        Me.gboxCategories.SuspendLayout()
        CType(Me.dgSelectors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSelectors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSettings
        '
        Me.pnlSettings.Controls.Add(Me.btnHelp)
        Me.pnlSettings.Controls.Add(Me.lblMsg)
        Me.pnlSettings.Controls.Add(Me.btnApply)
        Me.pnlSettings.Controls.Add(Me.btnClose)
        Me.pnlSettings.Controls.Add(Me.tabSettings)
        Me.pnlSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSettings.Location = New System.Drawing.Point(0, 0)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(519, 390)
        Me.pnlSettings.TabIndex = 1
        '
        'btnHelp
        '
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.btnHelp, "2036")
        Me.HelpProvider.SetHelpNavigator(Me.btnHelp, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnHelp.Location = New System.Drawing.Point(248, 360)
        Me.btnHelp.Name = "btnHelp"
        Me.HelpProvider.SetShowHelp(Me.btnHelp, True)
        Me.btnHelp.Size = New System.Drawing.Size(80, 23)
        Me.btnHelp.TabIndex = 15
        Me.btnHelp.Text = "Help"
        Me.ToolTip.SetToolTip(Me.btnHelp, "Need any explanations?")
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(16, 360)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(216, 24)
        Me.lblMsg.TabIndex = 14
        Me.lblMsg.Text = "lblMsg"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(336, 360)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 23)
        Me.btnApply.TabIndex = 13
        Me.btnApply.Text = "Apply"
        Me.ToolTip.SetToolTip(Me.btnApply, "Will apply the changes you make without closing the panel.")
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(424, 360)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.ToolTip.SetToolTip(Me.btnClose, "Will apply changes and close the panel.")
        '
        'tabSettings
        '
        Me.tabSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabSettings.Controls.Add(Me.tabGeneral)
        Me.tabSettings.Controls.Add(Me.tabCatMaint)
        Me.HelpProvider.SetHelpKeyword(Me.tabSettings, "")
        Me.HelpProvider.SetHelpString(Me.tabSettings, "")
        Me.tabSettings.Location = New System.Drawing.Point(8, 14)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.tabSettings, True)
        Me.tabSettings.Size = New System.Drawing.Size(504, 336)
        Me.tabSettings.TabIndex = 1
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.GroupBox3)
        Me.tabGeneral.Controls.Add(Me.GroupBox2)
        Me.tabGeneral.Controls.Add(Me.grpPictures)
        Me.HelpProvider.SetHelpKeyword(Me.tabGeneral, "")
        Me.tabGeneral.Location = New System.Drawing.Point(4, 21)
        Me.tabGeneral.Name = "tabGeneral"
        Me.HelpProvider.SetShowHelp(Me.tabGeneral, True)
        Me.tabGeneral.Size = New System.Drawing.Size(496, 311)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkThumbNails)
        Me.GroupBox3.Controls.Add(Me.chkTips)
        Me.GroupBox3.Controls.Add(Me.chkStatusTips)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(24, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "User Interface"
        '
        'chkThumbNails
        '
        Me.chkThumbNails.Location = New System.Drawing.Point(16, 64)
        Me.chkThumbNails.Name = "chkThumbNails"
        Me.chkThumbNails.Size = New System.Drawing.Size(136, 16)
        Me.chkThumbNails.TabIndex = 2
        Me.chkThumbNails.Text = "Generate thumbnails"
        '
        'chkTips
        '
        Me.chkTips.Location = New System.Drawing.Point(16, 16)
        Me.chkTips.Name = "chkTips"
        Me.chkTips.Size = New System.Drawing.Size(112, 16)
        Me.chkTips.TabIndex = 1
        Me.chkTips.Text = "Show tool tips"
        Me.ToolTip.SetToolTip(Me.chkTips, "Enable/Disable Tool Tips.")
        '
        'chkStatusTips
        '
        Me.chkStatusTips.Location = New System.Drawing.Point(16, 40)
        Me.chkStatusTips.Name = "chkStatusTips"
        Me.chkStatusTips.Size = New System.Drawing.Size(144, 16)
        Me.chkStatusTips.TabIndex = 0
        Me.chkStatusTips.Text = "Show status bar tips"
        Me.ToolTip.SetToolTip(Me.chkStatusTips, "Enable/Disable Status Bar messages.")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkUseFilters)
        Me.GroupBox2.Controls.Add(Me.chkSuppressGraphics)
        Me.GroupBox2.Controls.Add(Me.chkPrintPreview)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(264, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Reporting"
        '
        'chkUseFilters
        '
        Me.chkUseFilters.Location = New System.Drawing.Point(8, 64)
        Me.chkUseFilters.Name = "chkUseFilters"
        Me.chkUseFilters.Size = New System.Drawing.Size(104, 16)
        Me.chkUseFilters.TabIndex = 10
        Me.chkUseFilters.Text = "Use filters"
        '
        'chkSuppressGraphics
        '
        Me.chkSuppressGraphics.Location = New System.Drawing.Point(8, 40)
        Me.chkSuppressGraphics.Name = "chkSuppressGraphics"
        Me.chkSuppressGraphics.Size = New System.Drawing.Size(144, 16)
        Me.chkSuppressGraphics.TabIndex = 9
        Me.chkSuppressGraphics.Text = "Suppress graphics"
        Me.ToolTip.SetToolTip(Me.chkSuppressGraphics, "Allows you to use a printer that does not support graphics.")
        '
        'chkPrintPreview
        '
        Me.chkPrintPreview.Location = New System.Drawing.Point(8, 16)
        Me.chkPrintPreview.Name = "chkPrintPreview"
        Me.chkPrintPreview.Size = New System.Drawing.Size(144, 16)
        Me.chkPrintPreview.TabIndex = 8
        Me.chkPrintPreview.Text = "Preview before printing"
        Me.ToolTip.SetToolTip(Me.chkPrintPreview, "Enables/Disables viewing a report before printing it.")
        '
        'grpPictures
        '
        Me.grpPictures.Controls.Add(Me.btnDefaults)
        Me.grpPictures.Controls.Add(Me.txtRcptsPictDir)
        Me.grpPictures.Controls.Add(Me.lblReciepts)
        Me.grpPictures.Controls.Add(Me.lblItems)
        Me.grpPictures.Controls.Add(Me.txtItemsPictDir)
        Me.grpPictures.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPictures.Location = New System.Drawing.Point(24, 152)
        Me.grpPictures.Name = "grpPictures"
        Me.grpPictures.Size = New System.Drawing.Size(440, 128)
        Me.grpPictures.TabIndex = 7
        Me.grpPictures.TabStop = False
        Me.grpPictures.Text = "File Locations"
        '
        'btnDefaults
        '
        Me.btnDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefaults.Location = New System.Drawing.Point(272, 88)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(152, 23)
        Me.btnDefaults.TabIndex = 16
        Me.btnDefaults.Text = "Reset Repository Default"
        Me.ToolTip.SetToolTip(Me.btnDefaults, "Resets the file repository root to the application directory")
        '
        'txtRcptsPictDir
        '
        Me.txtRcptsPictDir.Enabled = False
        Me.txtRcptsPictDir.Location = New System.Drawing.Point(88, 56)
        Me.txtRcptsPictDir.Name = "txtRcptsPictDir"
        Me.txtRcptsPictDir.Size = New System.Drawing.Size(336, 20)
        Me.txtRcptsPictDir.TabIndex = 1
        Me.txtRcptsPictDir.Text = "txtRcptsPictDir"
        Me.ToolTip.SetToolTip(Me.txtRcptsPictDir, "Directory where scans of your receipts will be saved by the application. See help" & _
                " for more details.")
        '
        'lblReciepts
        '
        Me.lblReciepts.AutoSize = True
        Me.lblReciepts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblReciepts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReciepts.Location = New System.Drawing.Point(8, 60)
        Me.lblReciepts.Name = "lblReciepts"
        Me.lblReciepts.Size = New System.Drawing.Size(80, 13)
        Me.lblReciepts.TabIndex = 10
        Me.lblReciepts.Text = "Receipt Scans:"
        '
        'lblItems
        '
        Me.lblItems.AutoSize = True
        Me.lblItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItems.Location = New System.Drawing.Point(8, 28)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(71, 13)
        Me.lblItems.TabIndex = 8
        Me.lblItems.Text = "Item Pictures:"
        '
        'txtItemsPictDir
        '
        Me.txtItemsPictDir.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.txtItemsPictDir, "")
        Me.txtItemsPictDir.Location = New System.Drawing.Point(88, 24)
        Me.txtItemsPictDir.Name = "txtItemsPictDir"
        Me.HelpProvider.SetShowHelp(Me.txtItemsPictDir, True)
        Me.txtItemsPictDir.Size = New System.Drawing.Size(336, 20)
        Me.txtItemsPictDir.TabIndex = 0
        Me.txtItemsPictDir.Text = "txtItemsPictDir"
        Me.ToolTip.SetToolTip(Me.txtItemsPictDir, "Directory where pictures of your items will be saved by the application. See help " & _
                "for more details.")
        '
        'tabCatMaint
        '
        Me.tabCatMaint.Controls.Add(Me.GroupBox1)
        Me.tabCatMaint.Location = New System.Drawing.Point(4, 21)
        Me.tabCatMaint.Name = "tabCatMaint"
        Me.tabCatMaint.Size = New System.Drawing.Size(496, 311)
        Me.tabCatMaint.TabIndex = 1
        Me.tabCatMaint.Text = "Maintenance"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gboxSelectors)
        Me.GroupBox1.Controls.Add(Me.gboxCategories)
        Me.GroupBox1.Controls.Add(Me.btnCancelChanges)
        Me.GroupBox1.Controls.Add(Me.btnSaveSelector)
        Me.GroupBox1.Controls.Add(Me.txtSelector)
        Me.GroupBox1.Controls.Add(Me.btnCleanUp)
        Me.GroupBox1.Controls.Add(Me.btnDelSelector)
        Me.GroupBox1.Controls.Add(Me.btnUpdSelectors)
        Me.GroupBox1.Controls.Add(Me.dgSelectors)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 296)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection Editor"
        Me.ToolTip.SetToolTip(Me.GroupBox1, "Selection Editor - Allows you to change most of the values seen in the pull down" & _
                " menus shown in the user interface.")
        '
        'gboxSelectors
        '
        Me.gboxSelectors.Controls.Add(Me.radInvRooms)
        Me.gboxSelectors.Controls.Add(Me.radInvMfg)
        Me.gboxSelectors.Controls.Add(Me.radInvPOS)
        Me.gboxSelectors.Controls.Add(Me.radInvLocs)
        Me.gboxSelectors.Controls.Add(Me.radInvTypes)
        Me.gboxSelectors.Location = New System.Drawing.Point(216, 16)
        Me.gboxSelectors.Name = "gboxSelectors"
        Me.gboxSelectors.Size = New System.Drawing.Size(120, 240)
        Me.gboxSelectors.TabIndex = 13
        Me.gboxSelectors.TabStop = False
        Me.gboxSelectors.Text = "Selectors"
        '
        'radInvRooms
        '
        Me.radInvRooms.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInvRooms.Location = New System.Drawing.Point(8, 64)
        Me.radInvRooms.Name = "radInvRooms"
        Me.radInvRooms.Size = New System.Drawing.Size(104, 24)
        Me.radInvRooms.TabIndex = 16
        Me.radInvRooms.Text = "Rooms"
        Me.ToolTip.SetToolTip(Me.radInvRooms, "Lists Rooms selectors in Selections Grid")
        '
        'radInvMfg
        '
        Me.radInvMfg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInvMfg.Location = New System.Drawing.Point(8, 112)
        Me.radInvMfg.Name = "radInvMfg"
        Me.radInvMfg.Size = New System.Drawing.Size(96, 24)
        Me.radInvMfg.TabIndex = 15
        Me.radInvMfg.Text = "Manufacturers"
        Me.ToolTip.SetToolTip(Me.radInvMfg, "Lists Manufacturer selectors in Selections Grid")
        '
        'radInvPOS
        '
        Me.radInvPOS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInvPOS.Location = New System.Drawing.Point(8, 88)
        Me.radInvPOS.Name = "radInvPOS"
        Me.radInvPOS.Size = New System.Drawing.Size(96, 24)
        Me.radInvPOS.TabIndex = 14
        Me.radInvPOS.Text = "Retailers"
        Me.ToolTip.SetToolTip(Me.radInvPOS, "Lists Retailer selectors in Selections Grid")
        '
        'radInvLocs
        '
        Me.radInvLocs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInvLocs.Location = New System.Drawing.Point(8, 40)
        Me.radInvLocs.Name = "radInvLocs"
        Me.radInvLocs.Size = New System.Drawing.Size(96, 24)
        Me.radInvLocs.TabIndex = 13
        Me.radInvLocs.Text = "Locations"
        Me.ToolTip.SetToolTip(Me.radInvLocs, "Lists Locations selectors in Selections Grid")
        '
        'radInvTypes
        '
        Me.radInvTypes.Checked = True
        Me.radInvTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInvTypes.Location = New System.Drawing.Point(8, 16)
        Me.radInvTypes.Name = "radInvTypes"
        Me.radInvTypes.Size = New System.Drawing.Size(96, 24)
        Me.radInvTypes.TabIndex = 12
        Me.radInvTypes.TabStop = True
        Me.radInvTypes.Text = "Item Types"
        Me.ToolTip.SetToolTip(Me.radInvTypes, "Lists Item Type selectors in Selections Grid")
        '
        'gboxCategories
        '
        Me.gboxCategories.Controls.Add(Me.rdoSoftware)
        Me.gboxCategories.Controls.Add(Me.rdoVideo)
        Me.gboxCategories.Controls.Add(Me.rdoPublication)
        Me.gboxCategories.Controls.Add(Me.rdoMusic)
        Me.gboxCategories.Controls.Add(Me.rdoGeneric)
        Me.gboxCategories.Location = New System.Drawing.Point(344, 16)
        Me.gboxCategories.Name = "gboxCategories"
        Me.gboxCategories.Size = New System.Drawing.Size(128, 144)
        Me.gboxCategories.TabIndex = 12
        Me.gboxCategories.TabStop = False
        Me.gboxCategories.Text = "Categories"
        '
        'rdoSoftware
        '
        Me.rdoSoftware.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSoftware.Location = New System.Drawing.Point(16, 112)
        Me.rdoSoftware.Name = "rdoSoftware"
        Me.rdoSoftware.Size = New System.Drawing.Size(104, 24)
        Me.rdoSoftware.TabIndex = 5
        Me.rdoSoftware.Text = "Software"
        '
        'rdoVideo
        '
        Me.rdoVideo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoVideo.Location = New System.Drawing.Point(16, 88)
        Me.rdoVideo.Name = "rdoVideo"
        Me.rdoVideo.Size = New System.Drawing.Size(104, 24)
        Me.rdoVideo.TabIndex = 4
        Me.rdoVideo.Text = "Video/Movie"
        '
        'rdoPublication
        '
        Me.rdoPublication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoPublication.Location = New System.Drawing.Point(16, 64)
        Me.rdoPublication.Name = "rdoPublication"
        Me.rdoPublication.Size = New System.Drawing.Size(104, 24)
        Me.rdoPublication.TabIndex = 3
        Me.rdoPublication.Text = "Publication"
        '
        'rdoMusic
        '
        Me.rdoMusic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoMusic.Location = New System.Drawing.Point(16, 40)
        Me.rdoMusic.Name = "rdoMusic"
        Me.rdoMusic.Size = New System.Drawing.Size(104, 24)
        Me.rdoMusic.TabIndex = 1
        Me.rdoMusic.Text = "Music"
        '
        'rdoGeneric
        '
        Me.rdoGeneric.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoGeneric.Location = New System.Drawing.Point(16, 16)
        Me.rdoGeneric.Name = "rdoGeneric"
        Me.rdoGeneric.Size = New System.Drawing.Size(104, 25)
        Me.rdoGeneric.TabIndex = 0
        Me.rdoGeneric.Text = "Generic Item"
        '
        'btnCancelChanges
        '
        Me.btnCancelChanges.Enabled = False
        Me.btnCancelChanges.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancelChanges.Location = New System.Drawing.Point(352, 264)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.Size = New System.Drawing.Size(120, 23)
        Me.btnCancelChanges.TabIndex = 10
        Me.btnCancelChanges.Text = "Cancel"
        Me.ToolTip.SetToolTip(Me.btnCancelChanges, "Cancels changes you have made to the Selections Grid.")
        '
        'btnSaveSelector
        '
        Me.btnSaveSelector.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveSelector.Location = New System.Drawing.Point(200, 264)
        Me.btnSaveSelector.Name = "btnSaveSelector"
        Me.btnSaveSelector.Size = New System.Drawing.Size(32, 23)
        Me.btnSaveSelector.TabIndex = 9
        Me.btnSaveSelector.Text = "OK"
        Me.ToolTip.SetToolTip(Me.btnSaveSelector, "Save your edited selector into the Selections Grid - Need to save changes to make" & _
                " the change permanent.")
        '
        'txtSelector
        '
        Me.txtSelector.Location = New System.Drawing.Point(16, 264)
        Me.txtSelector.Name = "txtSelector"
        Me.txtSelector.Size = New System.Drawing.Size(184, 20)
        Me.txtSelector.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.txtSelector, "Use this field to edit the selector that is highlighted in the Selections Grid")
        '
        'btnCleanUp
        '
        Me.btnCleanUp.Enabled = False
        Me.btnCleanUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCleanUp.Location = New System.Drawing.Point(352, 192)
        Me.btnCleanUp.Name = "btnCleanUp"
        Me.btnCleanUp.Size = New System.Drawing.Size(120, 24)
        Me.btnCleanUp.TabIndex = 7
        Me.btnCleanUp.Text = "Clean Up Selectors"
        Me.ToolTip.SetToolTip(Me.btnCleanUp, "Enabled when there are selectors that are not attached to any item (orphans)")
        '
        'btnDelSelector
        '
        Me.btnDelSelector.Enabled = False
        Me.btnDelSelector.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelSelector.Location = New System.Drawing.Point(352, 216)
        Me.btnDelSelector.Name = "btnDelSelector"
        Me.btnDelSelector.Size = New System.Drawing.Size(120, 23)
        Me.btnDelSelector.TabIndex = 6
        Me.btnDelSelector.Text = "Remove Selector"
        Me.ToolTip.SetToolTip(Me.btnDelSelector, "Allows you to permanently delete a selector with appropriate dialogs to help you " & _
                "make the correct decisions.")
        '
        'btnUpdSelectors
        '
        Me.btnUpdSelectors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdSelectors.Location = New System.Drawing.Point(352, 240)
        Me.btnUpdSelectors.Name = "btnUpdSelectors"
        Me.btnUpdSelectors.Size = New System.Drawing.Size(120, 23)
        Me.btnUpdSelectors.TabIndex = 5
        Me.btnUpdSelectors.Text = "Save Changes"
        Me.ToolTip.SetToolTip(Me.btnUpdSelectors, "When this button is on, there are pending changes that will not be saved unless y" & _
                "ou click on Save Changes. This will make your changes permanent.")
        '
        'dgSelectors
        '
        Me.dgSelectors.AllowNavigation = False
        Me.dgSelectors.AllowSorting = False
        Me.dgSelectors.AlternatingBackColor = System.Drawing.Color.LightYellow
        Me.dgSelectors.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSelectors.CaptionText = "Selections"
        Me.dgSelectors.ColumnHeadersVisible = False
        Me.dgSelectors.DataMember = ""
        Me.dgSelectors.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSelectors.Location = New System.Drawing.Point(16, 24)
        Me.dgSelectors.Name = "dgSelectors"
        Me.dgSelectors.ReadOnly = True
        Me.dgSelectors.RowHeadersVisible = False
        Me.dgSelectors.RowHeaderWidth = 15
        Me.dgSelectors.Size = New System.Drawing.Size(184, 232)
        Me.dgSelectors.TabIndex = 0
        Me.dgSelectors.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgStyle})
        Me.ToolTip.SetToolTip(Me.dgSelectors, "This is a list of available selectors in the category selected by the radio butto" & _
                "ns on the right.")
        '
        'dgStyle
        '
        Me.dgStyle.AllowSorting = False
        Me.dgStyle.AlternatingBackColor = System.Drawing.Color.LightYellow
        Me.dgStyle.ColumnHeadersVisible = False
        Me.dgStyle.DataGrid = Me.dgSelectors
        Me.dgStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dgKeyColumn, Me.dgColumn, Me.dgCategory})
        Me.dgStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgStyle.RowHeadersVisible = False
        Me.dgStyle.RowHeaderWidth = 15
        '
        'dgKeyColumn
        '
        Me.dgKeyColumn.Format = ""
        Me.dgKeyColumn.FormatInfo = Nothing
        Me.dgKeyColumn.ReadOnly = True
        Me.dgKeyColumn.Width = 0
        '
        'dgColumn
        '
        Me.dgColumn.Format = ""
        Me.dgColumn.FormatInfo = Nothing
        Me.dgColumn.NullText = "<New>"
        Me.dgColumn.Width = 75
        '
        'dgCategory
        '
        Me.dgCategory.Format = ""
        Me.dgCategory.FormatInfo = Nothing
        Me.dgCategory.NullText = ""
        Me.dgCategory.Width = 0
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        Me.ErrProvider.DataMember = ""
        Me.ErrProvider.Icon = CType(resources.GetObject("ErrProvider.Icon"), System.Drawing.Icon)
        '
        'DSSelectors
        '
        Me.DSSelectors.DataSetName = "NewDataSet"
        Me.DSSelectors.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "HomeStuff.chm"
        '
        'frmHsSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(519, 390)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHsSettings"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.pnlSettings.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grpPictures.ResumeLayout(False)
        Me.grpPictures.PerformLayout()
        Me.tabCatMaint.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gboxSelectors.ResumeLayout(False)
        Me.gboxCategories.ResumeLayout(False)
        CType(Me.dgSelectors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSelectors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
