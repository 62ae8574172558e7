Imports braneria
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '==Form Events 
    Private Sub frmMain_Load(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every handler writes a trace message through TMsg, but only when TRACE is on.
        If TRACE Then TMsg(Me.Name & ": Sub Load")

        ' The form stays hidden while settings, data and combos load; Show is called near the end
        ' of this handler.
        Hide()
        ' Setting the saved Width and Height in InitializeFormVariables raises Resize. With this
        ' flag off, frmMain_Resize does nothing during that step.
        blnResizeEnabled = False

        '-Set Variables for Form State
        InitializeFormVariables()

        '-Load Dataset
        DAinvMfg.Fill(DSinvItem, "invMfg")
        ' The lookup tables are filled before any LoadAutoTypeCombo call below. The retailer table
        ' is filled under the name "invPos", the same name the new-retailer handler later saves
        ' with.
        DAinvPOS.Fill(DSinvItem, "invPos")
        DAinvTypes.Fill(DSinvItem, "invTypes")
        DAinvLocs.Fill(DSinvItem, "invLocs")
        DAinvRooms.Fill(DSinvItem, "invRooms")

        '-Include an "All" choice for selector boxes used for Filtering
        LoadAutoTypeCombo(cboFilterItemTypes, "ItemTypes", True)
        ' Filter selectors are loaded with True, which puts an "All" choice at index 0. The
        ' selection handlers and btnResetFilter rely on index 0 meaning "no filter".
        LoadAutoTypeCombo(cboFilterLocation, "Locations", True)
        LoadAutoTypeCombo(cboFilterRooms, "Rooms", True)
        LoadAutoTypeCombo(cboFilterCategories, "Categories", True)

        '-Select Values for data selectoin comboboxes
        LoadAutoTypeCombo(cboTypes, "ItemTypes", False)
        ' Data-entry selectors are loaded with False, so they hold only real list values and no
        ' "All" entry.
        LoadAutoTypeCombo(cboMfg, "Manufacturers", False)
        LoadAutoTypeCombo(cboRetailer, "Retailers", False)
        LoadAutoTypeCombo(cboLocs, "Locations", False)
        LoadAutoTypeCombo(cboRooms, "Rooms", False)

        '-Setup Datagrid
        ' The grid is read-only, so its view offers no new row: with no rows shown, Mono's DataGrid
        ' then has no cell to edit when it takes the focus.
        DSinvItem.MainView.DefaultView.AllowNew = False
        If DSinvItem.selInvItem.Count > 0 Then
            ' Runs only when selInvItem already holds a row. The unbound controls are synced
            ' first, then row 0 is put into edit mode; with an empty table both steps are skipped.
            SyncUnboundControls()
            DSinvItem.selInvItem.Item(0).BeginEdit()
        End If

        ' The reset button shows at startup only when ViewIsFiltered reports an active filter.
        btnResetFilter.Visible = ViewIsFiltered()
        RefreshMainView()

        '-Force Splash to close
        Splash.Close()

        ''-- Force Datagrid to update
        ResizeTabStripPanel(False)

        ' The saved "Tooltips" setting turns the tooltip component on or off before the tips are
        ' assigned.
        ToolTip.Active = (APPSETTINGS.blnKey("Tooltips"))
        SetToolTips()

        ' MenuItem4 is shown only when PRODUCTISREGISTERED is False.
        MenuItem4.Visible = Not (PRODUCTISREGISTERED)

        ' DoEvents after Show lets the form paint before the one-time setup in frmMain_Activated
        ' runs.
        Show()
        Application.DoEvents()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, _
                                  ByVal e As System.ComponentModel.CancelEventArgs) _
                        Handles Me.Closing

        ' The form is hidden first, so the user sees nothing while settings are saved and the
        ' picture boxes are disposed.
        Me.Hide()
        If TRACE Then TMsg(Me.Name & ": Sub Closing")

        ' This handler saves only the location. Width and height are read from settings in
        ' InitializeFormVariables but are not written here.
        APPSETTINGS.intKey("frmMain_LocX") = Me.Location.X
        APPSETTINGS.intKey("frmMain_LocY") = Me.Location.Y

        ' Both picture boxes are disposed before ResumeExit is called.
        pbItem.Dispose()
        pbReceipt.Dispose()

        ResumeExit()

    End Sub

    Private Sub InitializeFormVariables()
        Dim pntBuffer As Point
        Dim i As Integer

        If TRACE Then TMsg(Me.Name & ": Sub InitializeFormVariables")

        '-Loc, Size, and Set Sizes
        pntBuffer = New Point
        ' The saved X and Y are placed into one Point and assigned in one step, so Location is set
        ' once rather than twice.
        pntBuffer.X = APPSETTINGS.intKey("frmMain_LocX")
        pntBuffer.Y = APPSETTINGS.intKey("frmMain_LocY")
        Me.Location = pntBuffer
        ' Width and Height are read from settings before the size is captured below, so the saved
        ' size becomes the size ResetForm restores.
        Me.Width = APPSETTINGS.intKey("frmMain_Width")
        Me.Height = APPSETTINGS.intKey("frmMain_Height")

        '-Get  and Set Sizes
        intMainFormInitialWidth = Me.Width
        intMainFormInitialHeight = Me.Height
        intDataGridWidth = DataGrid1.Width

        '-Get Datagrid Column widths at startup
        i = 0
        ' ReDim takes an upper bound, so Count gives Count + 1 slots. For 6 column styles it makes
        ' slots 0 to 6, and the loop fills 0 to 5.
        ReDim arrDataGridWidths(DataGrid1.TableStyles.Item(0).GridColumnStyles.Count)
        For i = 0 To (DataGrid1.TableStyles.Item(0).GridColumnStyles.Count - 1)
            ' Widths are read from the first table style only; ResetForm writes back to the same
            ' table style.
            arrDataGridWidths(i) = DataGrid1.TableStyles.Item(0).GridColumnStyles.Item(i).Width
        Next

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Activated
        If TRACE Then TMsg(Me.Name & ": Sub Activated")

        ' Everything in this block runs on the first activation only, after Load has finished and
        ' the form is visible.
        If Not (blnFormInitialized) Then

            ' Resizing of grid columns is turned on only now, so later user resizes rescale the
            ' columns.
            blnResizeEnabled = True

            blnFormInitialized = True

            '-This stuff should be done whenever the screen is redrawn
            RefreshMainView()

            ' Enabling the grid and syncing the detail controls happen only when MainView has
            ' rows; with an empty view the grid keeps its current state.
            If Me.DSinvItem.MainView.Count > 0 Then
                EnableDatagrid()
                SetSelectionBar(-1)

                SyncUnboundControls()
            End If

            Me.Refresh()

            ' Pending paint messages are processed before the grid takes focus.
            Application.DoEvents()
            Me.DataGrid1.Focus()
        End If

    End Sub

    Private Sub ResetForm()
        
        If TRACE Then TMsg(Me.Name & ": Sub ResetForm")

        ' A new Width or Height has no visible effect while the window is maximized, so the window
        ' is set back to Normal first.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Me.Width = intMainFormInitialWidth
        Me.Height = intMainFormInitialHeight

        ' The startup widths are written back by index, column style i taking
        ' arrDataGridWidths(i).
        For i As Integer = 0 To (Me.DataGrid1.TableStyles.Item(0).GridColumnStyles.Count - 1)
            Me.DataGrid1.TableStyles.Item(0).GridColumnStyles.Item(i).Width = arrDataGridWidths(i)
        Next

        ' Collapses the tab strip panel, the same state Load leaves it in.
        ResizeTabStripPanel(False)

        ' Puts the current cell back on ActiveRow, column 1, then returns focus to the grid.
        Me.DataGrid1.CurrentCell = New DataGridCell(Me.ActiveRow, 1)
        Me.DataGrid1.Focus()

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Resize
     
        If TRACE Then TMsg(Me.Name & ": Sub Resize")

        ' intDataGridWidth is replaced by the value ResizeDatagridColumns returns for the new form
        ' size.
        If blnResizeEnabled Then
            intDataGridWidth = ResizeDatagridColumns(Me.DataGrid1)
        End If

    End Sub

    '==Control Events
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, _
                   ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        If TRACE Then TMsg("ToolBar1: Sub ButtonClick")

        ' Buttons are told apart by their position in ToolBar1.Buttons. Only index 1 does
        ' anything, calling ResetForm; the other indexes are empty cases.
        Select Case Me.ToolBar1.Buttons.IndexOf(e.Button)
            Case 0
            Case 1
                ResetForm()
            Case 2
            Case 3
            Case 4
            Case 5
            Case 6
        End Select

    End Sub

    Private Sub btnResetFilter_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles btnResetFilter.Click

        If TRACE Then TMsg("btnResetFilter: Sub Click")

        ' Each filter selector goes back to index 0, the "All" entry, and loses the yellow marker
        ' the selection handlers give an active filter.
        With cboFilterItemTypes
        .SelectedIndex = 0
        .BackColor = Drawing.SystemColors.Window
        End With

        With cboFilterLocation
        .SelectedIndex = 0
        .BackColor = Drawing.SystemColors.Window
        End With

        With cboFilterRooms
        .SelectedIndex = 0
        .BackColor = Drawing.SystemColors.Window
        End With

        With cboFilterCategories
        .SelectedIndex = 0
        .BackColor = Drawing.SystemColors.Window
        End With

        ' "<Search>" is the placeholder text that btnSearchGo_Click treats as no search.
        With txtSearch
        .Text = "<Search>"
        .BackColor = Drawing.SystemColors.Window
        .Refresh()
        End With

        ' ApplyFilter runs once, after every filter control has been reset, rather than once per
        ' control.
        ApplyFilter()
        Me.DataGrid1.Focus()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnAdd.Click

        If TRACE Then TMsg("btnAdd: Sub Click")
        Item_Add()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles btnUpdate.Click

        If TRACE Then TMsg("btnUpdate: Sub Click")
        Item_Update()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles btnDelete.Click

        Item_Delete()

    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnExpand.Click

        If TRACE Then TMsg("btnExpand: Sub Click")
        ' Toggles the tab strip panel: an expanded panel is collapsed, a collapsed one is
        ' expanded.
        If tsExpanded Then
            ResizeTabStripPanel(False)
        Else
            ResizeTabStripPanel(True)
        End If

    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles DataGrid1.CurrentCellChanged

        If TRACE Then TMsg("DataGrid1: Sub CurrentCellChanged")

        ' Any exception thrown by SetSelectionBar during a cell change is caught and ignored.
        Try
            SetSelectionBar(-1)
        Catch ex As Exception
        End Try

        ' Focus moves to the form after the cell change, and DoEvents then processes pending
        ' messages.
        Me.Focus()
        Application.DoEvents()

    End Sub

    Private Sub DataGrid1_MouseDown(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles DataGrid1.MouseDown

        If TRACE Then TMsg("DataGrid1: Sub MouseDown")

        Dim ht As DataGrid.HitTestInfo
        ht = DataGrid1.HitTest(e.X, e.Y)

        ' The hit type is worked out, but no case does anything on mouse down; all handling is in
        ' DataGrid1_MouseUp.
        Select Case ht.Type
                Case DataGrid.HitTestType.None
                Case DataGrid.HitTestType.Cell
                Case DataGrid.HitTestType.ColumnHeader
                Case DataGrid.HitTestType.RowHeader
                Case DataGrid.HitTestType.ColumnResize
                Case DataGrid.HitTestType.RowResize
                Case DataGrid.HitTestType.Caption
                Case DataGrid.HitTestType.ParentRows
        End Select


    End Sub

    Private Sub DataGrid1_MouseUp(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.MouseEventArgs) _
                                         Handles DataGrid1.MouseUp

        If TRACE Then TMsg("DataGrid1: Sub MouseUp")

        Dim ht As DataGrid.HitTestInfo
        ht = DataGrid1.HitTest(e.X, e.Y)

        Select Case ht.Type
            Case DataGrid.HitTestType.None

            Case DataGrid.HitTestType.Cell
                ' Only a left click on a cell loads that item into the detail controls and turns
                ' data entry on. A right click on a cell does nothing.
                If (e.Button = MouseButtons.Left) Then
                    SetSelectionBar(ht.Row)
                    SyncUnboundControls()
                    EnableDataEntry(True)
                    StatusBar1.Panels.Item(0).Text = ""
                End If

            Case DataGrid.HitTestType.ColumnHeader
                ' With sorting allowed, a header click re-sorts the rows. Data entry is turned off
                ' and the status bar tells the user to click an item before editing.
                ViewIsSorted = True
                StatusBar1.Panels.Item(0).Text = "Click on an item to view and edit details."
                EnableDataEntry(False)


            Case DataGrid.HitTestType.RowHeader

            Case DataGrid.HitTestType.ColumnResize


            Case DataGrid.HitTestType.RowResize


            Case DataGrid.HitTestType.Caption
                ' The caption click clears ViewIsSorted and turns AllowSorting off, refreshes the
                ' grid, then turns it back on before calling SetSelectionBar(0).
                ViewIsSorted = False
                DataGrid1.AllowSorting = False
                DataGrid1.Refresh()
                DataGrid1.AllowSorting = True
                SetSelectionBar(0)

            Case DataGrid.HitTestType.ParentRows
        End Select

    End Sub

    '==SELECTOR EVENTS
    Private Sub cboFilterItemTypes_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterItemTypes.SelectionChangeCommitted

        If TRACE Then TMsg("cboFilterItemTypes: SelectionChangeCommitted")

        ' Index 0 is the "All" entry, so any higher index is an active filter and is marked
        ' yellow. ApplyFilter then filters on all the selectors together, not only this one.
        If cboFilterItemTypes.SelectedIndex > 0 Then
            cboFilterItemTypes.BackColor = Color.Yellow
        Else
            cboFilterItemTypes.BackColor = Drawing.SystemColors.Window
        End If

        ApplyFilter()
        Me.DataGrid1.Focus()

    End Sub

    Private Sub cboFilterCategories_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterCategories.SelectionChangeCommitted

        If TRACE Then TMsg("cboFilterCategories: SelectionChangeCommitted")

        ' Same pattern as the item-type filter: above index 0 the selector turns yellow, then the
        ' whole filter is applied again.
        If cboFilterCategories.SelectedIndex > 0 Then
            cboFilterCategories.BackColor = Color.Yellow
        Else
            cboFilterCategories.BackColor = Drawing.SystemColors.Window
        End If

        ApplyFilter()
        Me.DataGrid1.Focus()

    End Sub

    Private Sub cboFilterLocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterLocation.SelectionChangeCommitted

        If TRACE Then TMsg("cboFilterLocation: SelectionChangeCommitted")

        ' Same pattern as the item-type filter: above index 0 the selector turns yellow, then the
        ' whole filter is applied again.
        If cboFilterLocation.SelectedIndex > 0 Then
            cboFilterLocation.BackColor = Color.Yellow
        Else
            cboFilterLocation.BackColor = Drawing.SystemColors.Window
        End If

        ApplyFilter()
        Me.DataGrid1.Focus()

    End Sub

    Private Sub cboFilterRooms_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilterRooms.SelectionChangeCommitted

        If TRACE Then TMsg("cboFilterRooms: SelectionChangeCommitted")

        ' Same pattern as the item-type filter: above index 0 the selector turns yellow, then the
        ' whole filter is applied again.
        If cboFilterRooms.SelectedIndex > 0 Then
            cboFilterRooms.BackColor = Color.Yellow
        Else
            cboFilterRooms.BackColor = Drawing.SystemColors.Window
        End If

        ApplyFilter()
        Me.DataGrid1.Focus()

    End Sub

    Private Sub btnSearchGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchGo.Click

        If TRACE Then TMsg("btnSearchGo: Click")
        ' Text equal to the placeholder counts as no search: the box goes back to the normal
        ' colour and ApplyFilter is not called.
        If Me.txtSearch.Text <> "<Search>" Then
            Me.txtSearch.BackColor = Color.Yellow
            ApplyFilter()
            Me.txtSearch.Refresh()
            Me.DataGrid1.Focus()
        Else
            Me.txtSearch.BackColor = Drawing.SystemColors.Window
        End If

    End Sub

    Private Sub cboLocs_NewCboItemAdded(ByVal NewItem As String) Handles cboLocs.swNewCboItemAdded

        If TRACE Then TMsg("cboLocs: NewCboItemAdded")

        Dim MyId As String
        Dim Loc As DSinvItem.invLocsRow
        Dim MyItem As SWcboItem
        Dim pIndx As Integer

        ' On Yes, the new location is added to invLocs and saved through DAinvLocs. The table is
        ' then searched by name to read its invLocsID, and the new entry is added to both the edit
        ' selector and the location filter selector.
        If MsgBoxResult.Yes = MsgBox("Are you sure you want to add """ & NewItem & """ to the selections available in this Selector?", MsgBoxStyle.YesNo, "New list item") Then
            Me.DSinvItem.invLocs.AddinvLocsRow(NewItem)
            DAinvLocs.Update(Me.DSinvItem, "invLocs")

            For Each Loc In Me.DSinvItem.invLocs
                If Loc.locName = NewItem Then
                    MyId = Trim(Loc.invLocsID)
                    MyItem = New SWcboItem(Loc.locName, MyId)
                    Me.cboLocs.SelectedIndex = Me.cboLocs.swAddItem(MyItem)
                    ' The location filter's selected index is saved and restored around the add,
                    ' so the filter in use stays the same.
                    pIndx = Me.cboFilterLocation.SelectedIndex
                    Me.cboFilterLocation.swAddItem(MyItem)
                    Me.cboFilterLocation.SelectedIndex = pIndx
                End If
            Next

        Else
            ' On No, the selector goes back to the location stored in selInvItem row 0. That row
            ' must exist when this handler runs.
            Me.cboLocs.swSelectValue(CStr(Me.DSinvItem.selInvItem.Item(0).invLocsID))
        End If

    End Sub

    Private Sub cboRooms_NewCboItemAdded(ByVal NewItem As String) Handles cboRooms.swNewCboItemAdded

        If TRACE Then TMsg("cboRooms: NewCboItemAdded")

        Dim MyId As String
        Dim Item As DSinvItem.invRoomsRow
        Dim MyItem As SWcboItem
        Dim pIndx As Integer

        ' Same flow as new locations: confirm, add and save the room, find it by name, then add it
        ' to both cboRooms and cboFilterRooms.
        If MsgBoxResult.Yes = MsgBox("Are you sure you want to add """ & NewItem & """ to the selections available in this Selector?", MsgBoxStyle.YesNo, "New list item") Then
            Me.DSinvItem.invRooms.AddinvRoomsRow(NewItem)
            DAinvRooms.Update(Me.DSinvItem, "invRooms")

            For Each Item In Me.DSinvItem.invRooms
                If Item.roomName = NewItem Then
                    MyId = Trim(Item.invRoomsID)
                    MyItem = New SWcboItem(Item.roomName, MyId)
                    Me.cboRooms.SelectedIndex = Me.cboRooms.swAddItem(MyItem)
                    ' The room filter's selected index is saved and restored around the add, so
                    ' the current room filter is kept.
                    pIndx = Me.cboFilterRooms.SelectedIndex
                    Me.cboFilterRooms.swAddItem(MyItem)
                    Me.cboFilterRooms.SelectedIndex = pIndx
                End If
            Next
        Else
            ' On No, the selector goes back to the room stored in selInvItem row 0.
            Me.cboRooms.swSelectValue(CStr(Me.DSinvItem.selInvItem.Item(0).invRoomsID))
        End If

    End Sub

    Private Sub cboTypes_NewCboItemAdded(ByVal NewItem As String) Handles cboTypes.swNewCboItemAdded

        If TRACE Then TMsg("cboTypes: NewCboItemAdded")

        ' Item types need a category, so frmItemTypes is shown as a dialog instead of a Yes/No
        ' box. Its Yes and SelectedCategory values decide whether to add the type and which
        ' category it gets.
        Dim fItemTypes As New frmItemTypes
        fItemTypes.NewItemName = NewItem
        fItemTypes.ShowDialog()

        If fItemTypes.Yes Then

            Dim MyId As String
            Dim Item As DSinvItem.invTypesRow
            Dim NewRow As DSinvItem.invTypesRow
            Dim MyItem As SWcboItem
            Dim pIndx As Integer

            ' The row is built with NewinvTypesRow and filled by column name, because it also
            ' needs a category ID and a Protected value. New types are always saved with Protected
            ' set to False.
            NewRow = Me.DSinvItem.invTypes.NewinvTypesRow
            NewRow.Item("typeName") = NewItem
            NewRow.Item("invCatsID") = fItemTypes.SelectedCategory
            NewRow.Item("Protected") = False

            Me.DSinvItem.invTypes.AddinvTypesRow(NewRow)
            DAinvTypes.Update(Me.DSinvItem, "invTypes")

            For Each Item In Me.DSinvItem.invTypes
                If Item.typeName = NewItem Then
                    MyId = Trim(Item.invTypesID)
                    MyItem = New SWcboItem(Item.typeName, MyId)
                    Me.cboTypes.SelectedIndex = Me.cboTypes.swAddItem(MyItem)
                    ' The item-type filter's selected index is saved and restored around the add,
                    ' so the current type filter is kept.
                    pIndx = Me.cboFilterItemTypes.SelectedIndex
                    Me.cboFilterItemTypes.swAddItem(MyItem)
                    Me.cboFilterItemTypes.SelectedIndex = pIndx
                End If
            Next

        Else
            ' If the dialog was not confirmed, the selector goes back to the type stored in
            ' selInvItem row 0.
            cboTypes.swSelectValue(CStr(Me.DSinvItem.selInvItem.Item(0).invTypesID))
        End If

        ' The dialog is disposed on both paths, once its values have been read.
        fItemTypes.Dispose()

    End Sub

    Private Sub cboMfg_swNewCboItemAdded(ByVal NewItem As String) Handles cboMfg.swNewCboItemAdded

        If TRACE Then TMsg("cboMfg: NewCboItemAdded")

        Dim MyId As String
        Dim Mfg As DSinvItem.invMfgRow
        Dim RowCount As Integer
        Dim MyItem As SWcboItem

        ' New manufacturers are added only to cboMfg, since there is no manufacturer filter
        ' selector.
        If MsgBoxResult.Yes = MsgBox("Are you sure you want to add """ & NewItem & """ to the selections available in this Selector?", MsgBoxStyle.YesNo, "New list item") Then
            Me.DSinvItem.invMfg.AddinvMfgRow(NewItem, 0)
            ' Update returns the number of rows saved. AcceptChanges is called only when that
            ' number is above zero, marking the table's rows as unchanged.
            RowCount = DAinvMfg.Update(Me.DSinvItem, "invMfg")
            If RowCount > 0 Then
                Me.DSinvItem.invMfg.AcceptChanges()
            End If

            For Each Mfg In Me.DSinvItem.invMfg
                If Mfg.mfgName = NewItem Then
                    MyId = Trim(Mfg.invMfgID)
                    MyItem = New SWcboItem(Mfg.mfgName, MyId)
                    Me.cboMfg.SelectedIndex = Me.cboMfg.swAddItem(MyItem)
                End If
            Next

        Else
            ' On No, the selector goes back to the manufacturer stored in selInvItem row 0.
            Me.cboMfg.swSelectValue(CStr(Me.DSinvItem.selInvItem.Item(0).invMfgID))
        End If

    End Sub

    Private Sub cboRetailer_swNewCboItemAdded(ByVal newItem As String) Handles cboRetailer.swNewCboItemAdded

        If TRACE Then TMsg("cboRetailer: NewCboItemAdded")

        Dim MyId As String
        Dim POS As DSinvItem.invPOSRow
        Dim MyItem As SWcboItem

        ' New retailers are added only to cboRetailer, since there is no retailer filter selector.
        ' The table is saved under the name "invPos", the same name used when it was filled.
        If MsgBoxResult.Yes = MsgBox("Are you sure you want to add """ & newItem & """ to the selections available in this Selector?", MsgBoxStyle.YesNo, "New list item") Then
            Me.DSinvItem.invPOS.AddinvPOSRow(newItem, 0)
            DAinvPOS.Update(Me.DSinvItem, "invPos")

            For Each POS In Me.DSinvItem.invPOS
                If POS.posName = newItem Then
                    MyId = Trim(POS.invPosID)
                    MyItem = New SWcboItem(POS.posName, MyId)
                    Me.cboRetailer.SelectedIndex = Me.cboRetailer.swAddItem(MyItem)
                End If
            Next

        Else
            Me.cboRetailer.swSelectValue(CStr(Me.DSinvItem.selInvItem.Item(0).invPosID))
        End If

    End Sub

    Private Sub dtpWarranty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpWarranty.Leave

        'When using a DateTimePicker, the mousewheel handler 
        'puts one date in the control,
        'and another date in the valuechanged handler

        'A simple way to get around this is to check for a difference
        'in the value being set, and the text in the control.
        'if they are different, set the control appropriately and continue

        If TRACE Then TMsg("dtpWarranty: Leave")

        ' If the shown text and Value disagree when focus leaves, Value is set from the parsed
        ' text, so the date the user sees is the date that is kept.
        If CDate(Me.dtpWarranty.Text) <> Me.dtpWarranty.Value Then
            Console.WriteLine("Warranty Date was Corrected")
            Me.dtpWarranty.Value = CDate(Me.dtpWarranty.Text)
        End If

    End Sub

    Private Sub dtpPurchase_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPurchase.Leave

        'When using a DateTimePicker, the mousewheel handler 
        'puts one date in the control,
        'and another date in the valuechanged handler

        'A simple way to get around this is to check for a difference
        'in the value being set, and the text in the control.
        'if they are different, set the control appropriately and continue

        If TRACE Then TMsg("dtpPurchase: Leave")

        ' If the shown text and Value disagree when focus leaves, Value is set from the parsed
        ' text, so the date the user sees is the date that is kept.
        If CDate(Me.dtpPurchase.Text) <> Me.dtpPurchase.Value Then
            Console.WriteLine("Purchase was Corrected")
            Me.dtpPurchase.Value = CDate(Me.dtpPurchase.Text)
        End If

    End Sub

    '==Supporting Routines

    Private Sub Item_Add()
        If TRACE Then TMsg("Supporting Routines: Item_Add")

        ' Item_Add works as a toggle: the first call enters add mode, and a call while
        ' blnAddingItem is True cancels the add.
        If Not Me.blnAddingItem Then

            Me.blnAddingItem = True
            ' The grid, filters and picture boxes are disabled so the selection cannot change
            ' while the blank item is being filled in.
            DisableDataGrid()
            DisableFiltering()
            DisablePictBoxes()
            KillErrorMessages()

            ButtonsSetToAddMode()
            If Me.DSinvItem.MainView.Count > 0 Then
                ' The highlighted row is unselected only when MainView has rows, so an empty view
                ' never has a row index to unselect.
                Me.DataGrid1.UnSelect(Me.DataGrid1.CurrentRowIndex)
            End If

            ' selInvItem is cleared and given exactly one new row, so Item(0) below always refers
            ' to the item being added. The arguments follow the column order of AddselInvItemRow,
            ' with Today for the date columns and Now for the last one.
            Me.DSinvItem.selInvItem.Clear()

            Dim MyNullByteArray() As Byte = Nothing
            Me.DSinvItem.selInvItem.AddselInvItemRow("", "", "", 0, 0, Today, Today, _
                                                    "", "", "0", "", "", "", 0, 0, _
                                                    UNASSIGNED, UNASSIGNED, UNASSIGNED, UNASSIGNED, _
                                                    UNASSIGNED, UNASSIGNED, Today, True, MyNullByteArray, Now)

            ' Once the row exists, the optional text columns are set to DBNull instead of keeping
            ' the empty strings passed above.
            Me.DSinvItem.selInvItem.Item(0).SetUPCNull()
            Me.DSinvItem.selInvItem.Item(0).SetModelNull()
            Me.DSinvItem.selInvItem.Item(0).SetSerialNumberNull()
            Me.DSinvItem.selInvItem.Item(0).SetNotesNull()
            Me.DSinvItem.selInvItem.Item(0).SetWrtyNotesNull()
            Me.DSinvItem.selInvItem.Item(0).SetPictureURINull()
            Me.DSinvItem.selInvItem.Item(0).SetReceiptURINull()

            ' Both money columns start at zero, written as Decimal literals.
            Me.DSinvItem.selInvItem.Item(0).PurchPrice = 0D
            Me.DSinvItem.selInvItem.Item(0).RepValue = 0D

            EnableDataEntry(True)

            ' The detail controls are synced to the blank row, the thumbnails are shown, the panel
            ' is expanded, and the cursor is placed in the description box.
            SyncUnboundControls()

            ShowThumbnails()
            Application.DoEvents()

            ResizeTabStripPanel(True)
            Me.txtDescription.Focus()

        Else

            ' Cancel branch: the panel is collapsed, the grid and filters are enabled again, and
            ' the view is reloaded.
            Me.blnCancelingItem = True

            ResizeTabStripPanel(False)

            EnableDatagrid()
            EnableFiltering()

            ' RefreshMainView returns the number of rows in the view. With rows, the first item is
            ' shown and the buttons go back to normal; with none, the buttons are set for an empty
            ' grid and data entry is turned off.
            If RefreshMainView() > 0 Then
                SyncUnboundControls()
                SetSelectionBar(-1)
                ButtonsSetToDefault()
                EnablePictBoxes()
            Else
                ButtonsSetToNoneInGrid()
                EnableDataEntry(False)
                ButtonsSetToNoneInGrid()
            End If

            KillErrorMessages()

            ' Both flags are cleared only at the end of the cancel, so the next call to Item_Add
            ' starts a new add.
            Me.blnAddingItem = False
            Me.blnCancelingItem = False
            Me.DataGrid1.Focus()

        End If

    End Sub

End Class
