' Sorts the rows of a bound ListView by one column, reversing direction on each call. Execute
' stores the column, flips the order, then installs itself as the view's sorter or re-sorts; the
' view then calls Compare, which reads those shared fields.
Imports System.Collections

Public Class FileSorter
Implements IComparer
    Dim Column As Integer
    ''' <summary>
    ''' Starts Descending so the first Execute flips it to Ascending.
    ''' </summary>
    Dim SortOrder As Windows.Forms.SortOrder = Windows.Forms.SortOrder.Descending
    Dim BindingListView As Windows.Forms.ListView

    Sub New(ByVal BindingListView As Windows.Forms.ListView)
        Me.BindingListView = BindingListView
    End Sub

    Sub Execute(ByVal Column As Integer)
        Me.Column = Column
        If SortOrder = Windows.Forms.SortOrder.Ascending Then
            SortOrder = Windows.Forms.SortOrder.Descending
        Else
            SortOrder = Windows.Forms.SortOrder.Ascending
        End If

        ' Assigning the sorter already triggers a sort, so Sort is called explicitly only on later
        ' calls.
        If IsNothing(BindingListView.ListViewItemSorter) Then
            BindingListView.ListViewItemSorter = Me
        Else
            BindingListView.Sort()
        End If
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim StringX As String = CType(x, Windows.Forms.ListViewItem).SubItems(Column).Text
        Dim StringY As String = CType(y, Windows.Forms.ListViewItem).SubItems(Column).Text
        If Column = 0 Then
            If SortOrder = Windows.Forms.SortOrder.Ascending Then
                Compare = Comparer.Default.Compare(StringX, StringY)
            Else
                Compare = Comparer.Default.Compare(StringY, StringX)
            End If
        Else
            Dim LX As Long
            Dim LY As Long
            Dim S As Integer
            If Column = 1 Then
                ' For column 1 the three-character " KB" suffix is cut before parsing, so "120 KB"
                ' becomes 120; other columns keep S at 0.
                S = Len(" KB")
            End If
            ' Empty cells become -1, placing them below every parsed number when ascending.
            If StringX = "" Then
                LX = -1
            Else
                LX = CLng(Left(StringX, Len(StringX) - S))
            End If
            If StringY = "" Then
                LY = -1
            Else
                LY = CLng(Left(StringY, Len(StringY) - S))
            End If
            If SortOrder = Windows.Forms.SortOrder.Ascending Then
                Compare = Comparer.Default.Compare(LX, LY)
            Else
                Compare = Comparer.Default.Compare(LY, LX)
            End If
        End If
    End Function
End Class
