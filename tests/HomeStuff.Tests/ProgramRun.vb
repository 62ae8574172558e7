''' <summary>
''' Runs HomeStuff.exe as a user does: in a folder of its own with a data file made from the
''' committed schema, under Mono on the test's display (xvfb-run), driven with xdotool. Every
''' window Mono makes, controls included, is named by its text, so a window's name is what shows.
''' </summary>
Friend Class ProgramRun
    Implements IDisposable

    Friend ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "HomeStuff-" & Guid.NewGuid().ToString("N"))
    Friend Program As Object ' the framework's Process, late bound (see StartProcess)

    Friend ReadOnly Property DataFile As String
        Get
            Return Path.Combine(Folder, "Data", "HomeStuff.dat")
        End Get
    End Property

    ''' <summary>A folder with the program and, with a data file, a fresh Data/HomeStuff.dat.</summary>
    Friend Sub New(Optional ByVal WithDataFile As Boolean = True)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Path.Combine(Folder, "Data"))
        For Each name As String In {"HomeStuff.exe", "BraneRia.dll", "CrystalDecisions.dll"}
            File.Copy(Path.Combine(here, name), Path.Combine(Folder, name))
        Next
        If WithDataFile Then Sql("") ' the schema alone
    End Sub

    ''' <summary>Runs SQL on the data file with the sqlite3 shell, after the schema when the file is new.</summary>
    Friend Function Sql(ByVal statements As String) As String
        Dim schema As String = If(File.Exists(DataFile), "", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HomeStuff.sql")))
        Return Shell("sqlite3", """" & DataFile & """", schema & statements)
    End Function

    Friend Sub Start()
        Dim info As New ProcessStartInfo("mono", "HomeStuff.exe") With {.WorkingDirectory = Folder, .UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Program = StartProcess(info)
    End Sub

    ''' <summary>Starts the program, answers its trial box (a window named as splash) and waits for the main window.</summary>
    Friend Function StartToMainWindow(Optional ByVal splash As String = "EVALUATION") As Boolean
        Start()
        Return WaitWindow(splash) AndAlso PressOK() AndAlso WaitWindow("^Information$")
    End Function

    ''' <summary>Waits until a window of the program's with that name shows; False when none does in time.</summary>
    Friend Function WaitWindow(ByVal name As String, Optional ByVal seconds As Integer = 30) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            If WindowShows(name) Then Return True
            Threading.Thread.Sleep(300)
        Loop While Now < deadline
        Return False
    End Function

    Friend Function WindowShows(ByVal name As String) As Boolean
        Return Shell("xdotool", "search --pid " & Program.Id & " --onlyvisible --name """ & name & """", "") <> ""
    End Function

    ''' <summary>Types keys (xdotool's names: Return, ctrl+q ...) into the window that has the focus.</summary>
    Friend Sub Keys(ByVal ParamArray names() As String)
        For Each name As String In names
            Shell("xdotool", "key " & name, "")
            Threading.Thread.Sleep(300)
        Next
    End Sub

    ''' <summary>
    ''' Presses Return once a message box's OK button shows; with click, clicks that button of this
    ''' program's instead, as the keys go to the window with the focus, maybe another program's.
    ''' </summary>
    Friend Function PressOK(Optional ByVal click As Boolean = False) As Boolean
        If Not WaitWindow("^OK$") Then Return False
        If click Then
            Shell("xdotool", "search --pid " & Program.Id & " --onlyvisible --name ^OK$ mousemove --window %1 5 5 click 1", "")
        Else
            Keys("Return")
        End If
        Return True
    End Function

    ''' <summary>Quits with ctrl+q, again while the main window has not yet taken the keys.</summary>
    Friend Function Quit() As Boolean
        For tries As Integer = 1 To 5
            Keys("ctrl+q")
            If Ended(5) Then Return True
        Next
        Return False
    End Function

    Friend Function Ended(Optional ByVal seconds As Integer = 30) As Boolean
        Return Program.WaitForExit(seconds * 1000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Program IsNot Nothing AndAlso Not Program.HasExited Then Program.Kill()
        Directory.Delete(Folder, True)
    End Sub

End Class
