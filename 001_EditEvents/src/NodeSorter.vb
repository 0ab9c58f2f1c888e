''' <summary>
''' Orders sibling nodes of the hidden events tree by the 1-based number in their text, so day 2
''' comes before day 10 and month 2 before month 12.
''' </summary>
Public Class NodeSorter
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Val(DirectCast(x, TreeNode).Text).CompareTo(Val(DirectCast(y, TreeNode).Text))
    End Function
End Class
