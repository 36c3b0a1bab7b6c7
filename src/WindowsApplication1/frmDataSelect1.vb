' Lets the user pick a CSV or Excel data file, and for Excel a sheet, through a drive and folder
' tree, a folder item list and a sheet list. The tree grows on demand: ShowDriveNodes adds one
' root per drive, and each tree selection adds that folder's subfolders once and refills lvFolder.
' Clicking a file runs lvSheets_Setup, which sets _Type from the item's image and, for Excel,
' fills lvSheets; picking a sheet copies its name into txtSheetName. ShowDialog(FilePath,
' SheetName) prefills the text boxes and walks the tree and list to the given path before showing
' the form. btnOK_Click takes the type from the path's extension, validates, and closes with OK,
' leaving the result in FilePath, SheetName and Type.
Partial Public Class frmDataSelect1

    ''' <summary>
    ''' Created in Load around lvFolder and used only by the column-click handler to reorder the
    ''' list.
    ''' </summary>
    Private sorter As FileSorter
    Private _FilePath As String
    Public ReadOnly Property FilePath() As String
        Get
            Return _FilePath
        End Get
    End Property
    Private _SheetName As String
    Public ReadOnly Property SheetName() As String
        Get
            Return _SheetName
        End Get
    End Property
    ''' <summary>
    ''' Set from the clicked item's image in lvSheets_Setup and overwritten from the file extension
    ''' in btnOK_Click; ListSheetItems reads it to choose which workbook reader to use.
    ''' </summary>
    Private _Type As DataType

    Public ReadOnly Property Type() As DataType
        Get
            Return _Type
        End Get
    End Property
    Private Sub frmDataSelect1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sorter = New FileSorter(lvFolder)
        _FilePath = ""
        _SheetName = ""
        _Type = DataType.Invalid
    End Sub
    ''' <summary>
    ''' The prefilled values reach the result fields only when SelectedFile finds the drive, every
    ''' folder and the file; otherwise only the text boxes hold them.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal FilePath As String, ByVal SheetName As String) As System.Windows.Forms.DialogResult
        ShowDriveNodes()

        txtFilePath.Text = FilePath
        txtSheetName.Text = SheetName
        If FilePath <> "" And SelectedFile(FilePath) Then
            _FilePath = txtFilePath.Text
            _SheetName = txtSheetName.Text
        End If
        Return MyBase.ShowDialog

    End Function

    Private Sub ShowDriveNodes()

        ' Each drive string such as "C:\" loses its backslash, so node texts join through FullPath
        ' into paths like "C:\data".
        Dim strDisks() As String = System.IO.Directory.GetLogicalDrives
        Dim nodeCurrent As TreeNode
        Dim strDisk As String

        Dim i As Integer
        For i = 0 To strDisks.Length - 1
            strDisk = strDisks(i)

            nodeCurrent = New TreeNode(strDisk.Replace("\", ""), ItemImage.ClosedFolder, ItemImage.OpenedFolder)
            tvFolders.Nodes.Add(nodeCurrent)
            ' Selecting drive C raises AfterSelect, which loads its subfolders and lists its
            ' items; DriveSelect later starts its search from this node.
            If strDisk.Substring(0, 1) = "C" Then
                tvFolders.SelectedNode = nodeCurrent
                nodeCurrent.Collapse()
            End If
        Next i
    End Sub ' ShowDriveNodes
    '''==================================================================
    ''' <summary>
    ''' Subnode追加
    ''' </summary>
    ''' <param name="ParentNode">Parent Node</param>
    '''==================================================================
    Private Sub AddSubNodes(ByVal ParentNode As TreeNode)
        ' Any exception, such as a denied folder, is swallowed and leaves the node without
        ' children. Because callers add subnodes only when the count is zero, the folder is tried
        ' again on its next selection.
        Try
            Dim nodeNew As TreeNode
            ' The trailing backslash turns a drive root "C:" into "C:\", so the root directory is
            ' listed.
            Dim dir As New System.IO.DirectoryInfo(ParentNode.FullPath & "\")

            For Each di As System.IO.DirectoryInfo In dir.GetDirectories
                nodeNew = New TreeNode(di.Name, ItemImage.ClosedFolder, ItemImage.OpenedFolder)
                ParentNode.Nodes.Add(nodeNew)
            Next
        Catch exp As Exception
        End Try
    End Sub ' AddSubNodes
    '''==================================================================
    ''' <summary>
    ''' フォルダ内のアイテム表示
    ''' </summary>
    ''' <param name="FolderPath">フォルダパス</param>
    '''==================================================================
    Private Sub ListFolderItems(ByVal FolderPath As String)
        ' BeginUpdate and EndUpdate stop the list from redrawing once per added item.
        lvFolder.BeginUpdate()
        lvFolder.Items.Clear()
        ' As in AddSubNodes, an unreadable folder leaves the list empty.
        Try
            Dim li As ListViewItem
            Dim dir As New System.IO.DirectoryInfo(FolderPath & "\")

            For Each di As System.IO.DirectoryInfo In dir.GetDirectories
                li = lvFolder.Items.Add(di.Name, di.Name, ItemImage.ClosedFolder)
                ' Folders get an empty second column so they line up with files, whose second
                ' column holds the formatted size.
                li.SubItems.Add("")
            Next
            For Each fi As System.IO.FileInfo In dir.GetFiles
                ' Key and text are both the file name; FileSelect finds the item by this key.
                li = lvFolder.Items.Add(fi.Name, fi.Name, FileImage(fi.Extension))
                li.SubItems.Add(FileSize(fi.Length))
            Next
        Catch exp As Exception
        End Try
        lvFolder.EndUpdate()
    End Sub ' ListFolderItems
    '''==================================================================
    ''' <summary>
    ''' ファイル選択
    ''' </summary>
    ''' <param name="Path">ファイルパス</param>
    ''' <returns>True 成功</returns>
    '''==================================================================
    Private Function SelectedFile(ByVal Path As String) As Boolean
        ' A path such as "C:\data\a.csv" splits into "C:", "data" and "a.csv". The first segment
        ' picks a drive, the middle ones walk down the tree and the last selects the file in the
        ' list. Navigation stops at the first segment that cannot be found.
        Dim str() As String = Split(Path, "\", -1, CompareMethod.Text)
        ' Starts False so an empty path returns False without navigating.
        SelectedFile = False
        If Path <> "" And str.Length > 0 Then
            Dim i As Integer
            SelectedFile = True
            i = 0
            ' The loop stops at the first segment whose lookup fails, and that False becomes the
            ' result.
            Do While i < str.Length And SelectedFile = True
                If i = 0 Then
                    SelectedFile = DriveSelect(str(i))
                Else
                    If i = str.Length - 1 Then
                        ' The last segment is looked up in lvFolder, which the preceding folder
                        ' selection filled through AfterSelect.
                        SelectedFile = FileSelect(str(i))
                    Else
                        SelectedFile = FolderSelect(str(i))
                    End If
                End If
                i = i + 1
            Loop
        End If
    End Function
    '''==================================================================
    ''' <summary>
    ''' ドライブ選択
    ''' </summary>
    ''' <param name="Item">アイテム名</param>
    ''' <returns>True 成功</returns>
    '''==================================================================
    Private Function DriveSelect(ByVal Item As String) As Boolean
        Dim nodeCurrent As System.Windows.Forms.TreeNode
        nodeCurrent = tvFolders.SelectedNode
        Try
            ' Walks forward through later siblings of the selected node by NextNode until a node's
            ' text equals the segment, e.g. "D:".
            Do While Not IsNothing(nodeCurrent) AndAlso nodeCurrent.Text <> Item
                nodeCurrent = nodeCurrent.NextNode
            Loop
            If Not IsNothing(nodeCurrent) Then
                ' Setting SelectedNode raises AfterSelect, which loads subfolders and lists items;
                ' FolderSelect and FileSelect rely on this.
                tvFolders.SelectedNode = nodeCurrent
                DriveSelect = True
            Else
                DriveSelect = False
            End If
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Exclamation)
            DriveSelect = False
        End Try

    End Function
    '''==================================================================
    ''' <summary>
    ''' フォルダ選択
    ''' </summary>
    ''' <param name="Item">アイテム名</param>
    ''' <returns>True 成功</returns>
    '''==================================================================
    Private Function FolderSelect(ByVal Item As String) As Boolean
        Dim nodeCurrent As TreeNode = tvFolders.SelectedNode
        ' Loads children if none are present so the search below has nodes to compare.
        If nodeCurrent.GetNodeCount(False) = 0 Then
            AddSubNodes(nodeCurrent)
        End If
        nodeCurrent = nodeCurrent.FirstNode
        Try
            Do While Not IsNothing(nodeCurrent) AndAlso nodeCurrent.Text <> Item
                nodeCurrent = nodeCurrent.NextNode
            Loop
            If Not IsNothing(nodeCurrent) Then
                ' As in DriveSelect, this selection refills lvFolder for the next segment.
                tvFolders.SelectedNode = nodeCurrent
                FolderSelect = True
            Else
                FolderSelect = False
            End If
        Catch e As Exception
            FolderSelect = False
        End Try

    End Function
    '''==================================================================
    ''' <summary>
    ''' ファイル選択
    ''' </summary>
    ''' <param name="Target">アイテム名</param>
    ''' <returns>True 成功</returns>
    '''==================================================================
    Private Function FileSelect(ByVal Target As String) As Boolean
        Dim lvi As ListViewItem
        ' Items(key) gives Nothing when no item has that key, which yields False.
        lvi = lvFolder.Items(Target)
        If Not IsNothing(lvi) Then
            lvi.Selected = True
            FileSelect = True
        Else
            FileSelect = False
        End If
    End Function
    '''==================================================================
    ''' <summary>
    ''' Node選択
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">イベント変数</param>
    '''==================================================================
    Private Sub tvFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect

        ' Get the node's subnodes.
        If e.Node.GetNodeCount(False) = 0 Then AddSubNodes(e.Node)
        ' List the directory's items and display the path.
        ListFolderItems(e.Node.FullPath)

        ' Shows the full path of the selected folder, e.g. "C:\data".
        StatusStrip1.Text = e.Node.FullPath
    End Sub
    ''' <summary>
    ''' Sums recursively: a folder with files of 10 and 20 bytes and one subfolder holding a 5-byte
    ''' file returns Size 35, FileCount 3, FolderCount 1. FolderCount adds each subfolder plus
    ''' everything under it.
    ''' </summary>
    Private Function GetFolderProperty(ByVal FolderName As String) As FolderProperty
        Dim ret As FolderProperty
        Dim DirInfo As New IO.DirectoryInfo(FolderName)

        ' An access denial ends the walk for this folder, and the totals gathered so far are still
        ' returned.
        Try
            Dim fi As IO.FileInfo
            For Each fi In DirInfo.GetFiles
                ret.Size += fi.Length
                ret.FileCount += 1
            Next fi
            Dim di As IO.DirectoryInfo
            For Each di In DirInfo.GetDirectories
                Dim cr As FolderProperty = GetFolderProperty(di.FullName)
                ret.Size += cr.Size
                ret.FileCount += cr.FileCount
                ret.FolderCount += 1 + cr.FolderCount
            Next di
        Catch ex As UnauthorizedAccessException

        End Try
        Return ret
    End Function
    '''==================================================================
    ''' <summary>
    ''' フォルダ／ファイルクリック
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">イベント引数</param>
    '''==================================================================
    Private Sub lvFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFolder.Click
        ' A single click is enough to classify the item and, for Excel, list its sheets.
        lvSheets_Setup()
    End Sub
    '''==================================================================
    ''' <summary>
    ''' カラムをクリック
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">イベント引数</param>
    '''==================================================================
    Private Sub lvFolder_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFolder.ColumnClick
        lvFolder.BeginUpdate()
        ' Redraw is suspended while the items are reordered by the clicked column's index.
        sorter.Execute(e.Column)
        lvFolder.EndUpdate()
    End Sub
    '''==================================================================
    ''' <summary>
    ''' フォルダ／ファイルダブルクリック
    ''' </summary>
    ''' <param name="sender">呼出し元</param>
    ''' <param name="e">イベント引数</param>
    '''==================================================================
    Private Sub lvFolder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFolder.DoubleClick
        Dim image As ItemImage
        ' The item's image index tells folders from each file kind.
        image = lvFolder.SelectedItems(0).ImageIndex
        Select Case image
            Case ItemImage.ClosedFolder, ItemImage.OpenedFolder
                Try
                    Dim nodeCurrent As System.Windows.Forms.TreeNode
                    ' The folder's name is matched against children of the selected tree node;
                    ' selecting the match moves the tree down one level, and AfterSelect relists
                    ' lvFolder.
                    nodeCurrent = tvFolders.SelectedNode.FirstNode
                    Do While Not IsNothing(nodeCurrent) AndAlso nodeCurrent.Text <> lvFolder.SelectedItems(0).Text
                        nodeCurrent = nodeCurrent.NextNode
                    Loop
                    If Not IsNothing(nodeCurrent) Then
                        tvFolders.SelectedNode = nodeCurrent
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            ' Other files are ignored on double click.
            Case ItemImage.FileOther
            Case ItemImage.FileExcel, ItemImage.FileExcel07, ItemImage.FileCSV
                lvSheets_Setup()
        End Select

    End Sub

    Private Sub lvSheets_Setup()
        Dim image As ItemImage
        ' The image index assigned when the list was filled decides both the sheet list state and
        ' _Type.
        image = lvFolder.SelectedItems(0).ImageIndex
        Select Case image
            Case ItemImage.ClosedFolder, ItemImage.OpenedFolder
                lvSheets.Enabled = False
                _Type = DataType.Invalid
            Case ItemImage.FileOther
                lvSheets.Enabled = False
                _Type = DataType.Other
            Case ItemImage.FileCSV
                lvSheets.Enabled = False
                _Type = DataType.CSV
            Case ItemImage.FileExcel
                lvSheets.Enabled = True
                _Type = DataType.Excel
            Case ItemImage.FileExcel07
                lvSheets.Enabled = True
                _Type = DataType.Excel7
            Case Else
                lvSheets.Enabled = False
                _Type = DataType.Invalid
        End Select
        ' The sheet list is emptied for every item kind, so a folder or CSV file shows no sheets
        ' from an earlier workbook.
        lvSheets.BeginUpdate()
        lvSheets.Items.Clear()
        lvSheets.EndUpdate()
        Dim FileName As String
        If image = ItemImage.FileExcel Or image = ItemImage.FileExcel07 Then
            FileName = tvFolders.SelectedNode.FullPath & "\" & _
            lvFolder.SelectedItems(0).Text

            ' Depends on _Type having just been set above, since ListSheetItems chooses its reader
            ' from it.
            ListSheetItems(FileName)
            StatusStrip1.Text = FileName
            txtFilePath.Text = FileName
            _FilePath = FileName
        ElseIf image = ItemImage.FileCSV Then
            FileName = tvFolders.SelectedNode.FullPath & "\" & _
            lvFolder.SelectedItems(0).Text
            StatusStrip1.Text = FileName
            txtFilePath.Text = FileName
            _FilePath = FileName
            ' A CSV file has no sheets, so any earlier sheet name is cleared.
            txtSheetName.Text = ""
            _SheetName = ""
        End If

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtFilePath.Text <> "" Then
            ' For "D:\in\Book1.XLSX" the last three characters are "lsx", so the test for four
            ' characters, "xlsx", selects Excel7.
            If LCase(Microsoft.VisualBasic.Right(txtFilePath.Text, 3)) = "xls" Then
                _Type = DataType.Excel
            ElseIf LCase(Microsoft.VisualBasic.Right(txtFilePath.Text, 4)) = "xlsx" Then
                _Type = DataType.Excel7
            ElseIf LCase(Microsoft.VisualBasic.Right(txtFilePath.Text, 3)) = "csv" Then
                _Type = DataType.CSV
            Else
                _Type = DataType.Other
            End If
            _FilePath = txtFilePath.Text
            _SheetName = txtSheetName.Text
        End If
        ' CSV needs a path and Excel needs a path and a sheet name. Any other type shows a message
        ' and keeps the form open, as does an empty path, where _Type is whatever was last set.
        Select Case _Type
            Case DataType.CSV
                If txtFilePath.Text = "" Then
                    MsgBox("Please Select DataFile.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            Case DataType.Excel, DataType.Excel7
                If txtFilePath.Text = "" Or txtSheetName.Text = "" Then
                    MsgBox("Please Select DataSheet.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            Case Else
                MsgBox("Please Select CSV or Excel Data.", MsgBoxStyle.Exclamation)
                Exit Sub
        End Select
        ' Setting DialogResult to OK is what ShowDialog returns to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ListSheetItems(ByVal FilePath As String)
        lvSheets.BeginUpdate()
        lvSheets.Items.Clear()

        Dim li As ListViewItem
        Dim iRet As Integer
        Dim i As Integer
        Select Case _Type
            Case DataType.Excel7
                Dim objXls7 As JalvoRia.ExcelCreator.Xlsx.XlsxCreator
                objXls7 = New JalvoRia.ExcelCreator.Xlsx.XlsxCreator
                With objXls7

                    ' A non-negative ReadBook result is taken as success: sheets are listed by
                    ' index from 0 to SheetCount - 1 and the book is closed. A negative result
                    ' leaves the list empty.
                    iRet = .ReadBook(FilePath)
                    If iRet >= 0 Then
                        For i = 0 To .SheetCount - 1
                            li = New ListViewItem(.SheetName2(i), ItemImage.Sheet)
                            lvSheets.Items.Add(li)
                        Next i
                        .CloseBook(False)
                    End If

                End With
                objXls7 = Nothing
            Case DataType.Excel
                Dim objXls As ExcelCreator.XlsCreator
                objXls = New ExcelCreator.XlsCreator
                With objXls

                    iRet = .ReadBook(FilePath)
                    If iRet >= 0 Then
                        For i = 0 To .SheetCount - 1
                            li = New ListViewItem(.SheetName2(i), ItemImage.Sheet)
                            lvSheets.Items.Add(li)
                        Next i
                        .CloseBook(False)
                    End If

                End With
                objXls = Nothing

            ' These types have no sheets, so the list stays empty.
            Case DataType.CSV, DataType.Other

        End Select
        lvSheets.EndUpdate()
    End Sub

    Private Sub lvSheetsSelect()
        ' The guard keeps the last sheet name when a selection change leaves nothing selected.
        If lvSheets.SelectedItems.Count > 0 Then
            txtSheetName.Text = lvSheets.SelectedItems(0).Text
            _SheetName = txtSheetName.Text
        End If
    End Sub
    Private Sub lvSheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSheets.Click
        lvSheetsSelect()
    End Sub

    Private Sub lvSheets_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSheets.DoubleClick
        lvSheetsSelect()
    End Sub

    ''' <summary>
    ''' This event fires on deselection as well as on selection.
    ''' </summary>
    Private Sub lvSheets_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvSheets.ItemSelectionChanged
        lvSheetsSelect()
    End Sub
End Class
