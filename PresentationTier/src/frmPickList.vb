Imports SMmodule.SMmodule

''' <summary>
''' What the program's pickers (frmStoreChoice, frmCustomerChoice, frmEmployeeChoice,
''' frmVendorChoice, frmVendor_ProductChoice, frmProcessingTypeChoice, frmBankChoice) share, as
''' the existing pickers (frmUnitChoice, frmContractorChoice) do it: a list of codes and names;
''' Accept returns the ticked rows' codes joined by "," or else the selected row's, a double-click
''' the clicked row's, Cancel nothing.
''' </summary>
Public Class frmPickList
    Inherits Form

    Protected WithEvents lsv As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .CheckBoxes = True, .HideSelection = False}
    Protected WithEvents btnAccept As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}
    Protected WithEvents btnCancel As New Button With {.Text = "Cancel", .Dock = DockStyle.Bottom}
    ' The picked value of each column (for the rows picked), read by the pickers' ret*ID.
    Protected Picked() As String = New String() {}

    Public Sub New()
        Size = New Size(500, 450)
        Controls.AddRange(New Control() {lsv, btnAccept, btnCancel})
        AcceptButton = btnAccept
        CancelButton = btnCancel
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>Fills the list: one column a field of the rows (entities or DataRows).</summary>
    Protected Sub Fill(ByVal rows As IEnumerable, ByVal ParamArray fields() As String)
        ReDim Picked(fields.Length - 1)
        For i As Integer = 0 To fields.Length - 1
            Picked(i) = String.Empty
            lsv.Columns.Add(fields(i), 120)
        Next
        If rows Is Nothing Then Exit Sub
        For Each row As Object In rows
            Dim texts(fields.Length - 1) As String
            For i As Integer = 0 To fields.Length - 1
                texts(i) = If(TypeOf row Is DataRow, row(fields(i)), CallByName(row, fields(i), CallType.Get)) & String.Empty
            Next
            lsv.Items.Add(New ListViewItem(texts) With {.BackColor = If(lsv.Items.Count Mod 2 = 0, Color.White, Color.AliceBlue)})
        Next
        If lsv.Items.Count > 0 Then lsv.Items(0).Selected = True
    End Sub

    Private Sub Pick(ByVal items As IEnumerable(Of ListViewItem))
        For i As Integer = 0 To Picked.Length - 1
            Picked(i) = String.Join(",", items.Select(Function(it) it.SubItems(i).Text))
        Next
        Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAccept.Click
        Dim items = lsv.CheckedItems.Cast(Of ListViewItem)()
        Pick(If(items.Any(), items, lsv.SelectedItems.Cast(Of ListViewItem)()))
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub lsv_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lsv.MouseDoubleClick
        Dim item As ListViewItem = lsv.GetItemAt(e.X, e.Y)
        If item IsNot Nothing Then Pick({item})
    End Sub
End Class
