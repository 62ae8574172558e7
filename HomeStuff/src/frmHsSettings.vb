Imports System.Data.OleDb
Imports System.IO
Public Class frmHsSettings

    ''' <summary>
    ''' bCheckPictdir and bCheckRcptdir are read by ApplySettings: the matching path box goes
    ''' through CheckDirectory only while its flag is True.
    ''' </summary>
    Dim bCheckPictdir As Boolean
    Dim bCheckRcptdir As Boolean
    Dim bCheckToolTips As Boolean
    Dim bCheckThumbNails As Boolean
    Dim bCheckStatusBarTips As Boolean
    Dim bCheckPrintPreview As Boolean
    Dim bCheckSuppressGraphics As Boolean
    Dim bcheckUseFilters As Boolean
    ''' <summary>
    ''' Index of the tab shown when the form opens, copied into tabSettings.SelectedIndex during
    ''' Load: 0 opens General Settings and 1 opens Maintenance. It is read only during Load, so it
    ''' must be set before the form is shown.
    ''' </summary>
    Public StartMode As Integer
    ''' <summary>
    ''' Gate for the five category radio handlers, which write to the grid only while this is True.
    ''' Activated sets it True. SetCategoryRadios drops it to False while it checks a radio from
    ''' code, so that change is not taken as a user choice.
    ''' </summary>
    Public bInitComplete As Boolean

    ''' <summary>
    ''' Copies the stored preferences into the controls, then fills and binds the Item Types list,
    ''' which is the radio the designer checks by default. Assigning the text boxes and check boxes
    ''' can raise their changed events, and those events call HandleFormButtons.
    ''' </summary>
    Private Sub hsSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form properties
        ToolTip.Active = APPSETTINGS.blnKey("ToolTips")
        Me.Text = "Home Stuff Preferences"
        lblMsg.Text = ""
        'Set values from application settings
        txtItemsPictDir.Text = APPSETTINGS.Item("PicturesDir")
        txtRcptsPictDir.Text = APPSETTINGS.Item("ReceiptsDir")
        chkTips.Checked = APPSETTINGS.blnKey("ToolTips")
        chkStatusTips.Checked = APPSETTINGS.blnKey("StatusBarTips")
        chkThumbNails.Checked = APPSETTINGS.blnKey("GenThumbNails")
        chkPrintPreview.Checked = APPSETTINGS.blnKey("PreviewReport")
        chkSuppressGraphics.Checked = APPSETTINGS.blnKey("SuppressGraphics")
        chkUseFilters.Checked = APPSETTINGS.blnKey("UseFilteredReporting")
        'set tooltip to match text value
        Me.ToolTip.SetToolTip(Me.txtItemsPictDir, txtItemsPictDir.Text)
        Me.ToolTip.SetToolTip(Me.txtRcptsPictDir, txtRcptsPictDir.Text)

        ' This runs after the assignments above so that any HandleFormButtons calls they caused
        ' are undone, and the form opens with Apply off and Close on.
        Me.btnApply.Enabled = False
        Me.btnClose.Enabled = True

        ' Fill adds rows to whatever the table already holds, so it is emptied first. ClearTable
        ' does nothing when the table does not exist yet, and Fill then creates it.
        ClearTable("invTYPES1")
        DAinvTypes.Fill(DSSelectors, "invTYPES1")
        ' The arguments are the table, its display column, its key column and the grid caption, in
        ' that order.
        LoadDGSelectors("invTYPES1", "typeName", "invTypesID", "Item Types")
        ' Only 0 and 1 exist. Setting index 1 raises SelectedIndexChanged, which calls
        ' SetSelectionBar for the Maintenance tab, so it comes once the grid is bound to its list
        ' (Mono shows the form, and lets the grid take focus, before Load ends).
        tabSettings.SelectedIndex = StartMode

        SetButtons()

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Runs on every activation. The Static local keeps its value between calls, so the selection
    ''' bar and grid focus are set only the first time the form is shown. After that, bInitComplete
    ''' lets the category radios record user clicks.
    ''' </summary>
    Private Sub frmHsSettings_FirstActivation(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Static bFirstTime As Boolean = True
        If bFirstTime Then
            SetSelectionBar()
            dgSelectors.Focus()
            bFirstTime = False
        End If
        bInitComplete = True
    End Sub

    ''' <summary>
    ''' Opens the help topic that matches the visible tab. Any other index shows nothing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Select Case tabSettings.SelectedIndex
            Case 0
                Help.ShowHelp(Me, "homestuff.chm", "UsingGeneralSettings.html")
            Case 1
                Help.ShowHelp(Me, "homestuff.chm", "UsingTheSelectionEditor.html")
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ApplySettings sets Apply and Close from its own checks and saves the values. After it
    ''' returns, Apply is turned off and Close on whatever it set.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ApplySettings()
        If btnClose.Enabled = False Then btnClose.Enabled = True
        btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' If Apply is still enabled, HandleFormButtons has run since the last apply, so the values go
    ''' through ApplySettings and its directory checks. Otherwise they are written directly by
    ''' SaveSettings. Either way the current control values are stored on close. Selector edits that
    ''' were not sent with Save Changes are not written here, and the DataSet holding them is
    ''' disposed.
    ''' </summary>
    Private Sub frmHsSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If btnApply.Enabled Then ' there were changes
            ApplySettings()
        Else  'only check boxes were clicked.
            SaveSettings()
        End If

        DSSelectors.Dispose()
    End Sub

    ''' <summary>
    ''' When the Maintenance tab (index 1) appears, the current grid row is selected again so the
    ''' highlight and the category radios match it.
    ''' </summary>
    Private Sub tabSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSettings.SelectedIndexChanged
        If tabSettings.SelectedIndex = 1 Then SetSelectionBar()
    End Sub

    ''' <summary>
    ''' Both paths are built under the process's current working directory. For example, C:\App
    ''' gives C:\App\Data\Pictures and C:\App\Data\Receipts. The text changes call
    ''' HandleFormButtons, so the paths are stored on Apply or close. No directory is created here.
    ''' </summary>
    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        txtItemsPictDir.Text = Environment.CurrentDirectory & "\Data\Pictures"
        txtRcptsPictDir.Text = Environment.CurrentDirectory & "\Data\Receipts"
    End Sub



    ''' <summary>
    ''' Each preference control routes its change event here, so any edit marks the form as having
    ''' unapplied changes.
    ''' </summary>
    Private Sub txtItemsPictDir_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemsPictDir.TextChanged
        HandleFormButtons()
    End Sub

    Private Sub txtRcptsPictDir_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRcptsPictDir.TextChanged
        HandleFormButtons()
    End Sub

    Private Sub chkTips_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTips.CheckedChanged
        HandleFormButtons()
    End Sub

    Private Sub chkThumbNails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThumbNails.CheckedChanged
        HandleFormButtons()
    End Sub

    Private Sub chkStatusTips_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStatusTips.CheckedChanged
        HandleFormButtons()
    End Sub

    Private Sub chkPrintPreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintPreview.CheckedChanged
        HandleFormButtons()
    End Sub

    Private Sub chkWarnOfPendingChanges_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleFormButtons()
    End Sub

    ''' <summary>
    ''' Marks unapplied changes by turning Apply on and Close off. Close comes back only through
    ''' Apply. The Closing handler reads btnApply.Enabled to choose between ApplySettings and
    ''' SaveSettings.
    ''' </summary>
    Public Sub HandleFormButtons()
        btnApply.Enabled = True
        btnClose.Enabled = False
        bCheckStatusBarTips = True
    End Sub
    ''' <summary>
    ''' Keeps a Boolean array in which any False entry means a directory check failed. If one is
    ''' found, Apply stays on and Close stays off so the user has to correct the path. SaveSettings
    ''' runs in every case, so a path that was just blanked by a failed check is stored empty.
    ''' </summary>
    Private Sub ApplySettings()
        Dim b(0) As Boolean
        b(0) = True 'always set to true for array consistency
        'Always have a spare array element for cases where available space exists.
        ReDim Preserve b(UBound(b) + 1)
        'This will hold the place for the check box b(EXTRASLOT)=true
        b(UBound(b)) = True
        'Check items pict dir. can be later set to '' if validation fails.
        'This will fill slot 0 of the check array with a success value of True (valid)
        'or failure (False)
        Me.ErrProvider.SetError(Me.txtItemsPictDir, "")
        ' A blank path, or a missing directory the user declines to create or that cannot be
        ' created, empties the box and shows the error icon beside it.
        If bCheckPictdir Then
            If Not CheckDirectory(txtItemsPictDir.Text) Then
                txtItemsPictDir.Text = ""
                b(UBound(b)) = False
                Me.ErrProvider.SetError(txtItemsPictDir, MakeMessage("Please enter a valid directory for storing pictures of your inventory items. Defaults are recommended.", 45))
            End If
        End If
        'Resize the boolean array for the next iteration
        ReDim Preserve b(UBound(b) + 1)
        b(UBound(b)) = True 'maintain the extra array space.
        'Now do the same thing for the receipts dir.
        Me.ErrProvider.SetError(Me.txtRcptsPictDir, "")
        If bCheckRcptdir Then
            If Not CheckDirectory(txtRcptsPictDir.Text) Then
                txtRcptsPictDir.Text = ""
                b(UBound(b)) = False
                Me.ErrProvider.SetError(txtRcptsPictDir, MakeMessage("Please enter a valid directory for storing scans of receipts for your inventory items. Defaults are recommended.", 45))
            End If
        End If

        Me.btnApply.Enabled = False
        Me.btnClose.Enabled = True
        ' Entries are compared by their text, and the first "False" keeps Apply on and Close off.
        ' With {True, False, True} the loop stops at index 1.
        Dim element As Object
        For Each element In b
            If element.ToString = "False" Then
                Me.btnApply.Enabled = True
                Me.btnClose.Enabled = False
                Exit For
            End If
        Next
        SaveSettings()

    End Sub

    ''' <summary>
    ''' Writes every control value back to APPSETTINGS without any checks. The tooltip switch is
    ''' then reapplied so that clearing Show tool tips takes effect on this form straight away.
    ''' </summary>
    Private Sub SaveSettings()
        'populate registry with public HSAppSettings
        APPSETTINGS("PicturesDir") = txtItemsPictDir.Text
        APPSETTINGS("ReceiptsDir") = txtRcptsPictDir.Text
        APPSETTINGS.blnKey("ToolTips") = chkTips.Checked
        APPSETTINGS.blnKey("StatusBarTips") = chkStatusTips.Checked
        APPSETTINGS.blnKey("GenThumbNails") = chkThumbNails.Checked
        APPSETTINGS.blnKey("PreviewReport") = chkPrintPreview.Checked
        APPSETTINGS.blnKey("SuppressGraphics") = chkSuppressGraphics.Checked
        APPSETTINGS.blnKey("UseFilteredReporting") = chkUseFilters.Checked
        ToolTip.Active = APPSETTINGS.blnKey("ToolTips")


    End Sub

    ''' <summary>
    ''' Returns True when the path exists, or when the user agrees to create it and creation
    ''' succeeds. An empty path returns False without any prompt, and answering No also returns
    ''' False. Only IOException from CreateDirectory is caught here; other exception types are not.
    ''' </summary>
    Private Function CheckDirectory(ByVal FullPath As String) As Boolean
        'new directory will need to be checked against existing files if it is not empty
        If FullPath = "" Then Return False
        Dim dir As String = FullPath
        If Directory.Exists(dir) Then
            Return True
        Else
            If MsgBox("Would you like to create this new directory?" & vbCrLf & FullPath, MsgBoxStyle.YesNo, "Directory Not Found") = MsgBoxResult.Yes Then
                ''no directory found, ask to create
                Try
                    Directory.CreateDirectory(dir)
                Catch ex As IOException
                    MsgBox("An error occured while creating the new directory: " & vbCrLf & _
                        "Error Message: " & ex.Message & vbCrLf & _
                        "Source: " & ex.Source, MsgBoxStyle.Critical, "Directory Creation Error")
                    Return False
                End Try
                MsgBox("Directory was created successfully!", MsgBoxStyle.OkOnly, "Success!")
                Return True
            Else
                Return False
            End If
        End If
    End Function


    ''' <summary>
    ''' CheckedChanged fires both for the radio that gains the check and for the one that loses it.
    ''' The losing handler only disables the grid; the gaining one refills its list and binds it.
    ''' Returning to a list clears and refills its table, which discards any unsaved edits made
    ''' earlier in that list and all unsaved item changes in invITEM1.
    ''' </summary>
    Private Sub radInvTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInvTypes.CheckedChanged

        If radInvTypes.Checked Then
            ClearTable("invTYPES1")
            ClearTable("invITEM1")
            DAinvTypes.Fill(DSSelectors, "invTYPES1")
            dgSelectors.Enabled = True
            LoadDGSelectors("invTYPES1", "typeName", "invTypesID", "Item Types")
            ' Puts the cursor on the first row's name column. This is skipped while the grid
            ' cannot take focus, for example when the Maintenance tab is not showing.
            If dgSelectors.CanFocus Then dgSelectors.CurrentCell = New DataGridCell(0, 1)
            SetButtons()
            ' Only item types carry a category column, so only this list enables the category
            ' radios.
            Me.gboxCategories.Enabled = True
            dgSelectors.Focus()
        Else
            dgSelectors.Enabled = False
        End If
    End Sub

    Private Sub radInvLocs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInvLocs.CheckedChanged

        If radInvLocs.Checked Then

            ClearTable("invLOCS1")
            ClearTable("invITEM1")
            DAinvLocs.Fill(DSSelectors, "invLOCS1")
            dgSelectors.Enabled = True
            LoadDGSelectors("invLOCS1", "locName", "invLocsID", "Locations")
            If dgSelectors.CanFocus Then dgSelectors.CurrentCell = New DataGridCell(0, 1)
            SetButtons()
            ' Locations, rooms, retailers and manufacturers have no category, so the category
            ' radios are disabled for them.
            Me.gboxCategories.Enabled = False
            dgSelectors.Focus()
        Else
            dgSelectors.Enabled = False
        End If
    End Sub

    Private Sub radInvRooms_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInvRooms.CheckedChanged

        If radInvRooms.Checked Then

            ClearTable("invROOMS1")
            ClearTable("invITEM1")
            DAinvRooms.Fill(DSSelectors, "invROOMS1")
            dgSelectors.Enabled = True
            LoadDGSelectors("invROOMS1", "roomName", "invRoomsID", "Rooms")
            If dgSelectors.CanFocus Then dgSelectors.CurrentCell = New DataGridCell(0, 1)
            SetButtons()
            Me.gboxCategories.Enabled = False
            dgSelectors.Focus()
        Else
            dgSelectors.Enabled = False
        End If
    End Sub

    Private Sub radInvPOS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInvPOS.CheckedChanged

        If radInvPOS.Checked Then
            ClearTable("invPOS1")
            ClearTable("invITEM1")
            DAinvPOS.Fill(DSSelectors, "invPOS1")
            dgSelectors.Enabled = True
            LoadDGSelectors("invPOS1", "posName", "invPosID", "Retailers")
            If dgSelectors.CanFocus Then dgSelectors.CurrentCell = New DataGridCell(0, 1)
            SetButtons()
            Me.gboxCategories.Enabled = False
            dgSelectors.Focus()

        Else
            dgSelectors.Enabled = False
        End If
    End Sub

    Private Sub radInvMfg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInvMfg.CheckedChanged

        If radInvMfg.Checked Then
            ClearTable("invMFG1")
            ClearTable("invITEM1")
            DAinvMfg.Fill(DSSelectors, "invMFG1")
            dgSelectors.Enabled = True
            LoadDGSelectors("invMFG1", "mfgName", "invMfgID", "Manufacturers")
            If dgSelectors.CanFocus Then dgSelectors.CurrentCell = New DataGridCell(0, 1)
            SetButtons()
            Me.gboxCategories.Enabled = False
            dgSelectors.Focus()
        Else
            dgSelectors.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sends the pending changes of the list whose radio is checked. Only one of these radios is
    ''' checked at a time, so a single SubmitUpdates call runs. SubmitUpdates takes the key column
    ''' before the display column, which is the reverse of LoadDGSelectors.
    ''' </summary>
    Private Sub btnUpdSelectors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdSelectors.Click
        If radInvTypes.Checked Then
            SubmitUpdates("invTYPES1", "invTypesID", "typeName")
        End If
        If radInvLocs.Checked Then
            SubmitUpdates("invLOCS1", "invLocsID", "locName")
        End If
        If radInvRooms.Checked Then
            SubmitUpdates("invROOMS1", "invRoomsID", "roomName")
        End If
        If radInvPOS.Checked Then
            SubmitUpdates("invPOS1", "invPOSID", "posName")
        End If
        If radInvMfg.Checked Then
            SubmitUpdates("invMFG1", "invMFGID", "mfgName")
        End If
        SetButtons()
        dgSelectors.Focus()
        SetSelectionBar()
        ' RESETMAINFORM is declared outside this form. It is set after every save, removal and
        ' clean-up here, whether or not anything was written.
        RESETMAINFORM = True

    End Sub

    ''' <summary>
    ''' Reads the key from the zero-width column 0 and marks that row Deleted in the DataSet only.
    ''' SubmitUpdates removes it from the database later, after counting the items that use it. The
    ''' deleted row drops out of the grid's view.
    ''' </summary>
    Private Sub btnDelSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelSelector.Click
        Dim iKeyValue As Integer = 0
        iKeyValue = CInt(dgSelectors.Item(dgSelectors.CurrentRowIndex, 0).ToString)
        ' The bar moves to the row above. When the first row is removed, CurrentRowIndex - 1 is
        ' -1, which SetSelectionBar treats as keeping the current row. It moves before the row
        ' leaves the view: Mono's grid keeps its current row past the end when the last one goes.
        SetSelectionBar(dgSelectors.CurrentRowIndex - 1)
        MarkItemForDeletion(iKeyValue)
        SetButtons()
        dgSelectors.Focus()
        RESETMAINFORM = True
    End Sub

    ''' <summary>
    ''' Marks every unchanged selector that no item uses as Deleted, then returns to the first row.
    ''' Nothing reaches the database until Save Changes.
    ''' </summary>
    Private Sub btnCleanUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCleanUp.Click

        CleanUpSelectorTable()
        dgSelectors.CurrentCell = New DataGridCell(0, 1)
        SetButtons()
        dgSelectors.Focus()
        SetSelectionBar(0)
        RESETMAINFORM = True

    End Sub

    Private Sub dgSelectors_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSelectors.CurrentCellChanged
        SetSelectionBar()
        ' Copies the name in column 1 of the new current row into the edit box. The user edits it
        ' there and presses OK, which runs btnSaveSelector_Click.
        txtSelector.Text = dgSelectors.Item(dgSelectors.CurrentCell.RowNumber, 1).ToString

    End Sub

    ''' <summary>
    ''' Validating runs when focus leaves the box, such as when OK is clicked, so btnSaveSelector
    ''' sees the cleaned text. Spaces are trimmed and every single quote is removed, because the
    ''' text is later placed inside a quoted Select filter. For example, " Bob's Shop " becomes
    ''' "Bobs Shop". If nothing is left, the row's current name is restored, so a name cannot be
    ''' emptied from here.
    ''' </summary>
    Private Sub txtSelector_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSelector.Validating
        txtSelector.Text = txtSelector.Text.Trim(" "c)
        txtSelector.Text = txtSelector.Text.Replace("'", "")
        If txtSelector.Text.Length = 0 Then
            txtSelector.Text = dgSelectors.Item(dgSelectors.CurrentCell.RowNumber, 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Rolls back every unsaved change in the items table and in the list on screen. Added rows
    ''' disappear, renamed rows revert and rows marked Deleted come back. EnableDataEntry(True) then
    ''' re-enables the Selection Editor controls.
    ''' </summary>
    Private Sub btnCancelChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        Dim dt As DataTable
        For Each dt In DSSelectors.Tables
            Select Case dt.TableName
                Case "invITEM1"
                    dt.RejectChanges()
            End Select
        Next
        DSSelectors.Tables(dgStyle.MappingName).RejectChanges()
        EnableDataEntry(True)
        SetButtons()
        dgSelectors.Focus()
        SetSelectionBar(0)
        txtSelector.Text = ""
    End Sub

    ''' <summary>
    ''' Applies the edit box text to the current row in the DataSet only. It searches the live rows
    ''' (unchanged or modified, so rows marked Deleted are ignored) for that exact name. With no
    ''' match the current row is renamed. With one match the user may merge, or the row keeps the
    ''' new text if the match is the row itself. With two or more matches nothing changes.
    ''' </summary>
    Private Sub btnSaveSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSelector.Click
        Dim TableName As String
        Dim FieldName As String
        Dim KeyField As String
        Dim RowNumber As Integer
        Dim OrigKeyValue As Integer
        Dim stateflags As DataViewRowState
        TableName = Me.dgStyle.MappingName
        FieldName = Me.dgColumn.MappingName
        KeyField = Me.dgKeyColumn.MappingName
        Dim FoundRows As DataRow()
        Dim dr As DataRow
        RowNumber = dgSelectors.CurrentCell.RowNumber
        ' The key is read before the search because the duplicate branch compares the matched
        ' row's key against it.
        OrigKeyValue = CInt(dgSelectors.Item(RowNumber, 0))
        stateflags = DataViewRowState.Unchanged Or DataViewRowState.ModifiedCurrent


        ' Builds a filter such as typeName = 'Tools', searching only rows in the states given by
        ' stateflags.
        FoundRows = DSSelectors.Tables(TableName).Select( _
                            FieldName & " = '" & txtSelector.Text & "'" _
                            , "", stateflags)
        Select Case FoundRows.Length
            Case 0
                'Nothing to be done here: Safe to update the name.
                'Simply cycle through the table and change the names of any row
                For Each dr In DSSelectors.Tables(TableName).Rows
                    ' Rows are matched by key rather than by grid position. Rows marked Deleted
                    ' are skipped because reading a deleted row's current values throws.
                    If dr.RowState <> DataRowState.Deleted AndAlso CInt(dr(KeyField).ToString) = CInt(dgSelectors.Item(RowNumber, 0)) Then
                        dr(FieldName) = txtSelector.Text
                    End If
                Next

            Case 1
                dr = FoundRows(0)
                ' The DataTable compares strings without regard to case by default. So renaming
                ' "tools" to "Tools" finds the row itself and goes to the Else branch, which
                ' stores the new spelling.
                If CInt(dr(KeyField).ToString) <> OrigKeyValue Then
                    ' Yes loads the items and points each item that holds the edited selector's
                    ' key at the matched selector's key. The edited selector is then marked
                    ' Deleted. For example, renaming key 7 to a name held by key 3 moves the items
                    ' of 7 to 3 and deletes 7. This needs invITEM1 to have a column with the same
                    ' name as the list's key column.
                    If MsgBox("This new item description would create a duplicate selector. Would you like to merge your inventory items affected by this change into one selector?", MsgBoxStyle.YesNo, "Duplicate Descriptions") = MsgBoxResult.Yes Then
                        FillItemsTable()
                        For Each dritem As DataRow In DSSelectors.Tables("invITEM1").Rows
                            If CInt(dritem(KeyField).ToString) = OrigKeyValue Then
                                dritem(KeyField) = CInt(dr(KeyField).ToString)
                            End If
                        Next
                        MarkItemForDeletion(OrigKeyValue)
                        Dim inti As Integer
                        ' Rows.Count still counts the row just marked Deleted, which the grid no
                        ' longer shows. With 5 rows and one just deleted, the grid shows indices 0
                        ' to 3, which is Count - 2, as long as no other rows are marked Deleted.
                        For inti = 0 To DSSelectors.Tables(TableName).Rows.Count - 2
                            If dgSelectors.Item(inti, 0).ToString = dr(KeyField).ToString Then
                                SetSelectionBar(inti)
                                Exit For
                            End If
                        Next
                    Else
                        ' No puts the existing name back in the box and returns focus to it,
                        ' leaving the grid and the DataSet unchanged.
                        txtSelector.Focus()
                        txtSelector.Text = dr(FieldName).ToString
                        'edited value is highlighted, Cancel is not enabled.
                    End If
                Else
                    For Each dr In DSSelectors.Tables(TableName).Rows
                        If dr.RowState <> DataRowState.Deleted AndAlso CInt(dr(KeyField).ToString) = CInt(dgSelectors.Item(RowNumber, 0)) Then
                            dr(FieldName) = txtSelector.Text
                        End If
                    Next
                End If

        End Select

        SetButtons()

    End Sub

#Region " Settings Categories "

    ''' <summary>
    ''' Stores category 0 for the current item type. The type row's column 2 is set, and every item
    ''' of that type in invITEM1 gets the same value, so both change together and are saved with
    ''' Save Changes. It runs only for a user click, since bInitComplete is False while code checks
    ''' the radios, and only when at least one live row exists. The cell then moves to row 0 before
    ''' the bar returns to RowNum.
    ''' </summary>
    Private Sub rdoGeneric_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoGeneric.CheckedChanged
        Dim RowNum, CatsID As Integer
        If bInitComplete And rdoGeneric.Checked And SelectorsInView() Then
            RowNum = dgSelectors.CurrentRowIndex
            CatsID = GENERIC
            Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 2) = CatsID.ToString
            UpdateCatsIDinItemsTable(CInt(Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 0).ToString), GENERIC)
            Me.dgSelectors.CurrentCell = New System.Windows.Forms.DataGridCell
            SetSelectionBar(RowNum)
            btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Category 1, otherwise the same as rdoGeneric_CheckedChanged. The five category handlers
    ''' share this body, so a change to one has to be made in all of them.
    ''' </summary>
    Private Sub rdoMusic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoMusic.CheckedChanged
        Dim RowNum, CatsID As Integer
        If bInitComplete And rdoMusic.Checked And SelectorsInView() Then
            RowNum = Me.dgSelectors.CurrentRowIndex
            CatsID = MUSIC
            Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 2) = CatsID.ToString
            UpdateCatsIDinItemsTable(CInt(Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 0).ToString), MUSIC)
            Me.dgSelectors.CurrentCell = New System.Windows.Forms.DataGridCell
            SetSelectionBar(RowNum)
            btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        End If
    End Sub

    Private Sub rdoPublication_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPublication.CheckedChanged
        Dim RowNum, CatsID As Integer
        If bInitComplete And rdoPublication.Checked And SelectorsInView() Then
            RowNum = Me.dgSelectors.CurrentRowIndex
            CatsID = BOOKS
            Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 2) = CatsID.ToString
            UpdateCatsIDinItemsTable(CInt(Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 0).ToString), BOOKS)
            Me.dgSelectors.CurrentCell = New System.Windows.Forms.DataGridCell
            SetSelectionBar(RowNum)
            btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        End If
    End Sub

    Private Sub rdoVideo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoVideo.CheckedChanged
        Dim RowNum, CatsID As Integer
        If bInitComplete And rdoVideo.Checked And SelectorsInView() Then
            RowNum = Me.dgSelectors.CurrentRowIndex
            CatsID = VIDEO
            Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 2) = CatsID.ToString
            UpdateCatsIDinItemsTable(CInt(Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 0).ToString), VIDEO)
            Me.dgSelectors.CurrentCell = New System.Windows.Forms.DataGridCell
            SetSelectionBar(RowNum)
            btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        End If
    End Sub

    Private Sub rdoSoftware_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSoftware.CheckedChanged
        Dim RowNum, CatsID As Integer
        If bInitComplete And rdoSoftware.Checked And SelectorsInView() Then
            RowNum = Me.dgSelectors.CurrentRowIndex
            CatsID = SOFTWARE
            Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 2) = CatsID.ToString
            UpdateCatsIDinItemsTable(CInt(Me.dgSelectors.Item(Me.dgSelectors.CurrentRowIndex, 0).ToString), SOFTWARE)
            Me.dgSelectors.CurrentCell = New System.Windows.Forms.DataGridCell
            SetSelectionBar(RowNum)
            btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Sees key messages meant for child controls before they handle them, reading WParam as the
    ''' key code. It acts only while focus is in the grid, and only at its edges: Page Up or Up on
    ''' row 0, or Page Down or Down on the last table row, such as row 5 of 6. There the message is
    ''' handled here and the bar is redrawn. Any other message returns False and goes on to the
    ''' control. Key-up and character messages are compared the same way.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        Dim KeyCode As Integer = (m.WParam.ToInt32)
        DbgMsg(KeyCode.ToString)
        Dim bHandled As Boolean
        Select Case KeyCode
            Case Keys.Enter
                If dgSelectors.ContainsFocus Then
                    SetSelectionBar()
                    bHandled = ProcessKeyEventArgs(m)
                End If
            Case Keys.PageUp
                If dgSelectors.ContainsFocus And dgSelectors.CurrentCell.RowNumber <= 0 Then
                    SetSelectionBar(0)
                    bHandled = ProcessKeyEventArgs(m)
                End If
            Case Keys.PageDown
                If dgSelectors.ContainsFocus And dgSelectors.CurrentCell.RowNumber = DSSelectors.Tables(dgStyle.MappingName).Rows.Count - 1 Then
                    bHandled = ProcessKeyEventArgs(m)
                    SetSelectionBar()
                End If
            Case Keys.Up
                If dgSelectors.ContainsFocus And dgSelectors.CurrentCell.RowNumber <= 0 Then
                    bHandled = ProcessKeyEventArgs(m)
                    SetSelectionBar()
                    Application.DoEvents()
                End If
            Case Keys.Down
                If dgSelectors.ContainsFocus And dgSelectors.CurrentCell.RowNumber = DSSelectors.Tables(dgStyle.MappingName).Rows.Count - 1 Then
                    bHandled = ProcessKeyEventArgs(m)
                    SetSelectionBar()
                    Application.DoEvents()
                End If
        End Select
        Return bHandled
    End Function


    ''' <summary>
    ''' Binds the grid to a table that must already exist in DSSelectors, so it is called after the
    ''' Fill that creates the table. The caption gets " - Empty" when the table has no rows, for
    ''' example "Rooms - Empty". The name column is made 22 pixels narrower than the grid.
    ''' </summary>
    Private Sub LoadDGSelectors(ByVal sTableName As String, ByVal sColumnName As String, ByVal sKeyColumnName As String, ByVal sTitle As String)
        Dim Filled As Boolean
        If DSSelectors.Tables(sTableName).Rows.Count > 0 Then
            Filled = True
        End If
        dgSelectors.SetDataBinding(DSSelectors, sTableName)
        If Filled Then
            dgSelectors.CaptionText = sTitle
        Else
            dgSelectors.CaptionText = sTitle & " - Empty"
        End If
        ' dgStyle.MappingName is how the other methods learn which table is on screen.
        ' DataStoreNeedsUpdate, SelectorsInView, MarkItemForDeletion, Cancel and the clean-up
        ' scans all read it.
        dgStyle.MappingName = sTableName
        dgKeyColumn.MappingName = sKeyColumnName
        dgColumn.MappingName = sColumnName
        If radInvTypes.Checked Then
            ' Column 2 of the style is mapped to the category only when item types are shown.
            ' SetSelectionBar and the category handlers read that column only for this list.
            dgCategory.MappingName = "invCatsID"
        End If
        dgColumn.Width = dgSelectors.Width - 22

    End Sub


    ''' <summary>
    ''' Empties the named table if it exists and does nothing otherwise, for example before invITEM1
    ''' is first loaded. Clear drops the rows together with their pending changes.
    ''' </summary>
    Private Sub ClearTable(ByVal sTableName As String)
        'make sure that the datatable is available so we can mark row state
        Dim dt As DataTable
        For Each dt In DSSelectors.Tables
            If dt.TableName = sTableName Then dt.Clear()
        Next

    End Sub

    ''' <summary>
    ''' Sends each added, modified or deleted row of the selector table to the database one row at a
    ''' time, using the adapter's own Insert, Update and Delete commands. A row's change is accepted
    ''' only when its command reports exactly one affected row; otherwise it is rolled back. Pending
    ''' item changes from merges, category changes or reassignment are then written through
    ''' DAinvItem.Update.
    ''' </summary>
    Private Sub SubmitUpdates(ByVal TableName As String, ByVal KeyFieldName As String, ByVal DisplayFieldName As String)
        Dim dt As DataTable
        Dim dr As DataRow
        Dim i As Integer
        dt = DSSelectors.Tables(TableName)
        Dim RowsAffected As Integer
        ' Nothing happens for an empty table. DataStoreNeedsUpdate looks at the on-screen table,
        ' which is this same table because both follow the checked radio.
        If DSSelectors.Tables(TableName).Rows.Count > 0 And DataStoreNeedsUpdate() Then

            Dim stateflags As DataViewRowState = DataViewRowState.Added _
            Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent

            CheckConnectionState(TableName)
            Dim ChangedRows As DataRow()
            ' Select returns an array snapshot, so rows can change state inside the loop without
            ' disturbing the iteration.
            ChangedRows = dt.Select("", "", stateflags)
            For i = 0 To ChangedRows.Length - 1
                dr = ChangedRows(i)
                Select Case dr.RowState
                    Case DataRowState.Modified
                        SetDAParameters(TableName, dr)
                        ' A row whose name became empty is rolled back without a query.
                        If dr(DisplayFieldName).ToString = "" Then
                            dr.RejectChanges()
                        Else
                            RowsAffected = ExecuteNonQueryCommand(TableName, "Update")
                        End If
                    Case DataRowState.Added
                        SetDAParameters(TableName, dr)
                        RowsAffected = ExecuteNonQueryCommand(TableName, "Insert")
                    Case DataRowState.Deleted
                        ' The current values of a Deleted row cannot be read, and the key and name
                        ' are needed for the item count and the parameters. The row is deleted
                        ' again just before the Delete command runs.
                        dr.RejectChanges() 'this needs to be done before item check
                        Dim AffectedRows As Integer
                        AffectedRows = CountInvItemsAffectedByDeletion(KeyFieldName, dr(KeyFieldName).ToString)
                        ' The "<Unassigned>" check matches the name text, so it applies only while
                        ' the selector keeps exactly that name. While items use it, the user is
                        ' told and the row stays restored in the list.
                        If dr(DisplayFieldName).ToString = "<Unassigned>" And AffectedRows > 0 Then
                            MsgBox(MakeMessage("Sorry, this deletion is not possible at this time." & _
                                                "You may edit the display name but you cannot delete it." & _
                                                " See the documentation for more information. ", 60), MsgBoxStyle.Information, _
                                                "Attempting Deletion of Attached ""Unassigned""")
                        Else
                            ' When items use the selector and the user answers Yes, those items
                            ' get 100000 in the key column before the delete. No leaves the
                            ' selector restored.
                            If AffectedRows > 0 Then
                                If MsgBox("Deleting Selector: " & dr(DisplayFieldName).ToString & ". " & vbCrLf & vbCrLf & DeletionWarningMessage(AffectedRows), MsgBoxStyle.YesNo, "Affected Items Need Consideration") = MsgBoxResult.Yes Then
                                    SetInvItemsToUnassigned(KeyFieldName, dr(KeyFieldName).ToString)
                                    SetDAParameters(TableName, dr)
                                    dr.Delete()
                                    RowsAffected = ExecuteNonQueryCommand(TableName, "Delete")
                                End If
                            Else
                                SetDAParameters(TableName, dr)
                                dr.Delete()
                                RowsAffected = ExecuteNonQueryCommand(TableName, "Delete")
                            End If
                        End If

                End Select
                ' ExecuteNonQuery returns the number of affected rows, and 1 means this row was
                ' written, so its change is accepted and a deleted row leaves the table. Any other
                ' count, including the 0 returned after a caught OleDbException, rolls the row
                ' back: an insert vanishes, an edit reverts and a deletion reappears.
                If RowsAffected = 1 Then
                    dr.AcceptChanges()
                    RowsAffected = 0
                Else
                    dr.RejectChanges()
                End If
            Next i
            ' invITEM1 exists only after FillItemsTable has run. Item rows are written after all
            ' the selector rows, in one adapter update.
            If DSSelectors.Tables.Contains("invITEM1") AndAlso DSSelectors.Tables("invITEM1").Select("", "", stateflags).Length > 0 Then
                DAinvItem.Update(DSSelectors, "invITEM1")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the on-screen table holds any added, deleted or modified row. It enables
    ''' Save Changes and Cancel and also gates SubmitUpdates.
    ''' </summary>
    Private Function DataStoreNeedsUpdate() As Boolean
        'Function looks for changes in main data table.
        'to call this function first assign the appropriate table name to dgStyle.mappingname

        Dim DataNeedsUpdate As Boolean
        'filter only Added or Deleted or Modified rows.
        Dim stateflags As DataViewRowState = DataViewRowState.Added _
        Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent

        If DSSelectors.Tables(dgStyle.MappingName).Select("", "", stateflags).Length > 0 Then
            DataNeedsUpdate = True
        End If
        Return DataNeedsUpdate
    End Function

    ''' <summary>
    ''' Loads the items if needed and counts the item rows whose key column equals the key, using a
    ''' filter such as invRoomsID=4. Current values are counted, so items already moved away by an
    ''' unsaved merge are not counted under the old key.
    ''' </summary>
    Private Function CountInvItemsAffectedByDeletion(ByVal FieldName As String, ByVal IDKeyValue As String) As Integer


        FillItemsTable()

        Return DSSelectors.Tables("invITEM1").Select(FieldName & "=" & IDKeyValue).Length
    End Function

    ''' <summary>
    ''' Keys are compared as text, so "4" matches only items holding 4. Matching item rows get
    ''' 100000 in that column, in the DataSet only, until SubmitUpdates runs DAinvItem.Update.
    ''' </summary>
    Private Sub SetInvItemsToUnassigned(ByVal fieldName As String, ByVal IDKeyValue As String)
        Dim dr As DataRow
        For Each dr In DSSelectors.Tables("invITEM1").Rows
            If dr(fieldName).ToString = IDKeyValue Then
                dr(fieldName) = UNASSIGNED
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses singular or plural wording and puts the count into the text. For example, 3 gives
    ''' "This change will affect 3 items". Callers pass only counts above 0.
    ''' </summary>
    Private Function DeletionWarningMessage(ByVal NumberOfAffectedItems As Integer) As String
        If NumberOfAffectedItems > 1 Then
            Return MakeMessage("This change will affect " & NumberOfAffectedItems.ToString & " items that have been entered thus far. " & _
                            " These items will be marked as ""Unassigned"". If you answer ""Yes"" to this question, you will eventually need to " & _
                            "reassign a value to each of the affected items when they are viewed and edited in " & _
                            "the main window. This action may bring you a considerable amount of work therefore, you should " & _
                            "consider renaming the selection item by editing its value instead of deleting it.", 80) & vbCrLf & vbCrLf & _
                            " Do you really want to delete this selection item?"
        Else
            Return MakeMessage("This change will affect " & NumberOfAffectedItems.ToString & " item that has been entered thus far. " & _
                            " This item will be marked as ""Unassigned"". If you answer ""Yes"" to this question, you will eventually need to " & _
                            "reassign a value to this item when it is viewed and edited in " & _
                            "the main window. This action will not cause you a significant amount of work however, you should " & _
                            "consider renaming the selection item by editing its value.", 80) & vbCrLf & vbCrLf & _
                            " Do you really want to delete this selection item?"
        End If

    End Function

    ''' <summary>
    ''' Opens the connection of the given table's UpdateCommand if it is not open. The Insert and
    ''' Delete commands are run without their own check, so ExecuteNonQuery can succeed for them
    ''' only if they use this same connection. An unknown table name does nothing.
    ''' </summary>
    Private Sub CheckConnectionState(ByVal TableName As String)
        Select Case TableName
            Case "invTYPES1"
                If DAinvTypes.UpdateCommand.Connection.State <> ConnectionState.Open Then DAinvTypes.UpdateCommand.Connection.Open()
            Case "invLOCS1"
                If DAinvLocs.UpdateCommand.Connection.State <> ConnectionState.Open Then DAinvLocs.UpdateCommand.Connection.Open()
            Case "invROOMS1"
                If DAinvRooms.UpdateCommand.Connection.State <> ConnectionState.Open Then DAinvRooms.UpdateCommand.Connection.Open()
            Case "invPOS1"
                If DAinvPOS.UpdateCommand.Connection.State <> ConnectionState.Open Then DAinvPOS.UpdateCommand.Connection.Open()
            Case "invMFG1"
                If DAinvMfg.UpdateCommand.Connection.State <> ConnectionState.Open Then DAinvMfg.UpdateCommand.Connection.Open()
        End Select
    End Sub

    ''' <summary>
    ''' Loads one row's values into all three commands of the matching adapter, whichever one the
    ''' caller then runs. The "Current" parameters take the new values and the "Original" ones take
    ''' the key that identifies the database row. A parameter name that is not in the collection
    ''' makes Item throw.
    ''' </summary>
    Private Sub SetDAParameters(ByVal TableName As String, ByVal Row As DataRow)
        Select Case TableName
            Case "invTYPES1"

                With DAinvTypes.UpdateCommand.Parameters
                    .Item("@TypeNameCurrent").Value = Row("typeName")
                    .Item("@invCatsIDCurrent").Value = Row("invCatsID")
                    .Item("@ProtectedCurrent").Value = Row("Protected")
                    .Item("@invTypesIDOriginal").Value = Row("invTypesID")
                End With
                With DAinvTypes.InsertCommand.Parameters
                    .Item("@typeNameCurrent").Value = Row("typeName")
                    ' A new item type is always inserted with category 0 and not protected,
                    ' whatever the row holds.
                    .Item("@invCatsIDCurrent").Value = 0
                    .Item("@ProtectedCurrent").Value = False
                End With
                With DAinvTypes.DeleteCommand.Parameters
                    .Item("@invTypesIDOriginal").Value = Row("invTypesID")
                End With

            Case "invLOCS1"

                With DAinvLocs.UpdateCommand.Parameters
                    .Item("@locNameCurrent").Value = Row("locName")
                    .Item("@invLocsIDOriginal").Value = Row("invLocsID")
                End With
                With DAinvLocs.InsertCommand.Parameters
                    .Item("@locNameCurrent").Value = Row("locName")
                End With
                With DAinvLocs.DeleteCommand.Parameters
                    .Item("@invLocsIDOriginal").Value = Row("invLocsID")
                End With

            Case "invROOMS1"

                With DAinvRooms.UpdateCommand.Parameters
                    .Item("@roomNameCurrent").Value = Row("roomName")
                    .Item("@invRoomsIDOriginal").Value = Row("invRoomsID")
                End With
                With DAinvRooms.InsertCommand.Parameters
                    .Item("@roomNameCurrent").Value = Row("roomName")
                End With
                With DAinvRooms.DeleteCommand.Parameters
                    .Item("@invRoomsIDOriginal").Value = Row("invRoomsID")
                End With

            Case "invPOS1"

                With DAinvPOS.UpdateCommand.Parameters
                    .Item("@posNameCurrent").Value = Row("posName")
                    .Item("@contactIDCurrent").Value = Row("contactID")
                    .Item("@invPosIDOriginal").Value = Row("invPosID")
                End With
                With DAinvPOS.InsertCommand.Parameters
                    .Item("@posNameCurrent").Value = Row("posName")
                    .Item("@contactIDCurrent").Value = Row("contactID")
                End With
                With DAinvPOS.DeleteCommand.Parameters
                    .Item("@invPosIDOriginal").Value = Row("invPosID")
                End With

            Case "invMFG1"

                With DAinvMfg.UpdateCommand.Parameters
                    .Item("@mfgNameCurrent").Value = Row("mfgName")
                    .Item("@contactIDCurrent").Value = Row("contactID")
                    .Item("@invMfgIDOriginal").Value = Row("invMfgID")
                End With
                With DAinvMfg.InsertCommand.Parameters
                    .Item("@mfgNameCurrent").Value = Row("mfgName")
                    .Item("@contactIDCurrent").Value = Row("contactID")
                End With
                With DAinvMfg.DeleteCommand.Parameters
                    .Item("@invMfgIDOriginal").Value = Row("invMfgID")
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Runs one named command (Update, Insert or Delete) of the table's adapter and returns the
    ''' number of affected rows. An OleDbException is shown to the user and 0 is returned. An
    ''' unknown table or action name also returns 0, which SubmitUpdates treats as a failure.
    ''' </summary>
    Private Function ExecuteNonQueryCommand(ByVal TableName As String, ByVal ActionName As String) As Integer
        Dim RowsAffected As Integer
        Select Case TableName
            Case "invTYPES1"

                Try
                    Select Case ActionName
                        Case "Update"
                            RowsAffected = DAinvTypes.UpdateCommand.ExecuteNonQuery()
                        Case "Insert"
                            RowsAffected = DAinvTypes.InsertCommand.ExecuteNonQuery()
                        Case "Delete"
                            RowsAffected = DAinvTypes.DeleteCommand.ExecuteNonQuery()
                    End Select
                Catch posterror As OleDbException
                    MsgBox("OLEDB Error: " & posterror.Message & vbCrLf & "Error Code: " & _
                     posterror.ErrorCode)
                End Try

            Case "invLOCS1"

                Try
                    Select Case ActionName
                        Case "Update"
                            RowsAffected = DAinvLocs.UpdateCommand.ExecuteNonQuery()
                        Case "Insert"
                            RowsAffected = DAinvLocs.InsertCommand.ExecuteNonQuery()
                        Case "Delete"
                            RowsAffected = DAinvLocs.DeleteCommand.ExecuteNonQuery()
                    End Select
                Catch posterror As OleDbException
                    MsgBox("OLEDB Error: " & posterror.Message & vbCrLf & "Error Code: " & _
                     posterror.ErrorCode)
                End Try

            Case "invROOMS1"

                Try
                    Select Case ActionName
                        Case "Update"
                            RowsAffected = DAinvRooms.UpdateCommand.ExecuteNonQuery()
                        Case "Insert"
                            RowsAffected = DAinvRooms.InsertCommand.ExecuteNonQuery()
                        Case "Delete"
                            RowsAffected = DAinvRooms.DeleteCommand.ExecuteNonQuery()
                    End Select
                Catch posterror As OleDbException
                    MsgBox("OLEDB Error: " & posterror.Message & vbCrLf & "Error Code: " & _
                     posterror.ErrorCode)
                End Try

            Case "invPOS1"

                Try
                    Select Case ActionName
                        Case "Update"
                            RowsAffected = DAinvPOS.UpdateCommand.ExecuteNonQuery()
                        Case "Insert"
                            RowsAffected = DAinvPOS.InsertCommand.ExecuteNonQuery()
                        Case "Delete"
                            RowsAffected = DAinvPOS.DeleteCommand.ExecuteNonQuery()
                    End Select
                Catch posterror As OleDbException
                    MsgBox("OLEDB Error: " & posterror.Message & vbCrLf & "Error Code: " & _
                     posterror.ErrorCode)
                End Try

            Case "invMFG1"

                Try
                    Select Case ActionName
                        Case "Update"
                            RowsAffected = DAinvMfg.UpdateCommand.ExecuteNonQuery()
                        Case "Insert"
                            RowsAffected = DAinvMfg.InsertCommand.ExecuteNonQuery()
                        Case "Delete"
                            RowsAffected = DAinvMfg.DeleteCommand.ExecuteNonQuery()
                    End Select
                Catch posterror As OleDbException
                    MsgBox("OLEDB Error: " & posterror.Message & vbCrLf & "Error Code: " & _
                     posterror.ErrorCode)
                End Try
        End Select
        Return RowsAffected
    End Function

    ''' <summary>
    ''' Marks the first unchanged or modified row whose column 0 equals the key as Deleted. Added
    ''' rows are skipped, so a new unsaved row is never removed here. Column 0 must be the key, as
    ''' it is in every list loaded by this form.
    ''' </summary>
    Private Sub MarkItemForDeletion(ByVal KeyValue As Integer, Optional ByVal Description As String = "")
        For Each dr As DataRow In DSSelectors.Tables(dgStyle.MappingName).Rows
            If dr.RowState = DataRowState.Unchanged Or dr.RowState = DataRowState.Modified Then
                If CInt(dr(0)) = KeyValue Then
                    dr.Delete()
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True when at least one unchanged selector has no item holding its key; SetButtons
    ''' uses it to enable Clean Up. Only unchanged rows are checked, so new, renamed or
    ''' recategorized selectors are never offered. If the items table is empty the result is False,
    ''' even when selectors exist.
    ''' </summary>
    Private Function ScanItemsTableForCleanUp() As Boolean
        Dim foundrows() As DataRow
        Dim i, counter As Integer
        Dim dr As DataRow
        Dim strKEYCOLUMNNAME As String
        Dim strTableName As String
        strKEYCOLUMNNAME = dgKeyColumn.MappingName
        strTableName = dgStyle.MappingName
        FillItemsTable()
        Dim dtITEMS As DataTable
        dtITEMS = DSSelectors.Tables("invITEM1")
        i = DSSelectors.Tables("invITEM1").Rows.Count
        If i > 0 Then
            For Each dr In DSSelectors.Tables(strTableName).Rows
                If dr.RowState = DataRowState.Unchanged Then
                    foundrows = dtITEMS.Select(strKEYCOLUMNNAME & " = " & dr(0).ToString)
                    If foundrows.Length = 0 Then
                        counter += 1
                    End If
                End If
            Next
            dtITEMS.Dispose()
        End If
        If counter > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Does the same scan as ScanItemsTableForCleanUp, but marks each orphan Deleted, and returns
    ''' whether any were found.
    ''' </summary>
    Private Function CleanUpSelectorTable() As Boolean
        Dim foundrows() As DataRow
        Dim i, counter As Integer
        Dim dr As DataRow
        Dim strKeyColumnName As String
        Dim strTableName As String

        Dim dtItems As DataTable
        strKeyColumnName = dgKeyColumn.MappingName
        strTableName = dgStyle.MappingName


        FillItemsTable()

        dtItems = DSSelectors.Tables("invITEM1")
        i = dtItems.Rows.Count
        If i > 0 Then
            For Each dr In DSSelectors.Tables(strTableName).Rows
                If dr.RowState = DataRowState.Unchanged Then
                    foundrows = dtItems.Select(strKeyColumnName & " = " & dr(0).ToString)
                    If foundrows.Length = 0 Then
                        ' Deleting an unchanged row only changes its state and leaves it in Rows,
                        ' so the For Each over the same collection carries on.
                        MarkItemForDeletion(CInt(dr(0).ToString))
                        counter += 1
                    End If
                End If
            Next
            dtItems.Dispose()
        End If
        If counter > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True when the on-screen table has a row that is neither added nor marked deleted. A
    ''' list holding only unsaved new rows gives False, as does an unbound grid with an empty
    ''' MappingName. It guards the grid reads in SetSelectionBar, the category handlers and
    ''' SelectorIsDeletable.
    ''' </summary>
    Private Function SelectorsInView() As Boolean
        Dim stateflags As DataViewRowState = DataViewRowState.Unchanged Or DataViewRowState.ModifiedCurrent

        Dim TableName As String = dgStyle.MappingName
        If TableName <> "" Then
            If DSSelectors.Tables(TableName).Select("", "", stateflags).Length > 0 Then ' modified and unmodified datarows
                Return True
            Else
                Return False
            End If
        Else 'this only works if a datagrid is bound
            Return False
        End If


    End Function

    ''' <summary>
    ''' Sets Enabled on the direct children of the Selection Editor group box. Controls inside the
    ''' two radio group boxes follow their box. True also lays out and repaints the grid.
    ''' </summary>
    Private Sub EnableDataEntry(ByVal EnabledParameter As Boolean)
        Dim ctl As Control
        For Each ctl In GroupBox1.Controls
            ctl.Enabled = EnabledParameter
        Next
        If EnabledParameter = True Then
            dgSelectors.PerformLayout()
            dgSelectors.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the list buttons from the DataSet: Remove needs a live, deletable current row,
    ''' Save and Cancel need pending changes, and Clean Up needs orphan selectors. The Clean Up
    ''' check calls FillItemsTable, so after each list switch clears invITEM1 the items are loaded
    ''' again here.
    ''' </summary>
    Private Sub SetButtons()
        btnDelSelector.Enabled = SelectorIsDeletable() And SelectorsInView()
        btnUpdSelectors.Enabled = DataStoreNeedsUpdate()
        btnCancelChanges.Enabled = DataStoreNeedsUpdate()
        btnCleanUp.Enabled = ScanItemsTableForCleanUp()

    End Sub

    ''' <summary>
    ''' With the default -1 the current row is selected again. Otherwise the old selection is
    ''' cleared and the given row becomes current, with the cell placed in column 0. For item types
    ''' the category radios are then set from column 2 of that row. DoEvents runs before and after
    ''' so that pending grid messages are processed.
    ''' </summary>
    Private Sub SetSelectionBar(Optional ByVal RowNumber As Integer = -1)
        'Moves selection bar to appropriate row.
        'only works if changes have been accepted.
        Dim bValue As Boolean
        bValue = SelectorsInView()
        Application.DoEvents()
        If bValue And dgSelectors.CanFocus Then
            With dgSelectors
                If RowNumber = -1 Then
                    .CurrentCell = New DataGridCell(.CurrentRowIndex, 0)
                Else
                    .UnSelect(.CurrentRowIndex)
                    .CurrentCell = New DataGridCell(RowNumber, 0)
                End If
                .Select(.CurrentCell.RowNumber)
            End With
            If radInvTypes.Checked Then
                Dim idx As Integer
                idx = CInt(Me.dgSelectors.Item(dgSelectors.CurrentRowIndex, 0))
                SetCategoryRadios(CInt(Me.dgSelectors.Item(dgSelectors.CurrentRowIndex, 2)))
            End If
        End If
        btnDelSelector.Enabled = bValue
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Maps category numbers to radios: 0 Generic Item, 1 Music, 2 Publication, 3 Video/Movie and 4
    ''' Software, the same numbers the rdo handlers store. Any other value leaves the radios as they
    ''' are. bInitComplete is held False so the handlers raised by Checked = True write nothing
    ''' back, and it ends True even if it was False on entry.
    ''' </summary>
    Private Sub SetCategoryRadios(ByVal CatsID As Integer)
        bInitComplete = False
        Select Case CatsID
            Case GENERIC
                Me.rdoGeneric.Checked = True
            Case MUSIC
                Me.rdoMusic.Checked = True
            Case BOOKS
                Me.rdoPublication.Checked = True
            Case VIDEO
                Me.rdoVideo.Checked = True
            Case SOFTWARE
                Me.rdoSoftware.Checked = True
        End Select
        bInitComplete = True
    End Sub

    ''' <summary>
    ''' Returns the category of the item type with this key, or 0 when no row or more than one row
    ''' matches.
    ''' </summary>
    Private Function GetCatsIDValue(ByVal TypesID As Integer) As Integer
        Dim DR As DataRow
        Dim iCatsID As Integer = 0
        Dim FoundRows() As DataRow
        FoundRows = DSSelectors.Tables("invTYPES1").Select("invTypesID=" & TypesID)
        If FoundRows.Length = 1 Then
            DR = FoundRows(0)
            iCatsID = CInt(DR("invCatsID").ToString)
        End If
        Return iCatsID
    End Function
    ''' <summary>
    ''' Sets the category on every item-type row with this key and returns the previous value of the
    ''' last row found, or 0 if none matched.
    ''' </summary>
    Private Function SetCatsIDValue(ByVal TypesID As Integer, ByVal CatsID As Integer) As Integer
        Dim iOriginalValue As Integer
        For Each DR As DataRow In DSSelectors.Tables("invTYPES1").Rows
            If CInt(DR("invTypesID").ToString) = TypesID Then
                iOriginalValue = CInt(DR("invcatsID").ToString)
                DR("invCatsID") = CatsID
            End If
        Next
        Return iOriginalValue
    End Function

    ''' <summary>
    ''' Only item types can be protected. For that list the current row's key is looked up, and the
    ''' column at index 3 is read as a Boolean; True makes the row not deletable. Every other list
    ''' counts as deletable, as does any state in which the grid cannot take focus or has no live
    ''' rows.
    ''' </summary>
    Private Function SelectorIsDeletable() As Boolean
        Dim b As Boolean = True
        Dim KeyValue As Integer
        Dim strTableName As String
        Dim strKeyColumn As String
        strTableName = dgStyle.MappingName
        strKeyColumn = dgKeyColumn.MappingName
        If dgSelectors.CanFocus And SelectorsInView() Then
            If strTableName = "invTYPES1" Then
                With dgSelectors
                    KeyValue = CInt(.Item(.CurrentCell.RowNumber, 0).ToString)
                End With
                Dim foundrows() As DataRow
                foundrows = DSSelectors.Tables(strTableName).Select(strKeyColumn & " = " & KeyValue.ToString)
                If CBool(foundrows(0)(3)) = True Then
                    b = False
                End If
            End If
        End If
        Return b
    End Function

    ''' <summary>
    ''' Copies a type's new category into every item of that type in invITEM1, so the item rows
    ''' change along with the type row. A failed load is only reported, and the loop then runs over
    ''' whatever rows the items table already holds.
    ''' </summary>
    Private Sub UpdateCatsIDinItemsTable(ByVal TypesID As Integer, ByVal NewCatsIDValue As Integer)

        Try
            FillItemsTable()
        Catch ex As Exception
            MsgBox("Error while attempting to fill DataSet: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        For Each DR As DataRow In DSSelectors.Tables("invITEM1").Rows
            If CInt(DR("invTypesID").ToString) = TypesID Then
                DR("invCatsID") = NewCatsIDValue
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the items only when invITEM1 is missing or empty, so item edits held in the DataSet
    ''' survive repeated calls. The list-switch handlers clear the table to force a fresh load.
    ''' </summary>
    Private Sub FillItemsTable()
        If DSSelectors.Tables.Contains("invITEM1") Then
            If DSSelectors.Tables("invITEM1").Rows.Count = 0 Then DAinvItem.Fill(DSSelectors, "invITEM1")
        Else
            DAinvItem.Fill(DSSelectors, "invITEM1")
        End If
    End Sub

    Private Sub chkUseFilters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseFilters.CheckedChanged
        HandleFormButtons()
    End Sub

#End Region

End Class
