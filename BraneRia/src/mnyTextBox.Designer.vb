Partial Class mnyTextBox
    Inherits System.Windows.Forms.TextBox

#Region " Windows Form Designer generated code "

    'mnyTextBox overrides dispose to clean up the component list.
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
    Friend WithEvents txtMoney As System.Windows.Forms.TextBox
    Friend WithEvents swDirPicker As System.Windows.Forms.TreeView
    Friend WithEvents swDateBox As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtMoney = New System.Windows.Forms.TextBox
        Me.swDirPicker = New System.Windows.Forms.TreeView
        Me.swDateBox = New System.Windows.Forms.TextBox
        '
        'txtMoney
        '
        Me.txtMoney.Location = New System.Drawing.Point(17, 17)
        Me.txtMoney.Name = "txtMoney"
        Me.txtMoney.TabIndex = 0
        Me.txtMoney.Text = "txtMoney UC"
        '
        'swDirPicker
        '
        Me.swDirPicker.ImageIndex = -1
        Me.swDirPicker.Location = New System.Drawing.Point(216, 17)
        Me.swDirPicker.Name = "swDirPicker"
        Me.swDirPicker.SelectedImageIndex = -1
        Me.swDirPicker.ShowLines = False
        Me.swDirPicker.ShowRootLines = False
        Me.swDirPicker.TabIndex = 0
        '
        'swDateBox
        '
        Me.swDateBox.Location = New System.Drawing.Point(309, 17)
        Me.swDateBox.Name = "swDateBox"
        Me.swDateBox.TabIndex = 0
        Me.swDateBox.Text = "swDateBox"

    End Sub
#End Region

End Class
