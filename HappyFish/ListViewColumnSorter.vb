''' <summary>
''' Orders ListView rows for a column sort by picking a comparer from the column's header title. It
''' then compares either the text or the tag of the sub-item at the chosen column index, or each
''' row's own tag converted to an integer. The caller sets the title, index and order before
''' sorting. Compare then applies the order: it keeps the raw result for ascending, negates it for
''' descending, and returns zero when no order is set.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    ''' <summary>
    ''' The default title matches no Case below, so until a caller sets another title, Compare uses
    ''' the Case Else branch and orders rows by their integer tags.
    ''' </summary>
    Private _sortColumnTitle As String = "Publication Date"
    ''' <summary>
    ''' Index into each row's SubItems; it should point at the column whose header is held in
    ''' _sortColumnTitle, so set both together.
    ''' </summary>
    Private _sortColumnIndex As Integer
    ''' <summary>
    ''' Starts as None, so Compare returns zero for every pair until Ascending or Descending is
    ''' assigned.
    ''' </summary>
    Private _orderOfSort As SortOrder = SortOrder.None

    Public Property SortColumnTitle() As String
        Get
            Return _sortColumnTitle
        End Get
        Set(ByVal value As String)
            _sortColumnTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the column to be sorted
    ''' </summary>
    Public Property SortColumnIndex() As Integer
        Get
            Return _sortColumnIndex
        End Get
        Set(ByVal value As Integer)
            _sortColumnIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the order in which to sort (i.e. 'Ascending').
    ''' </summary>
    Public Property Order() As SortOrder
        Get
            Return _orderOfSort
        End Get
        Set(ByVal value As SortOrder)
            _orderOfSort = value
        End Set
    End Property

    ''' <summary>
    ''' Return the result of the comparison, negated when sorting descending.
    ''' Returns zero when no sort order is set, which means the items are equal.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements System.Collections.IComparer.Compare
        Dim result As Integer
        Try
            ' The title must equal one of these header strings exactly as written, including their
            ' spelling, or the row-tag comparison is used.
            Select Case _sortColumnTitle
                Case "Title"
                    Dim comparer As New LocalFeedItem.CompareByTitle
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case "File Size"
                    Dim comparer As New LocalFeedItem.CompareByFileSize
                    ' File size is compared by the sub-item's Tag rather than its displayed Text,
                    ' so the sortable size value has to be stored in the tag.
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Tag, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Tag)
                Case "Date Aquired"
                    Dim comparer As New LocalFeedItem.CompareByDateAquired
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case "Comment"
                    Dim comparer As New LocalFeedItem.CompareByHFComment
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case "Feed Name"
                    Dim comparer As New LocalFeedItem.CompareByFeedTitle
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case "Author"
                    Dim comparer As New LocalFeedItem.CompareByAuthor
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case "Categories"
                    Dim comparer As New LocalFeedItem.CompareByCategories
                    result = comparer.Compare(DirectCast(x, ListViewItem).SubItems(_sortColumnIndex).Text, DirectCast(y, ListViewItem).SubItems(_sortColumnIndex).Text)
                Case Else
                    Dim comparer As New LocalFeedItem.CompareByItemID
                    ' This branch ignores _sortColumnIndex and converts each row's own Tag with
                    ' CInt.
                    result = comparer.Compare(CInt(DirectCast(x, ListViewItem).Tag), CInt(DirectCast(y, ListViewItem).Tag))
            End Select
        Catch ex As Exception
        End Try

        ' Example: if the comparer returned -1, ascending keeps -1 so x sorts first, and
        ' descending gives 1 so y sorts first.
        If _orderOfSort = SortOrder.Ascending Then
            Return result
        ElseIf _orderOfSort = SortOrder.Descending Then
            Return (-result)
        Else
            Return 0
        End If
    End Function
End Class
