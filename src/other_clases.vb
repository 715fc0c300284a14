Option Explicit On
Imports System.Collections

''' <summary>
''' A plain holder for one caption list entry: its time, position, text and type. It has no
''' parameterless constructor, so all four values must be supplied.
''' </summary>
Public Class lvwItemTmp
    Protected _lvwTime As Integer
    Protected _lvwPosition As Integer
    Protected _lvwText As String
    Protected _lvwType As String

    Public Property lvwTime() As Integer
        Get
            Return _lvwTime
        End Get
        Set(ByVal Value As Integer)
            _lvwTime = Value
        End Set
    End Property

    Public Property lvwPosition() As Integer
        Get
            Return _lvwPosition
        End Get
        Set(ByVal Value As Integer)
            _lvwPosition = Value
        End Set
    End Property

    Public Property lvwText() As String
        Get
            Return _lvwText
        End Get
        Set(ByVal Value As String)
            _lvwText = Value
        End Set
    End Property

    Public Property lvwType() As String
        Get
            Return _lvwType
        End Get
        Set(ByVal Value As String)
            _lvwType = Value
        End Set
    End Property

    Sub New(ByVal nLvwTime As Integer, ByVal nLvwPosition As Integer, ByVal nlvwText As String, ByVal nLvwType As String)
        _lvwTime = nLvwTime
        _lvwPosition = nLvwPosition
        _lvwText = nlvwText
        _lvwType = nLvwType
    End Sub
End Class

''' <summary>
''' A list that only accepts lvwItemTmp.
''' </summary>
Public Class lvwItemsCollection
    Inherits CollectionBase

    Public Function add(ByVal newItem As lvwItemTmp) As Integer
        Return List.Add(newItem)
    End Function

    ''' <summary>
    ''' Removes the first item that Equals removeItem. lvwItemTmp does not override Equals, so
    ''' this means the same object. An item that is not in the list raises an ArgumentException.
    ''' </summary>
    Public Sub remove(ByVal removeItem As lvwItemTmp)
        List.Remove(removeItem)
    End Sub

    ''' <summary>
    ''' An index outside the list raises ArgumentOutOfRangeException.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As lvwItemTmp
        Get
            Item = CType(List(index), lvwItemTmp)
        End Get
        Set(ByVal Value As lvwItemTmp)
            List(index) = Value
        End Set
    End Property

End Class

'Class that sort. Implements the IComparer interface.
Public Class ListViewColumnSorter
    Implements IComparer
    'Specifies the column to be sorted
    Private ColumnToSort As Integer
    'Specifies the order in which to sort (i.e. 'Ascending').
    Private OrderOfSort As SortOrder
    'Case insensitive comparer object
    Private ObjectCompare As CaseInsensitiveComparer

    Public Sub New()
        ' Initialize the column to '0'.
        ColumnToSort = 0
        ' Initialize the sort order to 'none'.
        OrderOfSort = SortOrder.None
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    ''' <summary>
    ''' Compares the text of the SortColumn subitem on both items, ignoring case. Numbers are
    ''' compared as text, so "10" sorts before "9". An item with too few subitems throws an
    ''' exception.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim compareResult As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects
        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)

        compareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

        ' Calculate the correct return value based on the object 
        ' comparison.
        If (OrderOfSort = SortOrder.Ascending) Then
            Return compareResult
        ElseIf (OrderOfSort = SortOrder.Descending) Then
            ' Return '-compareResult' because we are sorting in descending order.
            Return (-compareResult)
        Else
            ' Return '0', which means that they are equal.
            Return 0
        End If
    End Function

    ' Specifies the SortColumn. Getting it, setting it.
    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
    End Property

    ' Specifies the Order Of Sorting. Getting it, setting it.
    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
    End Property
End Class
