Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmInnerExport2: the names of the form's modes (INITED/ADDEDNEW/EDITED), the line
''' fields the save reads, formats and message texts, the controls the voucher code sets that the
''' layout lacks (created, not shown), and the helpers that open the month's list, fill the pick
''' lists, add blank lines, total the lines and save.
''' </summary>
Partial Public Class frmInnerExport2
    Private Class gConstAction
        Public Const None As String = "INITED"
        Public Const Add As String = "ADDEDNEW"
        Public Const Edit As String = "EDITED"
    End Class

    Private Class Consts
        Public Const VIEW_INNER_EXPORT_ENG As String = gConstAction.None
        Public Const ADD_INNER_EXPORT_ENG As String = gConstAction.Add
        Public Const EDIT_INNER_EXPORT_ENG As String = gConstAction.Edit
        ' Config value of gc_OutValuationMethod that asks for the stock check.
        Public Const INNER_EXPORT_EXACT_ENG As String = "EXACT"
    End Class

    ' Delivery status of an order: 0 not yet delivered, 1 delivered by an inner export.
    Private Class Enums
        Public Class DeliveryStatus
            Public Const CHUA_XUAT As Integer = 0
        End Class
    End Class

    Private Class DeliveryStatusTypeEnum
        Public Const InnerExportTypeOK As Integer = 1
    End Class

    Private Class BooleanStatus
        Public Const Deleted As Integer = 0
    End Class

    Private Class CM_CODE_MAP
        Public Const Vendor As String = "frmVendorList"
    End Class

    ''' <summary>The voucher's message texts; the alert title is the kind of box (Yes/No).</summary>
    Private Class rs
        Public Shared Function GetString(ByVal key As String) As String
            If key = "RS_frmAlert_Title" Then Return mCONST_YESNO
            If key = "RS_frmBankReceive_Date_Notice" Then Return "The period is closed on "
            If key = "RS_frmDeleteRecord1_Msg_Msg2" Then Return "Delete the voucher "
            Return key
        End Function
    End Class

    Private Const gc_AddNew As String = gConstAction.Add
    Private Const gc_Modify As String = gConstAction.Edit
    Private Const gc_ShortDateFormatString As String = "MM/dd/yyyy"
    Private Const gc_ShortDateFormat As String = "yyMM"
    Private Const ConstDateFormat As String = "MM/dd/yyyy"
    Private Const strDateNumber As String = "MM/dd/yyyy"
    Private Const strDateYMD As String = "yyMM"
    Private Const strSlash As String = "/"
    Private Const strSpace As String = " "
    ' The print of frmPrintGeneral for an inner export.
    Private Const gc_ButtonPrint As String = "innerexport"
    Private Const gc_OutValuationMethod As String = "OutValuationMethod"
    Private Const gc_TextVN As String = "TextVN"
    Private Const gc_TextEN As String = "TextEN"
    Private Const gc_ValueMember As String = "ValueMember"
    Private Const gc_ZeroInString As String = "0"
    Private Const gc_NotInInventory As String = "The store has not enough of this product."
    Private Const gc_msgInValidInputData As String = "The amount can't be negative."
    Private Const msg_import001 As String = "INVALID"
    Private Const msg_import002 As String = mCONST_WARN
    ' Grid columns hidden for a user who does not see prices.
    Private Const strPrice As String = "colUnitPrice"
    Private Const strAmount As String = "colAmount"
    ' Fields of a line: the line's cost price and how its product came (M bought, D made).
    Private Const strImportPrice As String = "UnitCostPrice"
    Private Const strPaymentType As String = "ProductStatus"
    Private Const strImportType As String = "ImportStatus"
    Private Const strPaymentQuantity As String = "TotalQuantity"
    Private Const strPaymentAmount As String = "PriceBuy"
    Private Const strM As String = "M"
    Private Const strD As String = "D"
    ' Fields of the lines (InnerExportDetail, InnerExportImportDetail) as the save reads them.
    Private Const col_ProductID As String = "ProductID"
    Private Const col_ProductCode As String = "Code"
    Private Const col_StoreID As String = "StoreID"
    Private Const col_Note As String = "Note"
    Private Const col_Description As String = "Description"
    Private Const col_Spec As String = "Spec"
    Private Const col_Quantity As String = "Quantity"
    Private Const col_Quantity2 As String = "Quantity2"
    Private Const col_UnitPrice As String = "UnitPrice"
    Private Const col_UnitPrice2 As String = "UnitPrice2"
    Private Const col_Amount As String = "Amount"
    Private Const col_Amount2 As String = "Amount2"
    Private Const col_TaxAmount As String = "TaxAmount"
    Private Const col_TaxAmount2 As String = "TaxAmount2"
    Private Const col_TaxRate As String = "TaxRate"
    Private Const col_QtyFinishedProduct As String = "QtyFinishedProduct"
    Private Const col_FinishedProductID As String = "FinishedProductID"
    Private Const col_FinishedProductName As String = "FinishedProductName"
    Private Const col_UnitID As String = "UnitID"
    Private Const col_UnitID2 As String = "UnitID2"
    Private Const col_ParentID As String = "productIDParent"
    ' Fields an order line is copied through (the order code names them so).
    Private Const gc_ProductID As String = "ProductID"
    Private Const gc_ProductName As String = "Description"
    Private Const gc_Unit As String = "UnitID"
    Private Const gc_Unit2 As String = "UnitID2"
    Private Const gc_LocationID As String = "StoreID"
    Private Const gc_Quantity As String = "Quantity"
    Private Const gc_Vat As String = "TaxRate"
    Private Const gc_ndc As String = "ndc"
    Private Const gc_hsd As String = "hsd"
    Private Const gc_Discount As String = "Discount"

    ' Controls the voucher code sets that the layout has not (created, not shown).
    Friend WithEvents btnInnerExportDelete As New Button
    Friend WithEvents cboCurrencyID As New ComboBox
    Friend WithEvents chkTypeDetail As New CheckBox
    Friend WithEvents txtCustomerCode As New TextBox
    Friend WithEvents txtBudgetName As New TextBox
    Friend WithEvents txtCurrencySymbol As New TextBox
    Friend WithEvents txtExchangeRate As New TextBox
    Friend WithEvents txtAreaCode As New TextBox
    Friend WithEvents txtIsSalary As New TextBox
    Friend WithEvents txtIsVAT As New TextBox
    Friend WithEvents txtIsImport As New TextBox
    Friend WithEvents txtIsOutBudget As New TextBox
    Friend WithEvents txtIsInternal As New TextBox
    Friend WithEvents txtReference As New TextBox

    Private ReadOnly Property SERVER_TODAY As Date
        Get
            Return GlobalBus.getServerDatetime()
        End Get
    End Property

    ''' <summary>The voucher is saved by mSaveToDB, with no check before.</summary>
    Private Function SaveInfo() As Boolean
        mSaveToDB()
        Return True
    End Function

    ''' <summary>The working period: the month picker starts on the working month.</summary>
    Private Sub getInfoFiscal()
        dtpMonth.Value = New Date(mDateWorking.Year, mDateWorking.Month, 1)
    End Sub

    Private Sub loadComboBoxData()
        mLoadCboVendor()
        mLoadCboEmployee()
        getListStockIn()
    End Sub

    ''' <summary>The totals of the lines under the grid.</summary>
    Private Sub ShowLineTotals()
        Dim dblQty As Double = 0, dblAmount As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            dblQty += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
            dblAmount += mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        lblSumQty_value.Text = mFormatNumber(dblQty, mIntDigit_Quantity)
        lblSumAmount_value.Text = mFormatNumber(dblAmount, mIntDigit_Amount)
    End Sub

    ''' <summary>A blank line at the end of a grid's table, to type into.</summary>
    Private Sub addDetailRow(ByVal grid As DataGridView)
        CType(grid.DataSource, DataTable).Rows.Add(CType(grid.DataSource, DataTable).NewRow)
    End Sub

    ''' <summary>Quantity times price gives the amount of a product line.</summary>
    Private Sub calculateImportDetail(ByVal columnName As String)
        If columnName <> colQuantity_.Name AndAlso columnName <> colUnitPrice_.Name Then Exit Sub
        Dim row As DataGridViewRow = dgImportDetail.CurrentRow
        If row Is Nothing Then Exit Sub
        row.Cells(colAmount_.Name).Value = mGetNumberDouble(row.Cells(colQuantity_.Name).Value) * mGetNumberDouble(row.Cells(colUnitPrice_.Name).Value)
    End Sub

    ''' <summary>A saved voucher keeps its date.</summary>
    Private Sub LockAccountDate()
        txtDat.ReadOnly = True
    End Sub

    Private Sub setControlForAddNew()
        txtDat.ReadOnly = False
    End Sub

    Private Sub setControlForEdit()
        txtDat.ReadOnly = False
    End Sub

    ' The layout has no handlers to switch on text changes, nothing to release after loading and
    ' no delivery state to show beyond chkIsDelivery, which the order pick sets.
    Private Sub mSetObjectTextChange()
    End Sub

    Private Sub mDelHandle()
    End Sub

    Private Sub mCheckDeliveryStaus()
    End Sub
End Class
