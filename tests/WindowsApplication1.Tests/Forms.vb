Imports System.Reflection

''' <summary>
''' Runs the program's own handlers as a user's click would, and answers the modal windows they
''' open: a modal form blocks its caller until it closes.
''' </summary>
Module Forms

    ''' <summary>Calls a private handler or function of a form.</summary>
    Function Run(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, Args)
    End Function

    ''' <summary>Runs Work while each modal window that opens is handed to Answer, which closes it.</summary>
    Sub Answering(ByVal Answer As Action(Of Form), ByVal Work As Action)
        Using Timer As New Timer With {.Interval = 50}
            AddHandler Timer.Tick, Sub()
                                       For Each Shown As Form In New ArrayList(Application.OpenForms)
                                           If Shown.Modal AndAlso Shown.Visible Then Answer(Shown)
                                       Next
                                   End Sub
            Timer.Start()
            Work()
        End Using
    End Sub

    ''' <summary>The messages that Work shows, as "caption: text", each closed as it opens.</summary>
    Function Messages(ByVal Work As Action) As List(Of String)
        Dim Shown As New List(Of String)
        Answering(Sub(Box)
                      Dim Text As Object = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)
                      Shown.Add(Box.Text & ": " & Replace(CStr(Text), vbCrLf, " "))
                      Box.Close()
                  End Sub, Work)
        Return Shown
    End Function

    ''' <summary>Select on the main window, with a path and a sheet typed in the dialog, then OK.</summary>
    Sub ChooseInput(ByVal Main As frmMain, ByVal FilePath As String, ByVal SheetName As String)
        Answering(Sub(Dialog)
                      Dim Input As frmDataSelect1 = CType(Dialog, frmDataSelect1)
                      Input.txtFilePath.Text = FilePath
                      Input.txtSheetName.Text = SheetName
                      Input.btnOK.PerformClick()
                  End Sub, Sub() Run(Main, "btnSelect1_Click", Main, EventArgs.Empty))
    End Sub

    ''' <summary>A new empty folder of the test's own.</summary>
    Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>A copy of a test book or file in a new folder.</summary>
    Function DataCopy(ByVal Name As String) As String
        Dim Copy As String = Path.Combine(NewFolder(), Name)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", Name), Copy)
        Return Copy
    End Function
End Module
