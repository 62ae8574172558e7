Imports System.IO

''' <summary>
''' TreeView for choosing a folder: swInitialize lists the drives, each with a placeholder child so
''' it shows an expander. BeforeExpand swaps placeholders for the real subfolders only when a node
''' is opened, and AfterSelect records the choice in swDirName and swDirSelected.
''' </summary>
Public Class swDirPicker
    Inherits System.Windows.Forms.TreeView

    Private Enum ItemType
        Directory = 1
        File = 2
    End Enum

    ''' <summary>
    ''' Text of the placeholder child that gives an unopened node its expander.
    ''' </summary>
    Private Const DUMMY As String = "DUMMY"
    Private msDirName As String = ""
    Private mbDirSelected As Boolean = False

    ''' <summary>
    ''' Clears the tree and adds one untagged root node per drive string, each with a placeholder.
    ''' </summary>
    Public Sub swInitialize()
        Nodes.Clear()

        'Initialize the ongoing child
        Dim drive As String
        For Each drive In IO.Directory.GetLogicalDrives

            'Add a node for each drive on the computer
            Dim dndrive As TreeNode = Me.Nodes.Add(drive)

            'For all the drives, add a dummy node
            dndrive.Nodes.Add(DUMMY)
        Next
    End Sub

    ''' <summary>
    ''' Full path of the last selected folder, and "" until one is chosen.
    ''' </summary>
    Public ReadOnly Property swDirName() As String
        Get
            Return msDirName
        End Get
    End Property

    Public ReadOnly Property swDirSelected() As Boolean
        Get
            Return mbDirSelected
        End Get
    End Property

    Private Sub swDirPicker_BeforeExpand(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms. _
                                         TreeViewCancelEventArgs) _
                                         Handles MyBase.BeforeExpand

        ' Each expand clears the node and reads its children from disk again, so collapsing and
        ' reopening it refreshes the list. An IOException, such as a drive that is not ready,
        ' leaves the node empty without a message; other errors are shown.
        Try

            ' remove dummy child
            e.Node.Nodes.Clear()
            ' The choice is dropped only when the selected folder was among the nodes removed.
            If SelectedNode Is Nothing OrElse SelectedNode.TreeView Is Nothing Then mbDirSelected = False
            ' expand child nodes
            AddFolders(e.Node)

        Catch exIO As IOException
            Exit Sub

        Catch exOther As Exception
            MessageBox.Show(exOther.ToString, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one child per file, named by file name only and tagged File, under the path given by
    ''' nod.FullPath.
    ''' </summary>
    Private Sub AddFiles(ByVal nod As TreeNode)
        Dim sFile As String
        Dim fnode As TreeNode

        With nod
            For Each sFile In IO.Directory.GetFiles(nod.FullPath)
                fnode = nod.Nodes.Add(IO.Path.GetFileName(sFile))
                fnode.Tag = ItemType.File
            Next
        End With

    End Sub

    ''' <summary>
    ''' Children are named by folder name only, so NodePath rebuilds the disk path from the drive
    ''' root; each child gets a placeholder so it can be opened too.
    ''' </summary>
    Private Sub AddFolders(ByVal nod As TreeNode)

        Dim sDir As String
        Dim dnode As TreeNode

        With nod
            For Each sDir In IO.Directory.GetDirectories(NodePath(nod))
                dnode = nod.Nodes.Add(IO.Path.GetFileName(sDir))
                dnode.Tag = ItemType.Directory
                dnode.Nodes.Add(DUMMY)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Joins each folder name to its parent's path. FullPath would put PathSeparator after a drive
    ''' root that already ends in one, and "/\etc" is no folder under Mono.
    ''' </summary>
    Private Function NodePath(ByVal nod As TreeNode) As String
        If nod.Parent Is Nothing Then Return nod.Text
        Return IO.Path.Combine(NodePath(nod.Parent), nod.Text)
    End Function

    Private Sub swDirPicker_AfterSelect(ByVal sender As Object, ByVal e As System. _
                                        Windows.Forms.TreeViewEventArgs) _
                                        Handles MyBase.AfterSelect

        Dim dir As DirectoryInfo
        Dim drv As DirectoryInfo
        Dim ex As Exception

        Try
            With e.Node
                ' Drive roots have no Tag, and CType of Nothing to the enum gives 0, so they fall
                ' into Case Else.
                Select Case CType(.Tag, ItemType)
                    Case ItemType.File
                        ' N/A
                    Case ItemType.Directory
                        ' A folder node stores its full path and counts as selected.
                        dir = New DirectoryInfo(NodePath(e.Node))
                        msDirName = dir.FullName
                        mbDirSelected = True
                    Case Else
                        ' A drive root counts as selected unless its full name begins with a
                        ' colon; in "C:\" the colon is at 1, so it is selected.
                        drv = New DirectoryInfo(.FullPath)
                        msDirName = drv.FullName
                        If msDirName.IndexOf(":") = 0 Then
                            msDirName = ""
                            mbDirSelected = False
                        Else
                            mbDirSelected = True
                        End If
                End Select
            End With

        Catch ex
            ' An error is shown in a message box, and the values from the earlier selection are
            ' kept.
            MessageBox.Show(ex.Message, Me.Text)
        End Try

    End Sub

End Class
