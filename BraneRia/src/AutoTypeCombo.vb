Option Explicit On
Option Strict On

Imports System.Collections
''' <summary>
''' Combo box that completes typed text from a sorted list of swCboItem held in marList, which is
''' also its DataSource; Validating raises swNewCboItemAdded for text that matches no item. Fill it
''' with swInitialize or swAddItem before use, so that the bound Items follow marList's order.
''' </summary>
Public Class AutoTypeCombo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Bound as DataSource, so an index in Items is also an index here; Validating relies on this
    ''' when it reads marList with a FindStringExact result.
    ''' </summary>
    Private marList As ArrayList = New ArrayList
    ''' <summary>
    ''' The part of Text the user actually typed; anything after it in Text is the completed tail
    ''' shown selected. It is reset on Enter.
    ''' </summary>
    Private mKeyBuffer As String
    ''' <summary>
    ''' Item that was selected when focus arrived; Escape, and empty text on Validating, put it
    ''' back.
    ''' </summary>
    Private mItemToSelectOnEscape As Object

    ''' <summary>
    ''' Raised from Validating with the trimmed text when no item matches it exactly; a handler can
    ''' then add it with swAddItem.
    ''' </summary>
    Public Event swNewCboItemAdded(ByVal ItemName As String)


    Private Sub AutoTypeCombo_Enter(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Enter
        mKeyBuffer = ""
        ' An empty combo opens its list on entry so the choices are visible.
        If me.Text = "" Then me.DroppedDown = True
        mItemToSelectOnEscape = me.SelectedItem
    End Sub

    Private Sub AutoTypeCombo_KeyPress(ByVal sender As Object, _
                                       ByVal e As _
                                       System.Windows.Forms.KeyPressEventArgs) _
                                       Handles MyBase.KeyPress


        Dim iPosStart As Integer
        Dim iIndex As Integer

        System.Windows.Forms.Application.DoEvents()
        ' Completion only works in the editable DropDown style; other styles keep the default key
        ' handling.
        If Me.DropDownStyle <> ComboBoxStyle.DropDown Then Exit Sub

        Select Case e.KeyChar
            ' Control characters other than Backspace (8), Escape (27) and 29 to 31 are swallowed,
            ' including Enter (13), as is anything above 127.
            Case Is < Chr(8), Chr(9) To Chr(26), Chr(28), Is > Chr(127)
                e.Handled = True
                Exit Sub

            Case Chr(29) To Chr(126) 'a character that is normally displayed

                ' On the first key the buffer becomes that character with the caret after it.
                ' Later keys keep only the text left of the caret and append the key, so typing
                ' over a selected tail replaces it; e.g. text "abc", caret 2, key "x" gives "abx"
                ' and caret 3.
                If mKeyBuffer = "" Then
                    mKeyBuffer = e.KeyChar
                    iPosStart = 1
                Else
                    Console.WriteLine("TextBox Value: " + me.Text)
                    mKeyBuffer = Text.Substring(0, SelectionStart) + _
                                 e.KeyChar
                    iPosStart = SelectionStart + 1
                End If

                ' FindString is a case-insensitive prefix search that returns the first matching
                ' index, or -1.
                iIndex = FindString(mKeyBuffer)
                If iIndex <> -1 Then
                    If DroppedDown = False Then DroppedDown = True
                    ' Selecting the match fills Text with its whole Display, and the selection
                    ' then covers what lies past the typed prefix; e.g. "ap" matching "Apple"
                    ' gives start 2, length 5 - 2 = 3, so "ple" is highlighted.
                    SelectedIndex = iIndex
                    SelectionStart = iPosStart
                    SelectionLength = Text.Length - mKeyBuffer.Length
                    Console.WriteLine(mKeyBuffer + ": Found")
                Else
                    ' With no match the list closes, the selection is dropped and Text becomes
                    ' exactly what was typed.
                    If DroppedDown = True Then DroppedDown = False
                    SelectedItem = Nothing
                    SelectedIndex = iIndex
                    Text = mKeyBuffer
                    Console.WriteLine(mKeyBuffer + ": Not found")
                End If
                ' Text has already been set, so Handled stops the control from inserting the key a
                ' second time.
                e.Handled = True
                ' FixCaps splits its strings at SelectionStart, so the caret must be set first;
                ' assigning Text moves the caret, so it is set again afterwards.
                SelectionStart = iPosStart
                Text = FixCaps(mKeyBuffer, Text)
                SelectionStart = iPosStart
                Console.WriteLine("Ascii Value: " & CStr(AscW(e.KeyChar)))


            Case Chr(8) 'Backspace
                ' When a completed tail is selected, Backspace removes only that tail: the match
                ' is dropped and Text goes back to the typed buffer, with the caret at its end.
                If SelectionLength > 0 Then
                    iPosStart = SelectionStart + 1
                    If DroppedDown = True Then DroppedDown = False
                    SelectedItem = Nothing
                    SelectedIndex = -1
                    Text = mKeyBuffer
                    SelectionStart = mKeyBuffer.Length
                    e.Handled = True
                Else
                    iPosStart = SelectionStart
                End If

                ' The buffer is rebuilt from the buffer left of the caret plus Text right of it.
                ' If the caret lies past the buffer, the extra Text is appended instead. Text is
                ' then reset to the result.
                iPosStart = SelectionStart
                If SelectionStart > mKeyBuffer.Length Then
                    mKeyBuffer = mKeyBuffer + Text.Substring(mKeyBuffer.Length, _
                                 Text.Length - mKeyBuffer.Length)
                Else
                    mKeyBuffer = mKeyBuffer.Substring(0, SelectionStart) + _
                    Text.Substring(SelectionStart, Text.Length - SelectionStart)
                End If
                If DroppedDown = True Then DroppedDown = False
                SelectedItem = Nothing
                SelectedIndex = -1
                Text = mKeyBuffer
                SelectionStart = iPosStart

            Case Chr(27) 'Escape
                ' Escape restores the item from entry and selects all of its text.
                SelectedItem = mItemToSelectOnEscape
                SelectionStart = 0
                SelectAll()
        End Select

    End Sub


    Private Sub AutoTypeCombo_Validating(ByVal sender As Object, _
                                         ByVal e As System.ComponentModel. _
                                         CancelEventArgs) Handles _
                                         MyBase.Validating


        Dim sValue As String
        Dim iIndex As Integer

        ' Exit if combo empty, leave value unchanged
        sValue = Text
        sValue = Trim(sValue)
        ' Empty or blank text restores the item from entry instead of leaving the combo empty.
        If sValue = "" Then
            SelectedItem = mItemToSelectOnEscape
            Exit Sub
        End If

        ' Look for exact match to text
        iIndex = FindStringExact(sValue)
        ' No exact match (FindStringExact ignores case): the selection is cleared, the trimmed
        ' text is kept and the event is raised. Validation is never cancelled.
        If iIndex < 0 Then
            ' no exact match
            SelectedIndex = -1
            Me.SelectedItem = Nothing
            Text = sValue                           'restore text, then
            RaiseEvent swNewCboItemAdded(sValue)     ' new item added?
        Else
            ' combo text found
            If DroppedDown = True Then DroppedDown = False
            ' This works only because Items is bound to marList in the same order.
            SelectedItem = marList(iIndex)
            SelectedIndex = iIndex
            Application.DoEvents()
        End If
    End Sub

    Private Sub AutoTypeCombo_DropDown(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles MyBase.DropDown
        ' Opening the list in DropDown style clears the current selection first.
        If Me.DropDownStyle = ComboBoxStyle.DropDown Then
            SelectedItem = Nothing
            SelectedIndex = -1
        End If
    End Sub

    '=====================================================================

    Public Sub swClear()
        ' Empty the combo
        '—————————————————————————————————————————
        DataSource = Nothing
        marList.Clear()
        Items.Clear()
    End Sub

    ''' <summary>
    ''' Appends to whatever marList already holds, so call swClear first for a fresh list. Every
    ''' element must be a swCboItem, or the sort throws.
    ''' </summary>
    Public Sub swInitialize(ByVal arList As ArrayList)
        ' Add a list of items to the combo
        '—————————————————————————————————————————
        marList.AddRange(arList)

        ' Sort the list by the Display value
        marList.Sort(New CompareCboItems)

        ' Create the combo and add some items. marList is the same list on a second call, so it
        ' is unbound first to be bound afresh.
        DataSource = Nothing
        DisplayMember = "Display"
        ' These name swCboItem properties; binding happens when DataSource is set on the next
        ' line.
        ValueMember = "Value"
        DataSource = marList
    End Sub

    ''' <summary>
    ''' Unbinds, adds, re-sorts and rebinds, so the new item takes its sorted place. Returns the
    ''' index of the first item whose Display matches exactly, ignoring case; e.g. adding "Beta" to
    ''' Alpha, Gamma returns 1.
    ''' </summary>
    Public Function swAddItem(ByVal arItem As swCboItem) As Integer
        ' Add a new item to the internal list, returns the index
        '—————————————————————————————————————————
        DataSource = Nothing
        marList.Add(arItem)

        ' Sort the list again

        marList.Sort(New CompareCboItems)
        Items.Clear()
        Me.DataBindings.Clear()
        DataSource = marList
        DisplayMember = "Display"
        ValueMember = "Value"
        SelectedIndex = FindStringExact(arItem.Display)
        Console.WriteLine("Found: " & arItem.Display.ToString + "= " _
                                    & SelectedIndex.ToString)
        Return SelectedIndex
    End Function

    ''' <summary>
    ''' Scans Items in order and selects the first item whose Value equals KeyValue. Returns False,
    ''' leaving the selection unchanged, if none does.
    ''' </summary>
    Public Function swSelectValue(ByVal KeyValue As String) As Boolean
        ' Searches for, and selects a value
        '—————————————————————————————————————————
        Dim sValue As swCboItem
        For Each sValue In Items
            If sValue.Value = KeyValue Then
                SelectedItem = sValue
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Joins the buffer left of SelectionStart with cboText right of it, so the typed prefix keeps
    ''' its case; e.g. buffer "ap" over "Apple" with caret 2 gives "ap" + "ple" = "apple".
    ''' SelectionStart must not exceed the buffer's length.
    ''' </summary>
    Private Function FixCaps(ByVal KeyBuffer As String, ByVal cboText As String) _
                              As String
        Dim CapString, rightString As String

        ' An empty buffer takes the combo text, so the whole left part comes from Text.
        If KeyBuffer = "" And cboText.Length > 0 Then KeyBuffer = cboText

        If Me.SelectionStart > 0 Then
            CapString = KeyBuffer.Substring(0, SelectionStart)
        Else
            capString = ""
        End If

        If Me.SelectionStart < cboText.Length Then
            rightString = cboText.Substring(Me.SelectionStart, _
                                             cboText.Length - Me.SelectionStart)
        Else
            rightString = ""
        End If
        Return CapString + rightString
    End Function


End Class
