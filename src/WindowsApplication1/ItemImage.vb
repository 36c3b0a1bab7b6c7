''' <summary>
''' List icons, numbered from 0; modMain's FileImage picks the file ones by extension.
''' </summary>
Public Enum ItemImage
    ClosedFolder
    OpenedFolder
    FileExcel
    FileExcel07
    FileCSV
    FileOther
    Sheet
End Enum
