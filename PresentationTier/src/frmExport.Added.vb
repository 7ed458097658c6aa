Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the compiled parts of frmExport call and do not declare. The parts left out of the
''' build (see the README) held some of them under other names: these members do what their
''' names and callers say, and no more.
''' </summary>
Partial Public Class frmExport
    ''' <summary>Form kinds frmExport.StockInfo compares m_strFormType with (nothing sets that field).</summary>
    Private Const sType_Retail As String = "sType_Retail"
    Private Const sType_Transport As String = "sType_Transport"
    Private Const sType_NoMat As String = "sType_NoMat"
    ''' <summary>Goes between a product's ID and name in the information line.</summary>
    Private Const INVENTORY_NAME_SPLITER As String = " - "
    ''' <summary>Member names of ObjectForComboBox that the order combo binds.</summary>
    Private Const ValueMember As String = "ValueMember"
    Private Const TextVN As String = "TextVN"
    Private Const TextEN As String = "TextEN"
    ''' <summary>How a date shows in the order combo.</summary>
    Private Const ClientDateFormat As String = "dd/MM/yyyy"

    ''' <summary>Boxes and line columns that frmExport.VoucherCommands clears or locks on Add and Edit (created hidden).</summary>
    Friend WithEvents txtVAT As TextBox
    Friend WithEvents txtLC As TextBox
    Friend WithEvents txtContract As TextBox
    Friend WithEvents txtEspeceID As TextBox
    Friend WithEvents txtBanking As TextBox
    Friend WithEvents colDiscountPercent As DataGridViewTextBoxColumn
    Friend WithEvents colTotal As DataGridViewTextBoxColumn
    Friend WithEvents dgrColumnVATAmmount As DataGridViewTextBoxColumn

    Private Sub InitializeAddedControls()
        txtVAT = New TextBox With {.Visible = False}
        txtLC = New TextBox With {.Visible = False}
        txtContract = New TextBox With {.Visible = False}
        txtEspeceID = New TextBox With {.Visible = False}
        txtBanking = New TextBox With {.Visible = False}
        panMaster.Controls.AddRange(New Control() {txtVAT, txtLC, txtContract, txtEspeceID, txtBanking})
        colDiscountPercent = New DataGridViewTextBoxColumn With {.Name = "colDiscountPercent", .Visible = False}
        colTotal = New DataGridViewTextBoxColumn With {.Name = "colTotal", .Visible = False}
        dgrColumnVATAmmount = New DataGridViewTextBoxColumn With {.Name = "dgrColumnVATAmmount", .Visible = False}
        dgDetail.Columns.AddRange(New DataGridViewColumn() {colDiscountPercent, colTotal, dgrColumnVATAmmount})
    End Sub

    ''' <summary>The sales invoices of the form's export type in its month (frmExport.StockInfo lists them).</summary>
    Private Function GetListMaster() As ArrayList
        Return ExportBus.ListByExportTypeID_Month_Year(mIntExportTypeID, month, year, mUserID)
    End Function

    ''' <summary>Fills the lists the voucher's fields pick from: the open orders.</summary>
    Private Sub GetComboMaster(ByVal formType As String)
        GetListOrder()
    End Sub

    ''' <summary>The user's customers, for the customer box's pick list.</summary>
    Private Sub GetListCustomerInMonth()
        Dim list As New ArrayList
        For Each obj As CustomerEntity In CustomerBus.GetListArrByUserID(mUserID)
            list.Add(New UserCtr.ObjectForListBox(obj.ID, obj.ID & INVENTORY_NAME_SPLITER & obj.Name))
        Next
        txtObjectID.SetArrSoucre = list
    End Sub

    ''' <summary>The employees, for the employee box's pick list (frmExport.FormLoad calls it on load).</summary>
    Private Sub LoadEmployeeList()
        Dim list As New ArrayList
        For Each obj As EmployeeEntity In EmployeeBus.GetListArr
            list.Add(New UserCtr.ObjectForListBox(obj.ID, obj.ID & INVENTORY_NAME_SPLITER & obj.Name))
        Next
        txtEmployeeID.SetArrSoucre = list
    End Sub

    ''' <summary>Product IDs into col and their names into col2, for the line cells' suggestions.</summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        For Each info As ProductEntity In ProductBus.GetListArr
            col.Add(info.ID)
            col2.Add(info.Name)
        Next
    End Sub

    ''' <summary>
    ''' The buttons that leave or act on the shown voucher work only while no voucher is being
    ''' entered, that is while the lines are read-only.
    ''' </summary>
    Private Sub DisabledAllButton(ByVal status As String)
        For Each btn As Button In New Button() {btnAdd, btnCopy, btnDelete, btnPrint, btnSearch, btnPre, btnNext}
            btn.Enabled = dgDetail.ReadOnly
        Next
    End Sub

    ''' <summary>A stored voucher is shown read-only (LoadInfo ends here).</summary>
    Private Sub SetReadOnlyGrid()
        dgDetail.ReadOnly = True
        DisabledAllButton(mStrStatus)
    End Sub

    ''' <summary>The voucher's own fields can be typed in exactly while its lines can.</summary>
    Private Sub DisabledOtherDetail()
        For Each box As TextBoxBase In New TextBoxBase() {txtDat, txtObjectID, txtObjectName, txtAddress, txtTaxCode, txtContent, txtDocument, txtReceiver, txtEmployeeID, txtCustomerTel, txtDeliveryAddress, txtDueDayQuantity, txtDiscountRate, txtDiscountAmount, txtReceivedAmount}
            box.ReadOnly = dgDetail.ReadOnly
        Next
        cboOrder.Enabled = Not dgDetail.ReadOnly
    End Sub

    ''' <summary>Opens the voucher's fields for a new voucher.</summary>
    Private Sub SetEnabledForTextBox()
        DisabledOtherDetail()
    End Sub

    ''' <summary>Saving needs a voucher date (the save reads it with CDate).</summary>
    Private Function ValidateData() As Boolean
        Return IsDate(txtDat.Text)
    End Function

    ''' <summary>After the month's vouchers are loaded no new one is being entered.</summary>
    Private Sub End_New_Record()
        SetReadOnlyGrid()
    End Sub

    ''' <summary>The lines of a voucher made from an order stay as the order gave them.</summary>
    Private Sub SetReadOnlyRowHasOrderID()
        If cboOrder.SelectedValue & String.Empty <> String.Empty Then dgDetail.ReadOnly = True
    End Sub

    Private Sub btnPre_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPre.Click, mnuShortKey_Pre.Click
        If mIntRowIndex > 0 Then LoadInfo(CType(arListObject(mIntRowIndex - 1), ExportEntity).ID)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click, mnuShortKey_Next.Click
        If mIntRowIndex < arListObject.Count - 1 Then LoadInfo(CType(arListObject(mIntRowIndex + 1), ExportEntity).ID)
    End Sub

    ''' <summary>Prints the shown voucher as a sales invoice (frmPrintGeneral, "export").</summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click, mnuShortKey_Print.Click
        If strIDMaster = String.Empty Then Exit Sub
        Dim frm As New frmPrintGeneral("export", strIDMaster, "export", CDate(txtDat.Text), String.Empty, chkIsSaleKg.Checked)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    ''' <summary>Finds a sales invoice of the month in frmSearchVoucher and shows it.</summary>
    Private Sub btnSearchCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click, mnuShortKey_Search.Click
        Dim frm As New frmSearchVoucher("Export", mIntExportTypeID, month, year)
        mShowFromDialog(frm)
        If frm.retID <> String.Empty Then LoadInfo(frm.retID)
    End Sub
End Class
