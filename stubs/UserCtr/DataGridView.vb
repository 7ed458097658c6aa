' Stand-in for UserCtr.DataGridView of the maker's control library (not the real library): a
' WinForms grid whose Enter key walks the cells in OrderOfEnterKeys, and which repaints its
' header on scroll when the form draws a merged header (MergeHeader).
Public Class DataGridView
    Inherits System.Windows.Forms.DataGridView

    ' True when the form paints merged header captions (SMmodule.mMergeHeader in its Paint handler).
    Public Property MergeHeader As Boolean

    ' Column names, separated by commas, that Enter visits in turn; empty = every visible,
    ' editable column in display order.
    Public Property OrderOfEnterKeys As String = String.Empty

    Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
        MyBase.OnScroll(e)
        If MergeHeader Then Invalidate()
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        If MergeHeader Then Invalidate()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter AndAlso MoveByEnter() Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ' Moves to the next column of the order, or to the first one of the next row.
    Private Function MoveByEnter() As Boolean
        If Me.ReadOnly OrElse CurrentCell Is Nothing Then Return False
        Dim order As New List(Of DataGridViewColumn)
        If String.IsNullOrEmpty(OrderOfEnterKeys) Then
            For Each c As DataGridViewColumn In Columns
                If c.Visible AndAlso Not c.ReadOnly Then order.Add(c)
            Next
            order.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
        Else
            For Each n As String In OrderOfEnterKeys.Split(","c)
                If Columns.Contains(n.Trim) AndAlso Columns(n.Trim).Visible Then order.Add(Columns(n.Trim))
            Next
        End If
        If order.Count = 0 Then Return False
        Dim row As Integer = CurrentCell.RowIndex
        Dim cur As DataGridViewColumn = Columns(CurrentCell.ColumnIndex)
        Dim i As Integer = order.IndexOf(cur) + 1
        ' From a column outside the order, the next one to its right.
        If i = 0 Then i = order.FindIndex(Function(c) c.DisplayIndex > cur.DisplayIndex)
        If i < 0 Then i = order.Count
        If i >= order.Count Then
            If row + 1 >= Rows.Count Then Return EndEdit()
            row += 1
            i = 0
        End If
        CurrentCell = Rows(row).Cells(order(i).Index)
        Return True
    End Function
End Class
