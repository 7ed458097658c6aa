Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the compiled parts of frmOrder call and do not declare; the parts left out of the build
''' (see the README) held some of them under other names.
''' </summary>
Partial Public Class frmOrder
    ''' <summary>Names frmOrder.Display reads: the configuration key that says whether orders carry the store's sign, the number separator, the price columns hidden from users who may not see prices.</summary>
    Private Class Common
        Public Const gc_CONFIG_MONEY As String = "OrderSign"
        Public Const gc_Number_Sign As String = "-"
        Public Const gc_ORDER_DETAIL_COLUMN_PRICE As String = "colUnitPrice"
        Public Const gc_RPT_COLUMN_PRICE_GA As String = "colAmount"
    End Class
    ''' <summary>The actions ChangeAction compares (upper case).</summary>
    Private Const gc_ACTION_RETRIEVE As String = "RETRIEVE"
    Private Const gc_ACTION_ADD As String = "ADD"
    Private Const gc_ACTION_EDIT As String = "EDIT"
    ''' <summary>Date formats of the order's date boxes and of its number.</summary>
    Private Class DateFormat
        Public Const [SHORT] As String = "MM/dd/yyyy"
        Public Const NUMBER As String = "yyyy-MM-dd"
    End Class

    ''' <summary>Boxes frmOrder.Commands clears for a new order (created hidden).</summary>
    Friend WithEvents txtNumberInvoice As TextBox
    Friend WithEvents txtDueTo As TextBox
    Friend WithEvents txtDateDueTo As TextBox

    Private Sub InitializeAddedControls()
        txtNumberInvoice = New TextBox With {.Visible = False}
        txtDueTo = New TextBox With {.Visible = False}
        txtDateDueTo = New TextBox With {.Visible = False}
        panMaster.Controls.AddRange(New Control() {txtNumberInvoice, txtDueTo, txtDateDueTo})
    End Sub

    ''' <summary>The orders of the month picked (dtpMonth); the last one is shown.</summary>
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        month = dtpMonth.Value.Month
        year = dtpMonth.Value.Year
        mArrList = OrderBus.ListByMonth_Year(month, year, mUserID)
        mIntPosition = mArrList.Count - 1
        If mIntPosition >= 0 Then
            LoadInfo(CType(mArrList(mIntPosition), OrderEntity).ID)
        Else
            mDtbData = OrderDetailBus.ListByOrderID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mDtbData
        End If
        mcheckButtonInport()
    End Sub

    ''' <summary>The quotations of the month, for the quotation list.</summary>
    Private Sub mLoadComboQuotationNumber()
        Dim list As New ArrayList
        list.Add(New ObjectForComboBox(String.Empty, String.Empty, String.Empty))
        For Each quotation As QuotationEntity In QuotationBus.ListByMonthYear(month, year)
            Dim text As String = quotation.Sign & Common.gc_Number_Sign & quotation.Number & " - " & quotation.CustomerName
            list.Add(New ObjectForComboBox(quotation.ID, text, text))
        Next
        mLoadComboBox(cboQuotation, list, "ValueMember", "TextVN", "TextEN")
    End Sub

    ''' <summary>The totals of the lines: amount and quantity.</summary>
    Private Sub mLoadTotal()
        Dim amount As Double = 0
        Dim quantity As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            amount += mGetNumberDouble(row.Cells(colAmount.Name).Value)
            quantity += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
        Next
        lblSumAmount_value.Text = mFormatNumber(amount, mIntDigit_Amount)
        lblSumQty2_value.Text = mFormatNumber(quantity, mIntDigit_Quantity)
    End Sub

    ''' <summary>Whether the shown order has gone into a sales invoice.</summary>
    Private Sub mLoadStatus()
        chkIsCancel.Checked = OrderBus.IsInExport(strIDMaster)
    End Sub

    ''' <summary>Product IDs into col and their names into col2, for the line cells' suggestions.</summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        For Each info As ProductEntity In ProductBus.GetListArr
            col.Add(info.ID)
            col2.Add(info.Name)
        Next
    End Sub

    ''' <summary>An empty line at the end of the lines, for typing the next one.</summary>
    Private Sub AddRow()
        mDtbData.Rows.Add(mDtbData.NewRow)
    End Sub

    ''' <summary>Editing an order starts with an empty line to type new lines in.</summary>
    Private Sub AddEntryRow()
        If mDtbData IsNot Nothing Then AddRow()
    End Sub

    ''' <summary>The product list for a line's product column; the product picked goes into the line.</summary>
    Private Sub ProcessOpenChildForm(ByVal columnName As String)
        If columnName <> colProductID.Name OrElse dgDetail.CurrentRow Is Nothing Then Exit Sub
        Dim frm As New frmProductChoice(Me.Name, CStr(dgDetail.CurrentRow.Cells(colProductID.Name).Value & String.Empty))
        mShowFromDialog(frm)
        If frm.retProductID <> String.Empty Then dgDetail.CurrentRow.Cells(colProductID.Name).Value = frm.retProductID
    End Sub

    ''' <summary>Finds an order of the month in frmSearchVoucher and shows it.</summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click, mnuShortKey_Search.Click
        Dim frm As New frmSearchVoucher(VoucherTypeEntity.Voucher_Order, 0, month, year)
        mShowFromDialog(frm)
        If frm.retID = String.Empty Then Exit Sub
        LoadInfo(frm.retID)
        mcheckButtonInport()
    End Sub
End Class
