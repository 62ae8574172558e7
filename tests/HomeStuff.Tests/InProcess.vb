<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts HomeStuff in this process as its Sub Main does (a new frmMain, whose constructor runs
''' modHomeStuff.main), on a fresh data file, and answers the message boxes it shows. modHomeStuff
''' takes its folder (MYPATH, STROLEDBCN) from the current directory once, so every test in this
''' process shares one folder. The program's own exit (End) would end the test run: the forms are
''' left open, not closed.
''' </summary>
Friend Module InProcess

    Friend ReadOnly Folder As String = MakeFolder()
    ''' <summary>The texts of the message boxes answered since the last start, in order.</summary>
    Friend ReadOnly MessageTexts As New List(Of String)
    ''' <summary>The button that answers a message box; the first button when it has none of that text.</summary>
    Friend Answer As String = "OK"
    Private WithEvents Answerer As Timer

    Private Function MakeFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "HomeStuff-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Data"))
        Directory.SetCurrentDirectory(dir)
        Return dir
    End Function

    ''' <summary>A new data file from the schema, then any SQL given, through the sqlite3 shell.</summary>
    Friend Sub NewDataFile(Optional ByVal statements As String = "")
        Dim dataFile As String = Path.Combine(Folder, "Data", "HomeStuff.dat")
        File.Delete(dataFile)
        Shell("sqlite3", """" & dataFile & """", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HomeStuff.sql")) & statements)
    End Sub

    ''' <summary>Runs a query on the data file with the sqlite3 shell; its output, trimmed.</summary>
    Friend Function Sql(ByVal query As String) As String
        Return Shell("sqlite3", """" & Path.Combine(Folder, "Data", "HomeStuff.dat") & """ """ & query & """", "")
    End Function

    ''' <summary>Runs a program with its input given; its output, trimmed.</summary>
    Friend Function Shell(ByVal command As String, ByVal arguments As String, ByVal input As String) As String
        Dim info As New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Dim p As Object = StartProcess(info)
        p.StandardInput.Write(input)
        p.StandardInput.Close()
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output.Trim()
    End Function

    ''' <summary>
    ''' Starts a program with the framework's Process, late bound: the name Process also means
    ''' HomeStuff's stand-in here (BC30560).
    ''' </summary>
    Friend Function StartProcess(ByVal info As ProcessStartInfo) As Object
        Return GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process").GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {info})
    End Function

    ''' <summary>Starts the program on a new data file and shows its main window.</summary>
    Friend Function StartProgram(Optional ByVal statements As String = "") As frmMain
        NewDataFile(statements)
        MessageTexts.Clear()
        Answer = "OK"
        If Answerer Is Nothing Then
            Answerer = New Timer With {.Interval = 100}
            Answerer.Start()
        End If
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Picks a value in a filter selector and commits it, as a choice from its list does.</summary>
    Friend Sub Pick(ByVal box As ComboBox, ByVal value As String)
        DirectCast(box, BraneRia.AutoTypeCombo).swSelectValue(value)
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses a grid row through frmMain's SetSelectionBar, which a click on the row ends in.</summary>
    Friend Sub SelectRow(ByVal main As frmMain, ByVal row As Integer)
        GetType(frmMain).GetMethod("SetSelectionBar", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {row})
        Application.DoEvents()
    End Sub

    ' Mono's message box is a form of its own (MessageBoxForm) that keeps its text in msgbox_text.
    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box.Visible AndAlso box.GetType().Name = "MessageBoxForm" Then
                MessageTexts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                Dim buttons As List(Of Button) = box.Controls.OfType(Of Button)().ToList()
                Dim button As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer)
                If button Is Nothing Then button = buttons.First()
                button.PerformClick()
            End If
        Next
    End Sub

End Module
