''' <summary>
''' Issue 5's jobs, from the program's start in this process: the settings, the selectors, the
''' reports, the export, the help menu and Buy/Register. Modal forms are driven by OnForm.
''' </summary>
Public Class OptionsTests

    ''' <summary>
    ''' Each seeded row exercises a later check. The album's model holds a comma and double quotes
    ''' for the export. The lamp names lamp.png as both picture and receipt for the report test. By
    ''' insertion order, Tools=1, Music CD=2; Home=1, Garage=2, Attic=3; Kitchen=1, Den=2. So the
    ''' lamp is Tools/Home/Den, the drill Tools/Garage/Kitchen and the album Music CD/Home/Den.
    ''' </summary>
    Private Const Items As String =
        "INSERT INTO invTypes (typeName, invCatsID) VALUES ('Tools', 0), ('Music CD', 1);" &
        "INSERT INTO invLocs (locName) VALUES ('Home'), ('Garage'), ('Attic');" &
        "INSERT INTO invRooms (roomName) VALUES ('Kitchen'), ('Den');" &
        "INSERT INTO invMfg (mfgName) VALUES ('Acme');" &
        "INSERT INTO invItem (Description, Model, invTypesID, invCatsID, invLocsID, invRoomsID, invMfgID, invPosID, PurchPrice, RepValue, PurchDt, WarrantyDt, PictureURI, ReceiptURI) VALUES " &
        "('Lamp', 'L1', 1, 0, 1, 2, 1, 100000, 10.5, 12, '2024-01-02 00:00:00', '2024-01-02 00:00:00', 'lamp.png', 'lamp.png')," &
        "('Drill', 'D9', 1, 0, 2, 1, 1, 100000, 99, 80, '2023-05-06 00:00:00', '2025-05-06 00:00:00', NULL, NULL)," &
        "('Album', 'A, ""1""', 2, 1, 1, 2, 100000, 100000, 15, 15, '2022-03-04 00:00:00', '2022-03-04 00:00:00', NULL, NULL);"

    ''' <summary>Runs act on the next form of type T that shows (a modal one included), once.</summary>
    Private Shared Sub OnForm(Of T As Form)(ByVal act As Action(Of T), Optional ByVal which As Func(Of T, Boolean) = Nothing)
        ' This is a Windows Forms timer, so its Tick runs on the UI thread inside the modal form's
        ' message loop. That lets the action run while the PerformClick that opened the form is
        ' still blocked.
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick,
            Sub()
                ' Mono shows a form before its Load ends (Load may run DoEvents); shown_raised is set after.
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(x)) AndAlso (which Is Nothing OrElse which(x)))
                ' No matching form yet, so the next tick, 100 ms later, tries again.
                If f Is Nothing Then Return
                ' The timer is stopped and disposed before the action runs, so the action runs
                ' once. A nested OnForm started inside it (as the Register test does) cannot be
                ' re-entered by this timer.
                poll.Stop()
                poll.Dispose()
                act(f)
            End Sub
        ' Callers must call OnForm before the click that opens the form, because that click does
        ' not return until the form closes.
        poll.Start()
    End Sub

    <Fact>
    Public Sub GeneralSettingsAreShownAppliedKeptAndDefaultsRestoreTheFolders()
        Dim main As frmMain = StartProgram()
        ' Moves both folders away from their defaults, so the dialog must show the stored value
        ' and Defaults must visibly restore it.
        Sql("UPDATE Settings SET strValue = '/elsewhere' WHERE KeyName IN ('PicturesDir', 'ReceiptsDir');")
        Dim shownDir As String = Nothing
        OnForm(Of frmHsSettings)(
            Sub(f)
                shownDir = f.txtItemsPictDir.Text
                f.chkTips.Checked = False
                f.chkStatusTips.Checked = False
                f.chkThumbNails.Checked = False
                f.chkPrintPreview.Checked = False
                f.chkSuppressGraphics.Checked = True
                f.chkUseFilters.Checked = False
                ' Defaults comes after the checkboxes are changed. The assertions below expect
                ' those changes to survive it, so Defaults only resets the folders.
                f.btnDefaults.PerformClick()
                f.btnApply.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        main.mnuGeneral.PerformClick()
        Assert.Equal("/elsewhere", shownDir)
        ' Ordered by KeyName, PicturesDir comes before ReceiptsDir, which gives the
        ' "Pictures|Receipts" order of the expected string.
        Assert.Equal(Folder & "\Data\Pictures|" & Folder & "\Data\Receipts", Sql("SELECT group_concat(strValue, '|') FROM (SELECT strValue FROM Settings WHERE KeyName IN ('PicturesDir', 'ReceiptsDir') ORDER BY KeyName);"))
        ' The keys, sorted, are GenThumbNails, PreviewReport, StatusBarTips, SuppressGraphics,
        ' ToolTips and UseFilteredReporting. Only SuppressGraphics was checked, hence 0|0|0|1|0|0.
        Assert.Equal("0|0|0|1|0|0", Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'PreviewReport', 'StatusBarTips', 'SuppressGraphics', 'ToolTips', 'UseFilteredReporting') ORDER BY KeyName);"))
        ' Unchecking chkTips has to reach the main window at once, not only the database.
        Assert.False(main.ToolTip.Active)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ExportWritesALineAnItemOnTheDesktopEachTimeAndSaysSo()
        Dim desktop As String = Path.Combine(Folder, "Desktop")
        Directory.CreateDirectory(desktop)
        ' Points the desktop folder at the test folder, so the CSV lands where the test can read
        ' it.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
        Dim main As frmMain = StartProgram(Items)
        main.mnuExportCSV.PerformClick()
        ' Exporting twice yet reading three lines, one per seeded item, shows each export replaces
        ' the file rather than appending, and writes no header line.
        main.mnuExportCSV.PerformClick()
        Dim lines As String() = File.ReadAllLines(Path.Combine(desktop, "HomeStuff.csv"))
        Assert.Equal(3, lines.Length)
        ' The album's row comes first. Its model 'A, "1"' is expected as "A- dq1dq". Numbers and
        ' the date go through the current culture, as the program formats them.
        Assert.StartsWith("""Album"",""A- dq1dq"",""""," & 15D.ToString() & "," & 15D.ToString() & ",""" & CStr(DateValue("2022-03-04")) & """", lines(0))
        Assert.Contains(MessageTexts, Function(m) m.Contains("HomeStuff.csv"))
        main.Hide()
    End Sub

    ''' <summary>The grid row of frmHsSettings whose name column holds the text.</summary>
    Private Shared Function SelectorRow(ByVal f As frmHsSettings, ByVal name As String) As Integer
        ' The DataGrid has no row count of its own, so the count comes from the currency manager
        ' for its source and member.
        For i As Integer = 0 To f.dgSelectors.BindingContext(f.dgSelectors.DataSource, f.dgSelectors.DataMember).Count - 1
            ' Column 1 holds the selector's name.
            If f.dgSelectors.Item(i, 1).ToString() = name Then Return i
        Next
        ' The missing name goes into the exception, so a failing test says which selector was
        ' absent.
        Throw New ArgumentException(name)
    End Function

    <Fact>
    Public Sub SelectorMaintenanceRenamesDeletesCleansUpAndTheMainListsFollow()
        ' Zenith has no items, so Clean Up is expected to remove it and leave only Acme.
        Dim main As frmMain = StartProgram(Items & "INSERT INTO invMfg (mfgName) VALUES ('Zenith');")
        Answer = "Yes"
        OnForm(Of frmHsSettings)(
            Sub(f)
                f.radInvLocs.Checked = True
                f.dgSelectors.CurrentCell = New DataGridCell(SelectorRow(f, "Attic"), 1)
                f.txtSelector.Text = "Loft"
                ' Renames Attic to Loft in place.
                f.btnSaveSelector.PerformClick()
                f.dgSelectors.CurrentCell = New DataGridCell(SelectorRow(f, "Garage"), 1)
                f.btnDelSelector.PerformClick()
                ' Update is clicked after each list's changes, before switching lists with the
                ' radio buttons.
                f.btnUpdSelectors.PerformClick()
                f.radInvMfg.Checked = True
                f.btnCleanUp.PerformClick()
                f.btnUpdSelectors.PerformClick()
                f.radInvTypes.Checked = True
                f.dgSelectors.CurrentCell = New DataGridCell(SelectorRow(f, "Tools"), 1)
                ' Moves the Tools type to the publication category. The lamp, a Tools item, is
                ' expected to follow it.
                f.rdoPublication.Checked = True
                f.btnUpdSelectors.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        main.mnuMaintenance.PerformClick()
        Assert.Equal("Home|Loft", Sql("SELECT group_concat(locName, '|') FROM (SELECT locName FROM invLocs ORDER BY locName);"))
        ' After Garage is deleted, the drill that was stored there is expected to hold 100000 as
        ' its location.
        Assert.Equal("100000", Sql("SELECT invLocsID FROM invItem WHERE Description = 'Drill';"))
        Assert.Contains(MessageTexts, Function(m) m.Contains("Garage"))
        Assert.Equal("Acme", Sql("SELECT group_concat(mfgName, '|') FROM (SELECT mfgName FROM invMfg ORDER BY mfgName);"))
        Assert.Equal("2|2", Sql("SELECT (SELECT invCatsID FROM invTypes WHERE typeName = 'Tools') || '|' || (SELECT invCatsID FROM invItem WHERE Description = 'Lamp');"))
        ' The main window's location combo must be reloaded after the dialog closes, with Loft
        ' shown and Garage gone.
        Dim locations As List(Of String) = main.cboLocs.Items.Cast(Of Object)().Select(Function(o) main.cboLocs.GetItemText(o)).ToList()
        Assert.Contains("Loft", locations)
        Assert.DoesNotContain("Garage", locations)
        main.Hide()
    End Sub

    <Fact>
    Public Sub RemovingTheLastSelectorOfAListKeepsTheDialogAndSavesTheRest()
        Dim main As frmMain = StartProgram(Items)
        Answer = "Yes"
        Dim last As String = Nothing, shownAfter As Integer = -1, stillOpen As Boolean
        OnForm(Of frmHsSettings)(
            Sub(f)
                f.radInvLocs.Checked = True
                Dim rows As Integer = f.dgSelectors.BindingContext(f.dgSelectors.DataSource, f.dgSelectors.DataMember).Count
                ' Whichever name the grid lists last is read, so the test does not depend on the
                ' grid's order.
                last = f.dgSelectors.Item(rows - 1, 1).ToString()
                f.dgSelectors.CurrentCell = New DataGridCell(rows - 1, 1)
                f.btnDelSelector.PerformClick()
                ' With three seeded locations, two rows must remain shown after the delete, and
                ' the dialog must stay open.
                shownAfter = f.dgSelectors.BindingContext(f.dgSelectors.DataSource, f.dgSelectors.DataMember).Count
                stillOpen = f.Visible
                f.btnUpdSelectors.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        main.mnuMaintenance.PerformClick()
        Assert.True(stillOpen)
        Assert.Equal(2, shownAfter)
        Assert.Equal("0", Sql("SELECT count(*) FROM invLocs WHERE locName = '" & last & "';"))
        Assert.Equal("2", Sql("SELECT count(*) FROM invLocs;"))
        main.Hide()
    End Sub

    ''' <summary>
    ''' What a report viewer shows, read from the Crystal Reports stand-in once it has painted: for
    ''' each report row its first line's cells joined by ",", and " +picture" when it shows an image.
    ''' </summary>
    Private Shared Function Shown(ByVal viewer As HsRptViewer) As String
        ' The viewer lays out its rows only when painted, so it is refreshed before its private
        ' layout is read.
        viewer.CRViewer.Refresh()
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim layout As Object = viewer.CRViewer.GetType().GetField("mLayout", flags).GetValue(viewer.CRViewer)
        Dim rows As IEnumerable = CType(layout.GetType().GetField("mRows", flags).GetValue(layout), IEnumerable)
        ' Rows are joined by "|" and cells by ",". Only the first line of each row is used. Any
        ' non-null picture adds " +picture".
        Return String.Join("|", rows.Cast(Of Object)().Select(
            Function(b) String.Join(",", CType(b.GetType().GetField("Lines").GetValue(b), List(Of String()))(0)) &
                If(CType(b.GetType().GetField("Pictures").GetValue(b), IEnumerable).Cast(Of Object)().Any(Function(p) p IsNot Nothing), " +picture", "")))
    End Function

    ''' <summary>Clicks a Reports menu item and returns what the viewer it opens shows, then closes the viewer.</summary>
    Private Shared Function Report(ByVal item As MenuItem) As String
        Dim text As String = Nothing
        OnForm(Of HsRptViewer)(
            Sub(f)
                text = Shown(f)
                ' Closing here lets the blocked click in Report return. If no viewer ever shows,
                ' text stays Nothing.
                f.Close()
            End Sub)
        item.PerformClick()
        Return text
    End Function

    <Fact>
    Public Sub ReportsShowTheirRowsInOrderAndTheMenuTogglesAreKept()
        Dim main As frmMain = StartProgram(Items)
        Dim settings As String = "SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('PreviewReport', 'SuppressGraphics', 'UseFilteredReporting') ORDER BY KeyName);"
        ' Sorted by KeyName these are PreviewReport, SuppressGraphics and UseFilteredReporting.
        ' Each menu click flips one value and stores it, so 1|0|1 becomes 0|1|0.
        Assert.Equal("1|0|1", Sql(settings))
        main.mnuSetPrintPreview.PerformClick()
        main.mnuSuppressGraphics.PerformClick()
        main.mnuRptUseFilters.PerformClick()
        Assert.Equal("0|1|0", Sql(settings))
        main.mnuSetPrintPreview.PerformClick()
        main.mnuSuppressGraphics.PerformClick()
        ' Only the first two were flipped back, so filtering stays off: 1|0|0.
        Assert.Equal("1|0|0", Sql(settings))

        ' Preview off: the report goes to the print dialog, where Cancel prints nothing.
        main.mnuSetPrintPreview.PerformClick()
        Dim dialog As String = Nothing
        OnForm(Of Form)(
            Sub(f)
                dialog = f.GetType().Name & " " & f.Text
                f.DialogResult = DialogResult.Cancel
            End Sub, Function(f) Not TypeOf f Is frmMain)
        main.mnuRptByDesc.PerformClick()
        Assert.Matches("Print", dialog)
        main.mnuSetPrintPreview.PerformClick()
        ' With filters off, all three items show, sorted by description.
        Assert.Matches("^Album,.*\|Drill,.*\|Lamp,Tools,Home,Den,", Report(main.mnuRptByDesc))
        Assert.Matches("^Music CD,Album,.*\|Tools,Drill,.*\|Tools,Lamp,", Report(main.mnuRptByItemType))
        main.mnuRptUseFilters.PerformClick()
        Pick(main.cboFilterLocation, "1")
        ' Filtering on location 1, Home, keeps the album and the lamp. The final [^|]*$ fails if a
        ' third row, such as the drill in Garage, appears.
        Assert.Matches("^Home,Den,Album,.*\|Home,Den,Lamp,[^|]*$", Report(main.mnuRptByLocation))

        For Each kind As String In {"Pictures", "Receipts"}
            Using picture As New System.Drawing.Bitmap(40, 30)
                ' The lamp's PictureURI and ReceiptURI both name lamp.png. Writing a small PNG
                ' into each folder gives its detail and receipt reports an image.
                picture.Save(Path.Combine(Folder, "Data", kind, "lamp.png"), System.Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        ' The row chosen here is expected to be the lamp.
        SelectRow(main, 1)
        Assert.Equal("Description,Lamp +picture", Report(main.mnuRptItemDetail))
        Assert.Equal("Description,Lamp +picture", Report(main.mnuItemReceipt))
        ' An edit left in the item before its sheet is printed stays in the item, to be saved.
        main.txtDescription.Focus()
        main.txtDescription.Text = "Brass lamp"
        ' Moving the focus off the description box and then pumping messages lets the typed text
        ' reach the bound row before the report reads it.
        main.txtModel.Focus()
        Application.DoEvents()
        Assert.Equal("Description,Brass lamp +picture", Report(main.mnuRptItemDetail))
        ' The edit is checked in the dataset, not the data file, because it has not been saved.
        Assert.Equal("Brass lamp", main.DSinvItem.selInvItem(0).Description)
        ' The folder is shared by every test in this process.
        For Each kind As String In {"Pictures", "Receipts"}
            File.Delete(Path.Combine(Folder, "Data", kind, "lamp.png"))
        Next
        main.Hide()
    End Sub

    <Fact>
    Public Sub RegisterRefusesAnEmptyNameAShortCodeAndAWrongCodeAndMakesNoKey()
        Dim main As frmMain = StartProgram()
        Dim shown As String = Nothing
        OnForm(Of frmAbout)(
            Sub(about)
                shown = about.lblRegistered.Text
                ' Registered inside the About form's action, because clicking its Register button
                ' blocks while the Register form is modal.
                OnForm(Of frmRegister)(
                    Sub(f)
                        ' The first click has an empty name. The next two use a 5-character code,
                        ' then a 10-character wrong code. Each should give its own message.
                        f.btnRegister.PerformClick()
                        f.txtName.Text = "Ann Smith"
                        f.txtKey.Text = "12345"
                        f.btnRegister.PerformClick()
                        f.txtKey.Text = "ABCDEFGHIJ"
                        f.btnRegister.PerformClick()
                        f.btnCancel.PerformClick()
                    End Sub)
                about.btnRegister.PerformClick()
                about.btnOK.PerformClick()
            End Sub)
        main.MenuItem4.PerformClick()
        Assert.Contains("EVALUATION", shown)
        ' Whitespace runs are collapsed, so a message wrapped across lines still matches the
        ' phrases below.
        Dim texts As List(Of String) = MessageTexts.Select(Function(m) Text.RegularExpressions.Regex.Replace(m, "\s+", " ")).ToList()
        Assert.Contains(texts, Function(m) m.Contains("You must enter your name"))
        Assert.Contains(texts, Function(m) m.Contains("does not contain enough characters"))
        Assert.Contains(texts, Function(m) m.Contains("problem with reconciling your name"))
        ' coalesce turns a NULL key into "", so both no row value and NULL pass.
        Assert.Equal("", Sql("SELECT coalesce(strValue, '') FROM Settings WHERE KeyName = 'RegisteredKey';"))
        Assert.True(main.MenuItem4.Visible)
        main.Hide()
    End Sub

    <Fact>
    Public Sub HelpReadMeWebAndBuyAreHandedToTheDesktopAndTheProgramGoesOn()
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Folder, "bin")).FullName
        Dim opened As String = Path.Combine(Folder, "opened.txt")
        ' A fake xdg-open placed first on PATH appends each argument it gets to opened.txt,
        ' instead of opening anything.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        StartProcess(New ProcessStartInfo("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' PATH is process-wide and shared by every test, so it is restored in Finally.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Dim main As frmMain = StartProgram()
            main.mnuHelp.PerformClick()
            main.mnuReadMe.PerformClick()
            main.mnuBraneriaWeb.PerformClick()
            OnForm(Of frmAbout)(
                Sub(about)
                    about.btnBuy.PerformClick()
                    about.btnOK.PerformClick()
                End Sub)
            main.mnuAbout.PerformClick()
            Dim deadline As Date = Now.AddSeconds(10)
            ' The opened programs run apart from this one, so the test waits up to 10 s for all
            ' four lines to arrive.
            While Now < deadline AndAlso (Not File.Exists(opened) OrElse File.ReadAllLines(opened).Length < 4)
                Threading.Thread.Sleep(100)
            End While
            Dim names() As String = File.ReadAllLines(opened)
            ' Help is passed by bare file name, the ReadMe as a file URI under the program's
            ' folder, and the web item as its site.
            Assert.Equal({"HomeStuff.chm", "file://" & Folder & "/ReadMe.htm", "http://www.vendor.example"}, names.Take(3))
            ' Buy in the About box must hand over an https address.
            Assert.StartsWith("https://", names(3))
            Assert.True(main.Visible)
            main.Hide()
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

End Class
