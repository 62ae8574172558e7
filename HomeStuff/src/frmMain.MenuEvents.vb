Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports BraneRia
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

#Region "Project wide variables"
    Dim d As Boolean

#End Region  '-- project wide variables

#Region "Menu Events"


    ''' <summary>
    ''' Runs the by-description list report: it fills Reports1, binds it to a new report object,
    ''' then either previews or prints. The item-type and location handlers below follow the same
    ''' steps and differ only in the report class.
    ''' </summary>
    Private Sub mnuRptByDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptByDesc.Click
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor repaint before the form is disabled and the blocking query
        ' starts.
        Application.DoEvents()
        Me.Enabled = False
        ' Clearing first keeps rows from an earlier report or export from piling up under the new
        ' Fill.
        DSinvItem.Reports1.Clear()
        ' With UseFilteredReporting set, BuildSQLcmd supplies the select text. Otherwise every row
        ' of Reports1 is read. The text stays on DAReports1 afterwards and is reused by
        ' ExportItemsTable.
        If APPSETTINGS.blnKey("UseFilteredReporting") Then
            DAReports1.SelectCommand.CommandText = Me.BuildSQLcmd("Reports1")
        Else
            DAReports1.SelectCommand.CommandText = "SELECT * FROM Reports1"
        End If
        DAReports1.Fill(DSinvItem, "Reports1")
        Dim repReports1 As New HsByDesc
        ' The report reads the whole dataset, so Reports1 must already be filled before this call.
        repReports1.SetDataSource(DSinvItem)
        ' PreviewReport chooses between a modal viewer and printing straight away. ShowDialog
        ' blocks, so the cleanup below runs only after the viewer closes.
        If APPSETTINGS.blnKey("PreviewReport") Then
            Me.Cursor = Cursors.WaitCursor
            Dim frm2 As New HsRptViewer
            frm2.CRViewer.ReportSource = repReports1
            frm2.ShowDialog()
        Else 'PRINT without Preview
            ' Nothing is printed unless the user confirms the print dialog with OK.
            If Me.PrintOK() Then
                Me.Cursor = Cursors.WaitCursor
                ' Copying the printer name sends output to the printer picked in the dialog.
                ' Copies, collation and the page range are taken from the same dialog settings.
                repReports1.PrintOptions.PrinterName = prtDialog.PrinterSettings.PrinterName
                repReports1.PrintToPrinter(prtDialog.PrinterSettings.Copies, prtDialog.PrinterSettings.Collate, prtDialog.PrinterSettings.FromPage, prtDialog.PrinterSettings.ToPage)
                Me.Cursor = Cursors.Default
            End If
        End If
        ' The report object is disposed and the Reports1 rows are cleared after each run, so the
        ' next report or export starts from an empty table.
        repReports1.Dispose()
        DSinvItem.Tables("Reports1").Clear()
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Same fill, preview or print, and cleanup pipeline as the by-description report, using the
    ''' HsByItemType layout.
    ''' </summary>
    Private Sub mnuRptByItemType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptByItemType.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Enabled = False
        Application.DoEvents()
        DSinvItem.Reports1.Clear()
        If APPSETTINGS.blnKey("UseFilteredReporting") Then
            DAReports1.SelectCommand.CommandText = Me.BuildSQLcmd("Reports1")
        Else
            DAReports1.SelectCommand.CommandText = "SELECT * FROM Reports1"
        End If
        DAReports1.Fill(DSinvItem, "Reports1")
        Dim repReports1 As New HsByItemType
        repReports1.SetDataSource(DSinvItem)
        If APPSETTINGS.blnKey("PreviewReport") Then
            Me.Cursor = Cursors.WaitCursor
            Dim frm2 As New HsRptViewer
            frm2.CRViewer.ReportSource = repReports1
            frm2.ShowDialog()
        Else 'PRINT without Preview
            If Me.PrintOK() Then
                Me.Cursor = Cursors.WaitCursor
                repReports1.PrintOptions.PrinterName = prtDialog.PrinterSettings.PrinterName
                repReports1.PrintToPrinter(prtDialog.PrinterSettings.Copies, prtDialog.PrinterSettings.Collate, prtDialog.PrinterSettings.FromPage, prtDialog.PrinterSettings.ToPage)
            End If
        End If
        repReports1.Dispose()
        DSinvItem.Tables("Reports1").Clear()
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same pipeline again with the HsByLocation layout. The extra DoEvents before printing lets
    ''' the dialog's area repaint under the wait cursor.
    ''' </summary>
    Private Sub mnuRptByLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptByLocation.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Enabled = False
        Application.DoEvents()
        DSinvItem.Reports1.Clear()
        If APPSETTINGS.blnKey("UseFilteredReporting") Then
            DAReports1.SelectCommand.CommandText = Me.BuildSQLcmd("Reports1")
        Else
            DAReports1.SelectCommand.CommandText = "SELECT * FROM Reports1"
        End If
        DAReports1.Fill(DSinvItem, "Reports1")
        Dim repReports1 As New HsByLocation
        repReports1.SetDataSource(DSinvItem)
        If APPSETTINGS.blnKey("PreviewReport") Then
            Me.Cursor = Cursors.WaitCursor
            Dim frm2 As New HsRptViewer
            frm2.CRViewer.ReportSource = repReports1
            frm2.ShowDialog()
        Else 'PRINT without Preview
            If Me.PrintOK() Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                repReports1.PrintOptions.PrinterName = prtDialog.PrinterSettings.PrinterName
                repReports1.PrintToPrinter(prtDialog.PrinterSettings.Copies, prtDialog.PrinterSettings.Collate, prtDialog.PrinterSettings.FromPage, prtDialog.PrinterSettings.ToPage)
            End If
        End If
        repReports1.Dispose()
        DSinvItem.Tables("Reports1").Clear()
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Prints or previews the detail sheet of the item in selInvItem row 0. When a picture is
    ''' present, it loads the image bytes into the row's tempPicture column and resizes the report's
    ''' tempPicture object to fit the SizingBox object.
    ''' </summary>
    Private Sub mnuRptItemDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptItemDetail.Click
        Dim TwipSize As New Size
        Dim FileName As String
        Dim repItemDetail As HsItemDetail
        Dim SizingBox As Size = New Size
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Enabled = False
        repItemDetail = New HsItemDetail
        ' Assumes selInvItem holds the selected item in row 0; with no rows the indexer throws. A
        ' null PictureURI becomes an empty string through ToString.
        FileName = DSinvItem.Tables("selInvItem").Rows(0)("PictureURI").ToString
        ' The picture is embedded only when all four checks pass: a name longer than one
        ' character, SuppressReceipts off, the file present in PicturesDir, and SuppressGraphics
        ' off. VB's And evaluates every operand, so File.Exists runs even when the name is empty.
        If FileName.Length > 1 And Not APPSETTINGS.blnKey("SuppressReceipts") And File.Exists(APPSETTINGS("PicturesDir") & "\" & FileName) And Not APPSETTINGS.blnKey("SuppressGraphics") Then
            FileName = APPSETTINGS("PicturesDir") & "\" & FileName
            ' The byte array is stored in the row so the report's image field has data to show.
            ' It is set back to null at the end.
            DSinvItem.Tables("selInvItem").Rows(0)("tempPicture") = GetImageFileAsBinary(FileName)

            ' The pixel size scaled by 10, e.g. a 640x480 image gives 6400 by 4800, in the same
            ' units compared with the report object sizes below.
            TwipSize = GetImageSizeInTwips(FileName)
            ' Both SizingBox fields are read from the report object's Height, so the fitting below
            ' works against a square box of that height.
            With repItemDetail.ReportDefinition.ReportObjects("SizingBox")
                SizingBox.Height = .Height
                SizingBox.Width = .Height
            End With
            ' The image size is scaled into the box, keeping its proportions (see
            ' FitGraphicToSizingBox for worked numbers).
            TwipSize = FitGraphicToSizingBox(TwipSize, SizingBox)
            With repItemDetail.ReportDefinition.ReportObjects("tempPicture")
                .Height = TwipSize.Height
                .Width = TwipSize.Width
                ' Only portrait results are shifted. E.g. a box of 3000 with an image width of
                ' 1500 moves the object right by 750; landscape images keep their designed Left.
                If TwipSize.Height > TwipSize.Width Then
                    .Left += CInt((SizingBox.Width - TwipSize.Width) / 2) 'moves the image to center in the box
                End If
            End With

        End If

        ' Data source is bound after the picture column and object sizes are set, so the report
        ' sees both.
        repItemDetail.SetDataSource(DSinvItem)
        If APPSETTINGS.blnKey("PreviewReport") Then
            Me.Cursor = Cursors.WaitCursor
            Dim frm2 As New HsRptViewer
            frm2.CRViewer.ReportSource = repItemDetail
            Console.WriteLine("Showing Dialog")
            frm2.ShowDialog()
        Else 'PRINT without Preview
            If Me.PrintOK() Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                repItemDetail.PrintOptions.PrinterName = prtDialog.PrinterSettings.PrinterName
                repItemDetail.PrintToPrinter(prtDialog.PrinterSettings.Copies, prtDialog.PrinterSettings.Collate, prtDialog.PrinterSettings.FromPage, prtDialog.PrinterSettings.ToPage)
            End If
        End If
        repItemDetail.Dispose()
        ' Drops the tempPicture bytes written above; the item's other edits stay.
        DSinvItem.selInvItem(0).SettempPictureNull()
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same steps as the detail sheet, but it uses ReceiptURI and ReceiptsDir with the
    ''' HsItemReceipt layout.
    ''' </summary>
    Private Sub mnuItemReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemReceipt.Click
        Dim TwipSize As New Size
        Dim FileName As String
        Dim repItemReceipt As HsItemReceipt
        Dim SizingBox As Size = New Size
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Enabled = False
        repItemReceipt = New HsItemReceipt
        FileName = DSinvItem.Tables("selInvItem").Rows(0)("ReceiptURI").ToString
        ' Unlike the detail sheet, SuppressGraphics is not checked here. Only SuppressReceipts,
        ' the name length and the file's presence in ReceiptsDir decide whether the receipt image
        ' is embedded.
        If FileName.Length > 1 And Not APPSETTINGS.blnKey("SuppressReceipts") And File.Exists(APPSETTINGS("ReceiptsDir") & "\" & FileName) Then
            FileName = APPSETTINGS("ReceiptsDir") & "\" & FileName
            DSinvItem.Tables("selInvItem").Rows(0)("tempPicture") = GetImageFileAsBinary(FileName)

            TwipSize = GetImageSizeInTwips(FileName)
            With repItemReceipt.ReportDefinition.ReportObjects("SizingBox")
                SizingBox.Height = .Height
                SizingBox.Width = .Height
            End With
            TwipSize = FitGraphicToSizingBox(TwipSize, SizingBox)
            With repItemReceipt.ReportDefinition.ReportObjects("tempPicture")
                .Height = TwipSize.Height
                .Width = TwipSize.Width
                If TwipSize.Height > TwipSize.Width Then
                    .Left += CInt((SizingBox.Width - TwipSize.Width) / 2) 'moves the image to center in the box
                End If
            End With

        End If

        repItemReceipt.SetDataSource(DSinvItem)
        If APPSETTINGS.blnKey("PreviewReport") Then
            Me.Cursor = Cursors.WaitCursor
            Dim frm2 As New HsRptViewer
            frm2.CRViewer.ReportSource = repItemReceipt
            frm2.ShowDialog()
        Else 'PRINT without Preview
            If Me.PrintOK() Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                repItemReceipt.PrintOptions.PrinterName = prtDialog.PrinterSettings.PrinterName
                repItemReceipt.PrintToPrinter(prtDialog.PrinterSettings.Copies, prtDialog.PrinterSettings.Collate, prtDialog.PrinterSettings.FromPage, prtDialog.PrinterSettings.ToPage)
            End If
        End If
        repItemReceipt.Dispose()
        DSinvItem.selInvItem(0).SettempPictureNull()
        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub mnuExportCSV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportCSV.Click
        ExportItemsTable()

    End Sub

    ''' <summary>
    ''' Writes every Reports1 row as one comma-separated line with no header row. The columns appear
    ''' in table order, and each value's text depends on its runtime type.
    ''' </summary>
    Private Sub ExportItemsTable()
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Enabled = False
        ' File.CreateText replaces any existing file of the same name on the user's desktop.
        Dim csv As StreamWriter = File.CreateText(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\HomeStuff.csv")
        Dim ItemRow As DataRow
        Dim myCount As Integer
        Dim sValue As String
        Dim DataType As String
        Dim sLine As String
        ' Runs whatever select text DAReports1 currently holds, so after a filtered report the
        ' export follows the same filter. Reports1 has no key, so it is cleared first, as the
        ' reports do, or Fill would add every row again.
        DSinvItem.Reports1.Clear()
        DAReports1.Fill(DSinvItem, "Reports1")
        sLine = ""
        For Each ItemRow In DSinvItem.Tables("Reports1").Rows
            For myCount = 0 To DSinvItem.Tables("Reports1").Columns.Count - 1
                ' TypeName returns the VB type name of the boxed value, e.g. "DBNull", "String",
                ' "Date" or "Decimal", and the Select Case below branches on it.
                DataType = TypeName(ItemRow(myCount))
                Select Case DataType
                    Case "DBNull"
                        ' A null field is written as an empty quoted string, i.e. two double
                        ' quotes.
                        sLine = sLine & """" & ItemRow(myCount).ToString & """"
                    Case "String"
                        ' Strings are made safe for plain splitting rather than escaped: commas
                        ' become "-", double quotes become "dq" and CR+LF pairs become a space.
                        ' E.g. Blue "big", old is written as "Blue dqbigdq- old".
                        sValue = Replace(ItemRow(myCount).ToString, ",", "-")
                        sValue = Replace(sValue, """", "dq")
                        sValue = Replace(sValue, vbCrLf, " ") 'convert embedded new-lines
                        sLine = sLine & """" & sValue & """"
                    Case "Date"
                        ' DateValue drops the time part, and the date is written in the current
                        ' culture's short-date form.
                        sLine = sLine & """" & DateValue(ItemRow(myCount).ToString) & """"
                    Case "Integer", "Decimal", "Long"
                        ' Integer, Decimal and Long values are written unquoted.
                        sLine = sLine & ItemRow(myCount).ToString
                    Case "Boolean"
                        sLine = sLine & """" & ItemRow(myCount).ToString & """"
                    ' Any other type, e.g. Double, Short or Byte, writes no value. Only the
                    ' separator added below marks its column.
                    Case Else
                End Select
                sLine = sLine & ","
            Next
            ' TrimEnd removes every trailing comma, not just one. Trailing columns that wrote no
            ' value therefore vanish from that line.
            sLine = sLine.TrimEnd(",")
            csv.WriteLine(sLine)
            sLine = ""
        Next
        csv.Close()
        Me.Enabled = True
        Me.Cursor = Cursors.Default
        MsgBox(MakeMessage("The data file has been exported and left on your desktop with the name of HomeStuff.csv", 45), MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Export Complete")
    End Sub


    ''' <summary>
    ''' Shows the print dialog and returns True only when the user presses OK. Callers then read
    ''' prtDialog.PrinterSettings for the printer, copies, collation and page range.
    ''' </summary>
    Private Function PrintOK() As Boolean
        ' Reset clears choices from an earlier print so each dialog starts from defaults, before
        ' the options below are set again.
        prtDialog.Reset()
        prtDialog.Document = PrintDocument1
        ' Allowing a page range is what makes FromPage and ToPage meaningful to the PrintToPrinter
        ' calls.
        prtDialog.AllowSomePages = True
        prtDialog.AllowPrintToFile = False
        prtDialog.AllowSelection = False
        prtDialog.ShowHelp = False
        prtDialog.ShowNetwork = True
        If prtDialog.ShowDialog() = DialogResult.OK Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the whole file as bytes, or an empty array when the file does not exist. An
    ''' EndOfStreamException is swallowed, which also leaves the result empty.
    ''' </summary>
    Private Function GetImageFileAsBinary(ByVal filename As String) As Byte()
        Dim myimage() As Byte
        myimage = New Byte() {}  'If you want to return an empty byte array you must use this syntax
        If File.Exists(filename) Then
            Dim fs As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            Try
                ' Reads exactly FileLen bytes. Closing the reader in Finally also closes the
                ' FileStream underneath it.
                myimage = br.ReadBytes(CInt(FileLen(filename)))
            Catch ex As EndOfStreamException

            Finally
                br.Close()
            End Try
        End If
        Return myimage
    End Function

    ''' <summary>
    ''' Loads the image only to read its pixel height and width, each multiplied by 10 before being
    ''' returned.
    ''' </summary>
    Private Function GetImageSizeInTwips(ByVal FileName As String) As Size
        Dim ImgHt As Integer
        Dim ImgWdth As Integer
        Dim picSize As Size = New Size

        Dim curImage As System.Drawing.Image = System.Drawing.Image.FromFile(Path.GetFullPath(FileName))
        ImgHt = curImage.Height * 10
        ImgWdth = curImage.Width * 10
        ' Image.FromFile keeps the file locked until disposal. Disposing right after reading the
        ' size frees it for later moves or deletes.
        If Not curImage Is Nothing Then curImage.Dispose()
        picSize.Width = ImgWdth
        picSize.Height = ImgHt
        Return picSize

    End Function

    ''' <summary>
    ''' Scales ImageSize into SizingBoxSize while keeping its proportions. An image smaller than the
    ''' box in both directions is returned unchanged.
    ''' </summary>
    Private Function FitGraphicToSizingBox(ByVal ImageSize As Size, ByVal SizingBoxSize As Size) As Size
        Dim WidthBigger As Boolean = ImageSize.Width > ImageSize.Height
        Dim UseOriginalSize As Boolean
        Dim AspectRatio As Double
        Dim ConstrainedSize As Size = New Size
        ConstrainedSize = ImageSize
        ' Both dimensions must be strictly smaller than the box. An image equal to the box in
        ' either direction gets scaled.
        UseOriginalSize = (ImageSize.Width < SizingBoxSize.Width And ImageSize.Height < SizingBoxSize.Height)
        If UseOriginalSize Then
            ConstrainedSize = ImageSize
        Else
            ' Wide images are fitted to the box width. E.g. 6400x4800 in a 3000 box gives a ratio
            ' of 0.75, so the result is 3000 by 2250.
            If WidthBigger Then
                AspectRatio = ImageSize.Height / ImageSize.Width
                ConstrainedSize.Width = SizingBoxSize.Width
                ConstrainedSize.Height = CInt(ConstrainedSize.Width * AspectRatio)
            Else
                ' Tall or square images are fitted to the box height. E.g. 3000x6000 in a 3000 box
                ' gives a ratio of 0.5, so the result is 1500 wide by 3000 high.
                AspectRatio = ImageSize.Width / ImageSize.Height
                ConstrainedSize.Height = SizingBoxSize.Height
                ConstrainedSize.Width = CInt(ConstrainedSize.Height * AspectRatio)
            End If
        End If
        Return ConstrainedSize
    End Function
    Private Sub HelpMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpMenu.Popup

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' The help file name is relative, so it is resolved against the process's current
        ' directory.
        Process.Start("HomeStuff.chm")

    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim myAbout As New frmAbout
        myAbout.ShowDialog()

    End Sub

    Private Sub mnuReadMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadMe.Click
        ' Builds a file URL from MYPATH so the shell opens the read-me in the default browser.
        Process.Start("file:\\" & MYPATH & "\ReadMe.htm")

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim myAbout As New frmAbout
        myAbout.ShowDialog()
        ' Visibility is re-read after the dialog closes, so this item disappears once
        ' PRODUCTISREGISTERED is True.
        MenuItem4.Visible = Not PRODUCTISREGISTERED
    End Sub

    Private Sub mnuBraneriaWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBraneriaWeb.Click
        Process.Start("http://www.vendor.example")

    End Sub

    ''' <summary>
    ''' Acts only while the zymurgy toggle is on; it sets PRODUCTISREGISTERED to True.
    ''' </summary>
    Private Sub mnuEncryptionOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEncryptionOFF.Click
        If zymurgy Then
            PRODUCTISREGISTERED = True
            MsgBox("Encryption is off")
        End If
    End Sub

    ''' <summary>
    ''' Also gated by zymurgy. It blanks the three stored registration values, sets FirstUseDate to
    ''' today and marks the product unregistered.
    ''' </summary>
    Private Sub mnuVoidRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVoidRegistration.Click
        If zymurgy Then
            APPSETTINGS("MachineName") = ""
            APPSETTINGS("RegisteredName") = ""
            APPSETTINGS("RegisteredKey") = ""
            APPSETTINGS.dtKey("FirstUseDate") = Today
            PRODUCTISREGISTERED = False
            MsgBox("Registration Voided")
        End If
    End Sub 'mnuVoidRegistration_Click

    Private Sub mnuZymurgy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZymurgy.Click
        zymurgy = Not zymurgy
    End Sub

    ''' <summary>
    ''' Sets the picture context menu's text and enabled items each time it opens. The choices come
    ''' from whether the item has a picture file on disk and what CPItemFileName holds.
    ''' </summary>
    Private Sub cmItemPic_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmItemPic.Popup
        If Not (DSinvItem.selInvItem.Item(0).IsPictureURINull) Then
            Dim FileName As String = APPSETTINGS("PicturesDir") & "\" & DSinvItem.selInvItem.Item(0).PictureURI
            If File.Exists(FileName) Then
                cmMnuItemAdd.Text = "Replace Picture"
                cmMnuItemAdd.Enabled = True
                cmMnuItemView.Enabled = True
                cmMnuItemCopy.Enabled = True
                ' Paste is offered only when something has been copied and it is not the current
                ' item's own picture.
                If (CPItemFileName.Length > 1 And CPItemFileName <> FileName) Then
                    cmMnuItemPaste.Enabled = True
                Else
                    cmMnuItemPaste.Enabled = False
                End If
                ' Delete stays off while the current picture is the copied one, so the file held
                ' for pasting cannot be removed.
                If CPItemFileName = FileName Then
                    cmMnuItemDel.Enabled = False
                Else
                    cmMnuItemDel.Enabled = True
                End If
            Else
                cmMnuItemAdd.Text = "New Picture"
                cmMnuItemAdd.Enabled = True
                cmMnuItemView.Enabled = False
                cmMnuItemCopy.Enabled = False
                If (CPItemFileName.Length > 1) Then
                    cmMnuItemPaste.Enabled = True
                Else
                    cmMnuItemPaste.Enabled = False
                End If
                cmMnuItemDel.Enabled = False

            End If
        Else
            cmMnuItemAdd.Text = "New Picture"
            cmMnuItemAdd.Enabled = True
            cmMnuItemView.Enabled = False
            cmMnuItemCopy.Enabled = False
            If (CPItemFileName.Length > 1) Then
                cmMnuItemPaste.Enabled = True
            Else
                cmMnuItemPaste.Enabled = False
            End If
            cmMnuItemDel.Enabled = False
        End If
        ' VB treats Nothing as equal to "", so Clear Copy is disabled both before any copy and
        ' after a clear.
        If CPItemFileName = "" Then
            cmMnuItemClearCopy.Enabled = False
        Else
            cmMnuItemClearCopy.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Receipt twin of the picture popup: same rules, using ReceiptURI, ReceiptsDir and
    ''' CPReceiptFileName.
    ''' </summary>
    Private Sub cmReceiptPic_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmReceiptPic.Popup
        If Not (DSinvItem.selInvItem.Item(0).IsReceiptURINull) Then
            Dim FileName As String = APPSETTINGS("ReceiptsDir") & "\" & DSinvItem.selInvItem.Item(0).ReceiptURI
            If File.Exists(FileName) Then
                Me.cmMnuReceiptAdd.Text = "Replace Receipt"
                Me.cmMnuReceiptAdd.Enabled = True
                Me.cmMnuReceiptView.Enabled = True
                Me.cmMnuReceiptCopy.Enabled = True
                If (CPReceiptFileName.Length > 1 And CPReceiptFileName <> FileName) Then
                    cmMnuReceiptPaste.Enabled = True
                Else
                    cmMnuReceiptPaste.Enabled = False
                End If
                If CPReceiptFileName = FileName Then
                    Me.cmMnuReceiptDel.Enabled = False
                Else
                    Me.cmMnuReceiptDel.Enabled = True
                End If
            Else
                Me.cmMnuReceiptAdd.Text = "New Receipt"
                Me.cmMnuReceiptAdd.Enabled = True
                Me.cmMnuReceiptView.Enabled = False
                Me.cmMnuReceiptCopy.Enabled = False
                If (CPReceiptFileName.Length > 1) Then
                    Me.cmMnuReceiptPaste.Enabled = True
                Else
                    Me.cmMnuReceiptPaste.Enabled = False
                End If
                cmMnuReceiptDel.Enabled = False
            End If
        Else
            Me.cmMnuReceiptAdd.Text = "New Receipt"
            Me.cmMnuReceiptAdd.Enabled = True
            Me.cmMnuReceiptView.Enabled = False
            Me.cmMnuReceiptCopy.Enabled = False
            If (CPReceiptFileName.Length > 1) Then
                cmMnuReceiptPaste.Enabled = True
            Else
                cmMnuReceiptPaste.Enabled = False
            End If
            Me.cmMnuReceiptDel.Enabled = False
        End If
        If CPReceiptFileName = "" Then
            cmMnuReceiptClearCopy.Enabled = False
        Else
            cmMnuReceiptClearCopy.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' ValidateFields must pass before a file can be attached. The prompt text begins with the word
    ''' that ofd_FileOk checks on the dialog Title to pick the pictures folder.
    ''' </summary>
    Private Sub cmMnuItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuItemAdd.Click
        If Not ValidateFields() Then Exit Sub
        PromptUserToSelectPictureFile("Picture of: " & DSinvItem.selInvItem.Item(0).Description)
        RefreshMainView()
        ShowThumbnails()
        ' The copy buffer is cleared because a replace deletes the old file, and a held path might
        ' name it.
        CPItemFileName = ""
    End Sub
    Private Sub cmMnuReceiptAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuReceiptAdd.Click
        If Not ValidateFields() Then Exit Sub
        PromptUserToSelectPictureFile("Receipt For: " & DSinvItem.selInvItem.Item(0).Description)
        RefreshMainView()
        ShowThumbnails()
        CPReceiptFileName = ""
    End Sub
    ''' <summary>
    ''' Deletes the current picture through DeleteImageFile, then refreshes the view and thumbnails
    ''' so the change shows.
    ''' </summary>
    Private Sub cmMnuItemDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuItemDel.Click
        Dim myFilename As String = APPSETTINGS("PicturesDir") & "\" & DSinvItem.selInvItem.Item(0).PictureURI
        DeleteImageFile(myFilename, False)
        RefreshMainView()
        ShowThumbnails()
    End Sub
    Private Sub cmReceiptDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuReceiptDel.Click
        Dim myFilename As String = APPSETTINGS("ReceiptsDir") & "\" & DSinvItem.selInvItem.Item(0).ReceiptURI
        DeleteImageFile(myFilename, False)
        RefreshMainView()
        ShowThumbnails()
    End Sub
    ''' <summary>
    ''' Opens the current picture full size in a modal swPictView, captioned with the item's
    ''' description.
    ''' </summary>
    Private Sub cmMnuItemView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmMnuItemView.Click
        Dim myFileName As String
        myFileName = APPSETTINGS("PicturesDir") & "\" & DSinvItem.selInvItem(0).PictureURI
        Dim frmPictView As New swPictView(myFileName, DSinvItem.selInvItem(0).Description)
        Application.DoEvents()
        frmPictView.ShowDialog()
    End Sub

    Private Sub cmMnuReceiptView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmMnuReceiptView.Click
        Dim myFileName As String = APPSETTINGS("ReceiptsDir") & "\" & DSinvItem.selInvItem(0).ReceiptURI
        Dim frmPictView As New swPictView(myFileName, DSinvItem.selInvItem(0).Description)
        Application.DoEvents()
        frmPictView.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copy only records the full path; no file is touched until Paste calls CopyImageFile.
    ''' </summary>
    Private Sub cmMnuItemCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuItemCopy.Click
        CPItemFileName = APPSETTINGS("PicturesDir") & "\" & DSinvItem.selInvItem.Item(0).PictureURI
    End Sub

    Private Sub cmMnuReceiptCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuReceiptCopy.Click
        CPReceiptFileName = APPSETTINGS("ReceiptsDir") & "\" & DSinvItem.selInvItem.Item(0).ReceiptURI
    End Sub

    ''' <summary>
    ''' Pastes the recorded picture path to the current item, then refreshes the view and
    ''' thumbnails.
    ''' </summary>
    Private Sub cmMnuItemPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuItemPaste.Click
        CopyImageFile(CPItemFileName)
        RefreshMainView()
        ShowThumbnails()
    End Sub

    Private Sub cmMnuReceiptPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuReceiptPaste.Click
        CopyImageFile(CPReceiptFileName)
        RefreshMainView()
        ShowThumbnails()
    End Sub


    ''' <summary>
    ''' Runs when the user accepts a file in ofd. It moves an accepted image into the pictures or
    ''' receipts folder under a new unique name and records that name on the item.
    ''' </summary>
    Private Sub ofd_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofd.FileOk
        Dim FolderPath As String = ""
        Dim OldFileName As String = ""
        Dim ImageExtensions As String = " .bmp .gif .jpg .jpeg .png"
        Dim FileBeingReplaced As Boolean
        Dim NewDestinationFileName As String
        ' Case-insensitive substring test of the file's extension against the space-separated
        ' list. E.g. "shot.JPG" gives ".JPG", which is found, so the image branch runs; a name
        ' with no extension is not an image.
        If Path.GetExtension(ofd.FileName) <> "" And InStr(ImageExtensions.ToUpper, Path.GetExtension(ofd.FileName.ToUpper)) > 0 Then
            ' The Title prefix decides the target folder. An existing URI marks that the item's
            ' current file will be replaced.
            If ofd.Title.StartsWith("Picture") Then
                FolderPath = APPSETTINGS("PicturesDir") & "\"
                If Not DSinvItem.selInvItem(0).IsPictureURINull Then
                    OldFileName = FolderPath & DSinvItem.selInvItem(0).PictureURI
                    FileBeingReplaced = True
                End If
            ElseIf ofd.Title.StartsWith("Receipt") Then
                FolderPath = APPSETTINGS("ReceiptsDir") & "\"
                If Not DSinvItem.selInvItem(0).IsReceiptURINull Then
                    OldFileName = FolderPath & DSinvItem.selInvItem(0).ReceiptURI
                    FileBeingReplaced = True
                End If
            End If
            ' A fresh unique name in the target folder keeps the move from colliding with files
            ' already there.
            NewDestinationFileName = CreateUniqueFileName(FolderPath, Path.GetExtension(ofd.FileName))
            If FileBeingReplaced Then
                ' Answering No exits without setting e.Cancel, so the dialog closes and nothing is
                ' moved or recorded.
                If MsgBoxResult.Yes = MsgBox("Are you sure you would like to replace the existing picture?", MsgBoxStyle.YesNo, "Found Existing Picture") Then
                    DeleteImageFile(OldFileName, False)
                Else
                    Exit Sub
                End If
            End If
            ' File.Move relocates the chosen file, so it no longer exists at its original location
            ' afterwards.
            System.IO.File.Move(ofd.FileName, NewDestinationFileName)
            SetItemTableFileName(NewDestinationFileName, False)
        Else
            MsgBox("Please select a supported file type of: " & vbCrLf & "  .bmp .gif .jpg .jpeg .png", MsgBoxStyle.Critical, "Not a supported picture type")
        End If

    End Sub

    ''' <summary>
    ''' Emptying the path disables Paste and Clear Copy the next time the picture menu opens.
    ''' </summary>
    Private Sub cmMnuItemClearCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuItemClearCopy.Click
        CPItemFileName = ""
    End Sub

    Private Sub cmMnuReceiptClearCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMnuReceiptClearCopy.Click
        CPReceiptFileName = ""
    End Sub
#End Region
End Class
