' Runs xUnit facts against the BraneRia controls and helpers, each building its control, showing
' it and checking what it does. Picture writes a blank PNG of a given size for the thumbnail and
' viewer tests. ShowOnForm puts controls on a shown form and pumps the message queue so their
' handles exist. Key feeds one character through the protected OnKeyPress by reflection, and
' RoomCombo gives an AutoTypeCombo already loaded with three rooms. The assembly attribute turns
' off xUnit's parallel runs, so the forms and the Application.DoEvents calls of different tests
' never overlap.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each BraneRia part at its job, on shown forms (run under xvfb-run), then the faults found in the
''' rules those jobs rest on.
''' </summary>
Public Class BraneRiaTests

    ''' <summary>
    ''' The file name carries the size, so every call for the same size writes over one file; for
    ''' example, Picture(800, 400) gives BraneRiaTests800x400.png in the temp folder.
    ''' </summary>
    Private Shared Function Picture(ByVal Width As Integer, ByVal Height As Integer) As String
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "BraneRiaTests" & Width & "x" & Height & ".png")
        Using b As New Bitmap(Width, Height)
            b.Save(FileName)
        End Using
        Return FileName
    End Function

    Private Shared Sub ShowOnForm(ByVal ParamArray Controls() As Control)
        Dim f As New Form
        ' Several controls can be given at once; their order sets the tab order, and so which one
        ' the form focuses first.
        f.Controls.AddRange(Controls)
        f.Show()
        Application.DoEvents()
    End Sub

    ' Sends one typed character through the control's KeyPress handling; True when it was refused.
    Private Shared Function Key(ByVal ctl As Control, ByVal KeyChar As Char) As Boolean
        Dim e As New KeyPressEventArgs(KeyChar)
        ' OnKeyPress is protected, so it is reached by reflection; the control's own handler runs
        ' and sets e.Handled to refuse the key.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {e})
        Return e.Handled
    End Function

    Private Shared Function RoomCombo() As AutoTypeCombo
        Dim c As New AutoTypeCombo
        ShowOnForm(c)
        ' The items go in unsorted, and one display name is lower case, to check that the list
        ' sorts them by name regardless of case.
        c.swInitialize(New ArrayList From {New swCboItem("Kitchen", "KI"), New swCboItem("garage", "GA"), New swCboItem("Attic", "AT")})
        Return c
    End Function

    <Fact>
    Public Sub StandardKeyIsTheSameForTheSameNameOfTheAskedLengthInDigitsAndCapitals()
        ' A new DepGen is built for each call, so matching keys show that the key follows from the
        ' arguments alone.
        Dim k As String = New DepGen().StandardKey("HomeStuff", 1234, 16)
        Assert.Equal(k, New DepGen().StandardKey("HomeStuff", 1234, 16))
        Assert.Matches("^[0-9A-Z]{16}$", k)
        Assert.NotEqual(k, New DepGen().StandardKey("HomeStuffs", 1234, 16))
    End Sub

    <Fact>
    Public Sub AutoTypeComboCompletesSelectsByValueRaisesForNewTextAndClears()
        Dim c As AutoTypeCombo = RoomCombo()
        Assert.Equal({"Attic", "garage", "Kitchen"}, c.Items.Cast(Of swCboItem).Select(Function(i) i.Display))
        c.Focus()
        ' Typing "g" and then "a" should complete to the only name starting "ga", with the untyped
        ' rest, "rage", left selected so the next key replaces it.
        Key(c, "g"c)
        Key(c, "a"c)
        Assert.Equal("garage", c.Text)
        Assert.Equal("rage", c.SelectedText)
        Dim NewItem As String = Nothing
        AddHandler c.swNewCboItemAdded, Sub(ItemName) NewItem = ItemName
        c.Text = " Cellar "
        ' OnValidating is invoked directly by reflection; the handler is expected to report the
        ' text with its spaces trimmed, " Cellar " giving "Cellar".
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {New ComponentModel.CancelEventArgs})
        Assert.Equal("Cellar", NewItem)
        Assert.True(c.swSelectValue("KI"))
        Assert.Equal("Kitchen", c.Text)
        ' A second swInitialize is expected to add to the items already there rather than replace
        ' them, keeping the list sorted: Bedroom falls between Attic and garage.
        c.swInitialize(New ArrayList From {New swCboItem("Bedroom", "BE")})
        Assert.Equal({"Attic", "Bedroom", "garage", "Kitchen"}, c.Items.Cast(Of swCboItem).Select(Function(i) i.Display))
        c.swClear()
        Assert.Empty(c.Items)
    End Sub

    <Fact>
    Public Sub MoneyBoxTakesDigitsAndOnePeriodAndReadsBackItsAmount()
        Dim m As New mnyTextBox
        ShowOnForm(m)
        m.Value = 1234.5D
        Assert.Equal(1234.5D, m.Value)
        For Each NoNumber As String In {"", "."}
            m.Text = NoNumber
            Assert.Equal(0D, m.Value)
        Next
        m.Text = "12"
        ' Or, not OrElse, so all three keys are sent even if one is refused; ChrW(8) is backspace,
        ' which must pass.
        Assert.False(Key(m, "5"c) Or Key(m, "."c) Or Key(m, ChrW(8)))
        Assert.True(Key(m, "a"c))
        m.Text = "12.5"
        ' The text already holds one period, so a second is refused.
        Assert.True(Key(m, "."c))
    End Sub

    <Fact>
    Public Sub DateBoxTakesDigitsAndTwoSlashesUpToTenCharactersAndReadsBackItsDate()
        Dim d As New swDateBox
        ShowOnForm(d)
        d.Value = #3/4/2025#
        Assert.Equal(#3/4/2025#, d.Value)
        d.Text = "3/4"
        ' "3/4" holds one slash, so a second slash and a digit are taken, but a dash never is.
        Assert.False(Key(d, "/"c) Or Key(d, "2"c))
        Assert.True(Key(d, "-"c))
        d.Text = "3/4/"
        Assert.True(Key(d, "/"c))
        d.Text = "03/04/2025"
        ' "03/04/2025" is already ten characters, so even a digit is refused.
        Assert.True(Key(d, "1"c))
    End Sub

    <Fact>
    Public Sub PictureViewerZoomsInStepsFitsTheScreenAndResets()
        Dim v As New swPictView(Picture(800, 400))
        v.Show()
        Application.DoEvents()
        Dim Start As Size = v.Size
        Dim PictBox As Control = v.Controls.Find("PictBox", True)(0)
        Dim Click As Action(Of String) = Sub(Name) CType(v.Controls.Find(Name, True)(0), Button).PerformClick()
        ' One step adds a tenth of each side, rounded by CInt; a 500 by 300 window would become
        ' 550 by 330.
        Dim OneStep As New Size(Start.Width + CInt(Start.Width / 10), Start.Height + CInt(Start.Height / 10))
        Click("btnBigger")
        Assert.Equal(OneStep, v.Size)
        ' The picture is 800 by 400, so the box must stay twice as wide as it is high, within two
        ' pixels for rounding.
        Assert.InRange(PictBox.Width - 2 * PictBox.Height, -2, 2)
        Click("btnBigger")
        ' A step up followed by a step down must land back on the size one step up, not drift by
        ' rounding.
        Click("btnSmaller")
        Assert.Equal(OneStep, v.Size)
        Click("btnFitScreen")
        Assert.True(Screen.PrimaryScreen.Bounds.Contains(v.Bounds))
        Assert.Equal(SystemInformation.PrimaryMonitorMaximizedWindowSize.Height - 9, v.Height)
        Click("btnReset")
        Assert.Equal(Start, v.Size)
        v.Close()
    End Sub

    <Fact>
    Public Sub DirPickerChoosesAFolderFromTheTreeOfDrives()
        ' CreateDirectory returns the folder even when it already exists from an earlier run.
        Dim Chosen As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BraneRiaTests")).FullName
        Dim p As New swDirPicker
        ShowOnForm(p)
        p.swInitialize()
        Dim Node As TreeNode = p.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = Path.GetPathRoot(Chosen))
        ' The part of the path after the drive root is walked one folder at a time; each node is
        ' expanded before its children are searched, since the tree fills a node's children when
        ' it is expanded.
        For Each Part As String In Chosen.Substring(Node.Text.Length).Split(Path.DirectorySeparatorChar)
            Node.Expand()
            Node = Node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = Part)
        Next
        p.SelectedNode = Node
        Node.Expand()
        Assert.True(p.swDirSelected)
        Assert.Equal(Chosen, p.swDirName)
    End Sub

    <Fact>
    Public Sub ThumbnailKeepsTheAspectWithinTheBoxAndNeverEnlarges()
        Dim u As New swUtilities
        ' 800 by 600 in a 200 by 200 box: the width limits, scale 0.25, giving 200 by 150; turned
        ' upright it gives 150 by 200.
        Assert.Equal(New Size(200, 150), u.GenThumbNail(Picture(800, 600), 200, 200).Size)
        Assert.Equal(New Size(150, 200), u.GenThumbNail(Picture(600, 800), 200, 200).Size)
        ' A picture smaller than the box keeps its own size.
        Assert.Equal(New Size(50, 40), u.GenThumbNail(Picture(50, 40), 200, 200).Size)
    End Sub

    ' Faults found in the rules the jobs rest on.

    <Fact>
    Public Sub ThumbnailFitsABoxOfAnotherShapeThanThePicture()
        ' 400 by 300 in a 200 by 100 box: the height limits, scale one third, so the width is 400
        ' / 3, about 133, giving 133 by 100.
        Assert.Equal(New Size(133, 100), New swUtilities().GenThumbNail(Picture(400, 300), 200, 100).Size)
    End Sub

    <Fact>
    Public Sub AutoTypeComboTakesKeysAfterTheCaretIsMovedPastTheCompletion()
        Dim c As AutoTypeCombo = RoomCombo()
        Key(c, "g"c)
        ' Moving the caret to the end drops the selected completion, so the next key appends:
        ' "garage" then "s" gives "garages".
        c.SelectionStart = c.Text.Length
        Key(c, "s"c)
        Assert.Equal("garages", c.Text)
    End Sub

    <Fact>
    Public Sub DateAndMoneyBoxesLetTypingReplaceTheTextSelectedOnEntry()
        Dim d As New swDateBox With {.Text = "03/04/2025"}
        Dim m As New mnyTextBox With {.Text = "12.50"}
        ' The plain TextBox comes first and takes the form's focus, so focusing d afterwards is an
        ' entry, which should select all ten characters of its date.
        ShowOnForm(New TextBox, d, m)
        d.Focus()
        Assert.Equal(10, d.SelectionLength)
        Assert.False(Key(d, "1"c) Or Key(d, "/"c))
        m.Focus()
        Assert.False(Key(m, "."c))
    End Sub

End Class
