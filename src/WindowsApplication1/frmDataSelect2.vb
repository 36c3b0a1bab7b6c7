''' <summary>
''' Lets the user pick a folder on a logical drive from a folder tree beside a list of that folder's
''' contents, and returns the chosen path through FilePath. The tree fills lazily: selecting a node
''' loads its direct subfolders and refills the list, and that AfterSelect handler also keeps the
''' path text box in step. ShowDialog builds the drive nodes, then walks a given path one segment at
''' a time by selecting tree nodes, so each step relies on the previous selection having loaded the
''' next level. The OK button copies the text box into FilePath.
''' </summary>
Public Class frmDataSelect2

    ''' <summary>
    ''' Created in Load with the list view and used only when a column header is clicked.
    ''' </summary>
    Private sorter As FileSorter
    Private _FilePath As String
    Public ReadOnly Property FilePath() As String
        Get
            Return _FilePath
        End Get
    End Property

    Private Sub frmDataSelect2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sorter = New FileSorter(Me.lvFolder)
    End Sub

    ''' <summary>
    ''' Both sides of the And are evaluated, so SelectedFile also runs for an empty path, returns
    ''' its default False and leaves _FilePath empty. Each successful step in SelectedFile fires
    ''' AfterSelect, which rewrites the text box. For "C:\Data\a.xls" the box ends as "C:\Data\" and
    ''' the file is only highlighted in the list, so _FilePath gets that folder path.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal FilePath As String) As System.Windows.Forms.DialogResult
        ShowDriveNodes()

        Me.txtFilePath.Text = FilePath
        _FilePath = ""
        If FilePath <> "" And SelectedFile(FilePath) = True Then
            _FilePath = Me.txtFilePath.Text
        End If
        Return MyBase.ShowDialog()
    End Function

    ' show drive letters (C:\, D:\, ...)
    Private Sub ShowDriveNodes()
        For Each drive As String In System.IO.Directory.GetLogicalDrives
            ' The node text drops the backslash ("C:\" becomes "C:"), so FullPath joins segments
            ' with single separators, as in "C:\Data".
            Dim TreeNode As New TreeNode(drive.Replace("\", ""), ItemImage.ClosedFolder, ItemImage.OpenedFolder)
            Me.tvFolders.Nodes.Add(TreeNode)
            If drive.Substring(0, 1) = "C" Then
                ' Selecting the C drive fires AfterSelect, which loads its subfolders and lists
                ' its contents. This node is also where DriveSelect starts searching.
                Me.tvFolders.SelectedNode = TreeNode
                TreeNode.Collapse()
            End If
        Next
    End Sub

    Private Sub AddSubNodes(ByVal ParentNode As TreeNode)
        Try
            '-- adds folders only- the files are shown in the ListView.
            Dim DirI As New IO.DirectoryInfo(ParentNode.FullPath & "\")
            For Each D As IO.DirectoryInfo In DirI.GetDirectories()
                Dim TreeNode As New TreeNode(D.Name, ItemImage.ClosedFolder, ItemImage.OpenedFolder)
                ParentNode.Nodes.Add(TreeNode)
            Next
        Catch ex As Exception
            '-- catch anything- the folder is red-flagged (marked for expansion) so it has subfolders. 
        End Try
    End Sub

    Private Sub ListFolderItems(ByVal FolderPath As String)
        ' Clearing happens before the Try, so a read that fails part way leaves only the entries
        ' added before the failure.
        Me.lvFolder.Items.Clear()
        Try
            '-- folders first, then the files with their icons and sizes; an unreadable folder lists nothing.
            Dim DirI As New IO.DirectoryInfo(FolderPath & "\")
            For Each D As IO.DirectoryInfo In DirI.GetDirectories()
                Me.lvFolder.Items.Add(D.Name, D.Name, ItemImage.ClosedFolder).SubItems.Add("")
            Next
            For Each F As IO.FileInfo In DirI.GetFiles()
                ' Item keys are the names, which FileSelect relies on to find an entry by name.
                Me.lvFolder.Items.Add(F.Name, F.Name, FileImage(F.Extension)).SubItems.Add(FileSize(F.Length))
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if the drive, every middle folder and the final name are found in turn.
    ''' The loop stops at the first miss.
    ''' </summary>
    Private Function SelectedFile(ByVal Path As String) As Boolean
        Dim FileNames() As String = Split(Path, "\", -1, CompareMethod.Text)
        If Path <> "" And FileNames.Length > 0 Then
            Dim i As Integer = 0
            Dim rslt As Boolean = True

            ' The last segment is looked up in the list: "C:\Data\Out\" splits into "C:", "Data",
            ' "Out", "", and the empty last one matches no item.
            While i < FileNames.Length And rslt = True
                If i = 0 Then
                    rslt = DriveSelect(FileNames(i))
                Else
                    If i = FileNames.Length - 1 Then
                        rslt = FileSelect(FileNames(i))
                    Else
                        rslt = FolderSelect(FileNames(i))
                    End If
                End If
                i += 1
            End While

            SelectedFile = rslt
        End If
    End Function

    ''' <summary>
    ''' Searches forward through sibling nodes from the current selection, so only that node and the
    ''' drives after it can match.
    ''' </summary>
    Private Function DriveSelect(ByVal Item As String) As Boolean
        Dim TreeNode As TreeNode = tvFolders.SelectedNode
        Try
            While IsNothing(TreeNode) = False AndAlso TreeNode.Text <> Item
                TreeNode = TreeNode.NextNode
            End While
            If IsNothing(TreeNode) = False Then
                tvFolders.SelectedNode = TreeNode
                DriveSelect = True
            Else
                DriveSelect = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            DriveSelect = False
        End Try
    End Function

    Private Function FolderSelect(ByVal Item As String) As Boolean
        Dim TreeNode As TreeNode = tvFolders.SelectedNode
        ' Children are loaded here only if the node has none yet. Normally AfterSelect has already
        ' loaded them.
        If TreeNode.GetNodeCount(False) = 0 Then
            AddSubNodes(TreeNode)
        End If

        TreeNode = TreeNode.FirstNode
        Try
            While IsNothing(TreeNode) = False AndAlso TreeNode.Text <> Item
                TreeNode = TreeNode.NextNode
            End While
            If IsNothing(TreeNode) = False Then
                tvFolders.SelectedNode = TreeNode
                FolderSelect = True
            Else
                FolderSelect = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            FolderSelect = False
        End Try
    End Function

    Private Function FileSelect(ByVal Target As String) As Boolean
        ' The string indexer looks up the item key set in ListFolderItems and gives Nothing when
        ' no item has that key.
        Dim item As ListViewItem = lvFolder.Items(Target)
        If IsNothing(item) = False Then
            item.Selected = True
            FileSelect = True
        Else
            FileSelect = False
        End If
    End Function

    Private Sub tvFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect
        If e.Node.GetNodeCount(False) = 0 Then
            '-- so only go to AddSubNodes one more time for each parent node
            AddSubNodes(e.Node)
        End If
        ListFolderItems(e.Node.FullPath)

        Me.StatusStrip1.Text = e.Node.FullPath
        ' The trailing backslash marks the path as a folder. ShowDialog and btnOK copy this text.
        Me.txtFilePath.Text = e.Node.FullPath & "\"
    End Sub

    ''' <summary>
    ''' Adds up sizes and file counts recursively over the whole subtree, starting from the
    ''' structure's zero values. Example: two files of 10 and 20 bytes plus one subfolder holding a
    ''' 5-byte file give Size 35, FileCount 3 and FolderCount 1. If a folder denies access, its
    ''' totals stop at what was summed before the exception.
    ''' </summary>
    Private Function GetFolderProperty(ByVal FolderName As String) As FolderProperty
        Dim DirI As New IO.DirectoryInfo(FolderName)
        '*****フォルダプロパティの構造体を宣言
        Dim myFolderProperty As FolderProperty

        Try
            For Each F As IO.FileInfo In DirI.GetFiles
                myFolderProperty.Size += F.Length
                myFolderProperty.FileCount += 1
            Next
            For Each D As IO.DirectoryInfo In DirI.GetDirectories
                Dim SubFolderProperty As FolderProperty
                SubFolderProperty = GetFolderProperty(D.FullName)
                '*****それぞれ加算します。（「1 + SubFolderProperty.FolderCount」の部分注意！）
                myFolderProperty.Size += SubFolderProperty.Size
                myFolderProperty.FileCount += SubFolderProperty.FileCount
                myFolderProperty.FolderCount += 1 + SubFolderProperty.FolderCount
            Next
        Catch ex As UnauthorizedAccessException
            ' ******フォルダが見えないとき処理など
        End Try
        Return myFolderProperty
    End Function

    Private Sub lvFolder_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFolder.ColumnClick
        ' Drawing is suspended while the sorter handles the clicked column, then resumed.
        Me.lvFolder.BeginUpdate()
        sorter.Execute(e.Column)
        Me.lvFolder.EndUpdate()
    End Sub

    Private Sub lvFolder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFolder.DoubleClick
        Dim image As ItemImage
        ' The item's image index tells folders apart from files.
        image = lvFolder.SelectedItems(0).ImageIndex
        Select Case image
            Case ItemImage.ClosedFolder, ItemImage.OpenedFolder
                '-- Find the selected subfolder in the selected node and set the selected node to that subfolder.
                Try
                    Dim TN As TreeNode = tvFolders.SelectedNode.FirstNode
                    While IsNothing(TN) = False AndAlso TN.Text <> lvFolder.SelectedItems(0).Text
                        TN = TN.NextNode
                    End While
                    ' Selecting the node fires AfterSelect, which reloads the list with the
                    ' subfolder's contents.
                    If IsNothing(TN) = False Then tvFolders.SelectedNode = TN
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            Case ItemImage.FileExcel, ItemImage.FileExcel07
        End Select

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Any non-empty text is accepted as the result, whether it came from tree navigation or
        ' from ShowDialog.
        If Me.txtFilePath.Text = "" Then
            MsgBox("Please Select Folder")
        Else
            _FilePath = Me.txtFilePath.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves _FilePath as ShowDialog set it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
