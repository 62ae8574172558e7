Option Strict On
Option Explicit On 
Imports System.Data.OleDb
Imports System.IO
Imports BraneRia

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the item being edited. It copies the unbound entry controls into the single row at
    ''' selInvItem(0), writes that row back through DAselInvItem, re-queries MainView and then
    ''' chooses which grid row to select. It exits without changing anything if ValidateFields
    ''' returns False. Both editing an existing item and adding a new one (blnAddingItem) rely on
    ''' the item sitting at index 0.
    ''' </summary>
    Private Sub Item_Update()

        Dim OldCnt As Integer
        Dim NewCnt As Integer
        Dim rowToSelect As Integer
        Dim RowChanged As DSinvItem.selInvItemRow

        If TRACE Then TMsg("Supporting Routines: Item_Update")

        If Not ValidateFields() Then Exit Sub
        'Point to the current row and set its values to the values on the
        'unbound data entry screen.
        RowChanged = DSinvItem.selInvItem(0)
        ' Lookup IDs come straight from each combo's SelectedValue. The "<Unassigned>" entry that
        ' LoadAutoTypeCombo appends carries 100000, so an item left unassigned stores that value.
        RowChanged.invTypesID = CInt(cboTypes.SelectedValue)
        RowChanged.invLocsID = CInt(cboLocs.SelectedValue)
        RowChanged.invMfgID = CInt(cboMfg.SelectedValue)
        RowChanged.invPosID = CInt(cboRetailer.SelectedValue)
        RowChanged.invRoomsID = CInt(cboRooms.SelectedValue)
        ' The category is never picked here; it is derived from the chosen type through the
        ' invTypes table. It becomes 0 when the type has no single matching row.
        RowChanged.invCatsID = GetInvCatsIDValue(CInt(cboTypes.SelectedValue))
        RowChanged.PurchDt = dtpPurchase.Value
        RowChanged.WarrantyDt = dtpWarranty.Value
        RowChanged.Timestamp = Now

        'Collect associated text box information
        If txtNotes.Text = "" Then RowChanged.SetNotesNull()
        If txtWrtyNotes.Text = "" Then RowChanged.SetWrtyNotesNull()
        If txtDescription.Text = "" Then RowChanged.SetDescriptionNull()
        If txtModel.Text = "" Then RowChanged.SetModelNull()
        If txtSerial.Text = "" Then RowChanged.SetSerialNumberNull()
        ' EndEdit commits the pending changes on the row so that the adapter's Update sees them.
        RowChanged.EndEdit()

        'Free up the row pointer and save changes
        RowChanged = Nothing
        ' The row count before saving is compared with the count after the refresh to detect the
        ' edited item dropping out of a filtered view.
        OldCnt = Me.DSinvItem.MainView.Count
        DAselInvItem.Update(DSinvItem, "selInvItem")

        If blnAddingItem Then EnableDatagrid()

        ' RefreshMainView re-runs the filtered query and returns the new row count, which drives
        ' the selection logic below.
        NewCnt = RefreshMainView()
        If NewCnt > 0 Then         'rows in view 
            ' Example: a filtered view holds 10 rows and the user moves the current item to a room
            ' outside the filter. The refresh returns 9, so OldCnt > NewCnt and the first row is
            ' selected. When adding, this test is skipped by the blnAddingItem guard.
            If OldCnt > NewCnt And Not blnAddingItem Then
                'Current item deleted from view (user changed the value
                'of a field he was filtering on).  Since we can't possibly
                'know what location we have changed the item to, we must
                'select the first item in the view
                rowToSelect = 0
            Else
                rowToSelect = ActiveRow
            End If
            ' After an add or in a sorted view, the old ActiveRow index no longer points at the
            ' same item. The row is therefore found again by its invItemID.
            If blnAddingItem Or ViewIsSorted Then
                'Either added a new item or view sorted arbitrarily,
                'find active item in new view if it there
                InvitemID = DSinvItem.selInvItem(0).invItemID
                rowToSelect = FindActiveRow(InvitemID)
                ' Add mode is left only after the new row has been located, because blnAddingItem
                ' is still read in the test above.
                If blnAddingItem Then
                    ButtonsSetToDefault()
                    EnablePictBoxes()
                    blnAddingItem = False
                End If
            End If
            EnableFiltering()
            SetSelectionBar(rowToSelect)
            ResizeTabStripPanel(False)
            DataGrid1.CurrentCell = New DataGridCell(ActiveRow, 1)
        Else
            '  no items in view
            EnableDataEntry(False)
            ButtonsSetToNoneInGrid()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the item at selInvItem(0) after the user confirms, together with its photo and
    ''' receipt files. It then refreshes MainView and moves the selection up one row so the user
    ''' lands near the deleted position. Nothing happens when the view is empty or the user answers
    ''' No.
    ''' </summary>
    Private Sub Item_Delete()
        If TRACE Then TMsg("Supporting Routines: Item_Delete")

        'if MainView table empty don't bother
        If DSinvItem.MainView.Count > 0 Then
            If MsgBox("Are you sure you want to delete this item from your inventory?", MsgBoxStyle.YesNo, "Confirm Deletion") = MsgBoxResult.Yes Then
                Dim FileName As String
                ' Verify that the selected file exists before accessing it.
                If Not (DSinvItem.selInvItem(0).IsPictureURINull) Then
                    ' PictureURI and ReceiptURI hold names relative to the directories configured
                    ' in APPSETTINGS; the full path joins them with a backslash.
                    FileName = APPSETTINGS("PicturesDir") & "\" & DSinvItem.selInvItem(0).PictureURI
                    ' A file that is missing on disk is skipped, so a lost image never blocks
                    ' deleting the record.
                    If File.Exists(FileName) Then DeleteImageFile(FileName, False)
                End If
                If Not (DSinvItem.selInvItem(0).IsReceiptURINull) Then
                    FileName = APPSETTINGS("ReceiptsDir") & "\" & DSinvItem.selInvItem(0).ReceiptURI
                    If File.Exists(FileName) Then DeleteImageFile(FileName, False)
                End If
                ' Delete only marks the row as deleted; the database row is removed by the Update
                ' call that follows.
                DSinvItem.selInvItem(0).Delete()
                DAselInvItem.Update(DSinvItem, "selInvitem")
                ' Example: deleting row 4 of 10 moves ActiveRow to 3, while deleting row 0 keeps
                ' it at 0. When no rows remain, focus goes to the Add button instead.
                If (RefreshMainView() > 0) Then ' rows still exist in maintview
                    If ActiveRow > 0 Then
                        ActiveRow -= 1
                    End If
                    DataGrid1.CurrentCell = New DataGridCell(ActiveRow, 0)
                    If ActiveRow >= 0 Then SetSelectionBar(-1)
                    DataGrid1.Focus()
                Else
                    btnAdd.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up an item type's category in the in-memory invTypes table using a DataTable.Select
    ''' filter expression. For TypeID 7 the filter is "invTypesID =7". It returns 0 unless exactly
    ''' one row matches, and 0 is the value the Categories list gives "Generic Item".
    ''' </summary>
    Private Function GetInvCatsIDValue(ByVal TypeID As Integer) As Integer
        Dim catsID As Integer
        Dim row As DataRow
        Dim rows() As DataRow
        Dim SQL As String
        SQL = "invTypesID =" & CStr(TypeID)
        catsID = 0
        If TRACE Then TMsg("Supporting Routines: GetInvCatsIDValue")
        rows = DSinvItem.invTypes.Select(SQL)
        If rows.GetLength(0) = 1 Then
            row = rows(0)
            catsID = CInt(row("invCatsID").ToString())
        End If
        Return catsID
    End Function

    ''' <summary>
    ''' Stretches or shrinks the visible grid columns after the grid changes width. Columns 0 to 4
    ''' are hidden and left untouched. The width change since intDataGridWidth is shared equally
    ''' among columns 5 onward, and any rounding remainder is then absorbed by column 5. Returns
    ''' Grid.Width.
    ''' </summary>
    Private Function ResizeDatagridColumns(ByRef Grid As DataGrid) As Integer

        Dim i As Integer = 0
        Dim toDistribute As Integer = 0
        Dim colCount As Integer = 0
        Dim totalWid As Integer = 0
        Dim gc As DataGridColumnStyle

        colCount = Grid.TableStyles(0).GridColumnStyles.Count

        If TRACE Then TMsg("Supporting Routines: ResizeDatagridColumns")

        'Calculates the width of all columns (except the first 5 
        'columns (going from left to right), which are invisible
        'controls.  Determines if there is a difference and if so, 
        'distributes the difference equally on all the visible fields
        toDistribute = DataGrid1.Width - intDataGridWidth
        ' Example: with 9 columns and a grid that grew by 40 pixels, the 4 visible columns each
        ' gain CInt(40 / 4) = 10. CInt rounds to the nearest even number, so a share such as 10.5
        ' becomes 10; the second pass corrects the total.
        For i = 5 To colCount - 1
            gc = Grid.TableStyles(0).GridColumnStyles(i)
            gc.Width = gc.Width + CInt(toDistribute / (colCount - 5))
        Next

        'Make sure grid is same width as control; redistribute difference
        'if not
        For i = 5 To colCount - 1
            totalWid = totalWid + Grid.TableStyles(0).GridColumnStyles(i).Width
        Next
        gc = Grid.TableStyles(0).GridColumnStyles(5)
        ' Gives column 5 whatever makes the visible widths, plus the fixed 92 and one per visible
        ' column, add up to the grid width exactly.
        gc.Width = gc.Width + (Grid.Width - (totalWid + 92 + (colCount - 5)))
        Return Grid.Width

    End Function

    ''' <summary>
    ''' Sets the tab strip panel to expanded (280) or collapsed (168) height and keeps tsExpanded
    ''' and the button and menu captions in step. True always expands and False always collapses;
    ''' tsExpanded is never read to decide.
    ''' </summary>
    Private Sub ResizeTabStripPanel(ByVal ExpandPanel As Boolean)
        If TRACE Then TMsg("Supporting Routines: ResizeTabStripPanel")
        If ExpandPanel Then
            tsExpanded = True
            btnExpand.Text = "Show Less"
            mnuShowMore.Text = "Show Less"
            Me.pnlTabStrip.Height = 280
            If Not blnAddingItem Then
                DataGrid1.CurrentCell = New DataGridCell(ActiveRow, 1)
            End If
            ShowThumbnails()
            ' DoEvents lets the resized panel and thumbnails repaint before control returns.
            Application.DoEvents()
        Else
            Me.pnlTabStrip.Height = 168
            tsExpanded = False
            btnExpand.Text = "Show More"
            mnuShowMore.Text = "Show More"
            DataGrid1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Fills an AutoTypeCombo with swCboItem display/value pairs taken from the lookup table that
    ''' ListItemName selects. Values are the row IDs as trimmed strings. With AllFlag, an "&lt;All
    ''' ...&gt;" entry valued "0" comes first, which is why BuildSQLcmd treats SelectedIndex 0 as no
    ''' filter. Every list, even for an unmatched name, ends with "&lt;Unassigned&gt;" valued
    ''' 100000.
    ''' </summary>
    Private Sub LoadAutoTypeCombo(ByRef cboObject As AutoTypeCombo, ByVal ListItemName As String, Optional ByVal AllFlag As Boolean = False)
        Dim arList As New ArrayList
        If TRACE Then TMsg("Supporting Routines: LoadAutoTypeCombo")
        Dim itype As DSinvItem.invTypesRow
        Dim imfg As DSinvItem.invMfgRow
        Dim ipos As DSinvItem.invPOSRow
        Dim ilocs As DSinvItem.invLocsRow
        Dim iroom As DSinvItem.invRoomsRow

        Select Case ListItemName
            Case "ItemTypes"
                If AllFlag Then arList.Add(New swCboItem("<All Types>", "0"))
                If DSinvItem.invTypes.Count > 0 Then
                    For Each itype In DSinvItem.invTypes
                        arList.Add(New swCboItem(itype.typeName, Trim(CStr(itype.invTypesID))))
                    Next itype
                End If
            Case "Manufacturers"
                If AllFlag Then arList.Add(New swCboItem("<All Manufacturers>", "0"))
                If DSinvItem.invMfg.Count > 0 Then
                    For Each imfg In DSinvItem.invMfg
                        arList.Add(New swCboItem(imfg.mfgName, Trim(CStr(imfg.invMfgID))))
                    Next imfg
                End If
            Case "Retailers"
                If AllFlag Then arList.Add(New swCboItem("<All Retailers>", "0"))
                If DSinvItem.invPOS.Count > 0 Then
                    For Each ipos In DSinvItem.invPOS
                        arList.Add(New swCboItem(ipos.posName, Trim(CStr(ipos.invPosID))))
                    Next ipos
                End If
            ' Categories form a fixed list, not a database table, and the display order differs
            ' from the values (Movies is 3, Publications 2). Str puts a leading space before
            ' non-negative numbers, unlike the Trim(CStr(...)) used for the other lists.
            Case "Categories"
                If AllFlag Then arList.Add(New swCboItem("<All Categories>", "0"))
                arList.Add(New swCboItem("Generic Item", Str(GENERIC)))
                arList.Add(New swCboItem("Music", Str(MUSIC)))
                arList.Add(New swCboItem("Movies", Str(VIDEO)))
                arList.Add(New swCboItem("Publications", Str(BOOKS)))
                arList.Add(New swCboItem("Software", Str(SOFTWARE)))
            Case "Locations"
                If AllFlag Then arList.Add(New swCboItem("<All Locations>", "0"))
                If DSinvItem.invLocs.Count > 0 Then
                    For Each ilocs In DSinvItem.invLocs
                        arList.Add(New swCboItem(ilocs.locName, Trim(CStr(ilocs.invLocsID))))
                    Next ilocs
                End If
            Case "Rooms"
                If AllFlag Then arList.Add(New swCboItem("<All Rooms>", "0"))
                If DSinvItem.invRooms.Count > 0 Then
                    For Each iroom In DSinvItem.invRooms
                        arList.Add(New swCboItem(iroom.roomName, Trim(CStr(iroom.invRoomsID))))
                    Next iroom
                End If
        End Select
        arList.Add(New swCboItem("<Unassigned>", CStr(UNASSIGNED)))
        cboObject.swInitialize(arList)

    End Sub

    ''' <summary>
    ''' Copies the selInvItem row into the combos and date pickers that are not bound to it. Each
    ''' combo is selected by the trimmed ID string, matching the values LoadAutoTypeCombo stored.
    ''' Does nothing when selInvItem is empty.
    ''' </summary>
    Private Sub SyncUnboundControls()
        If TRACE Then TMsg("Supporting Routines: SyncUnboundControls")
        ' Bound column widths of 0 do not work in .NET 
        ' This sub is mainly for syncing the unbound controls to the data
        If Me.DSinvItem.selInvItem.Rows.Count > 0 Then
            cboLocs.swSelectValue(Trim(CStr(DSinvItem.selInvItem(0).invLocsID)))
            cboRooms.swSelectValue(Trim(CStr(DSinvItem.selInvItem(0).invRoomsID)))
            cboMfg.swSelectValue(Trim(CStr(DSinvItem.selInvItem(0).invMfgID)))
            cboRetailer.swSelectValue(Trim(CStr(DSinvItem.selInvItem(0).invPosID)))
            cboTypes.swSelectValue(Trim(CStr(DSinvItem.selInvItem(0).invTypesID)))
            dtpPurchase.Value = DSinvItem.selInvItem(0).PurchDt
            dtpWarranty.Value = DSinvItem.selInvItem(0).WarrantyDt
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Enables or disables every control tagged "AUTOENABLED" on the TabControl1 pages. The Static
    ''' controlsEnabled keeps the last state across calls and starts as True, so asking for the
    ''' current state returns at once. Only direct children of each page are visited; controls
    ''' nested inside a container on a page are not reached.
    ''' </summary>
    Private Sub EnableDataEntry(ByVal EnabledParameter As Boolean)
        'Enables / disables data entry controls based on the boolean EnabledParameter
        Dim varobj As Control
        Dim tbpg As TabPage
        Static controlsEnabled As Boolean = True

        If TRACE Then TMsg("Supporting Routines: EnableDataEntry")
        ' Because of this early exit, repeated calls with the same value cost nothing, which
        ' matters since many routines call this on every refresh.
        If controlsEnabled = EnabledParameter Then Exit Sub
        For Each tbpg In TabControl1.TabPages
            ' Marks controls with Tag="AUTOENABLED" in form to
            ' differentiate from toolbar and others which are user
            ' selectable.  Tags are settable in form editor
            For Each varobj In tbpg.Controls
                If Not varobj.Tag Is Nothing Then
                    If varobj.Tag.ToString() = "AUTOENABLED" Then
                        varobj.Enabled = EnabledParameter
                    End If
                End If
            Next
        Next
        controlsEnabled = EnabledParameter
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Switches the form between its empty-view state and its normal state. With True it shows a
    ''' status message, sets the entry combos to the &lt;Unassigned&gt; value 100000, blanks the
    ''' date pickers and disables update, delete, reports and the edit menus. With False it
    ''' re-enables them.
    ''' </summary>
    Private Sub MainViewEmpty(ByVal DisableComponents As Boolean)
        Dim r As MenuItem
        If TRACE Then TMsg("Supporting Routines: MainViewEmpty")
        'Handles case where there are no results from the MainView Table

        If DisableComponents Then
            StatusBar1.Panels(2).Text = "*** Nothing to Display ***"
            ButtonsSetToNoneInGrid()
            cboMfg.swSelectValue(CStr(UNASSIGNED))
            cboTypes.swSelectValue(CStr(UNASSIGNED))
            cboRetailer.swSelectValue(CStr(UNASSIGNED))
            cboLocs.swSelectValue(CStr(UNASSIGNED))
            cboRooms.swSelectValue(CStr(UNASSIGNED))
            dtpPurchase.Text = ""
            dtpWarranty.Text = ""

            btnUpdate.Enabled = False
            btnDelete.Enabled = False
            EnableDataEntry(False)
            For Each r In mnuReports.MenuItems
                r.Enabled = False
            Next
            mnuDeleteItem.Enabled = False
            mnuSaveUpdate.Enabled = False
        Else
            EnableDataEntry(True)
            ButtonsSetToDefault()
            EnablePictBoxes()
            'But you CAN Print Reports!
            For Each r In mnuReports.MenuItems
                r.Enabled = True
            Next
            mnuDeleteItem.Enabled = True
            mnuSaveUpdate.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Called after every save, delete, filter change and full refresh, so the count it returns
    ''' decides what the callers select next.
    ''' </summary>
    Private Function RefreshMainView() As Integer
        ' Fills or refills MainView Table according to current select 
        ' command and filter.  Function is the count of rows currently 
        ' in MainView table

        Dim Rows As Integer
        If TRACE Then TMsg("Supporting Routines: RefreshMainView")

        ' Clearing first stops Fill from merging the new results with rows from the previous
        ' query.
        DSinvItem.MainView.Clear()
        ' Command rebuilt each time.  Statically initialized 
        ' only at Fill
        DAMainView.SelectCommand.CommandText = BuildSQLcmd("MainView")

        DAMainView.Fill(DSinvItem, "Mainview")
        ' Mono's DataGrid sizes its rows only on a list reset, not on the rows Fill adds.
        CType(BindingContext(DSinvItem.MainView), CurrencyManager).Refresh()
        Rows = DSinvItem.MainView.Rows.Count

        If (Rows > 0) Then
            Dim lCmd As OleDbCommand
            Dim lCnn As OleDbConnection
            Dim lSQL As String
            Dim lRdr As OleDbDataReader
            Dim lMainViewRow As DSinvItem.MainViewRow

            'Selects total purchase price, total replacement value
            'and total items from entire inventory for Status Bar 2
            lSQL = "SELECT SUM(PurchPrice) AS TotalPaid, " & _
                    "SUM(RepValue) AS TotalReplacement, " & _
                    "COUNT(*) AS TotalItems FROM invItem"
            lCnn = New OleDbConnection(STROLEDBCN)
            lCnn.Open()
            lCmd = New OleDbCommand(lSQL, lCnn)
            lRdr = lCmd.ExecuteReader()
            While lRdr.Read()
                ' SUM gives null when there are no rows or all values are null; in that case panel
                ' 2 keeps its previous text.
                If IsDBNull(lRdr(0)) Or IsDBNull(lRdr(1)) Or IsDBNull(lRdr(2)) Then
                    'No items in inventory
                Else
                    StatusBar1.Panels(2).Text = Str(lRdr.GetInt32(2)) & " / " & Format(Trim(Str(lRdr.GetDecimal(0))), "Currency") & " / " & Format(Trim(Str(lRdr.GetDecimal(1))), "Currency")
                End If
            End While
            'Close DataReader and DB Connection
            lRdr.Close()
            lCnn.Close()

            ' Panel 1 totals come from the filtered rows already in MainView. An unfiltered view
            ' holds every item, so its totals would match panel 2 and a label is shown instead.
            If ViewIsFiltered() Then
                'Status Bar 1 calc: total price of
                'items in view for first bar on statusbar
                Dim PurchTot As Decimal = 0
                Dim RepTot As Decimal = 0
                For Each lMainViewRow In Me.DSinvItem.MainView
                    PurchTot += lMainViewRow.PurchPrice
                    RepTot += lMainViewRow.RepValue
                Next lMainViewRow
                StatusBar1.Panels(1).Text = Str(Me.DSinvItem.MainView.Count) & " / " & Format(PurchTot, "Currency") & " / " & Format(RepTot, "Currency")
            Else
                'All items are in view
                StatusBar1.Panels(1).Text = "Viewing ALL items"
            End If

        End If
        ' Disables data if rows=0 else enables if disabled
        MainViewEmpty((Rows = 0))
        Application.DoEvents()
        Return Rows

    End Function

    ''' <summary>
    ''' Rebuilds the whole form. It detaches and clears every combo, empties the lookup tables and
    ''' MainView, refills them from their adapters, reloads the combos and then re-queries MainView
    ''' through the current filter. RESETMAINFORM is cleared at the end.
    ''' </summary>
    Private Sub RefreshCompleteForm()
        ' ************************************************************
        ' Empties Datasets and refills ADAPTER tables that might have
        ' had updates (inserts or deletes) since last sync
        ' ************************************************************

        If TRACE Then TMsg("Supporting Routines: RefreshCompleteForm")
        DataGrid1.Enabled = False

        EnableDataEntry(False)

        ' **** Disconnect data source from cbo objects --- at 
        ' same time  set object to other type to 
        ' avoid losing data 
        With cboFilterItemTypes
            cboFilterItemTypes.DataSource = Nothing
            cboFilterItemTypes.swClear()
        End With
        With cboFilterLocation
            cboFilterLocation.DataSource = Nothing
            cboFilterLocation.swClear()
        End With
        With cboFilterRooms
            cboFilterRooms.DataSource = Nothing
            cboFilterRooms.swClear()
        End With
        With cboFilterCategories
            cboFilterCategories.DataSource = Nothing
            cboFilterCategories.swClear()
        End With
        With cboLocs
            cboLocs.DataSource = Nothing
            cboLocs.swClear()
        End With
        With cboRooms
            cboRooms.DataSource = Nothing
            cboRooms.swClear()
        End With
        With cboRetailer
            cboRetailer.DataSource = Nothing
            cboRetailer.swClear()
        End With
        With cboMfg
            cboMfg.DataSource = Nothing
            cboMfg.swClear()
        End With
        With cboTypes
            cboTypes.DataSource = Nothing
            cboTypes.swClear()
        End With

        With Me.DSinvItem
            .invTypes.Clear()
            .invLocs.Clear()
            .invRooms.Clear()
            .invPOS.Clear()
            .invMfg.Clear()
            .MainView.Clear()
        End With
        DataGrid1.Enabled = True

        ' MainView is filled here with the adapter's existing command. RefreshMainView below
        ' clears it and refills it with the filtered command, so the filtered result is what
        ' remains.
        DAMainView.Fill(DSinvItem, "MainView")
        DAinvMfg.Fill(DSinvItem, "invMfg")
        DAinvPOS.Fill(DSinvItem, "invPos")
        DAinvTypes.Fill(DSinvItem, "invTypes")
        DAinvLocs.Fill(DSinvItem, "invLocs")
        DAinvRooms.Fill(DSinvItem, "invRooms")

        ' The combos are loaded only after the lookup tables are refilled, because
        ' LoadAutoTypeCombo reads those tables. Filter combos get the "<All ...>" entry and entry
        ' combos do not.
        LoadAutoTypeCombo(Me.cboFilterItemTypes, "ItemTypes", True)
        LoadAutoTypeCombo(Me.cboFilterLocation, "Locations", True)
        LoadAutoTypeCombo(Me.cboFilterRooms, "Rooms", True)
        LoadAutoTypeCombo(Me.cboFilterCategories, "Categories", True)
        LoadAutoTypeCombo(Me.cboTypes, "ItemTypes")
        LoadAutoTypeCombo(Me.cboMfg, "Manufacturers")
        LoadAutoTypeCombo(Me.cboRetailer, "Retailers")
        LoadAutoTypeCombo(Me.cboLocs, "Locations")
        LoadAutoTypeCombo(Me.cboRooms, "Rooms")

        ' BuildSQLcmd reads the filter combos' selections, so the view is re-queried only after
        ' those combos are loaded.
        If RefreshMainView() > 0 Then
            'Enable controls and set focus to first entry field
            EnableDataEntry(True)
            SetSelectionBar(ActiveRow)
        Else
            'Rows=0 no items in view
            ButtonsSetToNoneInGrid()
        End If
        ToolTip.Active = (APPSETTINGS.blnKey("ToolTips"))
        RESETMAINFORM = False

    End Sub

    ''' <summary>
    ''' Runs after a filter changes. When rows remain, it selects the first row, syncs the unbound
    ''' controls and restores the buttons. When none remain, it disables entry and sets InvitemID to
    ''' 0. The reset-filter button is visible only while a filter is active.
    ''' </summary>
    Private Sub ApplyFilter()
        ' ***********************************************************
        ' This sub is reason for having ADAPTER Objects in support 
        ' objects module.  Once the new filters are in place, these 
        ' objects draws a fresh dataset.
        '
        ' ************************************************************

        If TRACE Then TMsg("Supporting Routines: ApplyFilter")
        'Repositions to the selection bar if records in view
        If RefreshMainView() > 0 Then
            SetSelectionBar(0)
            SyncUnboundControls()
            ButtonsSetToDefault()
            EnablePictBoxes()
        Else
            ' No rows in view
            EnableDataEntry(False)
            ButtonsSetToNoneInGrid()
            InvitemID = 0
        End If
        btnResetFilter.Visible = ViewIsFiltered()

    End Sub

    ''' <summary>
    ''' Builds a SELECT over TableName with a WHERE clause from the four filter combos and the
    ''' search box. A combo at index 0 adds no condition, and the search placeholder
    ''' "&lt;Search&gt;" adds none either. Example: location 3 plus search Bob's gives "SELECT *
    ''' FROM MainView  WHERE invLocsID=3 AND Description LIKE '%Bob''s%'".
    ''' </summary>
    Private Function BuildSQLcmd(ByVal TableName As String) As String

        Dim useWhere As Boolean
        Dim strCboItemTypes As String = ""
        Dim strCboLocation As String = ""
        Dim strCboRooms As String = ""
        Dim strCboCategories As String = ""
        Dim strSearch As String = ""
        Dim sWhere As String = ""

        If TRACE Then TMsg("Supporting Routines: BuildSQLcmd")
        ' Always select * (everything) from the view
        BuildSQLcmd = "SELECT * FROM " & TableName & " "
        useWhere = False
        ' All filters are ANDs (rather than ORs)
        '  No filters =   ' <null> filter
        '  One filter =   'Where = ?'
        '  More filters = 'Where ? and ? and ?...'
        If cboFilterItemTypes.SelectedIndex <> 0 Then
            strCboItemTypes = "invTypesID=" & cboFilterItemTypes.SelectedValue.ToString
            useWhere = True
        End If
        If cboFilterLocation.SelectedIndex <> 0 Then
            strCboLocation = "invLocsID=" & cboFilterLocation.SelectedValue.ToString
            useWhere = True
        End If
        If cboFilterRooms.SelectedIndex <> 0 Then
            strCboRooms = "invroomsID=" & cboFilterRooms.SelectedValue.ToString
            useWhere = True
        End If
        If cboFilterCategories.SelectedIndex <> 0 Then
            strCboCategories = "invCatsID=" & cboFilterCategories.SelectedValue.ToString
            useWhere = True
        End If
        If (Not txtSearch.Text = "<Search>") Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal. The search
            ' is a substring match on Description only.
            strSearch = "Description LIKE '%" & Replace(txtSearch.Text, "'", "''") & "%'"
            useWhere = True
        End If
        If useWhere Then
            sWhere = " WHERE"
            ' The item type condition is checked first, so it is always the first condition and
            ' never needs AND.
            If strCboItemTypes.Length > 1 Then
                If sWhere.EndsWith("WHERE") Then
                    sWhere = sWhere & " " & strCboItemTypes
                End If
            End If
            If strCboLocation.Length > 0 Then
                ' EndsWith("WHERE") tells whether any condition has been added yet, which decides
                ' between a plain space and " AND ".
                If sWhere.EndsWith("WHERE") Then
                    sWhere = sWhere & " " & strCboLocation
                Else
                    sWhere = sWhere & " AND " & strCboLocation
                End If
            End If
            If strCboRooms.Length > 0 Then
                If sWhere.EndsWith("WHERE") Then
                    sWhere = sWhere & " " & strCboRooms
                Else
                    sWhere = sWhere & " AND " & strCboRooms
                End If
            End If
            If strCboCategories.Length > 0 Then
                If sWhere.EndsWith("WHERE") Then
                    sWhere = sWhere & " " & strCboCategories
                Else
                    sWhere = sWhere & " AND " & strCboCategories
                End If
            End If
            If strSearch.Length > 0 Then
                If sWhere.EndsWith("WHERE") Then
                    sWhere = sWhere & " " & strSearch
                Else
                    sWhere = sWhere & " AND " & strSearch
                End If
            End If
            BuildSQLcmd = BuildSQLcmd & sWhere
        End If

    End Function

    ''' <summary>
    ''' Uses the same tests as BuildSQLcmd, so "filtered" here matches exactly when that function
    ''' builds a WHERE clause.
    ''' </summary>
    Private Function ViewIsFiltered() As Boolean
        If TRACE Then TMsg("Supporting Routines: ViewIsFiltered")
        If (cboFilterItemTypes.SelectedIndex = 0 And cboFilterLocation.SelectedIndex = 0 And cboFilterCategories.SelectedIndex = 0 And cboFilterRooms.SelectedIndex = 0 And txtSearch.Text = "<Search>") Then
            Return (False)
        Else
            Return (True)
        End If
    End Function

    ''' <summary>
    ''' Greys the grid text through its table style colours, clears the selection bar only when rows
    ''' exist, and then disables the grid.
    ''' </summary>
    Private Sub DisableDataGrid()
        If TRACE Then TMsg("Supporting Routines: DisableDataGrid")
        With DataGrid1.TableStyles(0)
            .ForeColor = SystemColors.InactiveBorder
            .HeaderForeColor = SystemColors.InactiveBorder
        End With
        If Me.DSinvItem.MainView.Count > 0 Then ClearSelectionbar()
        DataGrid1.Enabled = False
    End Sub

    End Class
