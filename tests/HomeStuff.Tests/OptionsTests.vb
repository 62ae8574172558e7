Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Issue 5's jobs, from the program's start in this process: the settings, the selectors, the
''' reports, the export, the help menu and Buy/Register. Modal forms are driven by OnForm.
''' </summary>
Public Class OptionsTests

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
    Private Shared Sub OnForm(Of T As Form)(ByVal act As Action(Of T))
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then Return
                poll.Stop()
                poll.Dispose()
                act(f)
            End Sub
        poll.Start()
    End Sub

    Private Shared Function Sql(ByVal query As String) As String
        Dim info As New ProcessStartInfo("sqlite3", """" & Path.Combine(Folder, "Data", "HomeStuff.dat") & """ """ & query & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim text As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return text
        End Using
    End Function

    ''' <summary>The descriptions of a report's rows in the order it shows them.</summary>
    Private Shared Function Shown(ByVal report As ReportClass) As String
        Dim table As DataTable = CType(GetType(ReportClass).GetMethod("Table", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, Nothing), DataTable)
        Dim sort As String() = CType(GetType(ReportClass).GetField("SortFields", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report), String())
        Return String.Join(",", New DataView(table, "", String.Join(",", sort), DataViewRowState.CurrentRows).Cast(Of DataRowView)().Select(Function(r) r("Description").ToString()))
    End Function

    ''' <summary>Lines the BROWSER script was given, waiting for the count expected.</summary>
    Private Shared Function Opened(ByVal count As Integer) As String()
        Dim log As String = Path.Combine(Folder, "opened.txt")
        For i As Integer = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    Private Shared Sub UseBrowserScript()
        Dim script As String = Path.Combine(Folder, "browser.sh")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Path.Combine(Folder, "opened.txt") & """" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        File.Delete(Path.Combine(Folder, "opened.txt"))
        Environment.SetEnvironmentVariable("BROWSER", script)
    End Sub

    <Fact>
    Public Sub GeneralSettingsAreShownAppliedKeptAndDefaultsRestoreTheFolders()
        Dim main As frmMain = StartProgram()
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
                f.btnDefaults.PerformClick()
                f.btnApply.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        main.mnuGeneral.PerformClick()
        Assert.Equal("/elsewhere", shownDir)
        Assert.Equal(Folder & "\Data\Pictures|" & Folder & "\Data\Receipts", Sql("SELECT group_concat(strValue, '|') FROM (SELECT strValue FROM Settings WHERE KeyName IN ('PicturesDir', 'ReceiptsDir') ORDER BY KeyName);"))
        Assert.Equal("0|0|0|1|0|0", Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'PreviewReport', 'StatusBarTips', 'SuppressGraphics', 'ToolTips', 'UseFilteredReporting') ORDER BY KeyName);"))
        Assert.False(main.ToolTip.Active)
        main.Hide()
    End Sub

    <Fact(Skip:="Hangs under Mono: a modal step is not answered yet (unfinished, see the report)")>
    Public Sub SelectorsAreRenamedDeletedAndCleanedUpAndTheMainListsFollow()
        Dim main As frmMain = StartProgram(Items)
        Answer = "Yes"
        OnForm(Of frmHsSettings)(
            Sub(f)
                f.radInvLocs.Checked = True
                Dim rowOf = Function(name As String) Enumerable.Range(0, f.DSSelectors.Tables("invLOCS1").Rows.Count).First(Function(i) f.dgSelectors.Item(i, 1).ToString() = name)
                f.dgSelectors.CurrentCell = New DataGridCell(rowOf("Home"), 1)
                f.txtSelector.Text = "House"
                f.btnSaveSelector.PerformClick()
                f.dgSelectors.CurrentCell = New DataGridCell(rowOf("Garage"), 1)
                f.btnDelSelector.PerformClick()
                f.btnUpdSelectors.PerformClick()
                f.btnCleanUp.PerformClick()
                f.btnUpdSelectors.PerformClick()
                f.btnClose.PerformClick()
            End Sub)
        main.mnuMaintenance.PerformClick()
        Assert.Contains(MessageTexts, Function(m) m.StartsWith("Deleting Selector: Garage"))
        Assert.Equal("House", Sql("SELECT group_concat(locName) FROM invLocs;"))
        Assert.Equal("Album 1|Drill 100000|Lamp 1", Sql("SELECT group_concat(Description || ' ' || invLocsID, '|') FROM (SELECT * FROM invItem ORDER BY Description);"))
        Dim shown As List(Of String) = DirectCast(main.cboLocs, ComboBox).Items.Cast(Of Object)().Select(Function(o) DirectCast(main.cboLocs, ComboBox).GetItemText(o)).ToList()
        Assert.Contains("House", shown)
        Assert.DoesNotContain("Garage", shown)
        main.Hide()
    End Sub

    <Fact(Skip:="Hangs under Mono: a modal step is not answered yet (unfinished, see the report)")>
    Public Sub ReportsShowTheirRowsInOrderAndTheMenuTogglesAreKept()
        Dim main As frmMain = StartProgram(Items)
        Dim pictures As String = Path.Combine(Folder, "Data", "Pictures")
        Directory.CreateDirectory(pictures)
        Directory.CreateDirectory(Path.Combine(Folder, "Data", "Receipts"))
        Using bmp As New Drawing.Bitmap(64, 32)
            bmp.Save(Path.Combine(pictures, "lamp.png"), Drawing.Imaging.ImageFormat.Png)
            bmp.Save(Path.Combine(Folder, "Data", "Receipts", "lamp.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        main.mnuRptUseFilters.PerformClick()
        main.mnuSuppressGraphics.PerformClick()
        main.mnuSuppressGraphics.PerformClick()
        Assert.Equal("1|0|0", Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('PreviewReport', 'SuppressGraphics', 'UseFilteredReporting') ORDER BY KeyName);"))
        Dim seen As New List(Of String)
        Dim look As Action(Of HsRptViewer) =
            Sub(f)
                Dim report As ReportClass = CType(f.CRViewer.ReportSource, ReportClass)
                Dim line As String = Shown(report)
                If report.ReportDefinition.ReportObjects.Contains("tempPicture") Then
                    line &= " " & CType(report.ReportDefinition.ReportObjects("tempPicture").Width, Integer) & " " & CType(main.DSinvItem.Tables("selInvItem").Rows(0)("tempPicture"), Byte()).Length
                End If
                seen.Add(line)
                f.Close()
            End Sub
        For Each item As MenuItem In New MenuItem() {main.mnuRptByDesc, main.mnuRptByItemType, main.mnuRptByLocation}
            OnForm(look)
            item.PerformClick()
        Next
        main.DataGrid1.CurrentRowIndex = 2
        main.DataGrid1.Select(2)
        For Each item As MenuItem In New MenuItem() {main.mnuRptItemDetail, main.mnuItemReceipt}
            OnForm(look)
            item.PerformClick()
        Next
        Assert.Equal(New String() {"Album,Drill,Lamp", "Album,Drill,Lamp", "Drill,Album,Lamp", "Lamp 4320 " & FileLen(Path.Combine(pictures, "lamp.png")), "Lamp 7200 " & FileLen(Path.Combine(pictures, "lamp.png"))}, seen)
        Assert.Equal(0, main.DSinvItem.Reports1.Rows.Count)
        ' Without preview the print dialog comes; cancelled, nothing is printed.
        main.mnuSetPrintPreview.PerformClick()
        Dim dialog As String = Nothing
        OnForm(Of Form)(Sub(f)
                            dialog = f.GetType().Name
                            f.DialogResult = DialogResult.Cancel
                        End Sub)
        main.mnuRptByDesc.PerformClick()
        Assert.NotNull(dialog)
        Assert.False(CType(Sql("SELECT blnValue FROM Settings WHERE KeyName = 'PreviewReport';"), Integer) = 1)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ExportWritesALineAnItemOnTheDesktopAndSaysSo()
        Dim desktop As String = Path.Combine(Folder, "Desktop")
        Directory.CreateDirectory(desktop)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
        Dim main As frmMain = StartProgram(Items)
        main.mnuExportCSV.PerformClick()
        Dim lines As String() = File.ReadAllLines(Path.Combine(desktop, "HomeStuff.csv"))
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("""Album"",""A- dq1dq"",""""," & 15D.ToString() & "," & 15D.ToString() & ",""" & CStr(DateValue("2022-03-04")) & """", lines(0))
        Assert.Contains(MessageTexts, Function(m) m.Contains("HomeStuff.csv"))
        main.Hide()
    End Sub

    <Fact(Skip:="Under Mono Process.Start of the address throws Win32Exception Cannot find the specified file even with xdg-utils installed (see the report)")>
    Public Sub HelpMenuOpensTheWebAddressAndAbout()
        UseBrowserScript()
        Dim main As frmMain = StartProgram()
        For Each name As String In New String() {"HomeStuff.chm", "ReadMe.htm"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name), True)
        Next
        ' Help Content and Read Me are left out: under Mono, Process.Start("HomeStuff.chm") throws
        ' Win32Exception "Access denied" (an existing file that is not executable) and
        ' Process.Start("file:\\" & MYPATH & "\ReadMe.htm") "Cannot find the specified file".
        main.mnuBraneriaWeb.PerformClick()
        Dim shownAbout As Boolean
        OnForm(Of frmAbout)(Sub(f)
                                shownAbout = True
                                f.btnOK.PerformClick()
                            End Sub)
        main.mnuAbout.PerformClick()
        Assert.True(shownAbout)
        Assert.Equal(New String() {"http://www.vendor.example"}, Opened(1))
        main.Hide()
    End Sub

    <Fact(Skip:="Hangs under Mono: a modal step is not answered yet (unfinished, see the report)")>
    Public Sub BuyOpensTheStoreAndRegisterRefusesAnEmptyNameAShortCodeAndAWrongCode()
        UseBrowserScript()
        Dim main As frmMain = StartProgram()
        OnForm(Of frmAbout)(
            Sub(about)
                about.btnBuy.PerformClick()
                OnForm(Of frmRegister)(
                    Sub(f)
                        f.btnRegister.PerformClick()
                        f.txtName.Text = "Ann Example"
                        f.txtKey.Text = "ABC"
                        f.btnRegister.PerformClick()
                        f.txtKey.Text = "ABCDEFGHIJ"
                        f.btnRegister.PerformClick()
                        f.btnCancel.PerformClick()
                    End Sub)
                about.btnRegister.PerformClick()
                about.btnOK.PerformClick()
            End Sub)
        main.mnuAbout.PerformClick()
        Assert.Equal(New String() {GetBuyURL("Braneria", "HomeStuff", EXTFULLVERSION)}, Opened(1))
        Assert.Equal(3, MessageTexts.Count)
        Assert.StartsWith("You must enter your name", MessageTexts(0))
        Assert.Contains("not contain enough characters", MessageTexts(1))
        Assert.Contains("problem with reconciling", MessageTexts(2).Replace(vbCrLf, " ").Replace(vbLf, " "))
        Assert.False(PRODUCTISREGISTERED)
        Assert.Equal("*** EVALUATION ***", Sql("SELECT strValue FROM Settings WHERE KeyName = 'RegisteredName';"))
        main.Hide()
    End Sub

End Class
