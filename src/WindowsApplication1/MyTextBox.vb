' A TextBox that refuses pasting: it replaces the default context menu with an empty one and
' swallows Ctrl+V and Shift+Insert.
Imports System.Windows.Forms

Public Class MyTextBox
    Inherits TextBox

    ''' <summary>
    ''' An empty menu takes the place of the built-in edit menu and its Paste item.
    ''' </summary>
    Sub New()
        Me.ContextMenu = New Windows.Forms.ContextMenu
    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Masking with KeyCode ignores extra modifiers, so Ctrl+Shift+V is caught as well.
        If (((keyData And System.Windows.Forms.Keys.Control) = System.Windows.Forms.Keys.Control) AndAlso _
            ((keyData And System.Windows.Forms.Keys.KeyCode) = System.Windows.Forms.Keys.V)) OrElse _
            (
                ((keyData And System.Windows.Forms.Keys.Shift) = System.Windows.Forms.Keys.Shift) AndAlso _
                ((keyData And System.Windows.Forms.Keys.KeyCode) = System.Windows.Forms.Keys.Insert)
            ) Then
            ' Returning True marks the key as handled, so the paste never reaches the text box.
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
