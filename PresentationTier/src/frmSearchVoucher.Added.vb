Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the other parts of frmSearchVoucher call and do not declare: the form's start, the
''' buttons' handlers, the captions its fields read and the user filter of the order list.
''' </summary>
Partial Public Class frmSearchVoucher
    ''' <summary>Fills the status, month and year lists, then lists the vouchers of the kind the form was opened for.</summary>
    Private Sub frmSearchVoucher_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        loadStatus()
        mLoadCboMonthList()
        mLoadCboYearList()
        _currentVoucher_Changed()
        _formIsLoaded = True
        btnSearch_Click(sender, e)
    End Sub

    ''' <summary>Lists the vouchers of the month for the kind given (cboMonthYear_SelectedIndexChanged picks the search).</summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        cboMonthYear_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The voucher of the current row: a form that asked for one gets its ID (retID) back; opened
    ''' from the menu, the form opens the voucher in its own entry form.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgResult.CellDoubleClick, dgResult.CellContentClick
        If dgResult.CurrentRow Is Nothing Then Exit Sub
        retID = dgResult.CurrentRow.Cells(colOtherTransID.Index).Value & String.Empty
        If Modal Then
            Close()
            Exit Sub
        End If
        Dim frm As Object = Nothing
        Select Case vTableName.ToLower
            Case VoucherTypeEntity.Voucher_Export_General
                If vVoucherType = 3 Then frm = New frmExport2(mItemID) Else frm = New frmExport(mItemID)
            Case VoucherTypeEntity.Voucher_Import_General
                frm = New frmImport(mItemID)
            Case VoucherTypeEntity.Voucher_Order
                frm = New frmOrder(mItemID)
        End Select
        If frm Is Nothing Then Exit Sub
        frm.Month = intMonth
        frm.Year = intYear
        frm.MdiParent = Me.MdiParent
        mShowForm(frm)
        frm.LoadInfo(retID)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If dgResult.CurrentRow IsNot Nothing Then mPrint()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>Only the rows of the vouchers of the stores the user works in.</summary>
    Private Function UserFilter(ByVal dt As DataTable) As DataTable
        Dim stores As New List(Of String)
        For Each obj As StoreEntity In StoreBus.ListByUserID(mUserID)
            stores.Add(obj.ID)
        Next
        Dim result As DataTable = dt.Clone
        For Each row As DataRow In dt.Rows
            If stores.Contains(row("StoreID") & String.Empty) Then result.ImportRow(row)
        Next
        Return result
    End Function

    ''' <summary>The captions the form's fields keep: texts of the ControlText table by these names.</summary>
    Private Function fTableTitle() As String
        Return mGetTextControl("fTableTitle", mStrLang)
    End Function
    Private Function fSearch() As String
        Return mGetTextControl("fSearch", mStrLang)
    End Function
    Private Function fSearchForAddCode() As String
        Return mGetTextControl("fSearchForAddCode", mStrLang)
    End Function
    Private Function fAmount() As String
        Return mGetTextControl("fAmount", mStrLang)
    End Function
    Private Function fSearchDate() As String
        Return mGetTextControl("fSearchDate", mStrLang)
    End Function
    Private Function fTableSearchTitle() As String
        Return mGetTextControl("fTableSearchTitle", mStrLang)
    End Function
    Private Function fTableAmountTitle() As String
        Return mGetTextControl("fTableAmountTitle", mStrLang)
    End Function
End Class
