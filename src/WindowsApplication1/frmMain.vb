' Runs an external Perl script from a Windows form. The user picks an Excel sheet (read with
' XlsCreator or XlsxCreator) or a CSV file and an output text file, then sets script options with
' check boxes and text boxes. On Go, btnGo_Click checks the inputs with CheckOption and converts
' an Excel sheet to a CSV beside the input file. It copies that CSV into the program's own folder
' as input_data.csv, writes and runs a batch file whose Perl command line ends with the string
' from StringOption, and copies output_data.txt to the chosen output path. The data type, file and
' sheet come from the dialog opened by btnSelect1_Click.
#Region "Imports"

Imports System.IO

Imports ExcelCreator
Imports JalvoRia.ExcelCreator.Xlsx

#End Region

Public Class frmMain

#Region "構造体定義"

#End Region

#Region "メンバー"

    ''' <summary>
    ''' Last file path and sheet name taken from the text boxes or returned by the selection dialog.
    ''' </summary>
    Private _SourceFile As String
    Private _SourceSheet As String

    Private Const Program As String = "minimalmarker1.04.pl"

#End Region

#Region "Form イベント"
    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSelect1_Click(sender As Object, e As System.EventArgs) Handles btnSelect1.Click

        ' Owner is set so the selection dialog belongs to this form.
        Dim frm As New frmDataSelect1
        frm.Owner = Me
        _SourceFile = txtInputFile.Text
        _SourceSheet = txtInputSheet.Text


        ' The current text box values are passed to the dialog's ShowDialog. Only on OK do the
        ' chosen file, sheet and data type replace them and enable Go, so btnGo_Click can rely on
        ' _Type coming from a confirmed selection.
        If frm.ShowDialog(_SourceFile, _SourceSheet) = Windows.Forms.DialogResult.OK Then

            _SourceFile = frm.FilePath
            txtInputFile.Text = _SourceFile

            _SourceSheet = frm.SheetName
            txtInputSheet.Text = _SourceSheet

            _Type = frm.Type

            btnGo.Enabled = True
        End If

    End Sub


    Private Sub btnSelect2_Click(sender As Object, e As System.EventArgs) Handles btnSelect2.Click

        ' The output is always a .txt file.
        Dim dlg As New SaveFileDialog
        Dim FileName As String
        dlg.Filter = "テキストファイル(*.txt)|*.txt"
        dlg.FilterIndex = 1

        ' An existing output path seeds the dialog. For example, D:\out\result.csv opens in D:\out
        ' with result.txt filled in, because the extension is replaced by .txt.
        If txtOutputFile.Text <> "" Then

            Dim OutfileInfo As New FileInfo(txtOutputFile.Text)

            dlg.InitialDirectory = OutfileInfo.DirectoryName

            FileName = Path.GetFileNameWithoutExtension(txtOutputFile.Text)
            dlg.FileName = FileName & ".txt"

        Else

            dlg.FileName = "output_data.txt"

        End If
        dlg.Title = "保存先のファイルを指定して下さい"

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The text box is only overwritten when the dialog returns a non-empty name, so a
            ' cancelled dialog keeps the previous path.
            If dlg.FileName <> "" Then
                txtOutputFile.Text = dlg.FileName
            End If

        End If

    End Sub

    ''' <summary>
    ''' Whole pipeline: validate, convert to CSV, copy in as input_data.csv, write Peal.bat, run it,
    ''' then copy output_data.txt out. Each failure shows a warning and returns before the next
    ''' step, so later steps never run on a partial result.
    ''' </summary>
    Private Sub btnGo_Click(sender As Object, e As System.EventArgs) Handles btnGo.Click

        Dim strTemp As String = ""
        Dim strExeFile As String
        Dim inFileInfo As FileInfo
        Dim outFileInfo As FileInfo
        Dim BatFileInfo As FileInfo
        Dim strInputDirectry As String
        Dim strOutputDirectry As String
        Dim strCurrentDirectry As String
        Dim strOutputData As String = ""

        ' The folder of the running executable is the working folder. The batch file,
        ' input_data.csv and output_data.txt are all read and written there.
        strExeFile = System.Reflection.Assembly.GetExecutingAssembly().Location
        BatFileInfo = New FileInfo(strExeFile)
        strCurrentDirectry = BatFileInfo.DirectoryName

        '******************************************************
        '* 入力チェック
        '******************************************************

        Select Case _Type

            ' Both Excel types need a file and a sheet, while CSV needs only a file. Any other
            ' _Type value, such as when no selection was ever confirmed, is rejected.
            Case DataType.Excel, DataType.Excel7
                If txtInputFile.Text = "" Or txtInputSheet.Text = "" Then
                    MessageBox.Show("Please Select DataSheet", "InputError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Case DataType.CSV
                If txtInputFile.Text = "" Then
                    MessageBox.Show("Please Select DataFile", "InputError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Case Else
                MessageBox.Show("Please Select CSV or Excel Data", "InputError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
        End Select

        ' The output path is checked first, then that the input file exists, and only then does
        ' the Else branch do the work. Each warning ends the handler by falling through to End
        ' Sub.
        If txtOutputFile.Text = "" Then
            MessageBox.Show("Please Select OutputFolder", "InputError", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Not File.Exists(txtInputFile.Text) Then
            MessageBox.Show("Input file does not exist", "InputError", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else

            outFileInfo = New FileInfo(txtOutputFile.Text)
            strOutputDirectry = outFileInfo.DirectoryName

            ' ディレクトリの存在チェック
            If Not Directory.Exists(strOutputDirectry) Then
                MessageBox.Show("Output folder does not exist", "InputError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' CheckOption shows its own message and moves focus to the empty box, so here the
            ' handler only has to stop.
            If Not CheckOption() Then
                Exit Sub
            End If

            '******************************************************
            '* 入力変換
            '******************************************************

            inFileInfo = New FileInfo(txtInputFile.Text)
            ' The input file's folder is also where the converted CSV is written, under the
            ' input's base name.
            strInputDirectry = inFileInfo.DirectoryName
            Dim InputFileName = Path.GetFileNameWithoutExtension(txtInputFile.Text)
            Dim OutputFileName = Path.GetFileNameWithoutExtension(txtOutputFile.Text)

            Select Case _Type

                Case DataType.Excel

                    '-----------------------------------

                    Dim sr As StreamWriter = Nothing

                    ' The .xls branch. The converted CSV goes next to the input file and
                    ' overwrites any CSV of the same name. For example, C:\data\book.xls is
                    ' written to C:\data\book.csv.
                    Dim xls As New ExcelCreator.XlsCreator
                    Try


                        xls.ReadBook(txtInputFile.Text)

                        ' SheetNo2 gives a negative number for a name it cannot find. Exit Sub
                        ' here still runs the Finally block, so the book is closed.
                        If xls.SheetNo2(txtInputSheet.Text) < 0 Then
                            MessageBox.Show("Can not read the Sheet" & vbCrLf & "Check the SheetName", "DataReadError", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If

                        xls.SheetNo = xls.SheetNo2(txtInputSheet.Text)

                        Dim MaximumData As Size
                        Dim int_MaxCol As Integer
                        Dim int_MaxRow As Integer

                        ' Width and Height are used as the last column and row indices, and both
                        ' loops include them. With Width 2, columns 0, 1 and 2 are read.
                        MaximumData = xls.MaxData()
                        int_MaxCol = MaximumData.Width
                        int_MaxRow = MaximumData.Height


                        sr = New StreamWriter(strInputDirectry & "\" & InputFileName & ".csv", False, System.Text.Encoding.Default)

                        ' Each row is built from scratch at column 0 and joined with commas. Cells
                        ' a, b, c give the line "a,b,c".
                        For intY As Integer = 0 To int_MaxRow
                            For intX As Integer = 0 To int_MaxCol
                                If intX = 0 Then
                                    strTemp = xls.Pos(intX, intY).Str
                                Else
                                    strTemp = strTemp & "," & xls.Pos(intX, intY).Str
                                End If
                            Next

                            sr.WriteLine(strTemp)

                        Next

                        sr.Close()

                    Catch ex As Exception
                        ' The writer is closed before the message so the half-written CSV is not
                        ' left open.
                        If Not IsNothing(sr) Then sr.Close()
                        MessageBox.Show("Can not read the file" & vbCrLf & "Check the file", "DataReadError", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    Finally
                        ' Runs on every path out of the Try, including the early Exit Sub and the
                        ' Catch, so the workbook is always closed.
                        xls.CloseBook(True)
                    End Try

                    '-----------------------------------

                Case DataType.Excel7

                    Dim sr As StreamWriter = Nothing

                    ' The XlsxCreator branch has the same steps as the .xls branch, but its extent
                    ' comes from GetMaxData as a Point.
                    Dim xls As New XlsxCreator

                    Try


                        xls.ReadBook(txtInputFile.Text)

                        If xls.SheetNo2(txtInputSheet.Text) < 0 Then
                            ' Exit Sub here still passes through Finally, which closes the book.
                            MessageBox.Show("Can not read the Sheet" & vbCrLf & "Check the SheetName", "DataReadError", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If

                        xls.SheetNo = xls.SheetNo2(txtInputSheet.Text)

                        Dim maxPoint As Point

                        maxPoint = xls.GetMaxData()

                        sr = New StreamWriter(strInputDirectry & "\" & InputFileName & ".csv", False, System.Text.Encoding.Default)

                        ' GetMaxData's X is the last column and Y the last row, used inclusively
                        ' as in the Excel branch.
                        For intY As Integer = 0 To maxPoint.Y
                            For intX As Integer = 0 To maxPoint.X
                                If intX = 0 Then
                                    strTemp = xls.Pos(intX, intY).Str
                                Else
                                    strTemp = strTemp & "," & xls.Pos(intX, intY).Str
                                End If
                            Next

                            sr.WriteLine(strTemp)

                        Next

                        sr.Close()

                    Catch ex As Exception
                        ' The writer is released before reporting the error, as in the .xls
                        ' branch.
                        If Not IsNothing(sr) Then sr.Close()
                        MessageBox.Show("Can not read the file" & vbCrLf & "Check the file", "DataReadError", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    Finally
                        ' Closes the workbook on every path out of this branch, as in the .xls
                        ' branch.
                        xls.CloseBook(True)
                    End Try

                ' A CSV is not converted here; the copy step below takes the input file as it is.
                Case DataType.CSV

            End Select


            '******************************************************
            '* 入力CSVを実行ファイルのフォルダにコピー
            '******************************************************
            'input_data.csvに変換してコピー

            Try
                ' The batch file always reads the fixed name input_data.csv, so the converted CSV
                ' is copied in under that name, replacing any earlier one. For a CSV nothing is
                ' converted, so the input file itself is copied.
                File.Copy(strInputDirectry & "\" & InputFileName & ".csv", strCurrentDirectry & "\" & "input_data.csv", True)
            Catch ex As Exception
                ' A failed copy stops the run before the batch file is written, so the script
                ' never runs on an old input_data.csv from this attempt.
                MessageBox.Show("Failed to copy of the input file", "CopyError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try

            '******************************************************
            '* bat file作成
            '******************************************************

            Dim sw As New StreamWriter(strCurrentDirectry & "\" & "Peal.bat", False, System.Text.Encoding.Default)

            ' The option string is appended directly after the fixed -i and -o arguments, and each
            ' option starts with its own space.
            strOutputData = StringOption()

            ' The first two characters of the folder path, such as "C:", switch the drive first,
            ' because cd alone does not change the current drive in a batch file.
            sw.WriteLine(Strings.Left(strCurrentDirectry, 2))
            sw.WriteLine("cd " & strCurrentDirectry)
            ' The previous result is deleted first. If the script then writes nothing, the copy
            ' below fails instead of delivering an old file.
            sw.WriteLine("del output_data.txt")
            ' The names input_data.csv and output_data.txt must match the names used by the copy
            ' steps before and after this.
            sw.WriteLine("perl minimalmarker1.04.pl -iinput_data.csv -ooutput_data.txt" & strOutputData)
            sw.Close()

            '******************************************************
            '* perlを実行する
            '******************************************************

            Dim procdata As Process
            ' Windows file names ignore case, so peal.bat is the Peal.bat just written.
            ' WaitForExit blocks the form until the batch file finishes.
            procdata = Process.Start(strCurrentDirectry & "\" & "peal.bat")
            procdata.WaitForExit()

            '******************************************************
            '* 実行ファイルのフォルダの出力結果(output_data.txt)をコピー
            '******************************************************

            If procdata.HasExited Then
                Try
                    ' The result is copied to the chosen folder under the chosen base name with
                    ' .txt, overwriting any file already there. For example, D:\out\result.txt is
                    ' copied to D:\out\result.txt.
                    File.Copy(strCurrentDirectry & "\" & "output_data.txt", strOutputDirectry & "\" & OutputFileName & ".txt", True)
                Catch ex As Exception
                    MessageBox.Show("Failed to copy to the output folder", "CopyError", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End Try
                MessageBox.Show("Create a file", "ConfirmationMessage")
            Else
                MessageBox.Show("Not create a file", "ErrorMessage", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' When PrevInstance() returns True, End terminates the application before this form is
        ' used.
        If PrevInstance() = True Then
            End
        End If

    End Sub


    Private Sub btnHelp1_Click(sender As Object, e As System.EventArgs) Handles btnHelp1.Click

        frmHelp1.Show()
    End Sub

    Private Sub btnHelp2_Click(sender As Object, e As System.EventArgs) Handles btnHelp2.Click

        frmHelp2.Show()
    End Sub

#End Region

#Region "Function"

    ''' <summary>オプション入力チェック</summary>
    Private Function CheckOption() As Boolean

        ' Starts as True and becomes False at the first checked option whose text box is empty.
        CheckOption = True

        ' Only k, v, n and x are tested, in that order. The first one that fails gets the message
        ' and the focus, and the later ones are not looked at.
        If chk_k.Checked Then
            If txt_k.Text = "" Then
                MessageBox.Show("Please enter the characters or symbols", "OptionError", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckOption = False
                txt_k.Focus()
                Exit Function
            End If
        End If

        If chk_v.Checked Then
            If txt_v.Text = "" Then
                MessageBox.Show("Please enter the value", "OptionError", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckOption = False
                txt_v.Focus()
                Exit Function
            End If
        End If

        If chk_n.Checked Then
            If txt_n.Text = "" Then
                MessageBox.Show("Please enter the value", "OptionError", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckOption = False
                txt_n.Focus()
                Exit Function
            End If
        End If

        If chk_x.Checked Then
            If txt_x.Text = "" Then
                MessageBox.Show("Please enter the value", "OptionError", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CheckOption = False
                txt_x.Focus()
                Exit Function
            End If
        End If

        Exit Function
    End Function

    ''' <summary>オプション文字列生成</summary>
    Private Function StringOption() As String

        ' Options are appended in a fixed order. For example, t checked and w checked with 5 gives
        ' " -t -w5".
        Dim strTemp As String = ""

        If chk_t.Checked Then
            strTemp = strTemp & " -t"
        End If

        If chk_w.Checked Then
            strTemp = strTemp & " -w" & txt_w.Text
        End If

        If chk_p.Checked Then
            strTemp = strTemp & " -p"
        End If

        If chk_m.Checked Then
            strTemp = strTemp & " -m" & txt_m.Text
        End If

        If chk_b.Checked Then
            strTemp = strTemp & " -b" & txt_b.Text
        End If

        If chk_k.Checked Then
            strTemp = strTemp & " -k" & txt_k.Text
        End If

        If chk_l.Checked Then
            strTemp = strTemp & " -l" & txt_l.Text
        End If

        If chk_e.Checked Then
            strTemp = strTemp & " -e" & txt_e.Text
        End If

        If chk_s.Checked Then
            strTemp = strTemp & " -s" & txt_s.Text
        End If

        ' v, n and x add their text as a bare argument with no flag letter. With v=3 and n=7 the
        ' string ends with " 3 7".
        If chk_v.Checked Then
            strTemp = strTemp & " " & txt_v.Text
        End If

        If chk_n.Checked Then
            strTemp = strTemp & " " & txt_n.Text
        End If

        If chk_x.Checked Then
            strTemp = strTemp & " " & txt_x.Text
        End If

        StringOption = strTemp

    End Function

    ''' <summary>
    ''' Each CheckedChanged handler follows the same pattern. Checking enables the text box and
    ''' moves focus to it. Unchecking disables and empties it, so checking it again starts blank.
    ''' </summary>
    Private Sub chk_w_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_w.CheckedChanged

        If chk_w.Checked Then
            txt_w.Enabled = True
            txt_w.Focus()
        Else
            txt_w.Enabled = False
            txt_w.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chk_w for txt_m.
    ''' </summary>
    Private Sub chk_m_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_m.CheckedChanged

        If chk_m.Checked Then
            txt_m.Enabled = True
            txt_m.Focus()
        Else
            txt_m.Enabled = False
            txt_m.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chk_w for txt_b.
    ''' </summary>
    Private Sub chk_b_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_b.CheckedChanged

        If chk_b.Checked Then
            txt_b.Enabled = True
            txt_b.Focus()
        Else
            txt_b.Enabled = False
            txt_b.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for txt_k, whose text CheckOption requires to be non-empty when checked.
    ''' </summary>
    Private Sub chk_k_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_k.CheckedChanged

        If chk_k.Checked Then
            txt_k.Enabled = True
            txt_k.Focus()
        Else
            txt_k.Enabled = False
            txt_k.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chk_w for txt_l.
    ''' </summary>
    Private Sub chk_l_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_l.CheckedChanged

        If chk_l.Checked Then
            txt_l.Enabled = True
            txt_l.Focus()
        Else
            txt_l.Enabled = False
            txt_l.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chk_w for txt_e.
    ''' </summary>
    Private Sub chk_e_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_e.CheckedChanged

        If chk_e.Checked Then
            txt_e.Enabled = True
            txt_e.Focus()
        Else
            txt_e.Enabled = False
            txt_e.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chk_w for txt_s.
    ''' </summary>
    Private Sub chk_s_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_s.CheckedChanged

        If chk_s.Checked Then
            txt_s.Enabled = True
            txt_s.Focus()
        Else
            txt_s.Enabled = False
            txt_s.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Same pattern for txt_v, whose text CheckOption requires when checked.
    ''' </summary>
    Private Sub chk_v_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_v.CheckedChanged

        If chk_v.Checked Then
            txt_v.Enabled = True
            txt_v.Focus()
        Else
            txt_v.Enabled = False
            txt_v.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for txt_n, also required by CheckOption when checked.
    ''' </summary>
    Private Sub chk_n_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_n.CheckedChanged

        If chk_n.Checked Then
            txt_n.Enabled = True
            txt_n.Focus()
        Else
            txt_n.Enabled = False
            txt_n.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for txt_x, also required by CheckOption when checked.
    ''' </summary>
    Private Sub chk_x_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_x.CheckedChanged

        If chk_x.Checked Then
            txt_x.Enabled = True
            txt_x.Focus()
        Else
            txt_x.Enabled = False
            txt_x.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Setting Handled drops every typed key except 0 to 9 and Backspace, so the option value keeps
    ''' digits only. Backspace is allowed so digits can still be deleted.
    ''' </summary>
    Private Sub txt_w_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_w.KeyPress

        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same digit-only filter for the m value.
    ''' </summary>
    Private Sub txt_m_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_m.KeyPress
        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit-only filter for the b value.
    ''' </summary>
    Private Sub txt_b_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_b.KeyPress
        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Same digit-only filter for the l value.
    ''' </summary>
    Private Sub txt_l_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_l.KeyPress
        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Same digit-only filter for the e value.
    ''' </summary>
    Private Sub txt_e_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_e.KeyPress
        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Same digit-only filter for the s value.
    ''' </summary>
    Private Sub txt_s_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_s.KeyPress
        If Not ("0"c <= e.KeyChar AndAlso e.KeyChar <= "9"c _
            OrElse e.KeyChar = ControlChars.Back) Then

            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True
        End If
    End Sub

#End Region

End Class
