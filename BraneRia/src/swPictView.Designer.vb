<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class swPictView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Workspace As System.Windows.Forms.Panel
    Friend WithEvents PictBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnSmaller As System.Windows.Forms.Button
    Friend WithEvents btnBigger As System.Windows.Forms.Button
    Friend WithEvents btnFitScreen As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(swPictView))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnFitScreen = New System.Windows.Forms.Button
        Me.btnBigger = New System.Windows.Forms.Button
        Me.btnSmaller = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.PictBox = New System.Windows.Forms.PictureBox
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.Workspace = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Workspace.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnReset, Me.btnFitScreen, Me.btnBigger, Me.btnSmaller, Me.btnClose})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(295, 33)
        Me.Panel1.TabIndex = 1
        '
        'btnReset
        '
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReset.Location = New System.Drawing.Point(177, 6)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(58, 23)
        Me.btnReset.TabIndex = 5
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset"
        '
        'btnFitScreen
        '
        Me.btnFitScreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFitScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFitScreen.Location = New System.Drawing.Point(119, 6)
        Me.btnFitScreen.Name = "btnFitScreen"
        Me.btnFitScreen.Size = New System.Drawing.Size(58, 23)
        Me.btnFitScreen.TabIndex = 4
        Me.btnFitScreen.TabStop = False
        Me.btnFitScreen.Text = "Fit"
        '
        'btnBigger
        '
        Me.btnBigger.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBigger.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBigger.Location = New System.Drawing.Point(61, 6)
        Me.btnBigger.Name = "btnBigger"
        Me.btnBigger.Size = New System.Drawing.Size(58, 23)
        Me.btnBigger.TabIndex = 3
        Me.btnBigger.TabStop = False
        Me.btnBigger.Text = "Bigger"
        '
        'btnSmaller
        '
        Me.btnSmaller.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSmaller.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSmaller.Location = New System.Drawing.Point(3, 6)
        Me.btnSmaller.Name = "btnSmaller"
        Me.btnSmaller.Size = New System.Drawing.Size(58, 23)
        Me.btnSmaller.TabIndex = 2
        Me.btnSmaller.TabStop = False
        Me.btnSmaller.Text = "Smaller"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(234, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(58, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'PictBox
        '
        Me.PictBox.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.PictBox.Name = "PictBox"
        Me.PictBox.Size = New System.Drawing.Size(225, 225)
        Me.PictBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictBox.TabIndex = 2
        Me.PictBox.TabStop = False
        '
        'Workspace
        '
        Me.Workspace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Workspace.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictBox})
        Me.Workspace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Workspace.Name = "Workspace"
        Me.Workspace.Size = New System.Drawing.Size(295, 236)
        Me.Workspace.TabIndex = 3
        '
        'swPictView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(295, 269)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Workspace, Me.Panel1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "swPictView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Picture"
        Me.Panel1.ResumeLayout(False)
        Me.Workspace.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
