''' <summary>
''' One form that puts each BraneRia part to use.
''' </summary>
Public Class frmExample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the three controls declared WithEvents can have the Handles clauses below bind to their
    ''' events; the other controls are only set and read.
    ''' </summary>
    Private WithEvents cboRoom As New AutoTypeCombo
    Private txtPrice As New mnyTextBox
    Private txtBought As New swDateBox
    Private WithEvents dirPicker As New swDirPicker
    Private WithEvents btnView As New Button
    Private picThumb As New PictureBox
    Private lblFolder As New Label
    Private mUtil As New swUtilities

    Public Shared Sub Main()
        Application.Run(New frmExample)
    End Sub

    Public Sub New()
        Me.Text = "BraneRia example"
        Me.ClientSize = New Size(480, 380)
        ' AddRow puts each caption at left 10 and its control at left 85, so the rows are 30 apart
        ' from top 10 down to the picker at 100.
        AddRow("Room", cboRoom, 10)
        AddRow("Price", txtPrice, 40)
        AddRow("Bought", txtBought, 70)
        AddRow("Folder", dirPicker, 100)
        ' The picker is set to 180 high after AddRow, so it reaches 280 and the folder label row
        ' starts below it at 290.
        dirPicker.Size = New Size(200, 180)
        AddRow("", lblFolder, 290)
        lblFolder.Width = 360
        AddRow("Key", New Label With {.Text = New DepGen().StandardKey("HomeStuff", 1234, 16), .Width = 200}, 320)
        btnView.Text = "View picture..."
        btnView.SetBounds(300, 10, 170, 25)
        picThumb.SetBounds(300, 45, 170, 170)
        picThumb.SizeMode = PictureBoxSizeMode.CenterImage
        Me.Controls.AddRange(New Control() {btnView, picThumb})

        Dim rooms As New ArrayList
        For Each s As String In New String() {"Kitchen", "Garage", "Living Room", "Bedroom", "Attic"}
            ' Each room is added with its first three letters in upper case as the second value,
            ' e.g. "Living Room" gives "LIV".
            rooms.Add(New swCboItem(s, s.Substring(0, 3).ToUpper))
        Next
        ' The combo is initialized only after the list is filled, so it gets all five rooms.
        cboRoom.swInitialize(rooms)
        txtPrice.Value = 249.99D
        txtBought.Value = Today
        dirPicker.swInitialize()
    End Sub

    Private Sub AddRow(ByVal Caption As String, ByVal ctl As Control, ByVal Top As Integer)
        Me.Controls.Add(New Label With {.Text = Caption, .Left = 10, .Top = Top + 3, .Width = 70})
        ctl.Left = 85
        ctl.Top = Top
        Me.Controls.Add(ctl)
    End Sub

    Private Sub cboRoom_swNewCboItemAdded(ByVal ItemName As String) Handles cboRoom.swNewCboItemAdded
        ' A newly typed name is added with its whole name in upper case, not the three-letter form
        ' used at startup.
        cboRoom.swAddItem(New swCboItem(ItemName, ItemName.ToUpper))
    End Sub

    Private Sub dirPicker_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles dirPicker.AfterSelect
        lblFolder.Text = dirPicker.swDirName
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnView.Click
        Dim ofd As New OpenFileDialog With {.Filter = "Pictures|*.jpg;*.png;*.bmp;*.gif"}
        ' Cancelling leaves the current thumbnail and opens no viewer.
        If ofd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The thumbnail is asked for at 160 by 160, so it fits inside the 170 by 170 box that
        ' centers it.
        picThumb.Image = mUtil.GenThumbNail(ofd.FileName, 160, 160)
        Dim viewer As New swPictView(ofd.FileName, ofd.FileName)
        viewer.Show()
    End Sub

End Class
