Namespace OLListViewSort

  ''' <summary>
  ''' Compares two ListView items by the text of one column, ignoring case; Descending reverses.
  ''' </summary>
  Friend Class clsListviewSorter
    Implements IComparer

    Private ReadOnly m_ColumnNumber As Integer
    Private ReadOnly m_SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
      m_ColumnNumber = column_number
      m_SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
      Dim intResult As Integer = String.Compare(CType(x, ListViewItem).SubItems(m_ColumnNumber).Text, CType(y, ListViewItem).SubItems(m_ColumnNumber).Text, True)
      If m_SortOrder = SortOrder.Descending Then Return -intResult
      Return intResult
    End Function

  End Class

End Namespace
