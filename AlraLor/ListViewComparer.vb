' Orders ListView items by the text of one sub-item column, as a ListView item sorter. The column
' and direction are fixed at construction, and the text is compared with String.Compare's
' culture-sensitive rules.
Imports System.Collections
Imports System.Windows.Forms

Class ListViewComparer
    Implements IComparer

    Private m_ColumnNumber As Integer
    Private m_SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As System.Windows.Forms.SortOrder)
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements System.Collections.IComparer.Compare
        Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
        Dim item_y As ListViewItem = DirectCast(y, ListViewItem)

        ' Get the sub-item values. 
        Dim string_x As String
        Dim string_y As String

        ' An item with too few sub-items sorts as an empty string. For example, column 2 on an
        ' item with two sub-items gives "".
        If item_x.SubItems.Count <= m_ColumnNumber Then
            string_x = ""
        Else
            string_x = item_x.SubItems(m_ColumnNumber).Text
        End If
        If item_y.SubItems.Count <= m_ColumnNumber Then
            string_y = ""
        Else
            string_y = item_y.SubItems(m_ColumnNumber).Text
        End If

        ' Compare them. 
        If m_SortOrder = SortOrder.Ascending Then
            Return String.Compare(string_x, string_y)
        Else
            ' Descending order swaps the arguments instead of negating the result.
            Return String.Compare(string_y, string_x)
        End If
    End Function
End Class
