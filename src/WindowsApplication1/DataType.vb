''' <summary>
''' Kinds of data source, with Invalid at -1 and the rest counting up from Excel at 0.
''' </summary>
Public Enum DataType
    Invalid = -1
    Excel = 0
    Excel7
    CSV
    Other
End Enum
