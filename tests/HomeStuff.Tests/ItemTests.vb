''' <summary>
''' Issue 4's jobs, from the program's start: the inventory jobs of the main window, driven through
''' frmMain as a user does (focus a field, type, move on, click), checked in the grid, the status bar
''' and the database.
''' </summary>
Public Class ItemTests

    ' Lookup rows: manufacturer 1, retailer 1, types 1 Lamp (Generic) and 2 Album (Music), locations
    ' 1 House and 2 Garage, rooms 1 Kitchen and 2 Attic.
    Private Const Lookups As String =
        "INSERT INTO invMfg (mfgName) VALUES ('Acme'); INSERT INTO invPOS (posName) VALUES ('Shop');" &
        "INSERT INTO invTypes (typeName, invCatsID) VALUES ('Lamp', 0), ('Album', 1);" &
        "INSERT INTO invLocs (locName) VALUES ('House'), ('Garage'); INSERT INTO invRooms (roomName) VALUES ('Kitchen'), ('Attic');"

    ' Three items: a lamp in the house kitchen, an album in the garage attic, a chair in the house attic.
    Private Const Items As String = Lookups &
        "INSERT INTO invItem (Description, PurchPrice, RepValue, PurchDt, WarrantyDt, Notes, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID, newItem) VALUES " &
        "('Lamp', 10, 12, '2020-01-02 00:00:00', '2020-01-02 00:00:00', NULL, 1, 0, 1, 1, 1, 1, 1)," &
        "('Blue album', 20, 25, '2020-01-02 00:00:00', '2021-01-02 00:00:00', 'signed', 2, 1, 2, 2, 1, 1, 1)," &
        "('Chair', 30, 40, '2020-01-02 00:00:00', '2020-01-02 00:00:00', NULL, 1, 0, 1, 2, 1, 1, 0);"

    ''' <summary>Gives a control the focus (the last one validates as it loses it) and sets its text.</summary>
    Private Shared Sub Type(ByVal box As Control, ByVal text As String)
        ' The focus moves first so the control that had it validates before the text changes; this
        ' control's own validation waits until the next Type or Click takes the focus away.
        box.Focus()
        Application.DoEvents()
        box.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a button as the mouse does: it takes the focus first, so the field left validates.</summary>
    Private Shared Sub Click(ByVal button As Button)
        button.Focus()
        Application.DoEvents()
        button.PerformClick()
        ' DoEvents lets the messages the click's handlers posted run before the test reads the
        ' results.
        Application.DoEvents()
    End Sub

    ''' <summary>The replacement-value box, the one entry field the form keeps Private.</summary>
    Private Shared Function RepValue(ByVal main As frmMain) As Control
        ' The field is found by name; if it were renamed, GetField would return Nothing and
        ' GetValue would throw.
        Return CType(GetType(frmMain).GetField("_txtRepValue", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Control)
    End Function

    ''' <summary>
    ''' Clicks a grid row with the left button, through the grid's own mouse-down and mouse-up. Under
    ''' Mono the grid's CurrentCell setter stays locked after the form's Load (the first Fill's list
    ''' reset throws inside it), so CurrentRowIndex = n does not move the row; a click does.
    ''' </summary>
    Private Shared Sub Choose(ByVal main As frmMain, ByVal row As Integer)
        ' The point two pixels inside the top left corner of column 5 of the row lies within that
        ' cell.
        Dim cell As System.Drawing.Rectangle = main.DataGrid1.GetCellBounds(row, 5)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)
        ' Down before up, in that order, as a real click arrives.
        For Each name As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.DataGrid1, New Object() {e})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The values of one column of MainView in row order, joined with "|"; for the Items data this
    ''' gives "Blue album|Chair|Lamp" for Description.
    ''' </summary>
    Private Shared Function GridColumn(ByVal main As frmMain, ByVal column As String) As String
        Return String.Join("|", main.DSinvItem.MainView.Rows.Cast(Of DataRow)().Select(Function(r) r(column).ToString()))
    End Function

    <Fact>
    Public Sub NewItemIsSavedWithItsFieldsAndShownInTheGrid()
        Dim main As frmMain = StartProgram(Lookups)
        main.mnuInsertItem.PerformClick()
        Assert.Equal("Save", main.btnUpdate.Text)
        Assert.Equal("", main.txtDescription.Text)
        ' Saving with a blank description should set an error on that field and write no row.
        Click(main.btnUpdate)
        Assert.Contains("must not be left blank", main.ErrorProvider.GetError(main.txtDescription))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM invItem;"))

        Type(main.txtDescription, "Desk lamp")
        Type(main.txtModel, "M-1")
        Type(main.txtSerial, "S-2")
        Type(main.txtPrice, "25.50")
        Type(RepValue(main), "30")
        Type(main.txtNotes, "brass")
        Type(main.txtWrtyNotes, "two years")
        main.dtpPurchase.Value = #3/4/2021#
        main.dtpWarranty.Value = #3/4/2023#
        main.cboMfg.swSelectValue("1")
        main.cboRetailer.swSelectValue("1")
        main.cboTypes.swSelectValue("2")
        main.cboLocs.swSelectValue("2")
        main.cboRooms.swSelectValue("1")
        Click(main.btnUpdate)

        ' SQLite's date() gives yyyy-mm-dd; "25.50" is stored as 25.5; invCatsID 1 is not chosen
        ' on the form but follows from type 2, Album, whose category in Lookups is 1.
        Assert.Equal("Desk lamp|M-1|S-2|25.5|30|2021-03-04|2023-03-04|brass|two years|2|1|2|1|1|1",
                     Sql("SELECT Description, Model, SerialNumber, PurchPrice, RepValue, date(PurchDt), date(WarrantyDt), Notes, WrtyNotes, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID FROM invItem;"))
        Assert.Equal("Update", main.btnUpdate.Text)
        Assert.Equal("Desk lamp", GridColumn(main, "Description"))
        ' The four flag columns are joined with "|", so "||*|*" means PFlag and RFlag empty and
        ' NFlag and WFlag set.
        Assert.Equal("||*|*", GridColumn(main, "PFlag") & "|" & GridColumn(main, "RFlag") & "|" & GridColumn(main, "NFlag") & "|" & GridColumn(main, "WFlag"))
        ' Panel 2 is expected to show the count of one item and the price of 25.50.
        Assert.Contains("1 / ", main.StatusBar1.Panels(2).Text)
        Assert.Contains("25.50", main.StatusBar1.Panels(2).Text)
        main.Hide()
    End Sub

    <Fact>
    Public Sub APriceAloneIsSavedAsTheReplacementValueTooAndAClearedValueAsZero()
        Dim main As frmMain = StartProgram(Lookups)
        main.mnuInsertItem.PerformClick()
        Type(main.txtDescription, "Stool")
        ' Every selector is set to ID 1 so that the save has all its lookups.
        For Each box As BraneRia.AutoTypeCombo In {main.cboMfg, main.cboRetailer, main.cboTypes, main.cboLocs, main.cboRooms}
            box.swSelectValue("1")
        Next
        Type(main.txtPrice, "450.50")
        Click(main.btnUpdate)
        ' No replacement value was typed, so the price, 450.5, is expected in both columns.
        Assert.Equal("450.5|450.5", Sql("SELECT PurchPrice, RepValue FROM invItem;"))
        ' Clearing the box and saving again should store 0, not keep 450.5.
        Type(RepValue(main), "")
        Click(main.btnUpdate)
        Assert.Equal("450.5|0", Sql("SELECT PurchPrice, RepValue FROM invItem;"))
        main.Hide()
    End Sub

    <Fact>
    Public Sub ASearchThatFindsNothingShowsAnEmptyGridThatTakesAClick()
        Dim main As frmMain = StartProgram(Items)
        Type(main.txtSearch, "zzz")
        Click(main.btnSearchGo)
        Assert.Equal(0, main.DSinvItem.MainView.Rows.Count)
        ' With no rows, the grid taking the focus must not end the program; the form is checked to
        ' be still visible.
        main.DataGrid1.Focus() ' as a click on the grid gives it
        Application.DoEvents()
        Assert.True(main.Visible)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ChoosingARowFillsTheEntryFields()
        Dim main As frmMain = StartProgram(Items)
        ' The grid is ordered by description, so row 0 is the album, row 1 the chair and row 2 the
        ' lamp.
        Assert.Equal("Blue album|Chair|Lamp", GridColumn(main, "Description"))
        Choose(main, 1)
        Assert.Equal("Chair", main.txtDescription.Text)
        Assert.Equal(30D, main.txtPrice.Value)
        ' The chair row in Items has location 1, room 2, type 1 and mfg and retailer 1, which read
        ' House, Attic, Lamp, Acme and Shop; its newItem of 0 leaves chkNew unchecked.
        Assert.Equal("House|Attic|Lamp|Acme|Shop", String.Join("|", main.cboLocs.Text, main.cboRooms.Text, main.cboTypes.Text, main.cboMfg.Text, main.cboRetailer.Text))
        Assert.False(main.chkNew.Checked)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ChangedFieldsAreWrittenBackAndAnUnchangedRowSavesAgain()
        Dim main As frmMain = StartProgram(Items)
        ' Row 1 is the chair, the third row inserted, so its invItemID is 3.
        Choose(main, 1)
        Type(main.txtDescription, "Oak chair")
        ' Room 1 is Kitchen, replacing Attic.
        main.cboRooms.swSelectValue("1")
        Click(main.btnUpdate)
        Assert.Equal("Oak chair|1", Sql("SELECT Description, invRoomsID FROM invItem WHERE invItemID = 3;"))
        ' After the rename the order becomes Blue album, Lamp, Oak chair.
        Assert.Equal("Blue album|Lamp|Oak chair", GridColumn(main, "Description"))
        ' The bar stays on row 1, now the lamp; saving it unchanged passes the adapter's concurrency check.
        Assert.Equal("Lamp", main.txtDescription.Text)
        Click(main.btnUpdate)
        ' The lamp's stored values are unchanged: room 1 and price 10.
        Assert.Equal("Lamp|1|10", Sql("SELECT Description, invRoomsID, PurchPrice FROM invItem WHERE invItemID = 1;"))
        ' Only one message box is expected across both saves.
        Assert.Single(MessageTexts)
        main.Hide()
    End Sub

    <Fact>
    Public Sub DeleteTakesTheItemAwayOnlyAfterYes()
        Dim main As frmMain = StartProgram(Items)
        Choose(main, 1)
        ' The answering timer clicks No, so the item must still be there and the count stays 3.
        Answer = "No"
        Click(main.btnDelete)
        Assert.Equal("3", Sql("SELECT COUNT(*) FROM invItem;"))
        Answer = "Yes"
        Click(main.btnDelete)
        ' Last gives the text of the second confirmation, the one answered Yes.
        Assert.Equal("Are you sure you want to delete this item from your inventory?", MessageTexts.Last())
        ' The ordered subquery gives group_concat a fixed order to compare against.
        Assert.Equal("Blue album|Lamp", Sql("SELECT group_concat(Description, '|') FROM (SELECT Description FROM invItem ORDER BY Description);"))
        Assert.Equal("Blue album|Lamp", GridColumn(main, "Description"))
        main.Hide()
    End Sub

    <Fact>
    Public Sub FiltersAndSearchNarrowTheGridAndResetClearsThem()
        Dim main As frmMain = StartProgram(Items)
        Assert.Equal("Viewing ALL items", main.StatusBar1.Panels(1).Text)
        ' Location 1, House, holds the lamp and the chair.
        Pick(main.cboFilterLocation, "1")
        Assert.Equal("Chair|Lamp", GridColumn(main, "Description"))
        ' Two items, purchase prices 10 + 30 = 40.00 and replacement values 12 + 40 = 52.00.
        Assert.Matches("^ ?2 / .*40\.00 / .*52\.00$", main.StatusBar1.Panels(1).Text)
        ' Within House, room 2, Attic, leaves only the chair.
        Pick(main.cboFilterRooms, "2")
        Assert.Equal("Chair", GridColumn(main, "Description"))
        Assert.True(main.btnResetFilter.Visible)
        Click(main.btnResetFilter)
        Assert.Equal("Blue album|Chair|Lamp", GridColumn(main, "Description"))
        Assert.Equal("Viewing ALL items", main.StatusBar1.Panels(1).Text)
        ' Type 1, Lamp, is set on both the lamp and the chair.
        Pick(main.cboFilterItemTypes, "1")
        Assert.Equal("Chair|Lamp", GridColumn(main, "Description"))
        Click(main.btnResetFilter)
        ' Category 1 is only on the album.
        Pick(main.cboFilterCategories, " 1")
        Assert.Equal("Blue album", GridColumn(main, "Description"))
        Click(main.btnResetFilter)
        Type(main.txtSearch, "album")
        Click(main.btnSearchGo)
        Assert.Equal("Blue album", GridColumn(main, "Description"))
        main.Hide()
    End Sub

    <Fact>
    Public Sub NewSelectorValuesAreAddedWithTheirIDsAndSavedWithTheItem()
        Dim main As frmMain = StartProgram(Lookups)
        ' A second timer handles each shown frmItemTypes dialog by checking rdoMusic and clicking
        ' its Button2, since that dialog is not a message box.
        Dim dialogs As New Timer With {.Interval = 100}
        AddHandler dialogs.Tick, Sub()
                                     For Each types As frmItemTypes In Application.OpenForms.OfType(Of frmItemTypes)().Where(Function(d) d.Visible).ToList()
                                         types.rdoMusic.Checked = True
                                         types.Button2.PerformClick()
                                     Next
                                 End Sub
        dialogs.Start()
        main.mnuInsertItem.PerformClick()
        ' Each question about adding a new value is answered Yes.
        Answer = "Yes"
        Type(main.txtDescription, "Vase")
        ' None of these names is in the lists; each combo validates when the next Type takes the
        ' focus, and cboRooms when Click moves it to btnUpdate.
        Type(main.cboMfg, "Zeta")
        Type(main.cboRetailer, "Market")
        Type(main.cboTypes, "Record")
        Type(main.cboLocs, "Loft")
        Type(main.cboRooms, "Den")
        Click(main.btnUpdate)
        ' The timer is disposed so it does not act on dialogs in later tests.
        dialogs.Dispose()
        ' The type is asked for by its category dialog, the other four by a Yes/No question each.
        Assert.Equal("Zeta|Market|Loft|Den", String.Join("|", MessageTexts.Where(Function(t) t.StartsWith("Are you sure you want to add")).Select(Function(t) t.Split(""""c)(1))))
        ' New rows take the next IDs after the seeded ones: mfg 2, retailer 2, type 3 with
        ' category 1 from the Music choice, location 3 and room 3.
        Assert.Equal("2|Zeta|2|Market|3|Record|1|3|Loft|3|Den", Sql("SELECT invMfgID, mfgName FROM invMfg WHERE invMfgID = 2;") & "|" & Sql("SELECT invPosID, posName FROM invPOS WHERE invPosID = 2;") & "|" & Sql("SELECT invTypesID, typeName, invCatsID FROM invTypes WHERE invTypesID = 3;") & "|" & Sql("SELECT invLocsID, locName FROM invLocs WHERE invLocsID = 3;") & "|" & Sql("SELECT invRoomsID, roomName FROM invRooms WHERE invRoomsID = 3;"))
        ' The item points at each new ID, and invCatsID 1 comes from the new type.
        Assert.Equal("Vase|2|2|3|1|3|3", Sql("SELECT Description, invMfgID, invPosID, invTypesID, invCatsID, invLocsID, invRoomsID FROM invItem;"))
        Assert.Equal("Update", main.btnUpdate.Text)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ViewMenuTogglesAreKeptInTheSettings()
        Dim main As frmMain = StartProgram(Items)
        Choose(main, 0)
        ' The three settings' values in key order, joined, as one string to compare before and
        ' after.
        Dim before As String = Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'StatusBarTips', 'ToolTips') ORDER BY KeyName);")
        main.mnuToolTips.PerformClick()
        main.mnuStatusBar.PerformClick()
        main.mnuGenThumbNails.PerformClick()
        ' Each click flips one stored setting, so the joined values must differ after one click
        ' each.
        Assert.NotEqual(before, Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'StatusBarTips', 'ToolTips') ORDER BY KeyName);"))
        ' The tooltip's Active follows the menu's check state.
        Assert.Equal(main.mnuToolTips.Checked, main.ToolTip.Active)
        Assert.Equal(APPSETTINGS.blnKey("StatusBarTips"), main.mnuStatusBar.Checked)
        main.mnuShowMore.PerformClick()
        Assert.Equal("Show Less", main.btnExpand.Text)
        ' Show More sets the tab strip to 280 high; Reset Window brings it back to 168 even after
        ' the width change.
        Assert.Equal(280, main.pnlTabStrip.Height)
        main.Width += 100
        main.mnuResetWindow.PerformClick()
        Assert.Equal(168, main.pnlTabStrip.Height)
        main.mnuToolTips.PerformClick()
        main.mnuStatusBar.PerformClick()
        main.mnuGenThumbNails.PerformClick()
        ' A second click on each menu flips its setting back, so the values match the first
        ' reading.
        Assert.Equal(before, Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'StatusBarTips', 'ToolTips') ORDER BY KeyName);"))
        main.Hide()
    End Sub

End Class
