''' <summary>
''' Declares the class with no fields, methods or handlers of its own.
''' </summary>
Public Class frmHelp1

End Class
