Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmInnerExport: the form's modes (the save picks its branch on EDITDRAFT for a new
''' voucher and ADDNEW for a revision), icons, statuses, line fields and message texts, the
''' controls the voucher code sets that the layout lacks (created, not shown), and the helpers that
''' switch the grids and buttons with the mode, check-and-save, fill the pick lists, add blank
''' lines and total the lines.
''' </summary>
Partial Public Class frmInnerExport
    Private Const MODE_ADD As String = "EDITDRAFT"
    Private Const MODE_EDIT As String = "ADDNEW"
    Private Const MODE_VIEW As String = "VIEW"
    ' The copy button starts a new voucher (EDIT) from the one shown.
    Private Const EDIT As String = MODE_ADD
    Private Const VIEW As String = MODE_VIEW

    ' Icon 1 or 2 of a button (mSetIconButton).
    Private Class EnumAction
        Public Const Add As Integer = 1
        Public Const Edit As Integer = 2
    End Class

    Private Class EnumItemStatus
        Public Const cancel As Integer = 0
    End Class

    Private Class EnumOrderDeliveryStatus
        Public Const Delivery As Integer = 1
    End Class

    ' How a line's product came: M bought, D bought for the store.
    Private Class EnumProductStatus
        Public Const PurchaseStatus As String = "M"
        Public Const StorePurchaseStatus As String = "D"
    End Class

    Private Class MCommandValue
        Public Const CustomerList As String = "frmCustomerList"
    End Class

    Private Const mstrSeparate As String = "/"
    Private Const mstrSpace As String = " "
    Private Const mstrAskDelete As String = "DELETE"
    Private Const mstrMessageDeleteData As String = mCONST_YESNO
    Private Const mstrCaptiontest As String = mCONST_YESNO
    Private Const mMsg00001 As String = mCONST_WARN
    Private Const mMsg00003 As String = "NUMBER_USED"
    Private Const mMsg00006 As String = "OTHER_MONTH"
    Private Const mMsg00016 As String = mCONST_WARN
    Private Const mMsg00017 As String = "The voucher date is not in the month shown."
    ' Fields of a line: its cost price, how its product came, stock and purchase cost.
    Private Const mColInnerExportDetailUnitPrice As String = "UnitCostPrice"
    Private Const mColInnerExportDetailProductStatus As String = "ProductStatus"
    Private Const mColInnerExportDetailImportStatus As String = "ImportStatus"
    Private Const mColInnerExportDetaiTotalTotQuantity As String = "TotalQuantity"
    Private Const mColInnerExportDetaiPriceBuy As String = "PriceBuy"

    ' Controls the voucher code sets that the layout has not (created, not shown).
    Friend WithEvents btnAddProduct As New Button
    Friend WithEvents btnDelProductDetail As New Button
    Friend WithEvents btnDeleteDetail As New Button
    Friend WithEvents chkReceiverContact As New CheckBox
    Friend WithEvents txtInvoiceNumber As New TextBox
    Friend WithEvents txtOrderNote As New TextBox
    Friend WithEvents dtpOrderDate As New UserCtr.DateTextBox
    Friend WithEvents dtpReadOnlySign As New UserCtr.DateTextBox
    Friend WithEvents dtpReadOnlyDateDelivery As New UserCtr.DateTextBox
    Friend WithEvents dtpReadOnlyDateReceive As New UserCtr.DateTextBox
    Friend WithEvents dtpWriteInvoiceDate As New UserCtr.DateTextBox
    Friend WithEvents dtpInvoiceReceiveDate As New UserCtr.DateTextBox
    Friend WithEvents dtpFinish As New UserCtr.DateTextBox

    ''' <summary>View locks the voucher fields and both grids; adding or editing opens them.</summary>
    Private Sub mEmtileDataGridView(ByVal strMode As String)
        Dim blnView As Boolean = (strMode & String.Empty).ToUpper = MODE_VIEW
        For Each txt As TextBox In New TextBox() {txtDat, txtObjectID, txtObjectName, txtAddress, txtTaxCode, txtReceiver, _
                txtContent, txtDocument, txtEmployeeID, txtExtras, txtDueDayQuantity, txtReceivedAmount}
            txt.ReadOnly = blnView
            txt.BackColor = IIf(blnView, mColorDisable, mColorEnable)
        Next
        If blnView Then dgDetail.ReadOnly = True : dgImportDetail.ReadOnly = True
        cboOrder.Enabled = Not blnView
        dtpMonth.Enabled = blnView
        btnAdd.Enabled = blnView : btnCopy.Enabled = blnView : btnDelete.Enabled = blnView : btnPrint.Enabled = blnView
    End Sub

    Private Sub StateView()
        mEmtileDataGridView(MODE_VIEW)
    End Sub

    ''' <summary>Checks the voucher (IsValidData) and, when it passes, saves it (Save).</summary>
    Private Function mAddAndUpdate() As Boolean
        If Not IsValidData() Then Return False
        Save()
        Return True
    End Function

    Private Sub mEnableButtonControlForNavigation()
        mControlButtonNavigation()
    End Sub

    ''' <summary>The product lines can be added to and removed from only while a voucher is edited.</summary>
    Private Sub mEnableButtonContronForImportDetail()
        btnAddDetail1.Enabled = strState <> MODE_VIEW
    End Sub

    ''' <summary>The edit button saves while a voucher is added or edited.</summary>
    Private Sub mSetTextButtonForInnerExportControl()
        If strState = MODE_VIEW Then
            mSetCaptionForButton(btnEdit, mstrList, mstrEdit)
        Else
            mSetCaptionForButton(btnEdit, mstrEdit, mstrSave)
        End If
    End Sub

    Private Sub InitControls()
        mCustomerLoad()
        mEmployeeLoad()
        LoadOrderComboBox()
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
        Me.addItems(DataCollection, DataCollectionByName)
    End Sub

    Private Sub BindDetail()
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = mdtbInnerExportDetail
        dgImportDetail.AutoGenerateColumns = False
        dgImportDetail.DataSource = mdtbInnerExportImportDetail
    End Sub

    ''' <summary>The totals of the lines under the grid.</summary>
    Private Sub UpdateTotal()
        Dim dblQty As Double = 0, dblAmount As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            dblQty += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
            dblAmount += mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        lblSumQty_value.Text = mFormatNumber(dblQty, mIntDigit_Quantity)
        lblSumAmount_value.Text = mFormatNumber(dblAmount, mIntDigit_Amount)
    End Sub

    Private Sub grvList_AddNewRow()
        mdtbInnerExportDetail.Rows.Add(mdtbInnerExportDetail.NewRow)
    End Sub
End Class
