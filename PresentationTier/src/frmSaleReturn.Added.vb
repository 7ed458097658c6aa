Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the compiled parts of frmSaleReturn call and do not declare; the parts left out of the
''' build (see the README) held some of them under other names.
''' </summary>
Partial Public Class frmSaleReturn
    ''' <summary>Opens on the working month's list.</summary>
    Private Sub frmSaleReturn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        dtpMonth.Value = New Date(mDateWorking.Year, mDateWorking.Month, 1)
        If mListMasterEntity Is Nothing Then dtpMonth_ValueChanged(dtpMonth, EventArgs.Empty)
    End Sub

    ''' <summary>The sale returns of the month picked (dtpMonth); the last one is shown.</summary>
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        mSignBill = dtpMonth.Value.Month
        mObjectSignBill = dtpMonth.Value.Year
        mListMasterEntity = SaleReturnBus.ListBy_Month_Year(dtpMonth.Value.Month, dtpMonth.Value.Year, mUserID)
        mPosition = mListMasterEntity.Count - 1
        If mPosition >= 0 Then
            LoadInfo(CType(mListMasterEntity(mPosition), SaleReturnEntity).ID)
        Else
            txtDat.Text = mStrDefaultDateByMonthYear(mSignBill, mObjectSignBill)
            mTableDataGridView = SaleReturnDetailBus.ListBySaleReturnID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mTableDataGridView
        End If
        mSetStateButtonMaster()
    End Sub

    ''' <summary>The voucher's fields can be typed in exactly while its lines can.</summary>
    Private Sub mSetStateButton(ByVal mode As String)
        For Each box As TextBoxBase In New TextBoxBase() {txtDat, txtObjectID, txtObjectName, txtAddress, txtContent, txtDeliverer, txtDocument}
            box.ReadOnly = dgDetail.ReadOnly
        Next
        cboExport.Enabled = Not dgDetail.ReadOnly
    End Sub

    ''' <summary>The total of the lines.</summary>
    Private Sub mShowTotal()
        Dim total As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            total += mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        lblProAmount_value.Text = mFormatNumber(total, mIntDigit_Amount)
    End Sub

    ''' <summary>The customer's sales invoices up to the return's date, for the "by export" list.</summary>
    Private Sub mLoadInvoice(ByVal dateReturn As Date, ByVal customerID As String)
        cboExport.DataSource = ExportBus.ListForSaleReturn(1, dateReturn, customerID)
        cboExport.ValueMember = "ID"
        cboExport.DisplayMember = "Number"
    End Sub

    ''' <summary>A line's amount follows its quantity and unit price.</summary>
    Private Sub UpdateAfterChangeValue(ByVal columnName As String)
        If columnName <> colQuantity.Name And columnName <> colUnitPrice.Name Then Exit Sub
        Dim row As DataGridViewRow = dgDetail.CurrentRow
        If row Is Nothing Then Exit Sub
        row.Cells(colAmount.Name).Value = mGetNumberDouble(row.Cells(colQuantity.Name).Value) * mGetNumberDouble(row.Cells(colUnitPrice.Name).Value)
        mShowTotal()
    End Sub

    ''' <summary>An empty line at the end of the lines, for typing the next one.</summary>
    Private Sub AddEmptyLine()
        mTableDataGridView.Rows.Add(mTableDataGridView.NewRow)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        mCallStateButtonEdit()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        mCallStateButtonDelete()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        mCallStateButtonCancel()
    End Sub

    ''' <summary>Finds a sale return of the month in frmSearchVoucher and shows it.</summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim frm As New frmSearchVoucher(VoucherTypeEntity.Voucher_Revoke, 1, dtpMonth.Value.Month, dtpMonth.Value.Year)
        mShowFromDialog(frm)
        If frm.retID <> String.Empty Then LoadInfo(frm.retID)
    End Sub
End Class
