''' <summary>
''' Three Long totals for a folder: its size, file count and folder count.
''' </summary>
Public Structure FolderProperty
    Public Size As Long
    Public FileCount As Long
    Public FolderCount As Long
End Structure
