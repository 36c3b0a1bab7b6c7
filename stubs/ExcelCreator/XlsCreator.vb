' Stand-in for the outside ExcelCreator library, which no registry serves: it only reads books,
' handing the reading on to ExcelDataReader, and holds just the members the program calls.
Namespace ExcelCreator

    Public Class XlsCreator

        Private _Sheets As New List(Of KeyValuePair(Of String, List(Of Object())))

        ''' <summary>The current sheet, by its index in the book.</summary>
        Public Property SheetNo As Integer

        ''' <summary>Reads the whole book; 0 when it could, -1 when it could not.</summary>
        Public Function ReadBook(ByVal FileName As String) As Integer
            _Sheets.Clear()
            SheetNo = 0
            Try
                Using Stream As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                      Reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(Stream)
                    Do
                        Dim Rows As New List(Of Object())
                        While Reader.Read()
                            Dim Row(Reader.FieldCount - 1) As Object
                            Reader.GetValues(Row)
                            Rows.Add(Row)
                        End While
                        _Sheets.Add(New KeyValuePair(Of String, List(Of Object()))(Reader.Name, Rows))
                    Loop While Reader.NextResult()
                End Using
                Return 0
            Catch ex As Exception
                _Sheets.Clear()
                Return -1
            End Try
        End Function

        Public ReadOnly Property SheetCount As Integer
            Get
                Return _Sheets.Count
            End Get
        End Property

        Public Function SheetName2(ByVal Index As Integer) As String
            Return _Sheets(Index).Key
        End Function

        ''' <summary>The index of the named sheet; -1 when the book has none of that name.</summary>
        Public Function SheetNo2(ByVal Name As String) As Integer
            Return _Sheets.FindIndex(Function(Sheet) Sheet.Key = Name)
        End Function

        ''' <summary>The last used column (Width) and row (Height) of the current sheet, from 0.</summary>
        Public Function MaxData() As Size
            Dim Last As New Size(-1, -1)
            Dim Rows As List(Of Object()) = _Sheets(SheetNo).Value
            For Y As Integer = 0 To Rows.Count - 1
                For X As Integer = 0 To Rows(Y).Length - 1
                    If Not IsEmpty(Rows(Y)(X)) Then
                        Last = New Size(Math.Max(Last.Width, X), Y)
                    End If
                Next
            Next
            Return Last
        End Function

        Public Function Pos(ByVal X As Integer, ByVal Y As Integer) As Cell
            Dim Rows As List(Of Object()) = _Sheets(SheetNo).Value
            If Y < Rows.Count AndAlso X < Rows(Y).Length Then
                Return New Cell(Convert.ToString(Rows(Y)(X)))
            End If
            Return New Cell("")
        End Function

        ''' <summary>Lets the book go. Nothing is written: the program never changes a book.</summary>
        Public Sub CloseBook(ByVal Save As Boolean)
            _Sheets.Clear()
        End Sub

        Private Shared Function IsEmpty(ByVal Value As Object) As Boolean
            ' Convert.ToString gives "" for Nothing and DBNull too.
            Return Convert.ToString(Value) = ""
        End Function
    End Class

    ''' <summary>One cell of the current sheet.</summary>
    Public Class Cell
        Public ReadOnly Property Str As String

        Public Sub New(ByVal Text As String)
            Str = Text
        End Sub
    End Class

End Namespace
