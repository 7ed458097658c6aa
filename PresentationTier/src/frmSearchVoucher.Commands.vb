' Holds the command and filter handlers of the voucher search form, each branching on the
' lowercased vTableName matched against VoucherTypeEntity constants. Adding opens the matching
' editor form with the selected month and year, shows it through mShowFromDialog, then re-runs the
' search. Printing reads the current grid row and opens frmPrintGeneral under the same MDI parent.
' The store and delivery-status combos are filled here; two load flags keep their change events
' from running searches while they are being filled.
Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule


Partial Public Class frmSearchVoucher
    Inherits Form

#Region "Field"
    ''' <summary>
    ''' Until this is True, cboMonthYear_SelectedIndexChanged returns at once, so month or year
    ''' changes made before the form is loaded run no search.
    ''' </summary>
    Private _formIsLoaded As Boolean
    ''' <summary>
    ''' Starts False and is only True after loadStatus finishes, so filling cboDeliveryStatus does
    ''' not fire btnSearch_Click part-way through.
    ''' </summary>
    Private _beginLoadForm As Boolean
#End Region


#Region "Method"
    ''' <summary>
    ''' For the general export table, only vVoucherType 1 or 3 opens an editor; any other value, or
    ''' an unmatched table, opens nothing. The search still runs at the end.
    ''' </summary>
    Private Sub ExportOrPrint(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If vTableName.ToLower = VoucherTypeEntity.Voucher_Export_General Then
            If vVoucherType = 1 Then

                Dim frm = New frmExport(SMmodule.SMmodule.mItemID)
                frm.Month = CInt(cboMonth.SelectedValue)
                frm.Year = CInt(cboYear.SelectedValue)
                ' The editor's btnAdd_Click is invoked with this click's sender and args before
                ' the dialog is shown.
                frm.btnAdd_Click(sender, e)
                mShowFromDialog(frm)

            ElseIf vVoucherType = 3 Then

                Dim frm = New frmExport2(SMmodule.SMmodule.mItemID)
                frm.Month = CInt(cboMonth.SelectedValue)
                frm.Year = CInt(cboYear.SelectedValue)
                frm.btnAdd_Click(sender, e)
                mShowFromDialog(frm)
            End If
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Import_General Then
            Dim frm = New frmImport(SMmodule.SMmodule.mItemID)
            frm.Month = CInt(cboMonth.SelectedValue)
            frm.Year = CInt(cboYear.SelectedValue)

            frm.btnAdd_Click(sender, e)

            mShowFromDialog(frm)
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Order Then
            Dim frm As New frmOrder(SMmodule.SMmodule.mItemID)
            frm.Month = CInt(cboMonth.SelectedValue)
            frm.Year = CInt(cboYear.SelectedValue)

            frm.btnAdd_Click(sender, e)

            mShowFromDialog(frm)
        End If
        ' Runs after every branch, including when no editor was opened, so the result grid is
        ' reloaded.
        btnSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Column 0 of the current row is taken as the voucher code and column 2 as its date. The same
    ''' type constant is passed as both the store ID and the type argument.
    ''' </summary>
    Private Sub mPrint()
        Dim _Row As DataGridViewRow
        Dim _code As String
        _Row = Me.dgResult.CurrentRow
        ' Concatenating with String.Empty turns a null cell value into an empty code instead of
        ' passing null to CStr.
        _code = CStr(_Row.Cells(0).Value & String.Empty)

        If vTableName.ToLower = VoucherTypeEntity.Voucher_Export_General Then
            Dim _storeID, _type As String
            _type = VoucherTypeEntity.Voucher_Export_General
            _storeID = VoucherTypeEntity.Voucher_Export_General
            Dim _frm As New frmPrintGeneral(_storeID, _code, _type, CDate(_Row.Cells(2).Value))
            _frm.MdiParent = Me.ParentForm
            mShowForm(_frm)
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Import_General Then
            Dim _storeID, _type As String
            _type = VoucherTypeEntity.Voucher_Import_General
            _storeID = VoucherTypeEntity.Voucher_Import_General
            Dim _frm As New frmPrintGeneral(_storeID, _code, _type, CDate(_Row.Cells(2).Value))
            _frm.MdiParent = Me.ParentForm
            mShowForm(_frm)
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Order Then

            Dim _storeID, _type As String
            _type = VoucherTypeEntity.Voucher_Order
            _storeID = VoucherTypeEntity.Voucher_Order
            Dim _frm As New frmPrintGeneral(_storeID, _code, _type, CDate(_Row.Cells(2).Value))
            _frm.MdiParent = Me.ParentForm
            mShowForm(_frm)
        End If
    End Sub
    ''' <summary>
    ''' The stores come from StoreBus for the current user, with an extra empty-ID entry put in
    ''' front of them.
    ''' </summary>
    Private Sub LoadComboBoxStore()
        Dim _list = StoreBus.ListByUserID(SMmodule.SMmodule.mUserID)

        Dim _obj As New StoreEntity
        _obj.ID = String.Empty

        _obj.Name = "<Tất cả các kho>"
        _obj.Name2 = "<>"

        ' The entry is inserted at index 0, so the empty ID (meaning every store) is the first
        ' choice.
        _list.Insert(0, _obj)

        Dim cbo = cboStore
        mLoadComboBox(cbo, _list, StoreEntity.pro_Name2, StoreEntity.pro_ID, StoreEntity.pro_Name)
        cboStore = cbo
        ' The index is reset to -1 before being set to 0, so the selection change is raised even
        ' when index 0 was already selected.
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0
        If cboStore.Items.Count > 0 Then
            ' With an empty module store ID, the first (all-stores) entry stays selected.
            ' Otherwise the user's store is selected by value.
            If SMmodule.SMmodule.mStoreID = String.Empty Then
            Else
                cboStore.SelectedValue = SMmodule.SMmodule.mStoreID
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each voucher type calls its own search routine. A table name that matches none of the types
    ''' does nothing.
    ''' </summary>
    Private Sub cboMonthYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _formIsLoaded = False Then
            Return
        End If

        If vTableName.ToLower = VoucherTypeEntity.Voucher_Export_General Then
            GetData()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Import_General Then
            mFindVoucher()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Change_Out Then
            mSearch()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Change_In Then
            TabIn()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Move Then
            LocalSearching()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Order Then
            Filter()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Revoke Then
            mFillData()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Bug Then
            mSearchVoucher()
        ElseIf vTableName.ToLower = VoucherTypeEntity.Voucher_Inventory Then
            mSearchAdjustInventory()
        End If
    End Sub
    ''' <summary>
    ''' Only order vouchers show the delivery-status controls, whose value drives filterByStatus.
    ''' </summary>
    Private Sub _currentVoucher_Changed()
        Select Case vTableName.ToLower
            Case VoucherTypeEntity.Voucher_Order
                lblDeliveryStatus.Visible = True
                cboDeliveryStatus.Visible = True
            Case Else
                lblDeliveryStatus.Visible = False
                cboDeliveryStatus.Visible = False
        End Select
    End Sub
    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDeliveryStatus.SelectedIndexChanged
        If _beginLoadForm Then
            btnSearch_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' The combo gets four entries: all, entered, exported and not-yet. The flag is dropped while
    ''' it is filled and raised again afterwards.
    ''' </summary>
    Private Sub loadStatus()
        Dim list As New ArrayList

        _beginLoadForm = False

        Dim obj As New ObjectForComboBox(ObjectForComboBox.ALL, "Tất cả", "0")
        list.Add(obj)

        obj = New ObjectForComboBox(ObjectForComboBox.ENTER, "Nhập", "Nhập")
        list.Add(obj)

        obj = New ObjectForComboBox(ObjectForComboBox.Export, "Xuất", "Xuất")
        list.Add(obj)

        obj = New ObjectForComboBox(ObjectForComboBox.Status_NO_Export, "Chưa", "Chưa")
        list.Add(obj)

        Dim cbo = cboDeliveryStatus
        mLoadComboBox(cbo, list, ObjectForComboBox.pro_Value, ObjectForComboBox.pro_Text, ObjectForComboBox.pro_Value)
        cboDeliveryStatus = cbo

        _beginLoadForm = True
    End Sub

    ''' <summary>
    ''' With "all" or no selection, the input table itself is returned. Otherwise the matching rows
    ''' are imported into an empty clone of its schema, and any other value returns that clone with
    ''' no rows. For example, given rows (TypeEnter 0, Status 0), (1, 0) and (1, 1), ENTER keeps the
    ''' first, Export keeps the second and Status_NO_Export keeps the third.
    ''' </summary>
    Private Function filterByStatus(ByVal dt As DataTable) As DataTable
        Dim dr As DataRow
        Dim drs As DataRow()
        Dim dt1 As DataTable = dt.Clone

        ' Or evaluates both comparisons, so SelectedValue is compared even when SelectedIndex is
        ' -1.
        If CBool(cboDeliveryStatus.SelectedValue = ObjectForComboBox.ALL Or cboDeliveryStatus.SelectedIndex < 0) Then
            dt1 = dt
        ElseIf cboDeliveryStatus.SelectedValue = ObjectForComboBox.ENTER Then
            'filter
            drs = dt.Select(OrderEntity.pro_TypeEnter & " = " & 0 & " and " & OrderEntity.pro_Status & " = " & 0)
            For Each dr In drs
                dt1.ImportRow(dr)
            Next

        ElseIf cboDeliveryStatus.SelectedValue = ObjectForComboBox.Export Then
            'filter
            drs = dt.Select(OrderEntity.pro_TypeEnter & " = " & 1 & " and " & OrderEntity.pro_Status & " = " & 0)
            For Each dr In drs
                dt1.ImportRow(dr)
            Next

        ElseIf cboDeliveryStatus.SelectedValue = ObjectForComboBox.Status_NO_Export Then
            'filter
            drs = dt.Select(OrderEntity.pro_Status & " = " & 1)
            For Each dr In drs
                dt1.ImportRow(dr)
            Next
        End If

        Return dt1
    End Function
#End Region


End Class
