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
      Dim intResult As Integer = String.Compare(ColumnText(x), ColumnText(y), True)
      If m_SortOrder = SortOrder.Descending Then Return -intResult
      Return intResult
    End Function

    ' Items are added before their sub-items, so an item may not have the column yet: it sorts as empty text
    Private Function ColumnText(ByVal oItem As ListViewItem) As String
      If m_ColumnNumber >= oItem.SubItems.Count Then Return ""
      Return oItem.SubItems(m_ColumnNumber).Text
    End Function

  End Class

End Namespace
