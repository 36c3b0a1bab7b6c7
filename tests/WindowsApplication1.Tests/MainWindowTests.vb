Imports System.Reflection

''' <summary>
''' Tests the main form of a tool that turns a chosen Excel sheet or a CSV into input for a Perl
''' script and copies the script's result to a chosen output file. Private handlers are invoked by
''' name through Run, and Messages collects the messages shown while an action runs. Go chains input
''' selection, two option boxes and the GO button, then checks the files the form leaves beside its
''' executable. Several tests share the module-level _Type: choosing an input sets it, and GO reads
''' it to decide which input checks apply.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartsWithItsBannerAndOpensBothHelpWindows()
        ' The default instance from My.Forms is used, and the banner image loaded into it must be
        ' 613 by 102.
        Dim Main As frmMain = WindowsApplication1.My.MyProject.Forms.frmMain
        Assert.Equal(New Drawing.Size(613, 102), Main.PictureBox1.Image.Size)

        ' The handlers are private, so they run by name with the form as sender and empty event
        ' args.
        Run(Main, "btnHelp1_Click", Main, EventArgs.Empty)
        Run(Main, "btnHelp2_Click", Main, EventArgs.Empty)
        ' The help forms are read back through their default instances, so the visibility check
        ' passes only if the handlers showed those same instances.
        Dim English As frmHelp1 = WindowsApplication1.My.MyProject.Forms.frmHelp1
        Dim Japanese As frmHelp2 = WindowsApplication1.My.MyProject.Forms.frmHelp2
        Assert.True(English.Visible AndAlso Japanese.Visible)
        ' One line from each help text confirms the English form holds English help and the
        ' Japanese form holds Japanese help.
        Assert.Contains("-k  one character", English.txtHelp.Text)
        Assert.Contains("-b  1桁の数値", Japanese.txtHelp.Text)
        ' Closing both keeps open default instances from carrying into later tests.
        English.Close()
        Japanese.Close()
    End Sub

    <Fact>
    Public Sub SelectFillsTheInputFromTheDialogAndCancelKeepsIt()
        Dim Main As New frmMain
        ' Choosing an .xlsx file must fill both boxes and set _Type to Excel7.
        ChooseInput(Main, "/data/book.xlsx", "Data")
        Assert.Equal("/data/book.xlsx", Main.txtInputFile.Text)
        Assert.Equal("Data", Main.txtInputSheet.Text)
        Assert.Equal(DataType.Excel7, _Type)

        ' Answering acts on the dialog that the second action opens. Cancelling there must leave
        ' the path, the sheet and _Type exactly as the earlier choice set them.
        Answering(Sub(Dialog) CType(Dialog, frmDataSelect1).btnCancel.PerformClick(),
                  Sub() Run(Main, "btnSelect1_Click", Main, EventArgs.Empty))
        Assert.Equal("/data/book.xlsx", Main.txtInputFile.Text)
        Assert.Equal("Data", Main.txtInputSheet.Text)
        Assert.Equal(DataType.Excel7, _Type)
    End Sub

    ''' <summary>GO as a user runs it, with -t and -w3: the one message shown, then the output file's lines.</summary>
    Private Function Go(ByVal Input As String, ByVal Sheet As String, Optional ByVal Shown As String = "ConfirmationMessage: Create a file") As String()
        ' A fresh form for each call, so only the -t and -w options set below are ticked.
        Dim Main As New frmMain
        ChooseInput(Main, Input, Sheet)
        ' Each call writes into a new folder, so a result file there can only come from this run.
        Main.txtOutputFile.Text = Path.Combine(NewFolder(), "result.txt")
        Main.chk_t.Checked = True
        Main.chk_w.Checked = True
        Main.txt_w.Text = "3"
        ' Exactly one message must appear. By default it is the success confirmation.
        Assert.Equal({Shown}, Messages(Sub() Run(Main, "btnGo_Click", Main, EventArgs.Empty)))

        Dim ExeFolder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        ' input_data.csv must match the CSV beside the input. For an Excel input that is the
        ' converted sheet, and for a CSV input it is the file itself.
        Assert.Equal(File.ReadAllLines(Path.ChangeExtension(Input, ".csv")), File.ReadAllLines(Path.Combine(ExeFolder, "input_data.csv")))
        ' The batch file first switches to the executable's drive (the first two characters of the
        ' folder, such as "C:") and changes into that folder. It then deletes any old output and
        ' runs the script with fixed -i and -o names plus " -t -w3", built from chk_t and chk_w
        ' with "3".
        Assert.Equal({Left(ExeFolder, 2), "cd " & ExeFolder, "del output_data.txt",
                      "perl minimalmarker1.04.pl -iinput_data.csv -ooutput_data.txt -t -w3"},
                     File.ReadAllLines(Path.Combine(ExeFolder, "Peal.bat")))
        ' Returns Nothing when no output file was written, so callers can assert that no result
        ' was delivered.
        Return If(File.Exists(Main.txtOutputFile.Text), File.ReadAllLines(Main.txtOutputFile.Text), Nothing)
    End Function

    <Fact>
    Public Sub GoTurnsTheChosenSheetOfAnXlsIntoTheScriptsInputAndDeliversItsResult()
        Dim Book As String = DataCopy("book.xls")
        Assert.Equal({"Options: -t -w3", "Items: 3", "Markers: 1", "M2", "Not told apart: none"}, Go(Book, "Data"))
        ' The blank cell in row C becomes an empty field, giving "C,0,,1".
        Assert.Equal({"Name,M1,M2,M3", "A,1,0,1", "B,1,1,0", "C,0,,1"}, File.ReadAllLines(Path.ChangeExtension(Book, ".csv")))
    End Sub

    <Fact>
    Public Sub GoTurnsTheChosenSheetOfAnXlsxIntoTheScriptsInputAndDeliversItsResult()
        Dim Book As String = DataCopy("book.xlsx")
        ' The sheet is chosen by name, so the CSV holds only the rows of "Second".
        Assert.Equal({"Options: -t -w3", "Items: 1", "Markers: 0", "Not told apart: none"}, Go(Book, "Second"))
        Assert.Equal({"Item,X", "P,5"}, File.ReadAllLines(Path.ChangeExtension(Book, ".csv")))
    End Sub

    <Fact>
    Public Sub GoHandsACsvOnAsItIs()
        Dim Input As String = Path.Combine(NewFolder(), "markers.csv")
        File.WriteAllLines(Input, {"Name,M1,M2", "A,1,0", "B,0,0"})
        ' A CSV input needs no sheet, so the sheet box stays empty.
        Assert.Equal({"Options: -t -w3", "Items: 2", "Markers: 1", "M1", "Not told apart: none"}, Go(Input, ""))
    End Sub

    <Fact>
    Public Sub GoDeliversNoEarlierResultWhenTheScriptWritesNone()
        ' This first run leaves output_data.txt beside the executable.
        Go(DataCopy("book.xls"), "Data")
        Dim Input As String = Path.Combine(NewFolder(), "empty.csv")
        File.WriteAllText(Input, "")
        ' Because the batch deletes that old output before the empty input runs, no output exists
        ' to copy. The copy error must appear and no result file may be written.
        Assert.Null(Go(Input, "", "CopyError: Failed to copy to the output folder"))
    End Sub

    <Fact>
    Public Sub GoStopsAtTheFirstInputThatIsMissingOrWrong()
        Dim Main As New frmMain
        Dim Book As String = DataCopy("book.xlsx")
        Dim Folder As String = Path.GetDirectoryName(Book)
        Dim Checks As New List(Of String)
        ' Each check sets type, input, sheet and output, clicks GO, and collects whatever messages
        ' that click shows.
        Dim Check = Sub(Type As DataType, Input As String, Sheet As String, Output As String)
                        _Type = Type
                        Main.txtInputFile.Text = Input
                        Main.txtInputSheet.Text = Sheet
                        Main.txtOutputFile.Text = Output
                        Checks.AddRange(Messages(Sub() Run(Main, "btnGo_Click", Main, EventArgs.Empty)))
                    End Sub
        ' Each call breaks one thing that the earlier checks accept. For example, the CSV call
        ' with an empty sheet gets past the sheet check and fails only on the empty file path.
        Check(DataType.Other, Book, "Data", Folder & "/out.txt")
        Check(DataType.Excel7, Book, "", Folder & "/out.txt")
        Check(DataType.CSV, "", "", Folder & "/out.txt")
        Check(DataType.Excel7, Book, "Data", "")
        Check(DataType.Excel7, Folder & "/none.xlsx", "Data", Folder & "/out.txt")
        Check(DataType.Excel7, Book, "Data", Folder & "/none/out.txt")
        Check(DataType.Excel7, Book, "Third", Folder & "/out.txt")
        Assert.Equal({"InputError: Please Select CSV or Excel Data",
                      "InputError: Please Select DataSheet",
                      "InputError: Please Select DataFile",
                      "InputError: Please Select OutputFolder",
                      "InputError: Input file does not exist",
                      "InputError: Output folder does not exist",
                      "DataReadError: Can not read the Sheet Check the SheetName"}, Checks)
        ' Every run stopped before conversion, including the one with an unreadable sheet, so no
        ' CSV was written beside the book.
        Assert.False(File.Exists(Path.ChangeExtension(Book, ".csv")))
    End Sub

    <Fact>
    Public Sub OnlyTheKVNAndXBoxesAreRequiredAndTheFirstEmptyOneIsReported()
        Dim Main As New frmMain
        ' These eight options pass CheckOption even when their text boxes are empty.
        For Each Box As CheckBox In {Main.chk_t, Main.chk_w, Main.chk_p, Main.chk_m, Main.chk_b, Main.chk_l, Main.chk_e, Main.chk_s}
            Box.Checked = True
        Next
        Assert.True(CBool(Run(Main, "CheckOption")))

        Dim Results As New List(Of Boolean)
        Dim Shown As List(Of String) = Messages(
            Sub()
                ' Boxes are ticked one at a time, and CheckOption runs after each tick, so every
                ' result reflects one more empty required box.
                For Each Box As CheckBox In {Main.chk_x, Main.chk_n, Main.chk_v, Main.chk_k}
                    Box.Checked = True
                    Results.Add(CBool(Run(Main, "CheckOption")))
                Next
            End Sub)
        Assert.Equal({False, False, False, False}, Results)
        ' The fourth message is k's, although x, n and v are still empty, so k is checked before
        ' those three.
        Assert.Equal({"OptionError: Please enter the value", "OptionError: Please enter the value",
                      "OptionError: Please enter the value", "OptionError: Please enter the characters or symbols"}, Shown)
    End Sub

    <Fact>
    Public Sub OptionsGoOutInTheirOwnOrderWithFlagsAddedOrTypedWhole()
        Dim Main As New frmMain
        Main.chk_x.Checked = True : Main.txt_x.Text = "-x1"
        Main.chk_v.Checked = True : Main.txt_v.Text = "-v1 -v2"
        Main.chk_n.Checked = True : Main.txt_n.Text = "-n4"
        Main.chk_s.Checked = True : Main.txt_s.Text = "12"
        Main.chk_e.Checked = True : Main.txt_e.Text = "5"
        Main.chk_l.Checked = True : Main.txt_l.Text = "7"
        Main.chk_k.Checked = True : Main.txt_k.Text = "#"
        Main.chk_b.Checked = True : Main.txt_b.Text = "1"
        Main.chk_m.Checked = True : Main.txt_m.Text = "20"
        Main.chk_p.Checked = True
        Main.chk_w.Checked = True
        Main.chk_t.Checked = True
        ' Options come out in the fixed order t w p m b k l e s v n x, whatever order they were
        ' ticked in. The m, b, k, l, e and s flags are prefixed to their typed values ("20"
        ' becomes "-m20"). The v, n and x text is used whole ("-v1 -v2"). The w option with an
        ' empty box gives just "-w".
        Assert.Equal(" -t -w -p -m20 -b1 -k# -l7 -e5 -s12 -v1 -v2 -n4 -x1", Run(Main, "StringOption"))
    End Sub

    <Fact>
    Public Sub ATickOpensItsBoxAndAnUntickClearsIt()
        Dim Main As New frmMain
        ' The casts let all ten pairs share one Tuple type.
        For Each Pair As Tuple(Of CheckBox, TextBox) In {Tuple.Create(Main.chk_w, CType(Main.txt_w, TextBox)),
                Tuple.Create(Main.chk_m, CType(Main.txt_m, TextBox)), Tuple.Create(Main.chk_b, CType(Main.txt_b, TextBox)),
                Tuple.Create(Main.chk_k, CType(Main.txt_k, TextBox)), Tuple.Create(Main.chk_l, CType(Main.txt_l, TextBox)),
                Tuple.Create(Main.chk_e, CType(Main.txt_e, TextBox)), Tuple.Create(Main.chk_s, CType(Main.txt_s, TextBox)),
                Tuple.Create(Main.chk_v, Main.txt_v), Tuple.Create(Main.chk_n, Main.txt_n), Tuple.Create(Main.chk_x, Main.txt_x)}
            Pair.Item1.Checked = True
            ' Ticking must enable the box. Unticking must disable it and clear its text, so an
            ' unticked option leaves no value behind.
            Assert.True(Pair.Item2.Enabled, Pair.Item1.Text)
            Pair.Item2.Text = "1"
            Pair.Item1.Checked = False
            Assert.False(Pair.Item2.Enabled, Pair.Item1.Text)
            Assert.Equal("", Pair.Item2.Text)
        Next
    End Sub

    <Fact>
    Public Sub NumberBoxesTakeOnlyDigitsAndNoBoxTakesAPaste()
        Dim Main As New frmMain
        For Each Handler As String In {"txt_w_KeyPress", "txt_m_KeyPress", "txt_b_KeyPress", "txt_l_KeyPress", "txt_e_KeyPress", "txt_s_KeyPress"}
            For Each Key As Char In {"7"c, "a"c, "-"c, ControlChars.Back}
                Dim Press As New KeyPressEventArgs(Key)
                ' Every handler gets the same sender, so the outcome depends only on the key.
                ' Digits and Backspace pass, and all other keys are marked Handled.
                Run(Main, Handler, Main.txt_w, Press)
                Assert.Equal(Not Char.IsDigit(Key) AndAlso Key <> ControlChars.Back, Press.Handled)
            Next
        Next

        ' ProcessCmdKey is not public, so it is reached by reflection. A True return means the key
        ' was consumed: the three paste shortcuts are swallowed and plain A is not.
        Dim ProcessCmdKey As MethodInfo = GetType(MyTextBox).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each Pressed As Keys In {Keys.Control Or Keys.V, Keys.Shift Or Keys.Insert, Keys.Control Or Keys.Alt Or Keys.V, Keys.A}
            Assert.Equal(Pressed <> Keys.A, ProcessCmdKey.Invoke(Main.txt_k, {New Message(), Pressed}))
        Next
        ' An empty context menu leaves no right-click Paste item.
        Assert.Equal(0, Main.txt_k.ContextMenu.MenuItems.Count)
    End Sub
End Class
