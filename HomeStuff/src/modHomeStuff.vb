' Starts, runs and shuts down the inventory application from one module. main blocks a second
' instance, shows a splash, backs up the Jet data file and opens it through Settings, seeds any
' missing settings, checks registration and the evaluation period, then builds one
' OleDbDataAdapter per table or view. The adapters, their SELECT @@IDENTITY commands and the
' RowUpdated handlers that copy new autonumber keys back into inserted rows are module-level state
' shared with the rest of the program. ResumeExit closes every adapter, retries pending file
' deletions and, for unregistered copies, XOR-transforms the data file; Initialize reverses that
' on the next start when opening fails with the error code it checks.
Option Strict Off
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.IO
Imports Microsoft
Imports System.Threading
Imports DBASE = BraneRia.DepGen

Module modHomeStuff

    ' HOMESTUFF Global Variables

    Friend APPSETTINGS As Settings
    ''' <summary>
    ''' Filled from the RegisteredName setting, first by LoadApplicationSettings and again by
    ''' ValidateRegistration, which also feeds it to the first StandardKey pass; main shows it on
    ''' the splash when registration validates.
    ''' </summary>
    Friend REGNAME As String = ""            ' Name claimed during registration
    ''' <summary>
    ''' Passed as the size argument to both StandardKey passes in ValidateRegistration, and written
    ''' as the RegKeySize default by ValidateSettings when that setting is missing.
    ''' </summary>
    Friend REGKEYSIZE As Integer = 10        ' Length of the key in number of groups - hardcoded to pairs of digits
    ''' <summary>
    ''' Set once by main from ValidateRegistration. CheckEvaluationPeriod reads it before and after
    ''' the About dialog, and ResumeExit reads it to decide whether the data file gets the XOR
    ''' transform on exit.
    ''' </summary>
    Friend PRODUCTISREGISTERED As Boolean = False
    ''' <summary>
    ''' The major version is an input to both StandardKey passes, so the expected key depends on it;
    ''' it is also the MajorVersion default in ValidateSettings.
    ''' </summary>
    Friend EXTMAJORVERSION As String = "1"
    ''' <summary>
    ''' Kept as a string so the leading zero survives; only used for the MinorVersion default and
    ''' for EXTFULLVERSION.
    ''' </summary>
    Friend EXTMINORVERSION As String = "01"
    ''' <summary>
    ''' Concatenated once when the module initializes, giving "1" &amp; "." &amp; "01" = "1.01";
    ''' later changes to the two parts do not update it.
    ''' </summary>
    Friend EXTFULLVERSION As String = EXTMAJORVERSION & "." & EXTMINORVERSION
    ''' <summary>
    ''' The closing year comes from Today at module initialization, so the text follows the current
    ''' year of the machine it runs on.
    ''' </summary>
    Friend COPYRIGHT As String = "Copyright© Braneria 2003 - " & Today.Year.ToString()
    ''' <summary>
    ''' Trace flag; nothing in this module reads it.
    ''' </summary>
    Friend TRACE As Boolean = False
    ''' <summary>
    ''' Fallback purchase address; GetBuyURL returns it whenever the registry lookup yields no
    ''' usable BuyURL value.
    ''' </summary>
    Friend MYREGNOWSTORE As String = "https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_ITEM_ID"

    ''' <summary>
    ''' Working directory at module initialization, not necessarily the executable's folder; the
    ''' data file, its backup and Deletions.txt paths are all built from it, and main reads it again
    ''' at startup.
    ''' </summary>
    Friend MYPATH As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' A field initializer, so it is built once from MYPATH as it stood at initialization;
    ''' reassigning MYPATH later does not rebuild it. Every Create function passes this string to
    ''' the OleDbDataAdapter constructor, so each adapter gets its own connection to
    ''' Data\HomeStuff.dat through the Jet 4.0 OLE DB provider, and Share Deny None lets those
    ''' separate connections open the same file together.
    ''' </summary>
    Friend STROLEDBCN As String = "Provider=Microsoft.Jet.OLEDB.4.0" & _
                            ";User ID=Admin" & _
                            ";Data Source=" & _
                             MYPATH & "\Data\HomeStuff.dat" & _
                              ";Mode=Share Deny None" & _
                              ";Extended Properties=""""" & _
                              ";Jet OLEDB:System database=""""" & _
                              ";Jet OLEDB:Registry Path=""""" & _
                              ";Jet OLEDB:Database Password=""""" & _
                              ";Jet OLEDB:Engine Type=5" & _
                              ";Jet OLEDB:Database Locking Mode=1" & _
                              ";Jet OLEDB:Global Partial Bulk Ops=2" & _
                              ";Jet OLEDB:Global Bulk Transactions=1" & _
                              ";Jet OLEDB:New Database Password=""""" & _
                              ";Jet OLEDB:Create System Database=False" & _
                              ";Jet OLEDB:Encrypt Database=False" & _
                              ";Jet OLEDB:Don't Copy Locale on Compact=False" & _
                              ";Jet OLEDB:Compact Without Replica Repair=False" & _
                              ";Jet OLEDB:SFP=False"

    ' HOMESTUFF DATA ADAPTERS (DA)
    Friend DAMainView As OleDbDataAdapter
    ''' <summary>
    ''' Adapters built by ConnectDatabase in a fixed order and closed by DisconnectDatabase.
    ''' DAselInvItem fetches a single invItem row through its key parameter, while DAinvItem further
    ''' down selects every invItem row.
    ''' </summary>
    Friend DAselInvItem As OleDbDataAdapter
    Friend DAinvTypes As OleDbDataAdapter
    Friend DAinvLocs As OleDbDataAdapter
    Friend DAinvRooms As OleDbDataAdapter
    Friend DAinvPOS As OleDbDataAdapter
    Friend DAinvMfg As OleDbDataAdapter
    Friend DAinvItem As OleDbDataAdapter
    ''' <summary>
    ''' Read-only adapter over the Reports1 query; its results are mapped into a DataTable named
    ''' invItem, the same name DAMainView uses.
    ''' </summary>
    Friend DAReports1 As OleDbDataAdapter

    'HOMESTUFF GET ID (dacommands)
    Friend DAselInvItemGetId As OleDb.OleDbCommand
    Friend DAinvTypesGetId As OleDb.OleDbCommand
    Friend DAinvLocsGetId As OleDb.OleDbCommand
    Friend DAinvRoomsGetID As OleDb.OleDbCommand
    Friend DAinvPOSGetId As OleDb.OleDbCommand
    Friend DAinvMfgGetId As OleDb.OleDbCommand
    Friend DAinvItemGetId As OleDb.OleDbCommand

    ' INVENTORY MODULE VARIABLES (INVITEMS)
    Friend FileSweeper As FileSweeper = New FileSweeper
    Friend RESETMAINFORM As Boolean

    ' Project ID Contacts constants
    Friend Const EXPAND As Boolean = True
    Friend Const SHRINK As Boolean = False

    ''' <summary>
    ''' Untyped constants take Integer from their values, so the five codes run 0 to 4 with no gaps.
    ''' </summary>
    Friend Const GENERIC = 0
    Friend Const MUSIC = 1
    Friend Const BOOKS = 2
    Friend Const VIDEO = 3
    Friend Const SOFTWARE = 4

    Friend Const UNASSIGNED As Integer = 100000
    ''' <summary>
    ''' Shared splash form. Initialize and ConnectDatabase write progress text into its
    ''' lblRegistered label, so it must exist before Initialize runs; CheckEvaluationPeriod disposes
    ''' it on expiry and ResumeExit replaces and finally disposes it.
    ''' </summary>
    Friend Splash As frmSplash

    ''' <summary>
    ''' Startup entry point. The order is fixed: instance check, splash, Initialize (backup,
    ''' settings, adapters), registration check, then the evaluation check, which can end the
    ''' process. EvaluationDays and CheckEvaluationPeriod both read APPSETTINGS, so they only work
    ''' after Initialize has created it.
    ''' </summary>
    Friend Sub main()

        ' End terminates at once, before any splash, settings or connection exists, so nothing
        ' needs cleaning up on this path.
        If HomeStuffRunning() Then
            End
        End If
        ' We are here, we start processing now
        ' Immediately put up the splash form
        MYPATH = Directory.GetCurrentDirectory()
        Splash = New frmSplash
        ' Moves the mouse pointer to the centre of the primary monitor's maximized window area,
        ' which CenterPoint computes; the wait cursor is then shown over the splash.
        Cursor.Position = CenterPoint(New Point)
        Splash.Cursor = Cursors.WaitCursor
        Splash.Show()
        ' Lets the splash paint before Initialize blocks the UI thread with file copying and
        ' connection setup.
        Application.DoEvents()

        ' Initialize everything we need to get going
        Initialize()
        ' Determine registration status
        PRODUCTISREGISTERED = ValidateRegistration()
        ' Only a key that matches both the second StandardKey pass and the stored machine name
        ' reaches this branch; every other case is treated as an evaluation copy.
        If PRODUCTISREGISTERED Then
            Splash.lblRegistered.Text = "Registered to: " & REGNAME
        Else
            ' EvaluationDays is 30 minus the days since FirstUseDate, so the label can show zero
            ' or a negative count before CheckEvaluationPeriod decides whether to stop.
            Splash.lblRegistered.Text = "*** EVALUATION: " & EvaluationDays() & " days remaining... ***"
            ' May show a modal About form and call End; when it returns, the evaluation is either
            ' still running or PRODUCTISREGISTERED was set while the dialog was open.
            CheckEvaluationPeriod()
        End If
        ' Pumps pending messages so the last label text appears before main returns.
        Application.DoEvents()
    End Sub

    ' Exit the program and take care of any final actions
    Friend Sub ResumeExit()
        ' Processes pending UI messages before the shutdown splash is created.
        Application.DoEvents()
        ' A fresh splash is created instead of reusing the startup one, which
        ' CheckEvaluationPeriod may already have disposed.
        Splash = New frmSplash
        Cursor.Position = CenterPoint(New Point)
        Splash.Cursor = Cursors.WaitCursor
        Splash.lblRegistered.Text = "Thank you for choosing HomeStuff!"
        ' Not forced above other windows, so the message box from ResolveFileLocks is not hidden
        ' behind it.
        Splash.TopMost = False
        Splash.Show()        'Close the tables

        Application.DoEvents()
        ' Connections are closed before any file work, because EncryptFile opens the data file
        ' with FileMode.Open and needs the Jet handles released.
        DisconnectDatabase()

        If Not APPSETTINGS Is Nothing Then
            ' Dropping the settings reference before the file steps; the object is not disposed
            ' here, only released.
            APPSETTINGS = Nothing
        End If
        ' The two-second pause comes before the deletion retries and the data-file rewrite, both
        ' of which need the files free of open handles.
        Thread.Sleep(2000)
        ' Retries deletion of the files FileSweeper has queued and writes any that remain to
        ' Deletions.txt.
        ResolveFileLocks()
        ' Releases the FileSweeper reference after its deletions have been attempted.
        If Not FileSweeper Is Nothing Then
            FileSweeper = Nothing
        End If

        ' Only unregistered copies leave the data file transformed on exit; Initialize reverses
        ' the transform on the next start when opening fails with the specific error code it
        ' tests.
        If Not PRODUCTISREGISTERED Then
            EncryptFile(MYPATH & "\Data\HomeStuff.dat")
        End If

        ' Disposes the shutdown splash just before End stops the process.
        If Not Splash Is Nothing Then
            Splash.Dispose()
        End If
        End

        ' this is the last instruction
        ' Stop processing in this module
    End Sub

    ''' <summary>
    ''' Returns True only when another instance is still running after the user dismisses the
    ''' notice; main calls End in that case.
    ''' </summary>
    Private Function HomeStuffRunning() As Boolean
        ' GetProcessesByName matches the executable name without extension and includes the
        ' current process, so one match means this instance is alone.
        Dim pProcess As Process() = System.Diagnostics.Process.GetProcessesByName("HomeStuff")

        ' Two or more matches means at least one other instance exists besides this one.
        If pProcess.Length > 1 Then
            MsgBox("HomeStuff is already running...")
            ' Queries again after the modal message box, since the other instance may have exited
            ' while the box was open.
            pProcess = System.Diagnostics.Process.GetProcessesByName("HomeStuff")
            ' If the count has dropped back to one, only this process remains and startup is
            ' allowed to continue.
            If pProcess.Length = 1 Then
                Return False
                'if there is only one process by that name we return control
                'to the calling subroutine - "main()" and we will return from main() to allow it to continue
            End If
            ' Another instance is still alive, so main ends this one.
            Return True
        End If
        Return False
    End Function

    ' Perform all housekeeping for startup here
    Private Sub Initialize()
        ' Starts False and becomes True only when a Settings object is created, either on the
        ' first try or after the decode retry.
        Dim recovery As Boolean

        ' Without the data file nothing can start, so the Else branch reports the expected
        ' location and ends the process.
        If IO.File.Exists(MYPATH & "\Data\HomeStuff.dat") Then
            Try
                ' Overwrites the previous backup on every start. The copy is taken before any
                ' decode, so for an unregistered copy the .bak holds the transformed bytes.
                IO.File.Copy(MYPATH & "\Data\HomeStuff.dat", MYPATH & "\Data\HomeStuff.bak", True)
                Splash.lblRegistered.Text = "Creating settings..."
                System.Windows.Forms.Application.DoEvents()
                ' File.Copy does not raise OleDbException, so the Settings constructor is the only
                ' call in this Try that the OleDb catch can receive.
                APPSETTINGS = New Settings
                recovery = True
            Catch eDBEx As OleDbException
                ' Drops any half-built Settings object before the decode retry replaces it.
                If Not APPSETTINGS Is Nothing Then
                    APPSETTINGS = Nothing
                End If
                ' Only this one error code triggers the decode-and-retry path; every other OleDb
                ' failure goes straight to the fatal message.
                If eDBEx.ErrorCode = -2147467259 Then
                    Try
                        ' EncryptFile applies the same XOR pass used on exit, and XOR with the
                        ' same key bytes at the same positions restores the original bytes, so a
                        ' file transformed at an unregistered exit becomes readable again. If the
                        ' file cannot be opened within ten tries, EncryptFile returns without
                        ' changing it, the Settings retry fails, and recovery stays False.
                        EncryptFile(MYPATH & "\Data\HomeStuff.dat")
                        APPSETTINGS = New Settings
                        recovery = True
                    Catch exception As Exception
                    End Try
                End If
                ' Reached when the first attempt failed and either the error code did not match or
                ' the retry also failed.
                If recovery = False Then
                    Splash.Hide()
                    ' MakeMessage wraps the message at 45 characters per line so the box stays
                    ' narrow.
                    MsgBox(MakeMessage("I cannot start HomeStuff: " & eDBEx.Message), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Catastrophic error!")
                    End
                End If
            End Try
            ' These steps run only after APPSETTINGS exists; any exception from them is fatal.
            Try
                Splash.lblRegistered.Text = "Validating configuration settings..."
                System.Windows.Forms.Application.DoEvents()
                ' Must run before LoadApplicationSettings, which reads RegisteredName, PicturesDir
                ' and ReceiptsDir and relies on this step having filled in any that were missing.
                ValidateSettings()
                Splash.lblRegistered.Text = "Loading application settings..."
                System.Windows.Forms.Application.DoEvents()
                ' Sets REGNAME and creates the pictures and receipts folders; a folder failure
                ' ends the process inside that call.
                LoadApplicationSettings()
                Splash.lblRegistered.Text = "Connecting database...."
                System.Windows.Forms.Application.DoEvents()
                ' Last step of startup: builds every adapter, the identity commands and the
                ' RowUpdated handlers.
                ConnectDatabase()
            Catch PostError As Exception
                Splash.Hide()
                MsgBox(MakeMessage("I cannot start HomeStuff: " & PostError.Message), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Catastrophic error!")
                End
            End Try
        Else
            ' The splash is hidden so the fatal message box is not covered by it.
            Splash.Hide()
            MsgBox(MakeMessage("I cannot continue because the database seems to be missing. Locate a file called homestuff.dat and move it to " & MYPATH & "\Data The application will terminate as soon as you click the OK button."), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Catastrophic error!")
            End
        End If
    End Sub

    ''' <summary>
    ''' Fills in a default for each expected setting that Find reports as missing and never
    ''' overwrites one that already exists, so running it on every start is harmless. Order matters
    ''' inside it: DataDir is seeded before PicturesDir, ReceiptsDir and MP3Dir, whose defaults read
    ''' it.
    ''' </summary>
    Friend Sub ValidateSettings()
        ' A fresh install gets the evaluation placeholder name, which is then the input to the
        ' first StandardKey pass in ValidateRegistration.
        If Not APPSETTINGS.Find("RegisteredName") Then
            APPSETTINGS("RegisteredName") = "*** EVALUATION ***"
        End If

        If Not APPSETTINGS.Find("RegisteredKey") Then
            APPSETTINGS("RegisteredKey") = ""
        End If

        If Not APPSETTINGS.Find("MachineName") Then
            APPSETTINGS("MachineName") = ""
        End If
        ' Set amount of visible bits in key
        If Not APPSETTINGS.Find("RegKeySize") Then
            ' Typed integer accessor; the stored size takes the module constant only when the
            ' setting is absent.
            APPSETTINGS.intKey("RegKeySize") = REGKEYSIZE
        End If

        ' Set time of first use
        If Not APPSETTINGS.Find("FirstUseDate") Then
            ' First-use date is written once, so the 30-day evaluation in EvaluationDays counts
            ' from the first start that found this setting missing.
            APPSETTINGS.dtKey("FirstUseDate") = Today
        End If

        ' Set version for this release
        If Not APPSETTINGS.Find("MajorVersion") Then
            APPSETTINGS("MajorVersion") = EXTMAJORVERSION
        End If

        If Not APPSETTINGS.Find("MinorVersion") Then
            APPSETTINGS("MinorVersion") = EXTMINORVERSION
        End If

        ' Optional options
        If Not APPSETTINGS.Find("DataDir") Then
            ' Default data folder under the working directory captured in MYPATH.
            APPSETTINGS("DataDir") = MYPATH & "\Data"
        End If

        If Not APPSETTINGS.Find("PicturesDir") Then
            ' Reads DataDir back, so a DataDir already stored with a custom value also moves the
            ' default pictures folder under it.
            APPSETTINGS("PicturesDir") = APPSETTINGS("DataDir") & "\Pictures"
        End If

        If Not APPSETTINGS.Find("ReceiptsDir") Then
            APPSETTINGS("ReceiptsDir") = APPSETTINGS("DataDir") & "\Receipts"
        End If

        ' Seeded here like the other folders, but LoadApplicationSettings creates only the
        ' pictures and receipts folders.
        If Not APPSETTINGS.Find("MP3Dir") Then
            APPSETTINGS("MP3Dir") = APPSETTINGS("DataDir") & "\MP3"
        End If

        If Not APPSETTINGS.Find("ToolTips") Then
            ' The boolean options default to True except SuppressGraphics, which defaults to
            ' False.
            APPSETTINGS.blnKey("ToolTips") = True
        End If

        If Not APPSETTINGS.Find("StatusBarTips") Then
            APPSETTINGS.blnKey("StatusBarTips") = True
        End If

        If Not APPSETTINGS.Find("GenThumbNails") Then
            APPSETTINGS.blnKey("GenThumbNails") = True
        End If

        If Not APPSETTINGS.Find("PreviewReport") Then
            APPSETTINGS.blnKey("PreviewReport") = True
        End If

        If Not APPSETTINGS.Find("SuppressGraphics") Then
            APPSETTINGS.blnKey("SuppressGraphics") = False
        End If

        If Not APPSETTINGS.Find("UseFilteredReporting") Then
            APPSETTINGS.blnKey("UseFilteredReporting") = True
        End If

        ' Main-window position and size defaults: top-left corner at 0,0 and a 770 by 664 window.
        If Not APPSETTINGS.Find("frmMain_LocX") Then
            APPSETTINGS.intKey("frmMain_LocX") = 0
        End If

        If Not APPSETTINGS.Find("frmMain_LocY") Then
            APPSETTINGS.intKey("frmMain_LocY") = 0
        End If

        If Not APPSETTINGS.Find("frmMain_Height") Then
            APPSETTINGS.intKey("frmMain_Height") = 664
        End If

        If Not APPSETTINGS.Find("frmMain_Width") Then
            APPSETTINGS.intKey("frmMain_Width") = 770
        End If

    End Sub

    ''' <summary>
    ''' Copies the registered name into REGNAME and makes sure the pictures and receipts folders
    ''' exist. Either folder failing to be created shows a critical message and ends the process.
    ''' </summary>
    Private Sub LoadApplicationSettings()

        ' ValidateSettings guarantees this key exists, so the lookup does not come back missing.
        REGNAME = APPSETTINGS("RegisteredName")
        Try
            ' CreateDirectory also creates any missing parent folders, so a nested PicturesDir
            ' path works in one call.
            If Not Directory.Exists(APPSETTINGS("PicturesDir")) Then
                Directory.CreateDirectory(APPSETTINGS("PicturesDir"))
            End If

        Catch ex As SystemException
            ' SystemException covers the usual IO and access errors that CreateDirectory raises.
            MsgBox("Could not create directory for your photos: " & vbNewLine & "Description: " & ex.Message, _
                MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
            End
        End Try

        Try
            ' Same check and creation as for pictures, with its own message.
            If Not Directory.Exists(APPSETTINGS("ReceiptsDir")) Then
                Directory.CreateDirectory(APPSETTINGS("ReceiptsDir"))
            End If

        Catch ex As SystemException
            MsgBox("Could not create directory for your receipts: " & vbNewLine & "Description: " & ex.Message, _
                MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
            End
        End Try
    End Sub

    ' Validate the current registration of the user
    ' Return false if no registration, or the validation fails, else true
    Friend Function ValidateRegistration() As Boolean
        ' Holds the first StandardKey pass, computed from the registered name.
        Dim key1 As String      ' Target for pass 1 of the key generator
        Dim key0 As String      ' Standing registered key
        Dim key2 As String      ' Target for pass 2 of the key generator

        ' DBASE is the alias for the imported key generator type; a new instance is made on each
        ' call.
        Dim DepGen As DBASE = New DBASE      ' Dep. generator plugin
        Dim goodkey As Boolean  ' Returned result from key validation
        Dim machine As Boolean  ' Flag to indicate machine has passed w/ key
        key1 = ""
        key2 = ""
        goodkey = False
        machine = False

        ' The stored key; ValidateSettings defaults it to an empty string when missing.
        key0 = APPSETTINGS("RegisteredKey")    ' Standing registered key
        REGNAME = APPSETTINGS("RegisteredName")      'registered user name

        ' First pass: the registered name, the major version and the key size go into StandardKey.
        key1 = DepGen.StandardKey(REGNAME, EXTMAJORVERSION, REGKEYSIZE)
        ' Second pass feeds the first result back in with the same version and size; only this
        ' second value is compared with the stored key.
        key2 = DepGen.StandardKey(key1, EXTMAJORVERSION, REGKEYSIZE)

        ' Even if the name has been changed, the standard key will still be valid if
        ' the first pass matches. For example, you may not register for any upgrades
        ' in an 2.0 release, thus your name is never updated, and you get standard key
        ' #1. You then purchase 2.1, and your name is overwritten in the ini file. If
        ' you were to compare both passes at once, you would get invalid for version 2.0.

        'Now we see if this user+machine name combination matches
        If key0 = key2 Then
            ' The comparison is case-sensitive under the default Option Compare Binary.
            goodkey = True
        End If

        ' Machine check: with the default empty MachineName this never matches, so a fresh install
        ' fails validation even if its key matched.
        If APPSETTINGS("MachineName") = Environment.MachineName Then
            machine = True
        End If

        ' Check if both conditions are true for valid
        ValidateRegistration = goodkey And machine

    End Function

    ''' <summary>
    ''' Builds the nine adapters in a fixed order, updating the splash before each one, then creates
    ''' the identity commands and attaches the RowUpdated handlers. The identity commands read each
    ''' adapter's SelectCommand.Connection, so they can only be created after the adapters exist.
    ''' </summary>
    Private Sub ConnectDatabase()
        Splash.lblRegistered.Text = "Creating main view..."
        System.Windows.Forms.Application.DoEvents()
        ' Read-only adapter with only a SelectCommand, which is why DisconnectDatabase closes just
        ' that connection for it.
        DAMainView = CreateOleDAMainView()

        Splash.lblRegistered.Text = "Creating Items connection..."
        System.Windows.Forms.Application.DoEvents()
        ' Single-row invItem adapter; its key parameter has to be set before each Fill.
        DAselInvItem = CreateOleDAselInvItem()

        Splash.lblRegistered.Text = "Creating Item Types connection..."
        System.Windows.Forms.Application.DoEvents()
        DAinvTypes = CreateOleDAInvTypes()

        Splash.lblRegistered.Text = "Creating Locations connection..."
        System.Windows.Forms.Application.DoEvents()
        DAinvLocs = CreateOleDAInvLocs()

        Splash.lblRegistered.Text = "Creating Rooms connection..."
        System.Windows.Forms.Application.DoEvents()
        DAinvRooms = CreateOleDAinvRooms()

        Splash.lblRegistered.Text = "Creating Retailers connection..."
        System.Windows.Forms.Application.DoEvents()
        DAinvPOS = CreateOleDAInvPOS()

        Splash.lblRegistered.Text = "Creating Manufacturers connection..."
        System.Windows.Forms.Application.DoEvents()
        DAinvMfg = CreateOleDAInvMFG()

        Splash.lblRegistered.Text = "Creating Secondary Items connection..."
        System.Windows.Forms.Application.DoEvents()
        ' Full-table invItem adapter; unlike DAselInvItem it gets no identity command or
        ' RowUpdated handler below.
        DAinvItem = CreateOleDAInvItem()

        Splash.lblRegistered.Text = "Creating Reporting Connection..."
        System.Windows.Forms.Application.DoEvents()
        ' Read-only reporting adapter with only a SelectCommand.
        DAReports1 = CreateOleDAReports1()

        'Creating Data Adapters for GET ID

        DAinvMfgGetId = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAinvMfg.SelectCommand.Connection)
        ' Each identity command shares its adapter's connection, the same one the InsertCommand
        ' was created from, so @@IDENTITY returns the key of that adapter's last insert and not
        ' one from another connection.
        DAinvLocsGetId = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAinvLocs.SelectCommand.Connection)
        DAinvRoomsGetID = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAinvRooms.SelectCommand.Connection)
        DAinvTypesGetId = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAinvTypes.SelectCommand.Connection)
        DAinvPOSGetId = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAinvPOS.SelectCommand.Connection)
        DAselInvItemGetId = New OleDb.OleDbCommand("SELECT @@IDENTITY", DAselInvItem.SelectCommand.Connection)

        'Creating RowUpdated Handlers
        AddHandler DAinvMfg.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandleMfgRowUpdated)
        ' DataAdapter.Update raises RowUpdated after each row's command while the connection is
        ' still open, so the handlers can run their identity commands during Update without
        ' opening the connection themselves.
        AddHandler DAinvLocs.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandleLocsRowUpdated)
        AddHandler DAinvRooms.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandleRoomsRowUpdated)
        AddHandler DAinvTypes.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandleTypesRowUpdated)
        AddHandler DAinvPOS.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandlePOSRowUpdated)
        AddHandler DAselInvItem.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf modHomeStuff.HandleInvItemRowUpdated)
    End Sub

    ''' <summary>
    ''' Closes and disposes each adapter that exists, skipping any left Nothing by a failed startup.
    ''' SelectCommand, UpdateCommand, DeleteCommand and InsertCommand share one connection object
    ''' per adapter, so the repeated Close calls act on the same connection, and closing an already
    ''' closed connection does nothing.
    ''' </summary>
    Private Sub DisconnectDatabase()
        ' DAMainView has only a SelectCommand, so only that connection is closed.
        If Not DAMainView Is Nothing Then
            With DAMainView
                .SelectCommand.Connection.Close()
                .Dispose()
            End With
        End If

        ' Select, Update and Delete commands were all created from the same connection, so the
        ' three Close calls act on one connection.
        If Not DAselInvItem Is Nothing Then
            With DAselInvItem
                .SelectCommand.Connection.Close()
                ' The InsertCommand is not closed separately; it shares this same connection.
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        If Not DAinvTypes Is Nothing Then
            With DAinvTypes
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        If Not DAinvLocs Is Nothing Then
            With DAinvLocs
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        If Not DAinvRooms Is Nothing Then
            With DAinvRooms
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        If Not DAinvPOS Is Nothing Then
            With DAinvPOS
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With

        End If

        If Not DAinvMfg Is Nothing Then
            With DAinvMfg
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        If Not DAinvItem Is Nothing Then
            With DAinvItem
                .SelectCommand.Connection.Close()
                .UpdateCommand.Connection.Close()
                .DeleteCommand.Connection.Close()
                .Dispose()
            End With
        End If

        ' Read-only like DAMainView, so only the select connection exists to close.
        If Not DAReports1 Is Nothing Then
            With DAReports1
                .SelectCommand.Connection.Close()
                .Dispose()
            End With
        End If
    End Sub

    ' Makes attempts to resolve file locks.
    Private Sub ResolveFileLocks()
        ' Loop counter for the retry pass below.
        Dim i As Integer
        Dim sw As StreamWriter
        Dim oEnum As System.Collections.IEnumerator

        ' First deletion attempt; NumFilesInList afterwards gives the count of files still queued.
        FileSweeper.KillFilesInList()
        If FileSweeper.NumFilesInList > 0 Then
            i = 1
            ' Up to ten more attempts, half a second apart, for about five seconds of waiting at
            ' most; the loop stops as soon as the list is empty.
            For i = 1 To 10
                FileSweeper.KillFilesInList()
                If FileSweeper.NumFilesInList = 0 Then
                    Exit For
                End If
                ' Gives other processes time to release the files before the next attempt.
                System.Threading.Thread.Sleep(500)
            Next
        End If


        ' Any files that remain after the retries are reported and written out one per line.
        If FileSweeper.NumFilesInList > 0 Then
            MsgBox("Some imgage files havenot been deleted upon exit. See file: " & MYPATH & "\Deletions.txt for details")
            ' CreateText overwrites a Deletions.txt left from an earlier exit, so the file lists
            ' only this run's leftovers.
            sw = File.CreateText(MYPATH & "\Deletions.txt")
            Try
                ' Each entry is written through ToString, so the list can hold any object type.
                oEnum = FileSweeper.FileList.GetEnumerator()
                While oEnum.MoveNext() = True
                    sw.WriteLine(oEnum.Current().ToString())
                End While

            Finally

                ' Disposes the enumerator when it supports IDisposable, whether or not the writing
                ' loop threw.
                If TypeOf oEnum Is IDisposable Then
                    CType(oEnum, IDisposable).Dispose()
                End If
            End Try
            ' Closing the writer flushes the listed paths to disk.
            sw.Close()
        End If

    End Sub

    ''' <summary>
    ''' 30 minus the days from FirstUseDate to Now; if the first use was 12 days ago the result is
    ''' 18, on day 30 it is 0, and after that it goes negative.
    ''' </summary>
    Friend Function EvaluationDays() As Long
        ' dtKey returns the stored first-use date; the explicit CType turns it into a Date for
        ' DateDiff.
        EvaluationDays = 30L - DateDiff(DateInterval.Day, CType(APPSETTINGS.dtKey("FirstUseDate"), Date), Now)
    End Function
    ''' <summary>
    ''' Expired, unregistered copies get a warning and a modal About form, and the process ends
    ''' unless PRODUCTISREGISTERED is True once the dialog closes. Copies that get past that check,
    ''' and are still unregistered, see the expiry date.
    ''' </summary>
    Private Sub CheckEvaluationPeriod()
        Dim msg As String
        Dim aboutform As frmAbout

        ' Do we need to pop up the About form and exit the program?
        If EvaluationDays() <= 0 And Not PRODUCTISREGISTERED Then
            ' The wrapped text comes from MakeMessage at its default 45-character width.
            msg = MakeMessage("Your evaluation period for HomeStuff has lapsed. Please register your product at your earliest convenience.")
            MsgBox(msg, MsgBoxStyle.Information, "EVALUATION EXPIRED - WARNING...")
            aboutform = New frmAbout
            ' The splash is disposed before the About form opens, which is why ResumeExit later
            ' creates a new one.
            If Not Splash Is Nothing Then
                Splash.Dispose()
            End If

            ' Nothing after this line runs until the dialog closes; PRODUCTISREGISTERED is read
            ' again afterwards, so only a change made while the dialog was open lets startup
            ' continue.
            aboutform.ShowDialog()
            ' ShowDialog puts us to sleep until the form is dismissed.

            ' We get here the aboutform is dismissed.
            If Not PRODUCTISREGISTERED Then
                ' End stops the process here, so main never reaches its last DoEvents on this
                ' path.
                MsgBox("Closing down application...", MsgBoxStyle.Information, "Exiting")
                End
            End If
        End If

        ' Remind of the exp date
        If Not PRODUCTISREGISTERED Then
            Dim expDate As String
            Dim dtExpiration As DateTime
            ' The expiry is counted from now, not from FirstUseDate.
            dtExpiration = Now
            ' Now plus the remaining days; for 18 days left this is the date 18 days ahead. .Date
            ' zeroes the time part, so the implicit conversion to String shows only the date.
            expDate = dtExpiration.Add(TimeSpan.FromDays(EvaluationDays)).Date
            ' Shown on every start that is not registered, including one where the period has just
            ' run out.
            MsgBox("This trial version of HomeStuff will end on " & expDate, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Returns the purchase address stored in the registry for the given publisher, product and
    ''' version, or MYREGNOWSTORE when none can be read, so the result is never Nothing.
    ''' </summary>
    Friend Function GetBuyURL(ByVal publisher As String, ByVal appName As String, ByVal appVer As String) As String
        ' Uses the Digital River Software Passport scheme
        ' If called from an idividual product, the appName should match the executable name, so
        '   appName should be "SWD" for SeniorWorkDesk
        ' Use values from setup.ini
        ' Values: publisher = [PublisherName]
        '         appName = [ProductName    ]
        '         appVer = Version

        Dim keyName As String
        ' Both start as Nothing so the check after the Try works even if the Try fails early.
        Dim theKey As Microsoft.Win32.RegistryKey = Nothing, theKeyDefault As Microsoft.Win32.RegistryKey = Nothing
        Dim BuyURL As String
        Dim DefaultURL As String

        ' Key path built from the three arguments; the same path is tried under LocalMachine and
        ' then CurrentUser.
        keyName = "Software\Digital River\SoftwarePassport\" & publisher & "\" & appName & "\" & appVer
        BuyURL = Nothing
        ' Fallback returned whenever the registry offers no usable BuyURL value.
        DefaultURL = MYREGNOWSTORE 'set here to my URL in case it is not found in the registry

        Try
            'See if we can get it from the LocalMachine...
            theKey = Microsoft.Win32.Registry.LocalMachine
            ' OpenSubKey returns Nothing when the key does not exist, which triggers the
            ' CurrentUser attempt below.
            theKeyDefault = theKey.OpenSubKey(keyName)

            If theKeyDefault Is Nothing Then
                'try CurrentUser
                theKey = Microsoft.Win32.Registry.CurrentUser
                ' Second chance when the machine-wide key is absent.
                theKeyDefault = theKey.OpenSubKey(keyName)
            End If

        Catch ex As Security.SecurityException
            ' If the user doesn't have admin rights, then use the CurrentUser
            theKey = Microsoft.Win32.Registry.CurrentUser
            ' Reached when reading LocalMachine is refused; CurrentUser is tried instead.
            theKeyDefault = theKey.OpenSubKey(keyName)

        Catch ex As Exception

        End Try

        ' Nothing here means neither hive had the key, and BuyURL is still Nothing, so the default
        ' is applied below.
        If Not theKeyDefault Is Nothing Then
            ' We got a key
            Try
                ' Get the string for the buy URL
                BuyURL = theKeyDefault.GetValue("BuyURL").ToString
            Catch ex As Exception
                ' GetValue returns Nothing when the value is missing, so calling ToString on it
                ' throws and lands here, returning the default.
                BuyURL = DefaultURL 'Use mine
            End Try
        End If

        ' Covers the case where no key was found at all.
        If BuyURL Is Nothing Then
            BuyURL = DefaultURL
        End If
        ' Either the registry value or MYREGNOWSTORE, never Nothing.
        Return BuyURL
    End Function

    ' Write a string to the console with a timestamp
    Friend Function DbgMsg(ByVal Message As String) As Boolean
        ' Always returns True, so the call can be placed inside a Boolean expression for tracing.
        Console.WriteLine(Now.ToLongTimeString & ": " & Message)
        Return True
    End Function

    ''' <summary>
    ''' Greedy word wrap: words are taken in order and a line break is inserted before any word that
    ''' would push the current line past LineLength. The length test leaves out the trailing space,
    ''' so a line can reach LineLength characters plus that space.
    ''' </summary>
    Friend Function MakeMessage(ByVal theText As String, Optional ByVal LineLength As Integer = 45) As String
        ' Break up a long message notice for multi-line display
        Dim TmpText As String
        Dim SplitTmp() As String
        Dim idx As Integer

        ' Both accumulators start empty; TmpText holds the line being built.
        TmpText = ""
        MakeMessage = ""

        ' Splits on single spaces only; existing line breaks inside theText are left within the
        ' words.
        SplitTmp = Split(theText, " ")
        For idx = 0 To SplitTmp.Length - 1
            ' Worked example with LineLength 10 and text "aaa bbb cccc dd": "aaa " fits (0+3),
            ' "bbb" fits (4+3=7) giving "aaa bbb ", "cccc" does not fit (8+4=12), so the line is
            ' flushed and a new one starts.
            If TmpText.Length + SplitTmp(idx).Length <= LineLength Then
                TmpText = TmpText & SplitTmp(idx) & " "
            Else
                ' Flushes the finished line with its trailing space, followed by CR LF.
                MakeMessage = MakeMessage & TmpText & vbCrLf
                TmpText = ""
                TmpText = SplitTmp(idx) & " "
            End If
        Next
        ' Appends the unfinished last line; the example ends as "aaa bbb " CR LF "cccc dd ".
        MakeMessage = MakeMessage & TmpText
        ' VB Trim strips only leading and trailing spaces, so the example's last space goes but
        ' the space before each line break stays.
        MakeMessage = Trim(MakeMessage)

    End Function

    ' Encrpt a file using a passphrase. This is believed to offer some protection
    Private Sub EncryptFile(ByVal Filename As String)
        ' XOR key bytes applied cyclically. The same bytes must be used for both directions, since
        ' Initialize undoes the exit-time transform by running this same routine again.
        Dim passPhrase() As Byte = {&H11, &H22, &H33, &H44, &H55, &H66, &H77}
        ' Temporary output next to the source; it replaces the source only after the whole file
        ' has been written.
        Dim outputFilename As String = Filename & ".$$$"
        Dim fsInput As FileStream = Nothing
        Dim count As Integer

        ' Up to ten attempts to open the file, one second apart, for files still held by another
        ' handle.
        For count = 1 To 10
            Try
                ' A successful open leaves the loop at once, so success on the tenth try skips the
                ' give-up check below.
                fsInput = New FileStream(Filename, FileMode.Open)
                Exit For
            Catch ex As IOException
                Console.WriteLine("Retry to encrypt: " & count.ToString)
                Thread.Sleep(1000)
            End Try
            ' After the tenth failure the routine shows a message and returns, leaving the file
            ' untouched.
            If count = 10 Then
                MsgBox("HomeStuff - I am exiting...")
                Exit Sub
            End If
        Next

        ' FileMode.Create overwrites a temporary file left from an earlier run.
        Dim fsOutput As New FileStream(outputFilename, FileMode.Create)
        ' Byte count still to process; the loop stops when it reaches zero.
        Dim remaining As Integer = fsInput.Length

        Dim bytesToProcess As Integer
        Const bufferSize As Integer = 8192
        Dim buffer(bufferSize - 1) As Byte

        ' Works in chunks of at most 8192 bytes; a 20000-byte file goes through as 8192, 8192 and
        ' 3616.
        While remaining > 0
            ' The last chunk is shorter than the buffer, so only that many bytes are read and
            ' written.
            bytesToProcess = Math.Min(bufferSize, remaining)
            fsInput.Read(buffer, 0, bytesToProcess)
            ' The whole buffer is XORed, but only the first bytesToProcess bytes are written, so
            ' stale bytes beyond them have no effect.
            EncryptArray(buffer, passPhrase)
            ' The output keeps the same length and byte order as the input.
            fsOutput.Write(buffer, 0, bytesToProcess)
            remaining -= bytesToProcess
        End While
        fsInput.Close()
        fsOutput.Close()
        ' The source is deleted only after both streams are closed, then the temporary file takes
        ' its name.
        File.Delete(Filename)
        File.Move(outputFilename, Filename)

    End Sub

    ''' <summary>
    ''' XORs every byte of buffer in place with pwBytes taken in rotation. index restarts at 0 on
    ''' every call, so each 8192-byte chunk starts at key byte 0; the byte at file offset 8192 uses
    ''' pwBytes(0) even though 8192 mod 7 is 2. Both directions use the same chunk boundaries, so
    ''' the positions line up and a second pass restores the original.
    ''' </summary>
    Private Sub EncryptArray(ByVal buffer() As Byte, ByVal pwBytes() As Byte)
        Dim index As Integer = 0
        ' Covers the full buffer length, not just the bytes read into it.
        For i As Integer = 0 To buffer.Length - 1
            buffer(i) = buffer(i) Xor pwBytes(index)
            ' Cycles through the key: with a 7-byte key, indexes run 0 to 6 and then back to 0.
            index = (index + 1) Mod pwBytes.Length
        Next
    End Sub

    ''' <summary>
    ''' Returns the centre of the primary monitor's maximized window area; the incoming coordinates
    ''' are overwritten, and because Point is a structure passed ByVal the caller's value is never
    ''' changed.
    ''' </summary>
    Private Function CenterPoint(ByVal DrawingPoint As Point) As Point
        Dim fltx, flty As Double
        ' Halving as Double keeps the half pixel from an odd width until the CInt conversion
        ' below.
        fltx = SystemInformation.PrimaryMonitorMaximizedWindowSize.Width / 2
        flty = SystemInformation.PrimaryMonitorMaximizedWindowSize.Height / 2
        ' CInt rounds half to even: a 1280 by 984 area gives (640, 492), and a width of 1025 gives
        ' 512.5, which becomes 512.
        DrawingPoint.X = CInt(fltx)
        DrawingPoint.Y = CInt(flty)

        Return DrawingPoint
    End Function

    ''' <summary>
    ''' Same console trace as DbgMsg but with a dash separator and no return value.
    ''' </summary>
    Friend Sub TMsg(ByVal Message As String)
        ' Use for tracing execution of complex processes
        Console.WriteLine(Now.ToLongTimeString & " - " & Message)

    End Sub

    ''' <summary>
    ''' Runs after each invMfg row is sent by DAinvMfg.Update. For a successful INSERT it reads the
    ''' new autonumber on the same connection and writes it into the row's key column;
    ''' UpdatedRowSource is None on the insert command, so the adapter would not fill it in.
    ''' AcceptChanges then makes the new key the row's Original value as well, which the key-only
    ''' UPDATE and DELETE commands send as their parameter.
    ''' </summary>
    Private Sub HandleMfgRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        ' Status Continue means the command succeeded; updates and deletes pass through untouched.
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer
            ' Must run before any other insert on this connection, or @@IDENTITY would return that
            ' later insert's key.
            newId = CInt(DAinvMfgGetId.ExecuteScalar())
            e.Row(Datadictionary.Constants.dcInvMFG.invMfgID) = newId
            ' If the database assigned 57, the row now holds 57 as both Current and Original, so a
            ' later delete sends 57 as @invMfgIDOriginal.
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Same identity copy-back as the manufacturer handler, for invLocs rows inserted through
    ''' DAinvLocs.
    ''' </summary>
    Private Sub HandleLocsRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer
            newId = CInt(DAinvLocsGetId.ExecuteScalar())
            ' The key column is addressed through the data dictionary constant for invLocs.
            e.Row(Datadictionary.Constants.dcInvLocs.invLocsID) = newId
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Identity copy-back for invRooms rows inserted through DAinvRooms.
    ''' </summary>
    Private Sub HandleRoomsRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer
            newId = CInt(DAinvRoomsGetID.ExecuteScalar())
            ' The row's key takes the value @@IDENTITY returned on the rooms adapter's connection.
            e.Row(Datadictionary.Constants.dcinvRooms.invRoomsID) = newId
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Identity copy-back for invTypes rows inserted through DAinvTypes.
    ''' </summary>
    Private Sub HandleTypesRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer
            newId = CInt(DAinvTypesGetId.ExecuteScalar())
            ' After AcceptChanges the new type's key is the Original value used by the key-only
            ' UPDATE and DELETE.
            e.Row(Datadictionary.Constants.dcINVTypes.invTypesID) = newId
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Identity copy-back for invPOS rows inserted through DAinvPOS.
    ''' </summary>
    Private Sub HandlePOSRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer
            newId = CInt(DAinvPOSGetId.ExecuteScalar())
            ' Written through the invPOS key constant from the data dictionary.
            e.Row(Datadictionary.Constants.dcinvPOS.invPOSid) = newId
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Identity copy-back for invItem rows inserted through DAselInvItem only; DAinvItem has no
    ''' handler attached.
    ''' </summary>
    Private Sub HandleInvItemRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        If e.Status = UpdateStatus.Continue And e.StatementType = StatementType.Insert Then
            Dim newId As Integer

            ' Runs on DAselInvItem's connection, the one its INSERT used.
            newId = CInt(DAselInvItemGetId.ExecuteScalar())
            e.Row(Datadictionary.Constants.dcinvITEM.invItemID) = newId
            ' Gives the row a real key as its Original value, which the optimistic UPDATE and
            ' DELETE on invItem compare against.
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Read-only adapter over the Mainview query ordered by Description. Fill puts the results into
    ''' a DataTable named invItem through the "Table" mapping, and each listed column keeps its own
    ''' name.
    ''' </summary>
    Friend Function CreateOleDAMainView() As OleDbDataAdapter
        ' This command creates a read only order data adapter with one table and no primary key
        Dim theTable As DataTableMapping

        ' The connection string makes this adapter open its own connection rather than sharing
        ' one.
        CreateOleDAMainView = New OleDbDataAdapter("SELECT * FROM Mainview ORDER BY Description", _
                                            STROLEDBCN)

        ' Since there will be no modifications to the database through this dataset
        ' all the other commands are left out.

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAMainView.TableMappings.Add("Table", "invItem")
        '***invItem
        theTable.ColumnMappings.Add("invItemID", "invItemID")
        theTable.ColumnMappings.Add("typeName", "typeName")
        theTable.ColumnMappings.Add("Description", "Description")
        theTable.ColumnMappings.Add("mfgName", "mfgName")
        theTable.ColumnMappings.Add("posName", "posName")
        theTable.ColumnMappings.Add("locName", "locName")
        theTable.ColumnMappings.Add("RoomName", "RoomName")
        theTable.ColumnMappings.Add("PurchDt", "PurchDt")
        theTable.ColumnMappings.Add("PurchPrice", "PurchPrice")
        theTable.ColumnMappings.Add("RepValue", "RepValue")
        'Hidden Columns
        theTable.ColumnMappings.Add("invTypesID", "invTypesID")
        theTable.ColumnMappings.Add("invCatsID", "invCatsID")
        theTable.ColumnMappings.Add("invLocsID", "invLocsID")
        theTable.ColumnMappings.Add("invRoomsID", "invRoomsID")
        theTable.ColumnMappings.Add("invMfgID", "invMfgID")
        theTable.ColumnMappings.Add("invPosID", "invPosID")


        ' Flag and LocRoom columns are mapped the same way as the rest, with unchanged names.
        theTable.ColumnMappings.Add("PFlag", "PFlag")
        theTable.ColumnMappings.Add("RFlag", "RFlag")
        theTable.ColumnMappings.Add("NFlag", "NFlag")
        theTable.ColumnMappings.Add("WFlag", "WFlag")
        theTable.ColumnMappings.Add("LocRoom", "LocRoom")
    End Function

    Private Function CreateOleDAselInvItem() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        ' The one placeholder is bound to the @invItemID parameter added below; the caller sets
        ' its value before Fill, and the result is zero or one row.
        CreateOleDAselInvItem = New OleDbDataAdapter("SELECT * from invItem where invItemID = ?", _
                                               STROLEDBCN)

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAselInvItem.TableMappings.Add("Table", "invItem")
        theTable.ColumnMappings.Add("invItemID", "invItemID")
        theTable.ColumnMappings.Add("Description", "Description")
        theTable.ColumnMappings.Add("Model", "Model")
        theTable.ColumnMappings.Add("SerialNumber", "SerialNumber")
        theTable.ColumnMappings.Add("PurchPrice", "PurchPrice")
        theTable.ColumnMappings.Add("RepValue", "RepValue")
        theTable.ColumnMappings.Add("PurchDt", "PurchDt")
        theTable.ColumnMappings.Add("WarrantyDt", "WarrantyDt")
        theTable.ColumnMappings.Add("Notes", "Notes")
        theTable.ColumnMappings.Add("WrtyNotes", "WrtyNotes")
        theTable.ColumnMappings.Add("ItemState", "ItemState")
        theTable.ColumnMappings.Add("PictureURI", "PictureURI")
        theTable.ColumnMappings.Add("ReceiptURI", "ReceiptURI")
        theTable.ColumnMappings.Add("UPC", "UPC")
        theTable.ColumnMappings.Add("caseNum", "caseNum")
        theTable.ColumnMappings.Add("SlotNum", "SlotNum")
        theTable.ColumnMappings.Add("invTypesID", "invTypesID")
        theTable.ColumnMappings.Add("invCatsID", "invCatsID")
        theTable.ColumnMappings.Add("invLocsID", "invLocsID")
        theTable.ColumnMappings.Add("invRoomsID", "invRoomsID")
        theTable.ColumnMappings.Add("invMfgID", "invMfgID")
        theTable.ColumnMappings.Add("invPosID", "invPosID")
        'New Fields
        theTable.ColumnMappings.Add("RepValDt", "RepValDt")
        theTable.ColumnMappings.Add("newItem", "newItem")
        theTable.ColumnMappings.Add("tempPicture", "tempPicture")
        theTable.ColumnMappings.Add("Timestamp", "Timestamp")

        ' we fill the collection with the parameters used to get the data
        CreateOleDAselInvItem.SelectCommand.Parameters.Add("@invItemID", OleDbType.Integer)

        'Begin Use of UPDATE and INSERT commands on viewlist
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as the SELECT command
        CreateOleDAselInvItem.UpdateCommand = CreateOleDAselInvItem.SelectCommand.Connection.CreateCommand

        ' OleDb parameters bind strictly by position, so the parameters below must stay in the
        ' same order as the ? placeholders: 25 SET values, then the key, then a pair for each of
        ' 22 compared columns, 70 in all.
        With CreateOleDAselInvItem.UpdateCommand
            ' The adapter does not copy command results back into the row; key values for inserts
            ' come from the RowUpdated handler instead.
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            .CommandText = "UPDATE `invItem` " & _
                "SET `Description` = ?, `Model` = ?, `SerialNumber` = ?, `PurchPrice` = ?, `RepValue` = ?, " & _
                "`PurchDt` = ?, `WarrantyDt` = ?, `Notes` = ?, `WrtyNotes` = ?, `ItemState` = ?, `PictureURI` = ?, " & _
                "`ReceiptURI` = ?, `UPC` = ?, `caseNum` = ?, `SlotNum` = ?, `invTypesID` = ?, `invCatsID` = ?, " & _
                "`invLocsID` = ?, `invRoomsID` = ?, `invMfgID` = ?, `invPosID` = ?, `RepValDt` = ?, `newItem` = ?, " & _
                "`tempPicture` = ?, `Timestamp` = ? " & _
                "WHERE `invItemID` = ? AND " & _
                "(`Description` = ? OR ((`Description` IS NULL) AND (? IS NULL))) AND " & _
                "(`Model` = ? OR ((`Model` IS NULL) AND (? IS NULL))) AND " & _
                "(`SerialNumber` = ? OR ((`SerialNumber` IS NULL) AND (? IS NULL))) AND " & _
                "(`PurchPrice` = ? OR ((`PurchPrice` IS NULL) AND (? IS NULL))) AND " & _
                "(`RepValue` = ? OR ((`RepValue` IS NULL) AND (? IS NULL))) AND " & _
                "(`PurchDt` = ? OR ((`PurchDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`WarrantyDt` = ? OR ((`WarrantyDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`ItemState` = ? OR ((`ItemState` IS NULL) AND (? IS NULL))) AND " & _
                "(`PictureURI` = ? OR ((`PictureURI` IS NULL) AND (? IS NULL))) AND " & _
                "(`ReceiptURI` = ? OR ((`ReceiptURI` IS NULL) AND (? IS NULL))) AND " & _
                "(`UPC` = ? OR ((`UPC` IS NULL) AND (? IS NULL))) AND " & _
                "(`caseNum` = ? OR ((`caseNum` IS NULL) AND (? IS NULL))) AND " & _
                "(`SlotNum` = ? OR ((`SlotNum` IS NULL) AND (? IS NULL))) AND " & _
                "(`invTypesID` = ? OR ((`invTypesID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invCatsID` = ? OR ((`invCatsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invLocsID` = ? OR ((`invLocsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invRoomsID` = ? OR ((`invRoomsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invMfgID` = ? OR ((`invMfgID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invPosID` = ? OR ((`invPosID` IS NULL) AND (? IS NULL))) AND " & _
                "(`RepValDt` = ? OR ((`RepValDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`newItem` = ? OR ((`newItem` IS NULL) AND (? IS NULL))) AND " & _
                "(`Timestamp` = ? OR ((`Timestamp` IS NULL) AND (? IS NULL)))"

            ' The first 25 parameters read the row's Current values in SET-list order.
            .Parameters.Add(New OleDbParameter("@DescriptionCurrent", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Current, Nothing))
            ' Notes, WrtyNotes and tempPicture appear in SET but not in WHERE, so a change to only
            ' those columns by another connection is not detected and is overwritten.
            .Parameters.Add(New OleDbParameter("@NotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Notes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WrtyNotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WrtyNotes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateCurrent", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCCurrent", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Current, Nothing))
            ' Picture bytes are sent as long binary; like the memo fields, they take no part in
            ' the concurrency check.
            .Parameters.Add(New OleDbParameter("@tempPictureCurrent", OleDbType.LongVarBinary, 1073741823, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "tempPicture", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Current, Nothing))

            ' The key uses the Original version, so the row is found as it was loaded even if its
            ' key column was edited; it is declared non-nullable.
            .Parameters.Add(New OleDbParameter("@invItemIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invItemID", DataRowVersion.Original, Nothing))

            ' Each compared column takes two parameters, both bound to the Original value: the
            ' first for the equality test and the second for the IS NULL test.
            .Parameters.Add(New OleDbParameter("@DescriptionOriginal", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))
            ' If Model was originally DBNull, "Model = NULL" is never true, but "(Model IS NULL)
            ' AND (NULL IS NULL)" matches a column that is still null. If another connection set
            ' it to "X", neither branch matches, zero rows change, and the adapter raises
            ' DBConcurrencyException.
            .Parameters.Add(New OleDbParameter("@DescriptionNullCheck", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ModelOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SerialNumberOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchPriceOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@RepValueOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@WarrantyDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ItemStateOriginal", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateNullCheck", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PictureURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ReceiptURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@UPCOriginal", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCNullCheck", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@caseNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SlotNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invCatsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@RepValDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@newItemOriginal", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemNullCheck", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))

            ' Timestamp is compared too, so any writer that changes it makes this update match no
            ' rows.
            .Parameters.Add(New OleDbParameter("@TimestampOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
        End With

        'Creating the INSERT
        CreateOleDAselInvItem.InsertCommand = CreateOleDAselInvItem.SelectCommand.Connection.CreateCommand

        ' The column list leaves out invItemID; the database assigns it, and
        ' HandleInvItemRowUpdated reads it back with @@IDENTITY.
        With CreateOleDAselInvItem.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            .CommandText = "INSERT INTO `invItem` (`Description`, `Model`, `SerialNumber`, `PurchPrice`, `RepValue`, " & _
                "`PurchDt`, `WarrantyDt`, `Notes`, `WrtyNotes`, `ItemState`, `PictureURI`, `ReceiptURI`, " & _
                "`UPC`, `caseNum`, `SlotNum`, `invTypesID`, `invCatsID`, `invLocsID`, `invRoomsID`, `invMfgID`, `invPosID`, `RepValDt`, `newItem`, `tempPicture`, `Timestamp`) " & _
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' 25 parameters from Current values, in the same order as the column list and the
            ' VALUES placeholders.
            .Parameters.Add(New OleDbParameter("@DescriptionCurrent", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@NotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Notes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WrtyNotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WrtyNotes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateCurrent", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCCurrent", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@tempPictureCurrent", OleDbType.LongVarBinary, 1073741823, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "tempPicture", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Current, Nothing))

        End With

        ' Creating the DELETE command
        CreateOleDAselInvItem.DeleteCommand = CreateOleDAselInvItem.SelectCommand.Connection.CreateCommand

        ' Delete uses the same WHERE as the update, so a row changed elsewhere since it was loaded
        ' is not deleted and a concurrency exception follows.
        With CreateOleDAselInvItem.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            .CommandText = "DELETE FROM `invItem` " & _
                            "WHERE `invItemID` = ? AND " & _
                           "(`Description` = ? OR ((`Description` IS NULL) AND (? IS NULL))) AND " & _
                           "(`Model` = ? OR ((`Model` IS NULL) AND (? IS NULL))) AND " & _
                           "(`SerialNumber` = ? OR ((`SerialNumber` IS NULL) AND (? IS NULL))) AND " & _
                           "(`PurchPrice` = ? OR ((`PurchPrice` IS NULL) AND (? IS NULL))) AND " & _
                           "(`RepValue` = ? OR ((`RepValue` IS NULL) AND (? IS NULL))) AND " & _
                           "(`PurchDt` = ? OR ((`PurchDt` IS NULL) AND (? IS NULL))) AND " & _
                           "(`WarrantyDt` = ? OR ((`WarrantyDt` IS NULL) AND (? IS NULL))) AND " & _
                           "(`ItemState` = ? OR ((`ItemState` IS NULL) AND (? IS NULL))) AND " & _
                           "(`PictureURI` = ? OR ((`PictureURI` IS NULL) AND (? IS NULL))) AND " & _
                           "(`ReceiptURI` = ? OR ((`ReceiptURI` IS NULL) AND (? IS NULL))) AND " & _
                           "(`UPC` = ? OR ((`UPC` IS NULL) AND (? IS NULL))) AND " & _
                           "(`caseNum` = ? OR ((`caseNum` IS NULL) AND (? IS NULL))) AND " & _
                           "(`SlotNum` = ? OR ((`SlotNum` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invTypesID` = ? OR ((`invTypesID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invCatsID` = ? OR ((`invCatsID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invLocsID` = ? OR ((`invLocsID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invRoomsID` = ? OR ((`invRoomsID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invMfgID` = ? OR ((`invMfgID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`invPosID` = ? OR ((`invPosID` IS NULL) AND (? IS NULL))) AND " & _
                           "(`RepValDt` = ? OR ((`RepValDt` IS NULL) AND (? IS NULL))) AND " & _
                           "(`newItem` = ? OR ((`newItem` IS NULL) AND (? IS NULL))) AND " & _
                           "(`Timestamp` = ? OR ((`Timestamp` IS NULL) AND (? IS NULL)))"

            ' 45 parameters: the key, then the Original/NullCheck pair for each of the 22 compared
            ' columns, in WHERE order.
            .Parameters.Add(New OleDbParameter("@invItemIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invItemID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@DescriptionOriginal", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@DescriptionNullCheck", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateOriginal", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateNullCheck", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCOriginal", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCNullCheck", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemOriginal", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemNullCheck", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Adapter over invTypes ordered by typeName. Its UPDATE and DELETE match only on the Original
    ''' key, so a change made by another connection since the row was loaded is overwritten without
    ''' a concurrency error; zero rows are affected only if the row no longer exists.
    ''' </summary>
    Friend Function CreateOleDAInvTypes() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        CreateOleDAInvTypes = New OleDbDataAdapter("select * from invTypes ORDER BY typeName", _
                                                                STROLEDBCN)

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAInvTypes.TableMappings.Add("Table", "invTypes")
        '*************************************
        theTable.ColumnMappings.Add("invTypesID", "invTypesID")
        theTable.ColumnMappings.Add("typeName", "typeName") 'Alias to description
        theTable.ColumnMappings.Add("invCatsID", "invCatsID")
        theTable.ColumnMappings.Add("Protected", "Protected")

        'Begin Use of UPDATE and INSERT commands on viewlist
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as 
        'the SELECT command
        CreateOleDAInvTypes.UpdateCommand = CreateOleDAInvTypes.SelectCommand.Connection.CreateCommand
        'Creating the UPDATE
        With CreateOleDAInvTypes.UpdateCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Three SET values and then the key, matching the four parameters below by position.
            .CommandText = "UPDATE `invTypes` SET `typeName` = ?, `invCatsID` = ?, `Protected` = ? " & _
                "WHERE `invTypesID` = ?"
            .Parameters.Add(New OleDbParameter("@typeNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "typeName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ProtectedCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Protected", DataRowVersion.Current, Nothing))

            ' The key comes from the Original version and is declared non-nullable.
            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
        End With

        'Creating the INSERT
        CreateOleDAInvTypes.InsertCommand = CreateOleDAInvTypes.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvTypes.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' No key column here; HandleTypesRowUpdated fills it in after the insert.
            .CommandText = "INSERT INTO `invTypes` (`typeName`, `invCatsID`, `Protected`) VALUES (?, ?, ?)"
            .Parameters.Add(New OleDbParameter("@typeNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "typeName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ProtectedCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Protected", DataRowVersion.Current, Nothing))

        End With

        ' Creating the DELETE command
        CreateOleDAInvTypes.DeleteCommand = CreateOleDAInvTypes.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvTypes.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' The key is the only condition, so the delete succeeds regardless of edits made
            ' elsewhere.
            .CommandText = "DELETE FROM `invTypes` WHERE `invTypesID` = ?"
            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Adapter over invLocs ordered by locName with key-only UPDATE and DELETE; a newly inserted
    ''' row gets its key from HandleLocsRowUpdated.
    ''' </summary>
    Friend Function CreateOleDAInvLocs() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        CreateOleDAInvLocs = New OleDbDataAdapter("SELECT * FROM invLocs ORDER BY locName", _
                                                                STROLEDBCN)
        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAInvLocs.TableMappings.Add("Table", "invLocs")
        '*************************************
        theTable.ColumnMappings.Add("invLocsID", "invLocsID")
        theTable.ColumnMappings.Add("locName", "locName") 'Alias to description

        'Begin Use of UPDATE and INSERT commands on viewlist
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as 
        'the SELECT command
        CreateOleDAInvLocs.UpdateCommand = CreateOleDAInvLocs.SelectCommand.Connection.CreateCommand
        'Creating the UPDATE
        With CreateOleDAInvLocs.UpdateCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' First placeholder is the new name and second the Original key, matching the two
            ' parameters in order.
            .CommandText = "UPDATE `invLocs` SET `locName` = ? WHERE `invLocsID` = ?"
            .Parameters.Add(New OleDbParameter("@locNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "locName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
        End With

        ' Creating the INSERT
        CreateOleDAInvLocs.InsertCommand = CreateOleDAInvLocs.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvLocs.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Only the name is inserted; the key comes from @@IDENTITY afterwards.
            .CommandText = "INSERT INTO `invLocs` (`locName`) VALUES (?)"
            .Parameters.Add(New OleDbParameter("@locNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "locName", DataRowVersion.Current, Nothing))
        End With


        ' Creating the DELETE command
        CreateOleDAInvLocs.DeleteCommand = CreateOleDAInvLocs.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvLocs.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Deletes by Original key alone, with no concurrency check.
            .CommandText = "DELETE FROM `invLocs` WHERE `invLocsID` = ?"
            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Adapter over invRooms ordered by RoomName with key-only UPDATE and DELETE;
    ''' HandleRoomsRowUpdated supplies keys for inserted rows.
    ''' </summary>
    Friend Function CreateOleDAinvRooms() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        CreateOleDAinvRooms = New OleDbDataAdapter("SELECT * FROM invRooms ORDER BY RoomName", _
                                                   STROLEDBCN)

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAinvRooms.TableMappings.Add("Table", "invRooms")
        theTable.ColumnMappings.Add("invRoomsID", "invRoomsID")
        theTable.ColumnMappings.Add("roomName", "roomName")

        'Begin Use of UPDATE and INSERT commands on viewlist
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as 
        'the SELECT command
        CreateOleDAinvRooms.UpdateCommand = CreateOleDAinvRooms.SelectCommand.Connection.CreateCommand
        'Creating the UPDATE
        With CreateOleDAinvRooms.UpdateCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' New name first and Original key second, matching the parameter order below.
            .CommandText = "UPDATE `invRooms` SET `roomName` = ? WHERE `invRoomsID` = ?"
            .Parameters.Add(New OleDbParameter("@roomNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "roomName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))

        End With

        'Creating the INSERT
        CreateOleDAinvRooms.InsertCommand = CreateOleDAinvRooms.SelectCommand.Connection.CreateCommand
        With CreateOleDAinvRooms.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' The key is left to the database and copied back by the handler.
            .CommandText = "INSERT INTO `invRooms` (`roomName`) VALUES (?)"
            .Parameters.Add(New OleDbParameter("@roomNameCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "roomName", DataRowVersion.Current, Nothing))
        End With

        ' Creating the DELETE command
        CreateOleDAinvRooms.DeleteCommand = CreateOleDAinvRooms.SelectCommand.Connection.CreateCommand
        With CreateOleDAinvRooms.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Key-only delete; edits made elsewhere do not block it.
            .CommandText = "DELETE FROM `invRooms` WHERE `invRoomsID` = ?"
            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Adapter over invPOS ordered by posName; it stores a name and a contactID per retailer, with
    ''' key-only UPDATE and DELETE.
    ''' </summary>
    Friend Function CreateOleDAInvPOS() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        CreateOleDAInvPOS = New OleDbDataAdapter("select * from invPOS ORDER BY posName", _
                                                 STROLEDBCN)

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter

        theTable = CreateOleDAInvPOS.TableMappings.Add("Table", "invPOS")
        '*************************************
        theTable.ColumnMappings.Add("invPosID", "invPosID")
        theTable.ColumnMappings.Add("posName", "posName")
        theTable.ColumnMappings.Add("contactID", "contactID")

        'Begin Use of UPDATE and INSERT commands 
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as 
        'the SELECT command
        CreateOleDAInvPOS.UpdateCommand = CreateOleDAInvPOS.SelectCommand.Connection.CreateCommand

        'Creating the UPDATE
        With CreateOleDAInvPOS.UpdateCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Two SET values then the key; the parameters below follow that order.
            .CommandText = "UPDATE `invPOS` SET `posName` = ?, `contactID` = ? " & _
                "WHERE `invPosID` = ?"
            .Parameters.Add(New OleDbParameter("@posNameCurrent", OleDbType.VarWChar, 35, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "posName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@contactIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "contactID", DataRowVersion.Current, Nothing))


            ' Original key, declared non-nullable, bound last to match the WHERE placeholder.
            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))

        End With

        'Creating the INSERT
        CreateOleDAInvPOS.InsertCommand = CreateOleDAInvPOS.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvPOS.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Name and contactID are inserted; the key is read back by HandlePOSRowUpdated.
            .CommandText = "INSERT INTO `invPOS` (`posName`, `contactID`) VALUES (?, ?)"
            .Parameters.Add(New OleDbParameter("@posNameCurrent", OleDbType.VarWChar, 35, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "posName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@contactIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "contactID", DataRowVersion.Current, Nothing))

        End With

        ' Creating the DELETE command
        CreateOleDAInvPOS.DeleteCommand = CreateOleDAInvPOS.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvPOS.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Key-only delete.
            .CommandText = "DELETE FROM `invPOS` WHERE `invPosID` = ?"
            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Adapter over invMfg ordered by mfgName; same shape as the retailer adapter, a name and a
    ''' contactID per row, with key-only UPDATE and DELETE.
    ''' </summary>
    Friend Function CreateOleDAInvMFG() As OleDbDataAdapter
        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping

        CreateOleDAInvMFG = New OleDbDataAdapter("select * from invMfg ORDER BY mfgName" _
                                                , STROLEDBCN)
        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter

        theTable = CreateOleDAInvMFG.TableMappings.Add("Table", "invMfg")
        '*************************************
        theTable.ColumnMappings.Add("invMfgID", "invMfgID")
        theTable.ColumnMappings.Add("mfgName", "mfgName")
        theTable.ColumnMappings.Add("contactID", "contactID")

        'Use the SelectCommand.Connection as the Prototype since we must use the same connection as 
        'the SELECT command
        CreateOleDAInvMFG.UpdateCommand = CreateOleDAInvMFG.SelectCommand.Connection.CreateCommand

        'Creating the UPDATE
        With CreateOleDAInvMFG.UpdateCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' mfgName and contactID first, then the Original key.
            .CommandText = "UPDATE `invMfg` SET `mfgName` = ?, `contactID` = ? " & _
                "WHERE `invMfgID` = ?"

            .Parameters.Add(New OleDbParameter("@mfgNameCurrent", OleDbType.VarWChar, 35, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "mfgName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@contactIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "contactID", DataRowVersion.Current, Nothing))

            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
        End With

        'Creating the INSERT
        CreateOleDAInvMFG.InsertCommand = CreateOleDAInvMFG.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvMFG.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' New manufacturer rows get their key from HandleMfgRowUpdated.
            .CommandText = "INSERT INTO `invMfg` (`mfgName`, `contactID`) VALUES (?, ?)"
            .Parameters.Add(New OleDbParameter("@mfgNameCurrent", OleDbType.VarWChar, 35, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "mfgName", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@contactIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "contactID", DataRowVersion.Current, Nothing))

        End With

        ' Creating the DELETE command
        CreateOleDAInvMFG.DeleteCommand = CreateOleDAInvMFG.SelectCommand.Connection.CreateCommand

        With CreateOleDAInvMFG.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Key-only delete with no concurrency check.
            .CommandText = "DELETE FROM `invMfg` WHERE `invMfgID` = ?"
            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
        End With
    End Function


    ''' <summary>
    ''' Same column mappings and optimistic UPDATE, INSERT and DELETE as the single-item adapter,
    ''' but the SELECT returns every invItem row with no parameter. No RowUpdated handler is
    ''' attached to it in ConnectDatabase, so rows it inserts keep whatever key value the DataTable
    ''' gave them.
    ''' </summary>
    Private Function CreateOleDAInvItem() As OleDbDataAdapter


        'This command creates an ole db data adapter with the one sql command and one with cmdtype=text
        Dim theTable As DataTableMapping
        ' No WHERE and no ORDER BY, so rows come back in whatever order the engine returns them.
        CreateOleDAInvItem = New OleDbDataAdapter("Select * from invItem", STROLEDBCN)

        ' Now we add the mapping of the columns under scrutiny
        ' At the same time we can decide here the name we will use to refer to the table and the
        ' columns in the adapter
        theTable = CreateOleDAInvItem.TableMappings.Add("Table", "invItem")
        theTable.ColumnMappings.Add("invItemID", "invItemID")
        theTable.ColumnMappings.Add("Description", "Description")
        theTable.ColumnMappings.Add("Model", "Model")
        theTable.ColumnMappings.Add("SerialNumber", "SerialNumber")
        theTable.ColumnMappings.Add("PurchPrice", "PurchPrice")
        theTable.ColumnMappings.Add("RepValue", "RepValue")
        theTable.ColumnMappings.Add("PurchDt", "PurchDt")
        theTable.ColumnMappings.Add("WarrantyDt", "WarrantyDt")
        theTable.ColumnMappings.Add("Notes", "Notes")
        theTable.ColumnMappings.Add("WrtyNotes", "WrtyNotes")
        theTable.ColumnMappings.Add("ItemState", "ItemState")
        theTable.ColumnMappings.Add("PictureURI", "PictureURI")
        theTable.ColumnMappings.Add("ReceiptURI", "ReceiptURI")
        theTable.ColumnMappings.Add("UPC", "UPC")
        theTable.ColumnMappings.Add("caseNum", "caseNum")
        theTable.ColumnMappings.Add("SlotNum", "SlotNum")
        theTable.ColumnMappings.Add("invTypesID", "invTypesID")
        theTable.ColumnMappings.Add("invCatsID", "invCatsID")
        theTable.ColumnMappings.Add("invLocsID", "invLocsID")
        theTable.ColumnMappings.Add("invRoomsID", "invRoomsID")
        theTable.ColumnMappings.Add("invMfgID", "invMfgID")
        theTable.ColumnMappings.Add("invPosID", "invPosID")
        'New Fields
        theTable.ColumnMappings.Add("RepValDt", "RepValDt")
        theTable.ColumnMappings.Add("newItem", "newItem")
        theTable.ColumnMappings.Add("tempPicture", "tempPicture")
        theTable.ColumnMappings.Add("Timestamp", "Timestamp")

        'Begin Use of UPDATE and INSERT commands on viewlist
        'Use the SelectCommand.Connection as the Prototype since we must use the same connection
        ' as the SELECT command
        CreateOleDAInvItem.UpdateCommand = CreateOleDAInvItem.SelectCommand.Connection.CreateCommand

        'Creating the UPDATE
        With CreateOleDAInvItem.UpdateCommand
            ' The command text and all 70 parameters repeat the single-item adapter's version in
            ' the same order; a change to one must be mirrored in the other.
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            .CommandText = "UPDATE `invItem` " & _
                "SET `Description` = ?, `Model` = ?, `SerialNumber` = ?, `PurchPrice` = ?, `RepValue` = ?, " & _
                "`PurchDt` = ?, `WarrantyDt` = ?, `Notes` = ?, `WrtyNotes` = ?, `ItemState` = ?, `PictureURI` = ?, " & _
                "`ReceiptURI` = ?, `UPC` = ?, `caseNum` = ?, `SlotNum` = ?, `invTypesID` = ?, `invCatsID` = ?, " & _
                "`invLocsID` = ?, `invRoomsID` = ?, `invMfgID` = ?, `invPosID` = ?, `RepValDt` = ?, `newItem` = ?, " & _
                "`tempPicture` = ?, `Timestamp` = ? " & _
                "WHERE `invItemID` = ? AND " & _
                "(`Description` = ? OR ((`Description` IS NULL) AND (? IS NULL))) AND " & _
                "(`Model` = ? OR ((`Model` IS NULL) AND (? IS NULL))) AND " & _
                "(`SerialNumber` = ? OR ((`SerialNumber` IS NULL) AND (? IS NULL))) AND " & _
                "(`PurchPrice` = ? OR ((`PurchPrice` IS NULL) AND (? IS NULL))) AND " & _
                "(`RepValue` = ? OR ((`RepValue` IS NULL) AND (? IS NULL))) AND " & _
                "(`PurchDt` = ? OR ((`PurchDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`WarrantyDt` = ? OR ((`WarrantyDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`ItemState` = ? OR ((`ItemState` IS NULL) AND (? IS NULL))) AND " & _
                "(`PictureURI` = ? OR ((`PictureURI` IS NULL) AND (? IS NULL))) AND " & _
                "(`ReceiptURI` = ? OR ((`ReceiptURI` IS NULL) AND (? IS NULL))) AND " & _
                "(`UPC` = ? OR ((`UPC` IS NULL) AND (? IS NULL))) AND " & _
                "(`caseNum` = ? OR ((`caseNum` IS NULL) AND (? IS NULL))) AND " & _
                "(`SlotNum` = ? OR ((`SlotNum` IS NULL) AND (? IS NULL))) AND " & _
                "(`invTypesID` = ? OR ((`invTypesID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invCatsID` = ? OR ((`invCatsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invLocsID` = ? OR ((`invLocsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invRoomsID` = ? OR ((`invRoomsID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invMfgID` = ? OR ((`invMfgID` IS NULL) AND (? IS NULL))) AND " & _
                "(`invPosID` = ? OR ((`invPosID` IS NULL) AND (? IS NULL))) AND " & _
                "(`RepValDt` = ? OR ((`RepValDt` IS NULL) AND (? IS NULL))) AND " & _
                "(`newItem` = ? OR ((`newItem` IS NULL) AND (? IS NULL))) AND " & _
                "(`Timestamp` = ? OR ((`Timestamp` IS NULL) AND (? IS NULL)))"

            .Parameters.Add(New OleDbParameter("@DescriptionCurrent", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@NotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Notes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WrtyNotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WrtyNotes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateCurrent", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCCurrent", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@tempPictureCurrent", OleDbType.LongVarBinary, 1073741823, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "tempPicture", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Current, Nothing))

            ' Original key, non-nullable, placed between the SET values and the compared pairs.
            .Parameters.Add(New OleDbParameter("@invItemIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invItemID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@DescriptionOriginal", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@DescriptionNullCheck", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ModelOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SerialNumberOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchPriceOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@RepValueOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@WarrantyDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ItemStateOriginal", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateNullCheck", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PictureURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ReceiptURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@UPCOriginal", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCNullCheck", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@caseNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SlotNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invCatsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))


            .Parameters.Add(New OleDbParameter("@RepValDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@newItemOriginal", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemNullCheck", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@TimestampOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))

        End With

        'Creating the INSERT
        CreateOleDAInvItem.InsertCommand = CreateOleDAInvItem.SelectCommand.Connection.CreateCommand

        With CreateOleDAInvItem.InsertCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' 25 placeholders in column order; invItemID is left to the database.
            .CommandText = "INSERT INTO `invItem` (`Description`, `Model`, `SerialNumber`, `PurchPrice`, `RepValue`, " & _
                           "`PurchDt`, `WarrantyDt`, `Notes`, `WrtyNotes`, `ItemState`, `PictureURI`, `ReceiptURI`, " & _
                           "`UPC`, `caseNum`, `SlotNum`, `invTypesID`, `invCatsID`, `invLocsID`, `invRoomsID`, `invMfgID`, `invPosID`" & _
                           ", `RepValDt`, `newItem`, `tempPicture`, `Timestamp`) " & _
                           "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            .Parameters.Add(New OleDbParameter("@DescriptionCurrent", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberCurrent", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueCurrent", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@NotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Notes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@WrtyNotesCurrent", OleDbType.LongVarWChar, 536870910, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WrtyNotes", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateCurrent", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURICurrent", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCCurrent", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDCurrent", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemCurrent", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@tempPictureCurrent", OleDbType.LongVarBinary, 1073741823, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "tempPicture", DataRowVersion.Current, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampCurrent", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Current, Nothing))

        End With

        ' Creating the DELETE command
        CreateOleDAInvItem.DeleteCommand = CreateOleDAInvItem.SelectCommand.Connection.CreateCommand
        With CreateOleDAInvItem.DeleteCommand
            .UpdatedRowSource = UpdateRowSource.None 'Default to None for efficiency
            ' Same 45-parameter optimistic delete as the single-item adapter.
            .CommandText = "DELETE FROM `invItem` " & _
                                "WHERE `invItemID` = ? AND " & _
                               "(`Description` = ? OR ((`Description` IS NULL) AND (? IS NULL))) AND " & _
                               "(`Model` = ? OR ((`Model` IS NULL) AND (? IS NULL))) AND " & _
                               "(`SerialNumber` = ? OR ((`SerialNumber` IS NULL) AND (? IS NULL))) AND " & _
                               "(`PurchPrice` = ? OR ((`PurchPrice` IS NULL) AND (? IS NULL))) AND " & _
                               "(`RepValue` = ? OR ((`RepValue` IS NULL) AND (? IS NULL))) AND " & _
                               "(`PurchDt` = ? OR ((`PurchDt` IS NULL) AND (? IS NULL))) AND " & _
                               "(`WarrantyDt` = ? OR ((`WarrantyDt` IS NULL) AND (? IS NULL))) AND " & _
                               "(`ItemState` = ? OR ((`ItemState` IS NULL) AND (? IS NULL))) AND " & _
                               "(`PictureURI` = ? OR ((`PictureURI` IS NULL) AND (? IS NULL))) AND " & _
                               "(`ReceiptURI` = ? OR ((`ReceiptURI` IS NULL) AND (? IS NULL))) AND " & _
                               "(`UPC` = ? OR ((`UPC` IS NULL) AND (? IS NULL))) AND " & _
                               "(`caseNum` = ? OR ((`caseNum` IS NULL) AND (? IS NULL))) AND " & _
                               "(`SlotNum` = ? OR ((`SlotNum` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invTypesID` = ? OR ((`invTypesID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invCatsID` = ? OR ((`invCatsID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invLocsID` = ? OR ((`invLocsID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invRoomsID` = ? OR ((`invRoomsID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invMfgID` = ? OR ((`invMfgID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`invPosID` = ? OR ((`invPosID` IS NULL) AND (? IS NULL))) AND " & _
                               "(`RepValDt` = ? OR ((`RepValDt` IS NULL) AND (? IS NULL))) AND " & _
                               "(`newItem` = ? OR ((`newItem` IS NULL) AND (? IS NULL))) AND " & _
                               "(`Timestamp` = ? OR ((`Timestamp` IS NULL) AND (? IS NULL)))"

            ' Parameter order must follow the WHERE text: key first, then each column's Original
            ' and NullCheck pair.
            .Parameters.Add(New OleDbParameter("@invItemIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "invItemID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@DescriptionOriginal", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@DescriptionNullCheck", OleDbType.VarWChar, 40, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Description", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ModelOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ModelNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Model", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SerialNumberOriginal", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SerialNumberNullCheck", OleDbType.VarWChar, 20, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "SerialNumber", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchPriceOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchPriceNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "PurchPrice", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@RepValueOriginal", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValueNullCheck", OleDbType.Currency, 8, ParameterDirection.Input, True, CType(19, Byte), CType(0, Byte), "RepValue", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PurchDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PurchDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PurchDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@WarrantyDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@WarrantyDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "WarrantyDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ItemStateOriginal", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ItemStateNullCheck", OleDbType.VarWChar, 1, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ItemState", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@PictureURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@PictureURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "PictureURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@ReceiptURIOriginal", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@ReceiptURINullCheck", OleDbType.VarWChar, 50, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "ReceiptURI", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@UPCOriginal", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@UPCNullCheck", OleDbType.VarWChar, 12, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "UPC", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@caseNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@caseNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "caseNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@SlotNumOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@SlotNumNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "SlotNum", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invTypesIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invTypesIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invTypesID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invCatsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invCatsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invCatsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invLocsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invLocsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invLocsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invRoomsIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invRoomsIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invRoomsID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invMfgIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invMfgIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invMfgID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@invPosIDOriginal", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@invPosIDNullCheck", OleDbType.Integer, 4, ParameterDirection.Input, True, CType(10, Byte), CType(0, Byte), "invPosID", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@RepValDtOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@RepValDtNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "RepValDt", DataRowVersion.Original, Nothing))

            .Parameters.Add(New OleDbParameter("@newItemOriginal", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@newItemNullCheck", OleDbType.Boolean, 2, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "newItem", DataRowVersion.Original, Nothing))


            .Parameters.Add(New OleDbParameter("@TimestampOriginal", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
            .Parameters.Add(New OleDbParameter("@TimestampNullCheck", OleDbType.Date, 8, ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "Timestamp", DataRowVersion.Original, Nothing))
        End With
    End Function

    ''' <summary>
    ''' Read-only adapter over the Reports1 query ordered by Description, with only a SelectCommand.
    ''' </summary>
    Private Function CreateOleDAReports1() As OleDbDataAdapter
        ' This command creates a read only order data adapter with one table and no primary key
        Dim theTable As DataTableMapping

        CreateOleDAReports1 = New OleDbDataAdapter("Select * from Reports1 order by Description", _
                  STROLEDBCN)
        ' Mapped into a DataTable named invItem, the same name DAMainView's results use.
        theTable = CreateOleDAReports1.TableMappings.Add("Table", "invItem")
        theTable.ColumnMappings.Add("Description", "Description")
        theTable.ColumnMappings.Add("Model", "Model")
        theTable.ColumnMappings.Add("SerialNumber", "SerialNumber")
        theTable.ColumnMappings.Add("PurchPrice", "PurchPrice")
        theTable.ColumnMappings.Add("RepValue", "RepValue")
        theTable.ColumnMappings.Add("PurchDt", "PurchDt")
        theTable.ColumnMappings.Add("WarrantyDt", "WarrantyDt")
        theTable.ColumnMappings.Add("Notes", "Notes")
        theTable.ColumnMappings.Add("typeName", "typeName")
        theTable.ColumnMappings.Add("locName", "locName")
        theTable.ColumnMappings.Add("RoomName", "RoomName")
        theTable.ColumnMappings.Add("mfgName", "mfgName")
        theTable.ColumnMappings.Add("posName", "posName")
        theTable.ColumnMappings.Add("invItemID", "invItemID")
        theTable.ColumnMappings.Add("PictureURI", "PictureURI")
        theTable.ColumnMappings.Add("ReceiptURI", "ReceiptURI")
        theTable.ColumnMappings.Add("invTypesID", "invTypesID")
        theTable.ColumnMappings.Add("invCatsID", "invCatsID")
        theTable.ColumnMappings.Add("invLocsID", "invLocsID")
        theTable.ColumnMappings.Add("invRoomsID", "invRoomsID")
        theTable.ColumnMappings.Add("invMfgID", "invMfgID")
        theTable.ColumnMappings.Add("invPosID", "invPosID")
    End Function

End Module
