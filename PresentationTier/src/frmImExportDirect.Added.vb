Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon.SM

''' <summary>
''' The rest of frmImExportDirect: the form-state and status names of the save, the grid's
''' stock-info keys, the line columns the save writes (second unit prices and amounts, tax rate)
''' and the helpers that switch the form's state, load the month's list, add a blank line, total
''' the lines and fill the pick lists.
''' </summary>
Partial Public Class frmImExportDirect
    Private Class ModeUpdate
        Public Const xAddNew As String = gc_ACTION_Add
        Public Const xEdit As String = gc_ACTION_Update
        Public Const xAddFromOder As String = "ADDFROMORDER"
    End Class

    ' Status of a voucher row: 1 current, 2 an earlier version.
    Private Class ImExportDirectStatus
        Public Const Accounted As Integer = 1
        Public Const Delete As Integer = 2
    End Class

    ' The stock row of GlobalBus.getQuantityInventory_2Unit, and the form states ShowActionDetail
    ' tells apart (viewing, adding, editing a voucher whose receipts are already in stock).
    Private Const QUANTITY_UNIT1 As String = "Quantity"
    Private Const QUANTITY_UNIT2 As String = "Quantity2"
    Private Const LOCATION_IN As String = gc_ACTION_REVIEW
    Private Const LOCATION_OUT As String = gc_ACTION_Add
    Private Const LOCATION_OUTINTERNAL As String = gc_ACTION_Update
    Private Const CONVERT_SPACE As String = " "
    Private Const CONVERT_ENDLINE As String = vbCrLf
    Private Const IMEP_PRODUCTID As String = "ProductID"
    Private Const IMEP_PRODUCTNAME As String = "Description"

    ' Line fields the save writes that the layout has no column for (kept hidden).
    Friend WithEvents colUnitPrice2 As New UserCtr.NumberCol_Price With {.Name = "UnitPrice2", .DataPropertyName = "UnitPrice2", .Visible = False}
    Friend WithEvents colAmount2 As New UserCtr.NumberCol_Amount With {.Name = "Amount2", .DataPropertyName = "Amount2", .Visible = False}
    Friend WithEvents colUnitCostPrice2 As New UserCtr.NumberCol_Price With {.Name = "UnitCostPrice2", .DataPropertyName = "UnitCostPrice2", .Visible = False}
    Friend WithEvents colCostAmount2 As New UserCtr.NumberCol_Amount With {.Name = "CostAmount2", .DataPropertyName = "CostAmount2", .Visible = False}
    Friend WithEvents colTaxRate As New UserCtr.NumberCol With {.Name = "TaxRate", .DataPropertyName = "TaxRate", .Visible = False}
    ' Controls the add and edit buttons set and the layout does not show.
    Friend WithEvents dtgCoef As New UserCtr.DataGridView
    Friend WithEvents dtpDateRegister As New UserCtr.DateTextBox
    Friend WithEvents dtpDateCheck As New UserCtr.DateTextBox

    ''' <summary>View (REVIEW) locks the fields and the grid; adding or editing opens them.</summary>
    Private Sub DoKeySearchChanging(ByVal strAction As String)
        Dim blnView As Boolean = (strAction & String.Empty).ToUpper = gc_ACTION_REVIEW
        For Each txt As TextBox In New TextBox() {txtDat, txtContent, txtDocument, txtDeliverer, txtVendorID, txtVendorName, _
                txtAddress, txtTaxCode, txtCustomerID, txtCustomerName, txtCustomerAddress, txtReceiver, txtDueDayQuantity, _
                txtDiscountAmount, txtDiscountAmountVendor, txtDriverID, txtDriverName, txtDriverTel, txtNumberPlate, _
                txtTelContact, txtEmployeeID}
            txt.ReadOnly = blnView
            txt.BackColor = IIf(blnView, mColorDisable, mColorEnable)
        Next
        If blnView Then dgDetail.ReadOnly = True
        btnAdd.Enabled = blnView : btnCopy.Enabled = blnView : btnSearch.Enabled = blnView
        btnPre.Enabled = blnView : btnNext.Enabled = blnView : btnPrint.Enabled = blnView
        dtpMonth.Enabled = blnView
    End Sub

    ''' <summary>Checks the voucher (Save) and, when it passes, writes it (Update).</summary>
    Private Function DoUpdate() As Boolean
        If Not Save() Then Return False
        Update()
        Return True
    End Function

    Private Function ListID() As ArrayList
        Try
            Return ImExportDirectBus.ListByMonth_Year(mintMonth, mintYear)
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    Private Sub LoadListArray()
        mobjArray = ListID()
    End Sub

    Private Sub AppendDetailRow()
        mdtbData.Rows.Add(mdtbData.NewRow)
    End Sub

    Private Sub SumAmountInGrid()
        Dim dblAmount As Double = 0, dblCost As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            dblAmount += mGetNumberDouble(row.Cells(colAmount.Name).Value)
            dblCost += mGetNumberDouble(row.Cells(colCostAmount.Name).Value)
        Next
        lblSumAmount_value.Text = mFormatNumber(dblAmount, mIntDigit_Amount)
        lblSumCostAmount_value.Text = mFormatNumber(dblCost, mIntDigit_Amount)
    End Sub

    ''' <summary>The product typed in a line fills its name and units.</summary>
    Private Sub DoEventSelectDetail(ByVal columnName As String)
        If dgDetail.CurrentRow Is Nothing OrElse columnName <> colProductID.Name Then Exit Sub
        Dim obj As ProductEntity = ProductBus.GetItemByKey(dgDetail.CurrentRow.Cells(columnName).Value & String.Empty)
        If obj Is Nothing Then Exit Sub
        dgDetail.CurrentRow.Cells(colProductName.Name).Value = obj.Name
        dgDetail.CurrentRow.Cells(colUnit.Name).Value = obj.UnitID
        dgDetail.CurrentRow.Cells(colUnit2.Name).Value = obj.UnitID2
    End Sub

    Private Sub LoadCustomer()
        Dim arr As New ArrayList
        For Each obj As CustomerEntity In CustomerBus.GetListArr()
            arr.Add(New UserCtr.ObjectForListBox(obj.ID, obj.ID & mstrSplit & obj.Name))
        Next
        txtCustomerID.SetArrSoucre = arr
    End Sub

    ''' <summary>The form's texts, and the shortcut menu kept on the form, hidden, so its keys work.</summary>
    Private Sub LoadHotKey()
        mFillTitleControl(Me, mStrLang)
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
        Me.addItems(DataCollection, DataCollectionByName)
    End Sub
End Class
