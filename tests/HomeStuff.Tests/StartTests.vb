''' <summary>
''' Issue 3's jobs, from the program's start: the start itself, the evaluation period and the exit.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MissingDataFileIsReportedAndEnds()
        ' Without a data file, the expected path is a single error box whose OK ends the process,
        ' with no main window.
        Using run As New ProgramRun(WithDataFile:=False)
            run.Start()
            Assert.True(run.WaitWindow("Catastrophic error!"))
            Assert.True(run.PressOK())
            Assert.True(run.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartMakesTheSettingsAndOpensOnTheEmptyGrid()
        Using run As New ProgramRun()
            Assert.True(run.StartToMainWindow("EVALUATION: 30 days remaining"))
            ' StartsWith matches only the date part, since dtValue can also carry a time, as the
            ' value inserted by the expiry test shows.
            Assert.StartsWith(Today.ToString("yyyy-MM-dd"), run.Sql("SELECT dtValue FROM Settings WHERE KeyName = 'FirstUseDate';"))
            ' ORDER BY KeyName puts the keys alphabetically, so "1|0|1" means GenThumbNails=1,
            ' SuppressGraphics=0, ToolTips=1.
            Assert.Equal("1|0|1", run.Sql("SELECT group_concat(blnValue, '|') FROM (SELECT blnValue FROM Settings WHERE KeyName IN ('GenThumbNails', 'SuppressGraphics', 'ToolTips') ORDER BY KeyName);"))
            Assert.True(Directory.Exists(Path.Combine(run.Folder, "Data", "Pictures")))
            Assert.True(Directory.Exists(Path.Combine(run.Folder, "Data", "Receipts")))
            Assert.True(run.Quit())
        End Using
    End Sub

    <Fact>
    Public Sub ExitScramblesTheDataFileAndTheNextStartRestoresIt()
        Using run As New ProgramRun()
            ' The row goes into the plain file before the first start, so it can only be read back
            ' at the end if the data survives a quit and a restart.
            run.Sql("INSERT INTO invItem (Description, invTypesID, invLocsID, invRoomsID, invMfgID, invPosID) VALUES ('Lamp', 100000, 100000, 100000, 100000, 100000);")
            Assert.True(run.StartToMainWindow())
            Assert.True(run.Quit())
            ' An SQLite database file begins with the 15 ASCII bytes "SQLite format 3", so other
            ' bytes here show the file was changed on exit.
            Assert.NotEqual("SQLite format 3", Text.Encoding.ASCII.GetString(File.ReadAllBytes(run.DataFile), 0, 15))

            Assert.True(run.StartToMainWindow())
            Assert.Equal("Lamp", run.Sql("SELECT Description FROM invItem;"))
            Assert.True(run.Quit())
        End Using
    End Sub

    <Fact>
    Public Sub SecondStartSaysItIsAlreadyRunningAndEndsWhileTheFirstGoesOn()
        Using run As New ProgramRun()
            Assert.True(run.StartToMainWindow())
            ' Start replaces run.Program with the second process, so the first handle is kept to
            ' restore it afterwards.
            Dim first As Object = run.Program
            run.Start()
            ' The box "HomeStuff is already running..." (its title: HomeStuff), before any splash.
            Dim said As Boolean = run.WaitWindow("^HomeStuff$") AndAlso Not run.WindowShows("EVALUATION") AndAlso run.PressOK(click:=True)
            ' The results are kept and asserted later, so a failure still kills the second process
            ' and restores the first before Quit.
            Dim ended As Boolean = run.Ended()
            If Not ended Then run.Program.Kill()
            run.Program = first
            Assert.True(said And ended)
            Assert.False(first.HasExited)
            Assert.True(run.Quit())
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredEvaluationShowsAboutAndCloses()
        Using run As New ProgramRun()
            ' A first-use date 31 days back is one day past the 30-day period shown on a first
            ' start.
            run.Sql("INSERT INTO Settings (KeyName, dtValue) VALUES ('FirstUseDate', '" & Today.AddDays(-31).ToString("yyyy-MM-dd HH:mm:ss") & "');")
            run.Start()
            Assert.True(run.WaitWindow("EVALUATION EXPIRED"))
            Assert.True(run.PressOK())
            Assert.True(run.WaitWindow("About HomeStuff"))
            Assert.True(run.PressOK())
            Assert.True(run.WaitWindow("Exiting"))
            Assert.True(run.PressOK())
            Assert.True(run.Ended())
        End Using
    End Sub

End Class
