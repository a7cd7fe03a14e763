' Stand-in for TSSIFL.UIControl of the maker's library, which can't be had.
Imports System.Windows.Forms

Namespace TSSIFL.UIControl
    ' Orders ListView items by the text of one column, numbers as numbers.
    Public Class ListViewItemComparer
        Implements IComparer

        Private ReadOnly _column As Integer
        Private ReadOnly _order As SortOrder

        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            _column = column
            _order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim a As String = CellText(x), b As String = CellText(y)
            Dim r As Integer
            Dim na, nb As Double
            If Double.TryParse(a, na) AndAlso Double.TryParse(b, nb) Then
                r = na.CompareTo(nb)
            Else
                r = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
            End If
            Return If(_order = SortOrder.Descending, -r, r)
        End Function

        Private Function CellText(ByVal item As Object) As String
            Dim lvi As ListViewItem = DirectCast(item, ListViewItem)
            Return If(_column < lvi.SubItems.Count, lvi.SubItems(_column).Text, String.Empty)
        End Function
    End Class
End Namespace
