Imports System
Imports System.Windows.Forms
Imports System.Collections

''' <summary>
'''    This class is an implementation of the 'IComparer' interface.
''' </summary>
Class ListViewItemComparer
    Implements IComparer
    ''' <summary>
    ''' Index into SubItems. It must be below the sub-item count of every compared item, or Compare
    ''' throws.
    ''' </summary>
    Private col As Integer
    Private order As SortOrder

    Public Sub New()
        col = 0
        order = SortOrder.Ascending
    End Sub 'New

    ''' The parameter is used to specify the column to compare.
    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        Me.order = order
    End Sub 'New

    'Implement the 'IComparer.Compare()' method.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' Compares text with the current culture, so "10" sorts before "9". Both arguments must be
        ' ListViewItems.
        Dim compareResult As Integer = -1
        'Compare the items in the appropriate column.
        compareResult = [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)

        ' Calculate correct return value based on object comparison.
        If order = SortOrder.Descending Then
            ' Descending sort is selected; return negative result of compare operation.
            compareResult = compareResult * (-1)
        End If
        Return compareResult
    End Function 'Compare
End Class 'ListViewItemComparer
