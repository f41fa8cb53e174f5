Imports System.Collections
Imports System.Windows.Forms
Namespace Util
Public Class ListViewColumnSorter
    Implements IComparer
    ' ***
    ' * Specifies the column to be sorted
    ' ***
    Private _columnToSort As Integer

    ' ***
    ' * Specifies the order in which to sort (i.e. 'Ascending').
    ' ***
    Private _orderOfSort As SortOrder


    ' ***
    ' * Case insensitive comparer object
    ' ***
    Private _objectCompare As CaseInsensitiveComparer

    ' ***
    ' * Class constructor.  Initializes various elements
    ' ***
    Public Sub New()
        ' Initialize the column to '0'.
        _columnToSort = 0

        ' Initialize the sort order to 'none'.
        _orderOfSort = SortOrder.None

        ' Initialize the CaseInsensitiveComparer object.
        _objectCompare = New CaseInsensitiveComparer()
    End Sub

    ' ***
    ' * This method is inherited from the IComparer interface.
    ' * It compares the two objects passed using a case insensitive comparison.
    ' * Parameters:
    ' *       x    - first object to be compared
    ' *       y    - second object to be compared
    ' * Returns:
    ' *       The result of the comparison.
    ' *             "0" if values are equal
    ' *             negative if "x" is less than "y"
    ' *             positive if "x" is greater than "y"
    ' ***
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim compareResult As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects.
        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)

        ' Compare the two items.
        compareResult = _objectCompare.Compare(listviewX.SubItems.Item(_columnToSort).Text, listviewY.SubItems.Item(_columnToSort).Text)

        ' Calculate correct return value based on object comparison.
        If (_orderOfSort = SortOrder.Ascending) Then
            ' Ascending sort was asked for, so return the standard result.
            Return compareResult
        ElseIf (_orderOfSort = SortOrder.Descending) Then
            ' Descending sort was asked for, so return the result reversed.
            Return -compareResult
        Else
            ' No comparison should be performed. Return '0' (ie: values are equal).
            Return 0
        End If
    End Function

    ' ***
    ' * Gets or sets the number of the column to which to apply the sorting.
    ' ***
    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            _columnToSort = Value
        End Set
        Get
            Return _columnToSort
        End Get
    End Property

    ' ***
    ' * Gets or sets the order of sorting to use (i.e. 'Ascending').
    ' ***
    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            _orderOfSort = Value
        End Set
        Get
            Return _orderOfSort
        End Get
    End Property

End Class
End Namespace
