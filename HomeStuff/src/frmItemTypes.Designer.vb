<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemTypes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents rdoGeneric As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMusic As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gboxCategories As System.Windows.Forms.GroupBox
    Friend WithEvents rdoPublication As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVideo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSoftware As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.gboxCategories = New System.Windows.Forms.GroupBox
        Me.rdoSoftware = New System.Windows.Forms.RadioButton
        Me.rdoVideo = New System.Windows.Forms.RadioButton
        Me.rdoPublication = New System.Windows.Forms.RadioButton
        Me.rdoMusic = New System.Windows.Forms.RadioButton
        Me.rdoGeneric = New System.Windows.Forms.RadioButton
        Me.gboxCategories.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 88)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(32, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(128, 256)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Add it!"
        '
        'gboxCategories
        '
        Me.gboxCategories.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoSoftware, Me.rdoVideo, Me.rdoPublication, Me.rdoMusic, Me.rdoGeneric})
        Me.gboxCategories.Location = New System.Drawing.Point(32, 96)
        Me.gboxCategories.Name = "gboxCategories"
        Me.gboxCategories.Size = New System.Drawing.Size(176, 144)
        Me.gboxCategories.TabIndex = 3
        Me.gboxCategories.TabStop = False
        Me.gboxCategories.Text = "Categories"
        '
        'rdoSoftware
        '
        Me.rdoSoftware.Location = New System.Drawing.Point(16, 112)
        Me.rdoSoftware.Name = "rdoSoftware"
        Me.rdoSoftware.TabIndex = 5
        Me.rdoSoftware.Text = "Software"
        '
        'rdoVideo
        '
        Me.rdoVideo.Location = New System.Drawing.Point(16, 88)
        Me.rdoVideo.Name = "rdoVideo"
        Me.rdoVideo.TabIndex = 4
        Me.rdoVideo.Text = "Video/Movie"
        '
        'rdoPublication
        '
        Me.rdoPublication.Location = New System.Drawing.Point(16, 64)
        Me.rdoPublication.Name = "rdoPublication"
        Me.rdoPublication.TabIndex = 3
        Me.rdoPublication.Text = "Publication"
        '
        'rdoMusic
        '
        Me.rdoMusic.Location = New System.Drawing.Point(16, 40)
        Me.rdoMusic.Name = "rdoMusic"
        Me.rdoMusic.TabIndex = 1
        Me.rdoMusic.Text = "Music"
        '
        'rdoGeneric
        '
        Me.rdoGeneric.Checked = True
        Me.rdoGeneric.Location = New System.Drawing.Point(16, 16)
        Me.rdoGeneric.Name = "rdoGeneric"
        Me.rdoGeneric.TabIndex = 0
        Me.rdoGeneric.TabStop = True
        Me.rdoGeneric.Text = "Generic Item"
        '
        'frmItemTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(234, 296)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.gboxCategories, Me.Button2, Me.btnCancel, Me.Label1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmItemTypes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adding an Item Type..."
        Me.gboxCategories.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
