' Orders ListView items by the text of a single subitem column, for any code that takes an
' IComparer.
Imports System.Windows.Forms
Imports System.Collections

Public Class ListViewItemComparer
    Implements IComparer
    Private col As Integer
    Public Sub New()
        col = 0
    End Sub
    Public Sub New(ByVal column As Integer)
        col = column
    End Sub
    ''' <summary>
    ''' Column 0 is the item's own text, and String.Compare ranks the two texts in a culture-aware,
    ''' case-sensitive way.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare
        Return [String].Compare( _
       CType(x, ListViewItem).SubItems(col).Text, _
       CType(y, ListViewItem).SubItems(col).Text)
    End Function
End Class
