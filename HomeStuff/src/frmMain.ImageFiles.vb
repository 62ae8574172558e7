Option Strict On
Option Explicit On 
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    '***** 20040725
    'This function invokes a Dialog and allows the user to select
    'A file folder graphical file of significance to store with
    'An inventory record
    Private Sub PromptUserToSelectPictureFile(ByVal TitleString As String)
        ' Static keeps the folder between calls, so each dialog opens where the last file was
        ' picked; empty means no pick yet, which starts in the Personal folder.
        Static CurrentSelectedFolder As String = ""
        With ofd
            .CheckFileExists = True
            .CheckPathExists = True
            .Filter = "Image Files (*.bmp;*.jpg;*.jpeg;*.png)|*.bmp;*.jpg;*.jpeg;*.png"
            'This next line MUST be set to zero or file gets selected with no extension!
            .FilterIndex = 0 '0 is no longer used to allow highest priority and preferred filter type
            .Multiselect = False
            .RestoreDirectory = True
            .ShowHelp = False
            .Title = TitleString
            .ValidateNames = True
            .FileName = "" ' prevent initially selected filename from being displayed
            If CurrentSelectedFolder.Length = 0 Then
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Else
                .InitialDirectory = CurrentSelectedFolder
            End If
            ' The dialog result is not checked; on Cancel, FileName keeps the empty string set
            ' above, so the starting folder stays unchanged.
            .ShowDialog()

            If .FileName.Length > 0 Then 'setup the next starting folder for future dialog invokations
                CurrentSelectedFolder = Path.GetDirectoryName(.FileName)
            End If
        End With
    End Sub


    '***** 20040726
    'This procedure takes the file and copies it to the pictures folder
    '  if the file is not already present and updates the selInvItem table
    '  with the new picture/receipt filename.
    '  If the file is already present in its proper folder nothing integrity changes are made
    Private Sub CopyImageFile(ByVal SourceFileName As String)
        Dim NewFileName As String, FilePIC As Boolean
        Dim SourcePath As String
        ' The trailing backslash lets SourcePath be compared with PicturesDir & "\" and joined
        ' directly to bare file names.
        SourcePath = Path.GetDirectoryName(SourceFileName) & "\"
        ' The copy gets a fresh hex name in the same folder and keeps the source extension; for
        ' example, "C:\Pics\a.jpg" becomes "C:\Pics\<hex>.jpg".
        NewFileName = CreateUniqueFileName(SourcePath, _
        Path.GetExtension(SourceFileName))
        ' Chooses the column by exact string equality of folders: a source in PicturesDir is a
        ' picture, and any other folder counts as a receipt.
        FilePIC = (SourcePath = Path.GetDirectoryName(APPSETTINGS("PicturesDir") & "\") & "\")

        'see if setting a new file destroys a record
        If FilePIC And Not DSinvItem.selInvItem(0).IsPictureURINull _
                Then
            ' A replacement happens without a prompt: the old file is archived and its column set
            ' to null before the new name is written.
            DeleteImageFile(SourcePath & DSinvItem.selInvItem(0).PictureURI, False)
        End If
        If Not FilePIC And Not DSinvItem.selInvItem(0).IsReceiptURINull _
                Then
            DeleteImageFile(SourcePath & DSinvItem.selInvItem(0).ReceiptURI, False)
        End If

        ' Copy without overwrite throws if the target exists; CreateUniqueFileName only returns a
        ' name that did not exist when it checked.
        File.Copy(SourceFileName, NewFileName)
        ' SetItemTableFileName recomputes the folder test from NewFileName, which sits in
        ' SourcePath, so it writes the same column chosen above.
        SetItemTableFileName(NewFileName)
    End Sub

    '***** 20040727
    'Procedure that Deletes Image file by first confirming (if necessary),
    '  then creating a removed folder if also necessary, then copying
    '  the file and updateing the selInvItem table.
    '  Solved the problem of deleting the items by hooking it into the
    '  Application.Idle event to take place as a last step
    Private Sub DeleteImageFile(ByVal FileName As String, _
                Optional ByVal Confirm As Boolean = True)
        ' The archive copy goes to "<Personal>\HomeStuff\Removed_<name>"; two removed files with
        ' the same short name leave only the later copy.
        Dim DeleteExisting As Boolean, _
        NewFileName As String, _
        PersonalFolder As String = _
            Environment.GetFolderPath(Environment.SpecialFolder.Personal) & _
                "\HomeStuff", _
            ShortFileName As String = Path.GetFileName(FileName), _
            ExistingFileName As String = FileName

        'a copy of the old file will be deposited in the removedpics folder
        NewFileName = PersonalFolder & "\Removed_" & ShortFileName

        If Confirm Then  'only confirm on record delete, not add or update
            ' A Yes counts only if the file still exists; a Yes for a missing file falls to the
            ' RejectChanges branch.
            If MsgBox(MakeMessage( _
                                "Are you sure you want to remove this " & _
                        "image file?  (A copy will be left in your " & _
                                "Personal folders)", 45), _
                                                             MsgBoxStyle.YesNo, _
                                                             "Removing Image File") = MsgBoxResult.Yes And File.Exists(ExistingFileName) Then
                DeleteExisting = True
            Else
                DeleteExisting = False
            End If
        Else
            ' Without confirmation the column is always cleared, even when the file is already
            ' gone.
            DeleteExisting = True
        End If

        If DeleteExisting Then
            'see if the file exists and move it to removed folder first
            'so that it can be used to re-populate the picture
            If File.Exists(ExistingFileName) Then
                'need to see if the removed folder exists first before continuing
                If Not Directory.Exists(PersonalFolder) Then
                    ' The folder must exist first because File.Copy does not create directories.
                    Directory.CreateDirectory(PersonalFolder)
                End If
                ' The copy comes before the delete, so a failed delete still leaves the archive;
                ' overwrite True replaces an older archive of the same name.
                File.Copy(ExistingFileName, NewFileName, True)
                Try 'delete the file from the given folder
                    File.Delete(ExistingFileName)
                Catch
                    ' A delete that throws is queued for a later retry instead of stopping; the
                    ' row below is still cleared.
                    FileSweeper.AddFileToList(ExistingFileName)
                End Try
            End If
            ' With SetNull True the picture or receipt column, chosen by the file's folder, is set
            ' to null and saved.
            SetItemTableFileName(ExistingFileName, True)
        Else
            ' Undoes every pending edit on the current row, not just the file column.
            DSinvItem.selInvItem(0).RejectChanges()
        End If
    End Sub

    '***** 20040726
    'This procedure involves coding the thumbnail operations and is
    'by far the most complex process in the application
    'First, it takes all of the various states possible to ensure
    'the proper thumbnail is placed in the right place.  If there
    'is no thumbnail then the missing defautl will be copied there
    'This procedure is now coded to be accomodating and is not
    'strictly used to set the problem
    Friend Sub ShowThumbnails()
        If tsExpanded Then
            'If there is no picture and none registered then copied the
            '  notassigned bitmap.  Otherwise display no picture
            'The following  code works only when a new item is added or
            '  the datasets are reset.  The program does NOT fill in the
            '  dataset on a regular basis
            If DSinvItem.selInvItem(0).IsPictureURINull Then
                ' Index 0: no file recorded for this item.
                pbItem.Image = ImageList1.Images(0)
            ElseIf APPSETTINGS.blnKey("GenThumbNails") Then
                Dim PicFileName As String
                ' The row stores only the short name; the folder always comes from the PicturesDir
                ' setting.
                PicFileName = APPSETTINGS("PicturesDir") & "\" & _
                                                  DSinvItem.selInvItem(0).PictureURI
                If File.Exists(PicFileName) Then
                    ' The box's current size is the target, so the scaled image is sized to this
                    ' control.
                    pbItem.Image = GenThumbNail(PicFileName, pbItem.Width, _
                                               pbItem.Height)
                Else 'Image file is missing on the file system
                    ' Index 1: a name is recorded but the file is not on disk.
                    pbItem.Image = ImageList1.Images(1)
                End If
            Else 'blnGendThumbNails=False
                ' Index 2: generation is off, so no image file is opened.
                pbItem.Image = ImageList1.Images(2)
            End If

            'if there is no image or one registered then copy the image
            '  located in the external sources repartition.
            'otherwise display no receipt
            If DSinvItem.selInvItem(0).IsReceiptURINull Then
                pbReceipt.Image = ImageList1.Images(0)
            ElseIf APPSETTINGS.blnKey("GenThumbNails") Then
                Dim ReceiptFileName As String
                ' Receipts are resolved against ReceiptsDir, the counterpart of PicturesDir above.
                ReceiptFileName = APPSETTINGS("ReceiptsDir") & "\" & _
                             DSinvItem.selInvItem(0).ReceiptURI
                If File.Exists(ReceiptFileName) Then
                    pbReceipt.Image = GenThumbNail(ReceiptFileName, _
                           pbReceipt.Width, pbReceipt.Height)
                Else 'file is missing
                    pbReceipt.Image = ImageList1.Images(1)
                End If
            Else 'blnGendThumbNails=False
                pbReceipt.Image = ImageList1.Images(2)
            End If
            ' Runs only after both previews are set, retrying the deletes that DeleteImageFile
            ' queued.
            If Not FileSweeper Is Nothing Then FileSweeper.KillFilesInList()
        End If
    End Sub

    '***** 20040725
    'These two procedures allow selection of the files by permitting only
    'Indivual clicks to correctly invoke the file selection dialog box
    Private Sub EnablePictBoxes()
        ' Enable and Disable always switch both boxes together.
        pbItem.Enabled = True
        pbReceipt.Enabled = True
    End Sub
    Private Sub DisablePictBoxes()
        pbItem.Enabled = False
        pbReceipt.Enabled = False
    End Sub

    '***** 20040727
    'Procedure to set the correct picture or the receipt file name to the
    '  proper name of the file.  Should be called after all other procedures
    '  to handle making sure the file integrity stays correct.
    '  This procedure must be set before the file can be removed.
    Private Sub SetItemTableFileName(ByVal FileName As String, Optional _
                           ByVal SetNull As Boolean = False)
        ' Same folder test as CopyImageFile: a full path in PicturesDir targets PictureURI, and
        ' any other folder targets ReceiptURI.
        Dim SourcePath As String = _
               Path.GetDirectoryName(FileName) & "\", ShortFileName As String, _
               FilePIC As Boolean

        ShortFileName = Path.GetFileName(FileName)
        FilePIC = (SourcePath = Path.GetDirectoryName(APPSETTINGS("PicturesDir") & "\") & "\")
        With DSinvItem.selInvItem(0)

            If SetNull Then
                If FilePIC Then .SetPictureURINull()
                If Not FilePIC Then .SetReceiptURINull()
            Else
                ' Only the file name is stored, never its folder.
                If FilePIC Then .PictureURI = Path.GetFileName(ShortFileName)
                If Not FilePIC Then .ReceiptURI = Path.GetFileName(ShortFileName)
            End If
            ' Timestamp changes on every set or clear.
            .Timestamp = Now
            ' EndEdit commits the row edit so the adapter sees it, Update writes selInvItem to the
            ' database, and BeginEdit reopens an edit for further form changes.
            .EndEdit()
            DAselInvItem.Update(DSinvItem, "selInvItem")
            .BeginEdit()
        End With
    End Sub

    '***** 20030805
    'Generates a thumbnail image less than or equal to the defines sizes
    'Revised 20040726
    Private Function GenThumbNail(ByVal FileName As String, _
                   ByVal Width As Integer, ByVal Height As Integer) As Drawing.Image
        Dim thumbWidth As Integer = Width
        Dim thumbHeight As Integer = Height
        ' GetThumbnailImage requires an abort callback; FalseBoolean never asks it to stop.
        Dim myCallB As New System.Drawing.Image.GetThumbnailImageAbort( _
                             AddressOf FalseBoolean)
        Dim BMP As Bitmap
        ' Image.FromFile keeps the file open while the image is alive, which is one reason a later
        ' File.Delete can throw.
        BMP = CType(Image.FromFile(Path.GetFullPath(FileName)), Bitmap)
        Dim origWidth As Integer = BMP.Size.Width
        Dim origHeight As Integer = BMP.Size.Height

        'test to see if the file is already smaller than thumbnail
        If thumbWidth >= origWidth And thumbHeight >= origHeight Then
            ' An image no larger than the box in both directions is returned at full size.
            Return BMP
        Else
            ' A whole-number divisor comes from the side that overflows the box more, rounded up so
            ' both sides fit; 1600x1200 into a 120x90 box gives 1600/120=13.33, so a divisor of 14
            ' and a 114x86 thumbnail.
            Dim matchFactor As Integer
            matchFactor = CInt(Math.Ceiling(Math.Max(origWidth / thumbWidth, origHeight / thumbHeight)))
            thumbWidth = CInt(origWidth / matchFactor)
            thumbHeight = CInt(origHeight / matchFactor)
            Dim FullSize As Bitmap = BMP
            BMP = CType(BMP.GetThumbnailImage(thumbWidth, thumbHeight, _
                                      myCallB, IntPtr.Zero), Bitmap)
            ' The full-size image is let go, and with it the file.
            FullSize.Dispose()
            Return BMP
        End If
    End Function

    ''' <summary>
    ''' Abort callback for GetThumbnailImage; returning False lets the scaling run to the end.
    ''' </summary>
    Private Function FalseBoolean() As Boolean
        Return False
    End Function


    '***** 20040812
    Private Function CreateUniqueFileName(ByVal Directory As String, _
                 ByVal FileExtension As String) As String
        'Need to create a 6 byte date file URI "yynndd.hhmmss" 
        Dim TimeData(1) As String, dblTime As Double
        Dim TempFilename As String

        ' Repeats until no file with the built name exists in Directory.
        Do
            ' Timer gives the seconds since midnight, with a fractional part.
            dblTime = DateAndTime.Timer
            ' Year minus 2000, month and day are appended without zero padding.
            TempFilename = CStr(Year(Now) - 2000)
            TempFilename &= CStr(Month(Now))
            TempFilename &= CStr(DateAndTime.Day(Now))
            ' CStr uses the culture's decimal separator, so both "." and "," are split on; only
            ' the digits after the separator are appended, and a whole-number Timer adds nothing.
            TimeData = CStr(dblTime).Split(New Char() {"."c, ","c})
            'dblTime is the # of seconds elapsed since midnight
            'TimeData(1) is 000-999; resolutions of thousands of a 
            '  second (this is a pseudo-random value but good enough)
            If TimeData.Length > 1 Then TempFilename &= TimeData(1)

            'The final value is YYMMDDXXXsss; Y=Year; M=month; D=day
            '  X=Seconds elapsed when timer was executed (midnight 
            '    based); s=randomized thousands value since .001 of 
            '      a second has elapsed; 
            '13% (=1-(75^5/(36^5*43^3))) > 1 collision every 8 yrs for 
            '  every second of time
            '7% (1-(75^5/(36^5*43^2))) > 1 collision every 16 years for 
            '  every second of time
            '1-(X^Y/(Z^Y*(W-A)^(Y-1))); W=sec in daymidn to midn; 
            ' X=<usable type1 chars>; Y=#of type 1 chars to use;
            ' Z=<usable type 2 chars>; W=# of type 2 chars to use; A=6sec
            'The ratio of probabilty of collision (from second to second) 
            '  to avoid collision with the 6 seconds imediately following
            '  the seconds in which filenames are generated
            'The second component is to provide for the collision 
            '  protection of non-concurrent data entry or 
            '  overlapping file renames.
            '***PRODUCT OF PROBABILITIES >> BETTER THAN 1/(2^64-1)
            dblTime = CDbl(TempFilename)
            ' Hex rounds the Double to a whole number and writes it in uppercase hex; for example,
            ' the digits "123456" become "1E240".
            TempFilename = Hex(dblTime)
            ' Assigning to the function name sets the return value and also feeds the loop test;
            ' Directory must already end with a separator, as CopyImageFile supplies.
            CreateUniqueFileName = Directory & TempFilename & FileExtension
        Loop While File.Exists(CreateUniqueFileName)
    End Function

    '***** 20040729
    'Procedure to define is a file is already referenced by other invItem or not
    'Can only be used with local filenames in the PicturesDir or ReceiptsDir
    'Does not consider same files in the removed folder
    'Uses invItem dataset to check if an item is also pointing to the same file or not.
    'Consider the situation where this procedure exists in an algorithm first and
    'Blacks out the items from insertion on file load
    Private Function ImageFileInUseByOtherInvItem(ByVal FileName As String) As Boolean
        Dim MultiplePictureMatches As Boolean = False, MultipleReceiptMatches As Boolean = False, _
        SingleMatchBOTH As Boolean = False, _
        RecordPictureSingleInstance As Boolean = False, _
        RecordReceiptSingleInstance As Boolean = False

        ' Reloads every invItem row on each call, so the check sees what the database currently
        ' holds.
        DAinvItem.Fill(DSinvItem, "invItem")
        'checks for the PictureURI participating
        With DSinvItem
            Dim FoundMatches() As DataRow = _
                    .Tables("invItem").Select("PictureURI='" & Replace(FileName, "'", "''") & "'")
            ' The same picture name appears in two or more rows.
            If FoundMatches.Length > 1 Then MultiplePictureMatches = True
            If FoundMatches.Length = 1 Then RecordPictureSingleInstance = True
            'checks for the ReceiptURI participating
            FoundMatches = .Tables("invItem").Select("ReceiptURI='" & Replace(FileName, "'", "''") & "'")
            If FoundMatches.Length > 1 Then MultipleReceiptMatches = True
            If FoundMatches.Length = 1 Then RecordReceiptSingleInstance = True
            'checks if are references are singular to them both
            SingleMatchBOTH = RecordPictureSingleInstance And _
                                RecordReceiptSingleInstance
            'cleans the temp table
            .Tables("invItem").Dispose()
        End With
        ' True for two or more PictureURI rows, two or more ReceiptURI rows, or one row in each
        ' column; a single use in only one column gives False.
        Return MultiplePictureMatches Or MultipleReceiptMatches Or SingleMatchBOTH
    End Function

    'Used to store all of the items of concern for the Run and Run1 procedures
    Private Structure ItemRecord
        ''' <summary>
        ''' A value type: assigning an ItemRecord copies its fields, but TempPicture is an array, so
        ''' both copies share the same bytes.
        ''' </summary>
        Dim InvItemID As Int32
        Dim Description As String
        Dim Model As String
        Dim SerialNumber As String
        Dim PurchPrice As Decimal
        Dim RepValue As Decimal
        Dim PurchDt As Date
        Dim WarrantyDt As Date
        Dim Notes As String
        Dim WrtyNotes As String
        Dim ItemState As String
        Dim PictureURI As String
        Dim ReceiptURI As String
        Dim UPC As String
        Dim CaseNum As Int32
        Dim SlotNum As Int32
        Dim invTypesID As Int32
        Dim invCatsID As Int32
        Dim invLocsID As Int32
        Dim invRoomsID As Int32
        Dim invMfgID As Int32
        Dim invPosID As Int32
        Dim RepValDt As Date
        Dim NewItem As Boolean
        Dim TempPicture() As Byte
        Dim TimeStamp As Date
    End Structure
End Class
