' Stand-in for the outside ExcelCreator library's .xlsx reader, which no registry serves: the
' reading class of ExcelCreator.XlsCreator serves both, ExcelDataReader telling the formats apart.
Namespace JalvoRia.ExcelCreator.Xlsx

    Public Class XlsxCreator
        Inherits Global.ExcelCreator.XlsCreator

        ''' <summary>The last used column (X) and row (Y) of the current sheet, from 0.</summary>
        Public Function GetMaxData() As Point
            Dim Last As Size = MaxData()
            Return New Point(Last.Width, Last.Height)
        End Function
    End Class

End Namespace
