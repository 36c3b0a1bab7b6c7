Module modMain
    Public _Type As DataType
    Public Function PrevInstance() As Boolean
        Dim ProcessName As String
        Dim Occurance As Integer

        ProcessName = Process.GetCurrentProcess.ProcessName
        ' UBound is one less than the count of processes with this name, and the current one is
        ' among them. So 0 means it runs alone, and above 0 means another copy.
        Occurance = UBound(Process.GetProcessesByName(ProcessName))
        If Occurance > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The list icon of a file by its extension, as the data dialogs show it.
    ''' </summary>
    Public Function FileImage(ByVal Extension As String) As ItemImage
        Select Case LCase(Extension)
            Case ".xls"
                Return ItemImage.FileExcel
            Case ".xlsx"
                Return ItemImage.FileExcel07
            Case ".csv"
                Return ItemImage.FileCSV
            Case Else
                Return ItemImage.FileOther
        End Select
    End Function

    ''' <summary>
    ''' A file's size in whole kilobytes, rounded up, as "N KB": the form FileSorter reads back.
    ''' </summary>
    Public Function FileSize(ByVal Length As Long) As String
        Return (Length + 1023) \ 1024 & " KB"
    End Function
End Module
