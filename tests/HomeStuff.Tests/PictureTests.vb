''' <summary>
''' Issue 4's picture and receipt job, from the program's start: the picture boxes' context-menu
''' items as the program joins them, checked in PicturesDir and ReceiptsDir, the database and the boxes.
''' </summary>
Public Class PictureTests

    ' A lamp (item 1) and an album (item 2) with their lookups; the grid lists the album first.
    Private Const Items As String =
        "INSERT INTO invMfg (mfgName) VALUES ('Acme'); INSERT INTO invPOS (posName) VALUES ('Shop');" &
        "INSERT INTO invTypes (typeName, invCatsID) VALUES ('Lamp', 0), ('Album', 1);" &
        "INSERT INTO invLocs (locName) VALUES ('House'); INSERT INTO invRooms (roomName) VALUES ('Kitchen');" &
        "INSERT INTO invItem (Description, PurchPrice, RepValue, PurchDt, WarrantyDt, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID, newItem) VALUES " &
        "('Lamp', 10, 12, '2020-01-02 00:00:00', '2020-01-02 00:00:00', 1, 0, 1, 1, 1, 1, 1)," &
        "('Blue album', 20, 25, '2020-01-02 00:00:00', '2021-01-02 00:00:00', 2, 1, 1, 1, 1, 1, 1);"

    ''' <summary>Opens a context menu as a right click does, so it sets its items.</summary>
    Private Shared Sub Popup(ByVal menu As ContextMenu)
        GetType(ContextMenu).GetMethod("OnPopup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks a menu item while a timer answers Mono's file dialog: the file's name typed, then Open.</summary>
    Private Shared Sub ClickPicking(ByVal main As frmMain, ByVal item As MenuItem, ByVal fileName As String)
        Dim field As Func(Of String, Object) = Function(name) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main.ofd)
        ' Answers again a second later while the dialog still shows: a first Open can come too early.
        Dim dialog As New Timer With {.Interval = 1000}
        AddHandler dialog.Tick, Sub()
                                    Dim form As Form = TryCast(field("form"), Form)
                                    If form Is Nothing OrElse Not form.Visible OrElse Not form.Enabled Then Exit Sub
                                    CType(field("fileNameComboBox"), ComboBox).Text = fileName
                                    CType(field("openSaveButton"), Button).PerformClick()
                                End Sub
        dialog.Start()
        item.PerformClick()
        dialog.Dispose()
        Application.DoEvents()
    End Sub

    Private Shared Function Colour(ByVal box As PictureBox) As Integer
        Dim image As System.Drawing.Bitmap = CType(box.Image, System.Drawing.Bitmap)
        Return image.GetPixel(image.Width \ 2, image.Height \ 2).ToArgb()
    End Function

    <Fact>
    Public Sub PictureAndReceiptAreAddedViewedCopiedPastedAndRemoved()
        Dim source As String = Path.Combine(Folder, "photos")
        Directory.CreateDirectory(source)
        StartProcess(New ProcessStartInfo("convert", "-size 340x200 xc:red """ & Path.Combine(source, "red.png") & """")).WaitForExit()
        StartProcess(New ProcessStartInfo("convert", "-size 200x300 xc:lime """ & Path.Combine(source, "green.bmp") & """")).WaitForExit()
        Dim pictures As String = Path.Combine(Folder, "Data", "Pictures")
        Dim receipts As String = Path.Combine(Folder, "Data", "Receipts")
        Dim red As Integer = System.Drawing.Color.Red.ToArgb()
        Dim main As frmMain = StartProgram(Items)
        SelectRow(main, 0)
        main.mnuShowMore.PerformClick()
        Assert.NotEqual(red, Colour(main.pbItem))

        ' New: the file goes into PicturesDir (ReceiptsDir) under a new hex name, recorded on the item.
        ClickPicking(main, main.cmMnuItemAdd, Path.Combine(source, "red.png"))
        Dim albumPicture As String = Path.GetFileName(Directory.GetFiles(pictures).Single())
        Assert.Matches("^[0-9A-F]+\.png$", albumPicture)
        Assert.Equal(albumPicture & "|", Sql("SELECT PictureURI, ReceiptURI FROM invItem WHERE invItemID = 2;"))
        Assert.Equal(red, Colour(main.pbItem))
        Assert.True(main.pbItem.Image.Width <= main.pbItem.Width And main.pbItem.Image.Height <= main.pbItem.Height)
        ClickPicking(main, main.cmMnuReceiptAdd, Path.Combine(source, "green.bmp"))
        Dim albumReceipt As String = Path.GetFileName(Directory.GetFiles(receipts).Single())
        Assert.Equal(albumPicture & "|" & albumReceipt, Sql("SELECT PictureURI, ReceiptURI FROM invItem WHERE invItemID = 2;"))
        Assert.Equal(System.Drawing.Color.Lime.ToArgb(), Colour(main.pbReceipt))

        ' View: BraneRia's viewer shows the picture under the item's description.
        Dim viewed As String = ""
        Dim viewer As New Timer With {.Interval = 100}
        AddHandler viewer.Tick, Sub()
                                    For Each view As BraneRia.swPictView In Application.OpenForms.OfType(Of BraneRia.swPictView)().Where(Function(v) v.Visible).ToList()
                                        viewed = view.Text & "|" & CType(view.Controls.Find("PictBox", True).Single(), PictureBox).Image.Width
                                        CType(view.Controls.Find("btnClose", True).Single(), Button).PerformClick()
                                    Next
                                End Sub
        viewer.Start()
        main.cmMnuItemView.PerformClick()
        viewer.Dispose()
        Assert.Equal("Blue album|340", viewed)

        ' Copy, then Paste onto the lamp: a copy of the file under a new name of its own.
        main.cmMnuItemCopy.PerformClick()
        SelectRow(main, 1)
        Popup(main.cmItemPic)
        Assert.True(main.cmMnuItemPaste.Enabled)
        main.cmMnuItemPaste.PerformClick()
        Dim lampPicture As String = Sql("SELECT PictureURI FROM invItem WHERE invItemID = 1;")
        Assert.Equal({albumPicture, lampPicture}.OrderBy(Function(n) n), Directory.GetFiles(pictures).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        Assert.Equal(red, Colour(main.pbItem))

        ' Clear Copy leaves nothing to paste; Remove archives the lamp's file and clears its name.
        main.cmMnuItemClearCopy.PerformClick()
        Popup(main.cmItemPic)
        Assert.False(main.cmMnuItemPaste.Enabled Or main.cmMnuItemClearCopy.Enabled)
        main.cmMnuItemDel.PerformClick()
        Assert.Equal({albumPicture}, Directory.GetFiles(pictures).Select(Function(f) Path.GetFileName(f)))
        Assert.Equal("", Sql("SELECT PictureURI FROM invItem WHERE invItemID = 1;"))
        Assert.NotEqual(red, Colour(main.pbItem))
        Dim removed As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "HomeStuff", "Removed_" & lampPicture)
        Assert.True(File.Exists(removed))
        File.Delete(removed)

        ' A file gone from PicturesDir, and Generate Thumbnails off, show the placeholders.
        File.Delete(Path.Combine(pictures, albumPicture))
        main.mnuGenThumbNails.PerformClick()
        SelectRow(main, 0)
        Assert.NotEqual(red, Colour(main.pbItem))
        Assert.NotEqual(System.Drawing.Color.Lime.ToArgb(), Colour(main.pbReceipt))
        main.mnuGenThumbNails.PerformClick()
        main.Hide()
    End Sub

End Class
