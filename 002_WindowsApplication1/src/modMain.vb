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
End Module
