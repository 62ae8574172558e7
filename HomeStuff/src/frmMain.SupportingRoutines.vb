Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports CrystalDecisions.Shared

Imports BraneRia

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the item grid, the single-item edit table and the buttons in step while the user
    ''' browses, adds, filters and edits. When a row is chosen, SetSelectionBar clamps the row index
    ''' into the view. SyncGridToCurrentRow then reloads selInvItem from the ID in that row's first
    ''' column and reopens it for editing, after which error icons are cleared, the bar is repainted
    ''' and the unbound controls are synced. The shared fields ActiveRow and InvitemID carry the
    ''' chosen row and item between these steps, so they must be set before any fetch runs. Field
    ''' Enter handlers post hints to the status bar, Validating handlers and ValidateFields check
    ''' input through the error provider, and menu handlers flip boolean settings in APPSETTINGS and
    ''' mirror them in check marks.
    ''' </summary>
    Private Sub EnableDatagrid()
        If TRACE Then TMsg("Supporting Routines: EnableDatagrid")
        'This routine sets the control flags to the unfiltered state.
        DataGrid1.Enabled = True
        ' Restores the first table style to system colours, with alternate rows in the Info
        ' colour; indexing TableStyles(0) requires the grid to have at least one table style.
        With DataGrid1.TableStyles(0)
            .BackColor = SystemColors.Window
            .AlternatingBackColor = SystemColors.Info
            .ForeColor = SystemColors.ControlText
            .HeaderForeColor = SystemColors.ControlText
        End With
    End Sub

    ''' <summary>
    ''' Turns off every filter and search control together; EnableFiltering is its exact mirror, so
    ''' a control added to one list belongs in the other as well.
    ''' </summary>
    Private Sub DisableFiltering()
        If TRACE Then TMsg("Supporting Routines: DisableFiltering")
        btnResetFilter.Enabled = False
        cboFilterItemTypes.Enabled = False
        cboFilterLocation.Enabled = False
        cboFilterRooms.Enabled = False
        cboFilterCategories.Enabled = False
        txtSearch.Enabled = False
        btnSearchGo.Enabled = False
    End Sub

    Private Sub EnableFiltering()
        If TRACE Then TMsg("Supporting Routines: EnableFiltering")
        btnResetFilter.Enabled = True
        cboFilterItemTypes.Enabled = True
        cboFilterLocation.Enabled = True
        cboFilterRooms.Enabled = True
        cboFilterCategories.Enabled = True
        txtSearch.Enabled = True
        btnSearchGo.Enabled = True
    End Sub

    ''' <summary>
    ''' With no argument the row comes from the grid's current cell, otherwise the caller's row is
    ''' used. The result is then clamped: a negative row becomes 0, and a row at or past the view's
    ''' count becomes 0 when ViewIsFiltered reports True, or the last row otherwise. With 5 rows
    ''' unfiltered, a request for 7 gives 4; with the same count filtered, it gives 0.
    ''' </summary>
    Private Sub SetSelectionBar(Optional ByVal RowNumber As Integer = -1)
        If TRACE Then TMsg("Supporting Routines: SetSelectionBar")
        'Paints the bar in the grid.
        If RowNumber = -1 Then
            ActiveRow = DataGrid1.CurrentCell.RowNumber
        Else
            ActiveRow = RowNumber
        End If
        Select Case ActiveRow
            ' Row zero is already in range and stays as it is.
            Case 0  'This condition occurs when the grid loses focus...if...then..could be used too?...When the control stops, the selection bar moves to.
                ActiveRow = 0
            Case Is < 0
                ActiveRow = 0
            ' An empty, unfiltered view makes this branch produce -1 (a count of 0 minus 1).
            Case Is >= DSinvItem.MainView.Count
                If ViewIsFiltered() Then
                    ActiveRow = 0
                Else
                    ActiveRow = DSinvItem.MainView.Count - 1
                End If
        End Select
        ' The item is fetched before the error icons are cleared, the bar is painted and the
        ' unbound controls are synced, so those later steps all work on the row just loaded;
        ' DoEvents lets pending window messages run in between.
        SyncGridToCurrentRow()
        Application.DoEvents()
        KillErrorMessages()
        PaintSelectionBar()
        SyncUnboundControls()
        ' Shown only while the StatusBarTips setting is on, like every status hint in this form.
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Use Up/Down arrows or the mouse to select item."
    End Sub

    ''' <summary>
    ''' Reads the item ID from the selection bar's row, replaces the one-row edit table with that
    ''' item, and leaves the new row in edit mode so the bound controls can change it until the next
    ''' sync commits it.
    ''' </summary>
    Private Sub SyncGridToCurrentRow()
        If TRACE Then TMsg("Supporting Routines: SyncGridToCurrentRow")
        'Synchronizes MainDataset.table(1) to current row of the grid once the ID of the invItem represented by the Selection Bar (AcitveRow) is known.
        'Note if row is not committed, then error arises when trying to insert into table without having a PK defined yet trying to match on a -1.
        If DSinvItem.selInvItem.Count > 0 Then
            ' EndEdit commits the proposed values of the row being left before Clear removes it;
            ' without this call, edits still pending on the old row would be lost rather than
            ' committed.
            DSinvItem.selInvItem.Item(0).EndEdit()
        End If
        DSinvItem.selInvItem.Clear()
        ' The grid's first column holds the item ID; the cell is turned into text and then
        ' converted, so an empty or non-numeric cell throws here.
        InvitemID = CType(DataGrid1.Item(ActiveRow, 0).ToString, Integer)
        DAselInvItem.SelectCommand.Parameters("@InvItemID").Value = InvitemID
        DAselInvItem.Fill(DSinvItem, "selInvItem")
        ' Indexing row 0 requires the fill to have returned a row, so the ID must exist in the
        ' data source.
        DSinvItem.selInvItem(0).BeginEdit()
        ShowThumbnails()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the first column of ActiveRow and highlights that whole row;
    ''' DoEvents lets the grid repaint at once.
    ''' </summary>
    Private Sub PaintSelectionBar()
        If TRACE Then TMsg("Supporting Routines: PaintSelectionBar")
        DataGrid1.CurrentCell = New DataGridCell(ActiveRow, 0)
        DataGrid1.Select(ActiveRow)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' UnSelect removes the highlight only from ActiveRow, so this must run while ActiveRow still
    ''' names the painted row.
    ''' </summary>
    Private Sub ClearSelectionbar()
        If TRACE Then TMsg("Supporting Routines: ClearSelectionBar")
        'Turn off the selection bar.
        DataGrid1.UnSelect(ActiveRow)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A nonzero argument replaces the shared InvitemID, while the default of 0 reuses the ID
    ''' already held. If the ID is still 0 after that, no item is known, so the user is warned and
    ''' nothing is fetched.
    ''' </summary>
    Private Sub FetchActiveItem(Optional ByVal ItemID As Integer = 0)
        'AKA InventoryItem 'owned'...as opposed to a location or manufacturer etc.
        If TRACE Then TMsg("Supporting Routines: FetchActiveItem")
        If ItemID <> 0 Then InvitemID = ItemID
        If InvitemID = 0 Then
            'This neglected error could really crash the system.  Stop here and go no further if this happens.
            MsgBox("I am lost, something will crash soon!", MsgBoxStyle.Critical, "ITEMID = 0 - Stop HERE")
            Exit Sub
        End If
        ' Unlike SyncGridToCurrentRow, no EndEdit runs before Clear, so the row in the table is
        ' removed in whatever edit state it holds.
        DSinvItem.selInvItem.Clear()
        DAselInvItem.SelectCommand.Parameters("@InvItemID").Value = InvitemID
        DAselInvItem.Fill(DSinvItem, "selInvItem")
        DSinvItem.selInvItem(0).BeginEdit() '<-----THIS row was somehow committed, this was the subsequent kludge to get it back in edit mode?
    End Sub

    ''' <summary>
    ''' State for when no item is selected: only Add can be used, and both captions go back to their
    ''' browse wording.
    ''' </summary>
    Private Sub ButtonsSetToNoneInGrid()
        btnDelete.Enabled = False
        btnAdd.Enabled = True
        btnAdd.Text = "Add"
        btnUpdate.Enabled = False
        btnUpdate.Text = "Update"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Normal browse state: all three buttons are enabled with their usual captions.
    ''' </summary>
    Private Sub ButtonsSetToDefault()
        btnDelete.Enabled = True
        btnAdd.Enabled = True
        btnAdd.Text = "Add"
        btnUpdate.Enabled = True
        btnUpdate.Text = "Update"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' During an add, the Add button turns into Cancel and Update turns into Save, while Delete
    ''' stays off for the row that is not yet saved.
    ''' </summary>
    Private Sub ButtonsSetToAddMode()
        btnDelete.Enabled = False
        btnAdd.Enabled = True
        btnAdd.Text = "Cancel"
        btnUpdate.Enabled = True
        btnUpdate.Text = "Save"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Scans the grid's first column row by row for the given ID and returns that row's index. A
    ''' miss also returns 0, so it cannot be told apart from a match in the first row. With IDs 12,
    ''' 15 and 20, an ItemID of 15 gives 1 and 99 gives 0.
    ''' </summary>
    Private Function FindActiveRow(ByVal ItemID As Integer) As Integer
        If TRACE Then TMsg("Supporting Routines: FindActiveRow")
        Dim intRowCounter As Integer
        For intRowCounter = 0 To DSinvItem.MainView.Count - 1
            If CType(DataGrid1.Item(intRowCounter, 0).ToString, Integer) = ItemID Then
                Return intRowCounter
            End If
        Next
        Return 0
    End Function

    'Events to handle that monitor entry into specific touched controls to change the statusbar text appropriately.
    Private Sub DataGrid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        ' Every Enter handler below has this shape: the hint is written only while StatusBarTips
        ' is on, and the status text is left unchanged otherwise.
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Use Up/Down arrows or the mouse to select item."
    End Sub
    Private Sub txtDescription_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter a description for this item."
    End Sub
    Private Sub cboMfg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMfg.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select or type in the name of the manufacturer of this item."
    End Sub

    Private Sub txtModel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtModel.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the optional model number or identifier for this item."
    End Sub
    Private Sub txtSerial_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerial.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the optional serial number or identifier for this item."
    End Sub
    Private Sub txtPrice_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the price you paid for this item."
    End Sub
    Private Sub txtRepValue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepValue.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the price you would need to pay to replace this item."
    End Sub
    Private Sub dtpPurchase_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPurchase.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the date on which this item was purchased."
    End Sub
    Private Sub dtpWarranty_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpWarranty.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter the date upon which the warranty for this item will expire."
    End Sub

    Private Sub cboRetailer_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRetailer.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the name of the retailer where this item was purchased."
    End Sub

    Private Sub cboTypes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTypes.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the type description that best categorizes this item."
    End Sub

    Private Sub cboLocs_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLocs.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the name of the location where you can find this item."
    End Sub

    Private Sub cboRooms_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRooms.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the name of the room where you can find this item."
    End Sub

    Private Sub txtNotes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter a note that further describes this item."
        Me.AcceptButton = Nothing 'Lets the Enter key reach the multiline text box.
    End Sub
    Private Sub txtNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Leave
        ' Puts btnDummy back as the accept button once focus leaves, so the Enter key again goes
        ' to it everywhere else on the form.
        Me.AcceptButton = btnDummy
    End Sub

    Private Sub txtWrtyNotes_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWrtyNotes.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter a note that further describes the warranty covering this item."
        Me.AcceptButton = Nothing 'Lets the Enter key reach the multiline text box.
    End Sub
    Private Sub txtWrtyNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWrtyNotes.Leave
        ' Same restore as for the Notes box.
        Me.AcceptButton = btnDummy
    End Sub

    Private Sub btnUpdate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Enter
    End Sub

    'Some List/Combo boxes
    Private Sub cboFilterLocation_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterLocation.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the LOCATION used to filter this view."
    End Sub
    Private Sub cboFilterItemTypes_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterItemTypes.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the ITEM TYPE used to filter this view."
    End Sub
    Private Sub cboFilterRooms_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterRooms.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the ROOM used to filter this view."
    End Sub
    Private Sub cboFilterCategories_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterCategories.Enter
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Select the CATEGORY used to filter this view."
    End Sub
    Private Sub txtSearch_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Enter
        ' Selecting the whole text means typing replaces the previous search term instead of
        ' adding to it.
        txtSearch.SelectAll()
        If APPSETTINGS.blnKey("StatusBarTips") Then StatusBar1.Panels(0).Text = "Enter a value used for searching the DESCRIPTION field."
    End Sub

    ''' <summary>
    ''' Each tip's text goes through MakeMessage with the same 45 used for the error messages. Tips
    ''' are assigned once here, and whether they appear depends on ToolTip.Active, which the
    ''' ToolTips setting drives.
    ''' </summary>
    Public Sub SetToolTips()
        Me.ToolTip.SetToolTip(btnResetFilter, MakeMessage("Resets all filters to default - No filter. ", 45))
        Me.ToolTip.SetToolTip(btnSearchGo, MakeMessage("Initiate search of Description column. ", 45))
        Me.ToolTip.SetToolTip(txtSearch, MakeMessage("Enter any text value used for searching Description column. ", 45))
        'Filterbar
        Me.ToolTip.SetToolTip(cboFilterItemTypes, MakeMessage("Restricts the current view to the selected item type. ", 45))
        Me.ToolTip.SetToolTip(cboFilterLocation, MakeMessage("Restricts the current view to the selected location. ", 45))
        Me.ToolTip.SetToolTip(cboFilterRooms, MakeMessage("Restricts the current view to the selected room. ", 45))
        Me.ToolTip.SetToolTip(cboFilterCategories, MakeMessage("Restricts the current view to the selected category. ", 45))
        'ComboBoxes
        Me.ToolTip.SetToolTip(cboTypes, MakeMessage("Item Type is used to describe an item in a way that best categorizes it. ", 45))
        Me.ToolTip.SetToolTip(cboLocs, MakeMessage("Building or vehicle where this item can be found. ", 45))
        Me.ToolTip.SetToolTip(cboRooms, MakeMessage("Room, garage, attic etc. where the item can be found.", 45))
        Me.ToolTip.SetToolTip(cboRetailer, MakeMessage("Name of the retailer where this item was purchased. ", 45))
        'textboxes and checkbox
        Me.ToolTip.SetToolTip(txtDescription, MakeMessage("The Description field is used to store a free-form description of an item. ", 45))
        Me.ToolTip.SetToolTip(chkNew, MakeMessage("Uncheck this box if the item was acquired as USED.  Check the box if the item was purchased NEW. ", 45))
        Me.ToolTip.SetToolTip(cboMfg, MakeMessage("The name of the manufacturer of this item. ", 45))
        Me.ToolTip.SetToolTip(txtModel, MakeMessage("Optional model number or identifier. ", 45))
        Me.ToolTip.SetToolTip(txtSerial, MakeMessage("Optional serial number. ", 45))
        Me.ToolTip.SetToolTip(txtPrice, MakeMessage("How much was paid for this item?. ", 45))
        Me.ToolTip.SetToolTip(txtRepValue, MakeMessage("What would it cost to replace this item?. ", 45))
        'Datefields
        Me.ToolTip.SetToolTip(dtpPurchase, MakeMessage("When was this item purchased?. ", 45))
        Me.ToolTip.SetToolTip(dtpWarranty, MakeMessage("When will the warranty on this item come to an end? Use the Warranty Notes field for entering additional warranty information.  ", 45))
        'TabPages - Notes and Picture
        Me.ToolTip.SetToolTip(txtNotes, MakeMessage("Use the Notes field for noting special aspects or considerations regarding an item.", 45))
        Me.ToolTip.SetToolTip(txtWrtyNotes, MakeMessage("Use this field for entering additional warranty information. ", 45))
        Me.ToolTip.SetToolTip(pbItem, MakeMessage("Right click your mouse to see menu.", 45))
        Me.ToolTip.SetToolTip(pbReceipt, MakeMessage("Right click your mouse to see menu.", 45))
        Me.ToolTip.SetToolTip(btnAdd, MakeMessage("Adds a new item. While adding an new item, this button is also used for cancelling the ""Add"" function. ", 45))
        Me.ToolTip.SetToolTip(btnDelete, MakeMessage("Deletes an item. ", 45))
        Me.ToolTip.SetToolTip(btnUpdate, MakeMessage("Updates the current item with new values. The Update button is also used to save a new item during the ""Add"" operation. ", 45))
        Me.ToolTip.SetToolTip(btnExpand, MakeMessage("Stretches or shrinks the detailed view of the item highlighted by the selection bar. ", 45))
        Me.ToolTip.SetToolTip(TabControl1, MakeMessage("Current selected item. ", 45))
        Me.ToolTip.SetToolTip(DataGrid1, MakeMessage("All stuff recorded to date.  The selection bar highlights the current item. ", 45))
    End Sub

    ''' <summary>
    ''' Refuses anything above 1999999.99 and cancels the focus change, which keeps the cursor in
    ''' the box. An accepted value is written to the loaded row together with today's date in
    ''' RepValDt, so every accepted entry restamps that date. For example, 2000000 is refused and
    ''' 1999999.99 passes. The check and the row both take the box's Value (0 for an empty box), and
    ''' the row is written only when selInvItem holds one.
    ''' </summary>
    Private Sub txtRepValue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRepValue.Validating
        'Code for validation checking when the field loses focus.
        If txtRepValue.Value > 1999999.99 Then
            MsgBox("Sorry,Value must be less than 2 million.")
            e.Cancel = True
        ElseIf DSinvItem.selInvItem.Count > 0 Then
            DSinvItem.selInvItem(0).RepValue = txtRepValue.Value
            DSinvItem.selInvItem(0).RepValDt = Today
        End If
    End Sub

    ''' <summary>
    ''' Same ceiling as the replacement value. On acceptance the price is written to the loaded row,
    ''' and a replacement value still at zero is seeded from it: entering 150 while the replacement
    ''' value shows 0 sets that box, and the row, to 150.
    ''' </summary>
    Private Sub txtPrice_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrice.Validating
        'Code for validation checking when the field loses focus.
        If txtPrice.Value > 1999999.99 Then
            MsgBox("Sorry,Value must be less than 2 million.")
            e.Cancel = True
        ElseIf DSinvItem.selInvItem.Count > 0 Then
            DSinvItem.selInvItem(0).PurchPrice = txtPrice.Value
            If txtRepValue.Value = 0 Then
                txtRepValue.Value = txtPrice.Value
                DSinvItem.selInvItem(0).RepValue = txtPrice.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trimming also reduces a description made only of spaces to an empty string, which
    ''' ValidateFields then rejects as blank.
    ''' </summary>
    Private Sub txtDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDescription.Validating
        'An exception is thrown if you try to script the datatable based on an INCOMPLETE new record on the data grid here....
        'Code for validation checking when the field loses focus.
        'Prevent getting Exception on exit of Grid....when row has changed and control loses focus....sync occurs and tickles the validation code....27dec2002
        'Make sure the SQL server column can use a space at the end of the desc. or has been trimmed here.
        txtDescription.Text = txtDescription.Text.Trim()
    End Sub

    ''' <summary>
    ''' Runs every check even after one fails, so all bad fields show their icons at once, and
    ''' returns False if any check failed. Each check either sets or clears its own field's error,
    ''' so running it again after a correction removes icons that no longer apply.
    ''' </summary>
    Private Function ValidateFields() As Boolean
        'This routine checks for invalid combination of input parameters.
        Dim Success As Boolean = True
        'Each failed check flags its field through the error provider; a passed check clears the flag.
        'textnotblank
        Dim IsOK1 As Boolean = True
        If txtDescription.Text = "" Then
            ErrorProvider.SetError(Me.txtDescription, MakeMessage("The description field must not be left blank.", 45))
            Success = False
            IsOK1 = False
        End If
        If IsOK1 Then ErrorProvider.SetError(Me.txtDescription, "")


        'non-negative present values
        Dim IsOK3 As Boolean = True
        ' Zero passes; only a value below zero is flagged. The box's Value is read, so an empty
        ' box counts as zero.
        If txtPrice.Value < 0 Then
            ErrorProvider.SetError(Me.txtPrice, MakeMessage("You must assign a positive value to the purchase price.", 45))
            Success = False
            IsOK3 = False
        End If
        If IsOK3 Then ErrorProvider.SetError(Me.txtPrice, "")

        Dim IsOK4 As Boolean = True
        ' Same rule for the replacement value.
        If txtRepValue.Value < 0 Then
            ErrorProvider.SetError(Me.txtRepValue, MakeMessage("You must assign a positive value to the replacement cost.", 45))
            Success = False
            IsOK4 = False
        End If
        If IsOK4 Then ErrorProvider.SetError(Me.txtRepValue, "")

        'Expiration date on or after purchase date.
        Dim IsOK5 As Boolean = True
        ' Both values are cut to their short date strings and parsed back, which drops the time of
        ' day. A warranty date on the purchase day therefore passes even when its time is earlier,
        ' for example purchase at 10:00 and warranty at 08:00 on the same day.
        If CDate(Me.dtpWarranty.Value.ToShortDateString) < CDate(Me.dtpPurchase.Value.ToShortDateString) Then
            ErrorProvider.SetError(Me.dtpWarranty, MakeMessage("The Warranty Date should be set to occur on or after the purchase date.", 45))
            Success = False
            IsOK5 = False
        End If
        If IsOK5 Then ErrorProvider.SetError(Me.dtpWarranty, "")

        'Verify manufacturer name is not the <Unassigned> value.
        'Same for retailer
        'Same for locaiton
        'Same for  room
        'Same for item type
        Dim IsOK7 As Boolean = True
        ' The trimmed text must match the placeholder exactly, so any other spelling or casing is
        ' not caught. The four checks that follow use the same rule for retailer, location, room
        ' and item type.
        If Trim(Me.cboMfg.Text) = "<Unassigned>" Then
            ErrorProvider.SetError(Me.cboMfg, MakeMessage("""<Unassigned>"" is not a valid manufacturer name.", 45))
            Success = False
            IsOK7 = False
        End If
        If IsOK7 Then ErrorProvider.SetError(Me.cboMfg, "")

        Dim IsOK8 As Boolean = True
        If Trim(Me.cboRetailer.Text) = "<Unassigned>" Then
            ErrorProvider.SetError(Me.cboRetailer, MakeMessage("""<Unassigned>"" is not a valid retailer name.", 45))
            Success = False
            IsOK8 = False
        End If
        If IsOK8 Then ErrorProvider.SetError(Me.cboRetailer, "")

        Dim IsOK9 As Boolean = True
        If Trim(Me.cboLocs.Text) = "<Unassigned>" Then
            ErrorProvider.SetError(Me.cboLocs, MakeMessage("""<Unassigned>"" is not a valid location.", 45))
            Success = False
            IsOK9 = False
        End If
        If IsOK9 Then ErrorProvider.SetError(Me.cboLocs, "")

        Dim IsOK10 As Boolean = True
        If Trim(Me.cboRooms.Text) = "<Unassigned>" Then
            ErrorProvider.SetError(Me.cboRooms, MakeMessage("""<Unassigned>"" is not a valid room.", 45))
            Success = False
            IsOK10 = False
        End If
        If IsOK10 Then ErrorProvider.SetError(Me.cboRooms, "")

        Dim IsOK11 As Boolean = True
        If Trim(Me.cboTypes.Text) = "<Unassigned>" Then
            ErrorProvider.SetError(Me.cboTypes, MakeMessage("""<Unassigned>"" is not a valid item type.", 45))
            Success = False
            IsOK11 = False
        End If
        If IsOK11 Then ErrorProvider.SetError(Me.cboTypes, "")

        Return Success
    End Function

    ''' <summary>
    ''' Clears only the controls placed directly on a tab page and tagged AUTOENABLED; controls
    ''' nested inside containers on a page, and controls outside the tab control, keep their icons.
    ''' </summary>
    Private Sub KillErrorMessages()
        'Err messages and icons are displayed when the add function button is clicked.
        'Clears the error messages of all tab page controls tagged "AUTOENABLED".
        Dim ctlx As Control
        Dim tabpgx As TabPage
        For Each tabpgx In Me.TabControl1.TabPages
            For Each ctlx In tabpgx.Controls
                ' AndAlso short-circuits, so ToString is never called on an empty Tag.
                If Not ctlx.Tag Is Nothing AndAlso ctlx.Tag.ToString = "AUTOENABLED" Then
                    ErrorProvider.SetError(ctlx, "")
                End If
            Next
        Next
    End Sub

    'Main Menu handlers
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ' The export is done entirely by ExportItemsTable.
        ExportItemsTable()
        Exit Sub
    End Sub

    Private Sub mnuQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub mnuInsertItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertItem.Click
        Item_Add()
    End Sub

    Private Sub mnuSaveUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveUpdate.Click
        Item_Update()
    End Sub

    Private Sub mnuDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteItem.Click
        Item_Delete()
    End Sub

    ''' <summary>
    ''' Check marks are read from the settings each time the menu opens, so changes made elsewhere,
    ''' such as in the settings dialog, show up here.
    ''' </summary>
    Private Sub mnuView_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuView.Popup
        mnuToolTips.Checked = APPSETTINGS.blnKey("ToolTips")
        mnuStatusBar.Checked = APPSETTINGS.blnKey("StatusBarTips")
        mnuGenThumbNails.Checked = APPSETTINGS.blnKey("GenThumbNails")
    End Sub

    Private Sub mnuResetWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetWindow.Click
        ResetForm()
    End Sub

    Private Sub mnuToolTips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToolTips.Click
        ' Flips the stored setting, mirrors it in the check mark, and switches the tooltip
        ' component at once so the change takes effect without a restart.
        APPSETTINGS.blnKey("ToolTips") = Not APPSETTINGS.blnKey("ToolTips")
        mnuToolTips.Checked = APPSETTINGS.blnKey("ToolTips")
        ToolTip.Active = mnuToolTips.Checked
    End Sub

    Private Sub mnuStatusBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStatusBar.Click
        ' Takes effect on the next field entry, because each Enter handler reads this setting at
        ' that moment.
        APPSETTINGS.blnKey("StatusBarTips") = Not APPSETTINGS.blnKey("StatusBarTips")
        mnuStatusBar.Checked = APPSETTINGS.blnKey("StatusBarTips")
    End Sub

    Private Sub mnuGenThumbNails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGenThumbNails.Click
        APPSETTINGS.blnKey("GenThumbNails") = Not APPSETTINGS.blnKey("GenThumbNails")
        mnuGenThumbNails.Checked = APPSETTINGS.blnKey("GenThumbNails")
    End Sub

    Private Sub mnuShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowMore.Click
        ' Flips between the expanded and shrunk detail panel according to tsExpanded.
        If tsExpanded Then
            ResizeTabStripPanel(False)
        Else
            ResizeTabStripPanel(True)
        End If
    End Sub

    Private Sub mnuGeneral_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneral.Click
        ' StartMode 0 here and 1 in the maintenance handler open the same dialog in different
        ' modes. SyncUnboundControls runs before the modal dialog opens.
        Dim prefsgen As New frmHsSettings
        prefsgen.StartMode = 0
        SyncUnboundControls()
        prefsgen.ShowDialog()
        prefsgen.Dispose()
        prefsgen = Nothing
        ' Re-reads the tooltip setting after the dialog closes, since the dialog may have changed
        ' it.
        ToolTip.Active = APPSETTINGS.blnKey("Tooltips")
        'Anytime preferences are changed, the thumbnails and grid must be refetched. (redrawn).
        If RESETMAINFORM Then
            RefreshCompleteForm()
        End If
        StatusBar1.Panels(0).Text = ""
        ' Clears any leftover hint and returns focus to the grid, when it has rows (Mono's DataGrid
        ' throws IndexOutOfRangeException when an empty grid takes the focus).
        If DSinvItem.MainView.Rows.Count > 0 Then DataGrid1.Focus()
    End Sub
    Private Sub mnuMaintenance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMaintenance.Click
        Dim prefsmain As New frmHsSettings
        prefsmain.StartMode = 1
        SyncUnboundControls()
        prefsmain.ShowDialog()
        prefsmain.Dispose()
        ' Same refresh rule as the General settings handler.
        If RESETMAINFORM Then
            RefreshCompleteForm()
        End If
        StatusBar1.Panels(0).Text = ""
        If DSinvItem.MainView.Rows.Count > 0 Then DataGrid1.Focus()
    End Sub

    Private Sub mnuReports_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReports.Popup
        mnuSetPrintPreview.Checked = APPSETTINGS.blnKey("PreviewReport")
        mnuSuppressGraphics.Checked = APPSETTINGS.blnKey("SuppressGraphics")
        mnuRptUseFilters.Checked = APPSETTINGS.blnKey("UseFilteredReporting")
        ' The receipt item is disabled whenever graphics are suppressed.
        mnuItemReceipt.Enabled = Not mnuSuppressGraphics.Checked
    End Sub

    Private Sub mnuSetPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSetPrintPreview.Click
        ' Flips the stored preview setting and mirrors it in the check mark.
        If APPSETTINGS.blnKey("PreviewReport") Then
            APPSETTINGS.blnKey("PreviewReport") = False
        Else
            APPSETTINGS.blnKey("PreviewReport") = True
        End If
        mnuSetPrintPreview.Checked = APPSETTINGS.blnKey("PreviewReport")
        ' Then raises the Reports menu's click.
        mnuReports.PerformClick()
    End Sub

    Private Sub mnuSuppressGraphics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSuppressGraphics.Click
        ' Plain toggle of the stored value; mnuReports_Popup re-reads it each time the menu opens.
        APPSETTINGS.blnKey("SuppressGraphics") = Not APPSETTINGS.blnKey("SuppressGraphics")
        mnuSuppressGraphics.Checked = APPSETTINGS.blnKey("SuppressGraphics")

    End Sub

    Private Sub mnuRptUseFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRptUseFilters.Click
        ' Same plain toggle for filtered reporting.
        APPSETTINGS.blnKey("UseFilteredReporting") = Not APPSETTINGS.blnKey("UseFilteredReporting")
        mnuRptUseFilters.Checked = APPSETTINGS.blnKey("UseFilteredReporting")

    End Sub
End Class
