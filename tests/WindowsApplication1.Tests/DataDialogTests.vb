''' <summary>
''' Tests drive the two data dialogs without a user. Each builds a fresh temporary folder with
''' Sample, opens frmDataSelect1 non-modally through Browse, and selects a tree node holding that
''' folder's path, so AfterSelect fills the file list. Private handlers are then called by name
''' through Run. Message boxes are caught by Messages, which closes each one and returns its caption
''' and text. The frmDataSelect2 test answers its modal ShowDialog from a timer.
''' </summary>
Public Class DataDialogTests

    ''' <summary>A folder with a subfolder, the two test books and files of 10, 3000, 20000 and 0 bytes.</summary>
    Private Function Sample() As String
        Dim Folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(Folder, "sub"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "book.xlsx"), Path.Combine(Folder, "book.xlsx"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "book.xls"), Path.Combine(Folder, "book.xls"))
        ' VB array bounds are inclusive, so New Byte(9) {} writes ten bytes, which the listing
        ' test expects to show as 1 KB; 2999 and 19999 give 3000 and 20000 bytes.
        File.WriteAllBytes(Path.Combine(Folder, "a.csv"), New Byte(9) {})
        File.WriteAllBytes(Path.Combine(Folder, "b.txt"), New Byte(2999) {})
        File.WriteAllBytes(Path.Combine(Folder, "c.CSV"), New Byte(19999) {})
        ' An empty file with an .xls name gets the Excel icon but cannot be read, so ReadBook
        ' fails and no sheets are listed for it.
        File.WriteAllBytes(Path.Combine(Folder, "d.xls"), New Byte() {})
        Return Folder
    End Function

    ''' <summary>The input dialog, shown, with the folder selected in its tree.</summary>
    Private Function Browse(ByVal Folder As String) As frmDataSelect1
        Dim Dialog As New frmDataSelect1
        Dialog.Show()
        ' The node's text is the whole folder path, so its FullPath is that folder and the listing
        ' reads it directly. Show has raised Load, which created the sorter, but no drive nodes
        ' are added.
        Dim Node As New TreeNode(Folder)
        Dialog.tvFolders.Nodes.Add(Node)
        Dialog.tvFolders.SelectedNode = Node
        Return Dialog
    End Function

    Private Function Column(ByVal List As ListView, ByVal Index As Integer) As String()
        Return List.Items.Cast(Of ListViewItem).Select(Function(Item) Item.SubItems(Index).Text).ToArray()
    End Function

    <Fact>
    Public Sub AFolderListsItsFoldersThenItsFilesWithIconsAndSizes()
        Dim Dialog As frmDataSelect1 = Browse(Sample())
        ' Folders are added before files, so the subfolder comes first. File order follows
        ' GetFiles, so the rest is sorted ordinally before comparing.
        Dim Items = Dialog.lvFolder.Items.Cast(Of ListViewItem).OrderBy(Function(Item) Item.Index).
            Select(Function(Item) Item.Name & "|" & Item.Text & "|" & CType(Item.ImageIndex, ItemImage).ToString() & "|" & Item.SubItems(1).Text).ToArray()
        Assert.Equal("sub|sub|ClosedFolder|", Items(0))
        Assert.Equal({"a.csv|a.csv|FileCSV|1 KB", "b.txt|b.txt|FileOther|3 KB", "book.xlsx|book.xlsx|FileExcel07|6 KB",
                      "book.xls|book.xls|FileExcel|6 KB", "c.CSV|c.CSV|FileCSV|20 KB", "d.xls|d.xls|FileExcel|0 KB"},
                     Items.Skip(1).OrderBy(Function(Item) Item, StringComparer.Ordinal).ToArray())
        Dialog.Close()

        ' A folder that does not exist makes the directory read throw, and ListFolderItems
        ' swallows that, leaving the list empty.
        Dialog = Browse(Path.Combine(Sample(), "none"))
        Assert.Equal(0, Dialog.lvFolder.Items.Count)
        Dialog.Close()

        ' The walk that ShowDialog runs on a preset path, here on a shown dialog, whose list is filled.
        Dim Folder As String = Sample()
        Dialog = Browse(Folder)
        ' SelectedFile walks the leading segments from the selected node, then looks the last one
        ' up by key in the list. none.xls has no item, so the walk ends False.
        Assert.False(CBool(Run(Dialog, "SelectedFile", Folder & "\none.xls")))
        Assert.True(CBool(Run(Dialog, "SelectedFile", Folder & "\book.xls")))
        Assert.True(Dialog.lvFolder.Items("book.xls").Selected)
        Dialog.Close()
    End Sub

    <Fact>
    Public Sub AColumnClickSortsByNameBothWaysAndBySizeAsNumbers()
        Dim Dialog As frmDataSelect1 = Browse(Sample())
        Run(Dialog, "lvFolder_ColumnClick", Dialog.lvFolder, New ColumnClickEventArgs(0))
        Assert.Equal({"a.csv", "b.txt", "book.xls", "book.xlsx", "c.CSV", "d.xls", "sub"}, Column(Dialog.lvFolder, 0))
        Run(Dialog, "lvFolder_ColumnClick", Dialog.lvFolder, New ColumnClickEventArgs(0))
        ' A second click on the same column reverses the order, and the folder sorts by its name
        ' among the files.
        Assert.Equal({"sub", "d.xls", "c.CSV", "book.xlsx", "book.xls", "b.txt", "a.csv"}, Column(Dialog.lvFolder, 0))
        Run(Dialog, "lvFolder_ColumnClick", Dialog.lvFolder, New ColumnClickEventArgs(1))
        ' Sizes sort as numbers: 20 KB follows 6 KB although "20" comes before "3" as text, and
        ' the folder's empty size comes first.
        Assert.Equal({"", "0 KB", "1 KB", "3 KB", "6 KB", "6 KB", "20 KB"}, Column(Dialog.lvFolder, 1))
        Dialog.Close()
    End Sub

    <Fact>
    Public Sub ClickingABookListsItsSheetsAndASheetFillsTheSheetName()
        Dim Folder As String = Sample()
        Dim Dialog As frmDataSelect1 = Browse(Folder)
        For Each Book As String In {"book.xls", "book.xlsx"}
            ' lvSheets_Setup reads SelectedItems(0), so each book is deselected at the end of the
            ' loop before the next one is selected.
            Dialog.lvFolder.Items(Book).Selected = True
            Run(Dialog, "lvFolder_Click", Dialog.lvFolder, EventArgs.Empty)
            Assert.Equal({"Data", "Second"}, Column(Dialog.lvSheets, 0))
            Assert.Equal(Folder & "\" & Book, Dialog.txtFilePath.Text)
            ' Selecting a sheet raises ItemSelectionChanged, which copies its name into the sheet
            ' box.
            Dialog.lvSheets.Items(1).Selected = True
            Assert.Equal("Second", Dialog.txtSheetName.Text)
            Dialog.lvFolder.Items(Book).Selected = False
        Next

        Dialog.lvFolder.Items("d.xls").Selected = True
        Run(Dialog, "lvFolder_Click", Dialog.lvFolder, EventArgs.Empty)
        Assert.Equal(0, Dialog.lvSheets.Items.Count)
        Dialog.Close()
    End Sub

    <Fact>
    Public Sub OKTakesTheTypeFromATypedPathAndNamesWhatIsMissing()
        Dim Chosen As New List(Of String)
        Dim Shown As List(Of String) = Messages(
            Sub()
                ' Each pair is a typed path and sheet. The empty pair keeps the Invalid type set
                ' by Load, "a.XLS" passes the three-letter test as Excel but lacks a sheet,
                ' "a.txt" is Other, and "a.xlsx" reaches Excel7 through the four-letter test.
                For Each Typed As String() In {({"", ""}), ({"/d/a.XLS", ""}), ({"/d/a.txt", "S"}), ({"/d/a.xls", "S1"}), ({"/d/a.xlsx", "S2"}), ({"/d/a.csv", ""})}
                    Dim Dialog As New frmDataSelect1
                    Dialog.Show()
                    Dialog.txtFilePath.Text = Typed(0)
                    Dialog.txtSheetName.Text = Typed(1)
                    Run(Dialog, "btnOK_Click", Dialog.btnOK, EventArgs.Empty)
                    Chosen.Add(Dialog.DialogResult.ToString() & " " & Dialog.FilePath & " " & Dialog.SheetName & " " & Dialog.Type.ToString())
                    Dialog.Close()
                Next
            End Sub)
        Assert.Equal({"Please Select CSV or Excel Data.", "Please Select DataSheet.", "Please Select CSV or Excel Data."},
                     Shown.Select(Function(Message) Message.Substring(Message.IndexOf(": ") + 2)))
        ' A refused OK still stores the typed path and type, so the second entry holds "/d/a.XLS"
        ' and Excel with DialogResult None. The doubled spaces come from empty values.
        Assert.Equal({"None   Invalid", "None /d/a.XLS  Excel", "None /d/a.txt S Other",
                      "OK /d/a.xls S1 Excel", "OK /d/a.xlsx S2 Excel7", "OK /d/a.csv  CSV"}, Chosen)
    End Sub

    <Fact>
    Public Sub TheFolderDialogListsAFolderGivesTheChosenOneAndAsksForOneWhenEmpty()
        Dim Folder As New frmDataSelect2
        ' ShowDialog blocks until the timer in Answering fills the path and clicks OK.
        Answering(Sub(Dialog)
                      CType(Dialog, frmDataSelect2).txtFilePath.Text = "/data/out/"
                      CType(Dialog, frmDataSelect2).btnOK.PerformClick()
                  End Sub, Sub() Assert.Equal(DialogResult.OK, Folder.ShowDialog("")))
        Assert.Equal("/data/out/", Folder.FilePath)

        Dim Empty As New frmDataSelect2
        Empty.Show()
        Dim Sampled As String = Sample()
        Empty.tvFolders.Nodes.Add(Sampled)
        Empty.tvFolders.SelectedNode = Empty.tvFolders.Nodes(0)
        Assert.Equal(Sampled & "\", Empty.txtFilePath.Text)
        Assert.Equal({"sub|ClosedFolder|", "a.csv|FileCSV|1 KB", "c.CSV|FileCSV|20 KB", "book.xlsx|FileExcel07|6 KB"},
                     {"sub", "a.csv", "c.CSV", "book.xlsx"}.Select(Function(Name) Empty.lvFolder.Items(Name)).
                     Select(Function(Item) Item.Text & "|" & CType(Item.ImageIndex, ItemImage).ToString() & "|" & Item.SubItems(1).Text))
        ' With the path box emptied, OK is expected to show one message and leave the dialog open.
        Empty.txtFilePath.Text = ""
        Assert.Equal(1, Messages(Sub() Run(Empty, "btnOK_Click", Empty.btnOK, EventArgs.Empty)).Count)
        Assert.True(Empty.Visible)
        Empty.Close()
    End Sub
End Class
