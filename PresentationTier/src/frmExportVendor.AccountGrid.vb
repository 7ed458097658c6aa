#Region "Import"
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
#End Region
Partial Public Class frmExportVendor
    Inherits Form

#Region "Variables"

    Dim ddy As String
    Dim det As String
    Dim deu As DataTable
    Dim dex As Boolean

#End Region

#Region "Main load form"
    ''' <summary>
    ''' Description: Load header of dataGridView
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dtgAccount_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dtgAccount.Paint
        Try
            'Merge header of dataGridView
            mMergeHeader(dtgAccount, sender, e, 9, 10, mGetStringByLang("ReceiptDetail", "Detail"), mBackColorString, mColorString, True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Description: Load Invoice to ComboBox
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadInvoice(ByVal fromDate As Date, ByVal toDate As String)
        'Reset status
        dex = False
        'Gety data from bussiness
        Dim tbImport As DataTable = BussinessTier.ImportBus.ListForExportVendor(1, fromDate, toDate) 'Get all Invoice
        Dim arrImport As New ArrayList
        Dim objImport As EntityTier.ObjectForComboBox
        Dim ID As String
        Dim Name As String
        For Each drImport As DataRow In tbImport.Rows
            ' Appending String.Empty turns a null value into an empty string, not Nothing.
            ID = CStr(drImport("ID") & String.Empty)
            ' The "/" in the format is replaced by the current culture's date separator.
            Name = ImportTypeBus.GetItemByKey(1).Name & "    " & drImport("Code") & det & " " & CType(drImport("InvoiceDate"), Date).ToString("dd/MM/yyyy")
            objImport = New EntityTier.ObjectForComboBox(ID, Name, Name)
            arrImport.Add(objImport)
        Next
        'Load vendor into combobox
        If arrImport.Count > 0 Then
            mLoadComboBox(cmbInvoiceCode, arrImport, "Name", "Description", "ID")
        Else
            ' Clearing the DataSource drops the invoices from an earlier date range when the new
            ' range finds none.
            cmbInvoiceCode.DataSource = Nothing
        End If
        'Set status load data complete
        dex = True
    End Sub
    ''' <summary>
    ''' Description: Press enter jump to next control
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmbInvoiceCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the Enter key from being passed on to the combo box.
            e.SuppressKeyPress = True
            ' Wrap is True, so Enter on the last control moves focus back to the first.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Description: Load detail to datagrid when selected item of invoice changed
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmbInvoiceCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'If data is loading abort going next step
        If dex = False Then Exit Sub
        'Get Import vendor's ID
        Dim ImportVendorID As String = CStr(cmbInvoiceCode.SelectedValue & String.Empty)
        ' An empty ID, when nothing is selected, skips loading. The comparison with "UPDATE" here
        ' is case-sensitive.
        If ImportVendorID <> String.Empty AndAlso ddy <> "UPDATE" Then
            'Load grid detail with condition find by Import ID
            LoadGrid(ImportVendorID)
        End If
    End Sub

    ''' <summary>
    ''' Description: Load dataTable to memory then bind to datagrid
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGrid(ByVal ImportVendorID As String)
        'Clear data
        deu.Rows.Clear()
        Dim drDetails As DataRow, drNew As DataRow
        ' Each source row must carry every column copied below; a missing column name throws.
        For Each drDetails In BussinessTier.ImportDetailBus.ListByImportID(ImportVendorID).Rows
            drNew = deu.NewRow
            drNew("AccountID") = drDetails("AccountID")
            drNew("AccountCode") = drDetails("AccountCode")
            drNew("AccountName") = drDetails("AccountName")
            drNew("Description") = drDetails("Description")
            drNew("ProductID") = drDetails("ProductID")
            drNew("ProductCode") = drDetails("ProductCode")
            drNew("ProductName") = drDetails("ProductName")
            drNew("Number") = drDetails("Number")
            drNew("UnitPrice") = drDetails("UnitPrice")
            drNew("DebitAmount") = drDetails("DebitAmount")
            drNew("CreditAmount") = drDetails("CreditAmount")
            deu.Rows.Add(drNew)
        Next
        'Add new row
        drNew = deu.NewRow
        ' A trailing blank row gives the user a line to type a new entry into.
        deu.Rows.Add(drNew)
        dfg()
    End Sub

    ''' <summary>
    ''' Description: Add list of array product to textbox autocomplete
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arrProduct As New ArrayList
        arrProduct = ProductBus.GetListArr()
        ' Every item in the list must be a ProductEntity, or the loop throws InvalidCastException.
        For Each item As ProductEntity In arrProduct
            ' Both collections are filled from the same item, so the codes and names stay in
            ' matching order.
            col.Add(item.ID)
            col2.Add(item.Name)
        Next
    End Sub

    ''' <summary>
    ''' Description: Edit textbox when cell of column is account number
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dtgAccount_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        'Get current column name of DataGridView
        Dim strColumnName As String = dtgAccount.Columns(dtgAccount.CurrentCell.ColumnIndex).Name
        If strColumnName.Equals("colAccountCode") Then
            Dim txtCode As TextBox = TryCast(e.Control, TextBox)
            If txtCode IsNot Nothing Then
                txtCode.AutoCompleteMode = AutoCompleteMode.Suggest
                txtCode.AutoCompleteSource = AutoCompleteSource.CustomSource
                txtCode.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf strColumnName.Equals("colAccountName") Then
            Dim txtCode As TextBox = TryCast(e.Control, TextBox)
            If txtCode IsNot Nothing Then
                txtCode.AutoCompleteMode = AutoCompleteMode.Suggest
                txtCode.AutoCompleteSource = AutoCompleteSource.CustomSource
                txtCode.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            Dim txtCode As TextBox = TryCast(e.Control, TextBox)
            If txtCode IsNot Nothing Then
                ' The grid reuses one editing TextBox for every column, so autocomplete must be
                ' switched off here or the account suggestions would carry into other columns.
                txtCode.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub
#End Region

#Region "Action form"

#Region "Insert row of datagridview"
    ''' <summary>
    ''' Description: Insert row into datagrid unless the form is updating
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ddy must be set before the menu is used, or ToUpper throws on Nothing.
        If ddy.ToUpper() = "UPDATE" Then Exit Sub
        InsertRow()
    End Sub

    ''' <summary>
    ''' Description: Insert new row above current row of account grid
    ''' Type: Void
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InsertRow()
        Dim strTabName As String
        Dim objRowIndex As Object
        Try
            strTabName = tabMain.SelectedTab.Name
            ' Tab names are compared without regard to case; other tabs insert nothing.
            Select Case strTabName.ToLower()
                Case tpAccount.Name.ToLower()
                    If dtgAccount.CurrentCell IsNot Nothing Then
                        ' No row can be inserted above the first row.
                        If dtgAccount.CurrentCell.RowIndex = 0 Then Exit Sub
                        objRowIndex = dtgAccount.CurrentCell.RowIndex
                        ' The blank row goes in at the current index, pushing the current row
                        ' down; this assumes the grid shows the rows of deu in the same order.
                        deu.Rows.InsertAt(deu.NewRow(), objRowIndex)
                        dtgAccount.Rows(objRowIndex).Cells(0).Selected = True
                        ' Moving the current cell puts the cursor on the new blank row's first
                        ' column, ready for typing.
                        dtgAccount.CurrentCell = dtgAccount.Rows(objRowIndex).Cells(0)
                        dtgAccount.Refresh()
                    End If
            End Select
            ' dfg runs even when no row was inserted.
            dfg()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#End Region
End Class
