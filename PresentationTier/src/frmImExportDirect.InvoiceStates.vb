' Code for a form that enters paired vendor-side and customer-side vouchers and switches between
' browsing and editing. On load it fills the caption texts, the vendor and customer pickers, the
' currency, login and account-type controls, and sets the date picker to the start of the month.
' SetFormStatus sets read-only flags, colors and buttons for the requested state. It then applies,
' in order, the user's rights, the history lock, the closed-period lock and the price-column
' hiding, so each later step can only narrow what the earlier ones allowed. getListDetail loads
' the records for the period held in intmonth and intyear.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule

Partial Public Class frmImExportDirect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period used by getListDetail; ListByMonth_Year receives the month first and the year second,
    ''' so swapping these two fields would query the wrong period.
    ''' </summary>
    Private intyear As Integer
    Private intmonth As Integer
    ''' <summary>
    ''' Put between a record's ID and its name in picker text; with ID "V01", a separator of " - "
    ''' and name "ABC", the shown text is "V01 - ABC". The fill methods read it when they run, so
    ''' later changes do not affect items already built.
    ''' </summary>
    Private strSeparator As String
    ''' <summary>
    ''' Passed to mSetButtonContainerEnableChanged after every status change, so the rights check
    ''' runs after the per-state button settings.
    ''' </summary>
    Private strRight As String


#Region "Events"
    ''' <summary>
    ''' Fills every lookup control before the date and menu are set up, so pickers and combos
    ''' already hold data when the form first shows.
    ''' </summary>
    Private Sub frmImExportDirect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.SMmodule.mFillTitleControl(Me, mStrLang)
        FillDataIntoVendorMultiCol()
        FillDataIntoCutomerMultiCol()
        FillDataToOutCurrency()
        FillLoggedInfo()
        FillDataIntoAccountType()

        ' Always day 1 of the current month and year, whatever today's day is, so the form opens
        ' on a whole month.
        dtpDate.Value = New Date(Now.Year, Now.Month, 1)
        ' The menu is hidden and fully transparent but still attached as the form's context menu,
        ' so right-clicking the form does not visibly show it.
        cmnMain.Visible = False
        Me.ContextMenuStrip = cmnMain
        cmnMain.Opacity = 0
        Me.addItems(SMmodule.SMmodule.DataCollection, SMmodule.SMmodule.DataCollectionByName)
    End Sub

#End Region

#Region "Private"

#Region "Function"
    ''' <summary>
    ''' Returns the records for the stored month and year. On any exception it shows the error and
    ''' returns an empty list rather than Nothing, so callers can loop over the result without a
    ''' null check.
    ''' </summary>
    Private Function getListDetail() As ArrayList
        Dim arrDetail As ArrayList
        Try
            arrDetail = ImExportDirectBus.ListByMonth_Year(intmonth, intyear)
        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
            arrDetail = New ArrayList
        End Try
        Return arrDetail
    End Function
#End Region

#Region "Sub"
    ''' <summary>
    ''' The status text is upper-cased before matching, so callers may pass it in any letter case. A
    ''' value that matches no branch leaves the controls as they were, but the common steps after
    ''' the Select still run.
    ''' </summary>
    Private Sub SetFormStatus(ByVal strStatus As String)
        Dim objUser As UserEntity
        Select Case strStatus.ToUpper()
            ' Browse state: every entry field becomes read-only and greyed, and the grid blocks
            ' edits, new rows and deletions. The date picker stays enabled so the period can
            ' change. Navigation, add, edit, copy and search are enabled, save is disabled, and
            ' ShowDetail reloads the shown record.
            Case ""
                txtVoucherNo.ReadOnly = True
                txtInvoiceNo.ReadOnly = True
                txtInvoiceSerial.ReadOnly = True
                txtDescription.ReadOnly = True
                txtVendorName.ReadOnly = True
                txtAddress.ReadOnly = True
                mmcVendor.ReadOnly = True
                txtTaxCode.ReadOnly = True
                numExchangeRate.ReadOnly = True
                numVatRate.ReadOnly = True
                With dgvDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                dtpDate.Enabled = True
                txtVoucherNo.BackColor = mColorDisable
                txtInvoiceNo.BackColor = mColorDisable
                txtInvoiceSerial.BackColor = mColorDisable
                txtDescription.BackColor = mColorDisable
                txtVendorName.BackColor = mColorDisable
                mmcVendor.BackColor = mColorDisable
                txtAddress.BackColor = mColorDisable
                numExchangeRate.BackColor = mColorDisable
                txtTaxCode.BackColor = mColorDisable
                numVatRate.BackColor = mColorDisable
                mmcAccount.ReadOnly = True
                mmcAccount.BackColor = mColorDisable
                mmcCustomer.ReadOnly = True
                mmcCustomer.BackColor = mColorDisable
                txtCustomerName.ReadOnly = True
                txtCustomerName.BackColor = mColorDisable
                txtCustomerAddress.ReadOnly = True
                txtCustomerAddress.BackColor = mColorDisable
                txtCustomerTaxCode.ReadOnly = True
                txtCustomerTaxCode.BackColor = mColorDisable
                numOutExchangeRate.ReadOnly = True
                numOutExchangeRate.BackColor = mColorDisable
                txtOutVoucherNo.ReadOnly = True
                txtOutVoucherNo.BackColor = mColorDisable
                txtOutInvoiceNo.ReadOnly = True
                txtOutInvoiceNo.BackColor = mColorDisable
                txtOutInvoiceSerial.ReadOnly = True
                txtOutInvoiceSerial.BackColor = mColorDisable
                txtOutDescription.ReadOnly = True
                txtOutDescription.BackColor = mColorDisable
                mmcOutAccount.ReadOnly = True
                txtTotalAmount.ReadOnly = True
                mmcOutAccount.BackColor = mColorDisable
                txtTotalAmount.BackColor = mColorDisable
                numOutVatRate.ReadOnly = True
                numOutVatRate.BackColor = mColorDisable
                cboCurrency.Enabled = False
                cboOutCurrency.Enabled = False
                cboAccountType.Enabled = False
                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnPrint.Enabled = True
                btnFirst.Enabled = True
                btnPrevious.Enabled = True
                btnCopy.Enabled = True
                btnNext.Enabled = True
                btnLast.Enabled = True
                btnSearch.Enabled = True
                btnSave.Enabled = False
                ShowDetail()
            ' Edit state: the entry fields and combos open. Vendor name, out-voucher number and
            ' total amount stay read-only and greyed. The date is locked, navigation and search
            ' are off, and only save, delete and print remain usable. The grid's flags are not
            ' touched here, so it keeps whatever the previous state set.
            Case ""
                txtVoucherNo.ReadOnly = False
                txtInvoiceNo.ReadOnly = False
                txtInvoiceSerial.ReadOnly = False
                txtDescription.ReadOnly = False
                txtVendorName.ReadOnly = True
                mmcVendor.ReadOnly = False
                txtAddress.ReadOnly = False
                numExchangeRate.ReadOnly = False
                numVatRate.ReadOnly = False
                txtTaxCode.ReadOnly = False
                dtpDate.Enabled = False
                txtVoucherNo.BackColor = mColorEnable
                txtInvoiceNo.BackColor = mColorEnable
                txtInvoiceSerial.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtVendorName.BackColor = mColorDisable
                mmcVendor.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                numExchangeRate.BackColor = mColorEnable
                numVatRate.BackColor = mColorEnable
                txtTaxCode.BackColor = mColorEnable
                mmcAccount.ReadOnly = False
                mmcAccount.BackColor = mColorEnable
                mmcCustomer.ReadOnly = False
                mmcCustomer.BackColor = mColorEnable
                txtCustomerName.ReadOnly = False
                txtCustomerName.BackColor = mColorEnable
                txtCustomerAddress.ReadOnly = False
                txtCustomerAddress.BackColor = mColorEnable
                txtCustomerTaxCode.ReadOnly = False
                txtCustomerTaxCode.BackColor = mColorEnable
                numOutExchangeRate.ReadOnly = False
                numOutExchangeRate.BackColor = mColorEnable
                txtOutVoucherNo.ReadOnly = True
                txtOutVoucherNo.BackColor = mColorDisable
                txtOutInvoiceNo.ReadOnly = False
                txtOutInvoiceNo.BackColor = mColorEnable
                txtOutInvoiceSerial.ReadOnly = False
                txtOutInvoiceSerial.BackColor = mColorEnable
                txtOutDescription.ReadOnly = False
                txtOutDescription.BackColor = mColorEnable
                mmcOutAccount.ReadOnly = False
                txtTotalAmount.ReadOnly = True
                mmcOutAccount.BackColor = mColorEnable
                txtTotalAmount.BackColor = mColorDisable
                numOutVatRate.ReadOnly = False
                numOutVatRate.BackColor = mColorEnable
                cboCurrency.Enabled = True
                cboOutCurrency.Enabled = True
                cboAccountType.Enabled = True
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = True
                btnPrint.Enabled = True
                btnFirst.Enabled = False
                btnPrevious.Enabled = False
                btnCopy.Enabled = False
                btnNext.Enabled = False
                btnLast.Enabled = False
                btnSearch.Enabled = False
                btnSave.Enabled = True
            ' Sets exactly the same controls and values as the preceding branch.
            Case ""
                txtVoucherNo.ReadOnly = False
                txtInvoiceNo.ReadOnly = False
                txtInvoiceSerial.ReadOnly = False
                txtDescription.ReadOnly = False
                txtVendorName.ReadOnly = True
                mmcVendor.ReadOnly = False
                txtAddress.ReadOnly = False
                numExchangeRate.ReadOnly = False
                numVatRate.ReadOnly = False
                txtTaxCode.ReadOnly = False
                dtpDate.Enabled = False
                txtVoucherNo.BackColor = mColorEnable
                txtInvoiceNo.BackColor = mColorEnable
                txtInvoiceSerial.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtVendorName.BackColor = mColorDisable
                mmcVendor.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                numExchangeRate.BackColor = mColorEnable
                numVatRate.BackColor = mColorEnable
                txtTaxCode.BackColor = mColorEnable
                mmcAccount.ReadOnly = False
                mmcAccount.BackColor = mColorEnable
                mmcCustomer.ReadOnly = False
                mmcCustomer.BackColor = mColorEnable
                txtCustomerName.ReadOnly = False
                txtCustomerName.BackColor = mColorEnable
                txtCustomerAddress.ReadOnly = False
                txtCustomerAddress.BackColor = mColorEnable
                txtCustomerTaxCode.ReadOnly = False
                txtCustomerTaxCode.BackColor = mColorEnable
                numOutExchangeRate.ReadOnly = False
                numOutExchangeRate.BackColor = mColorEnable
                txtOutVoucherNo.ReadOnly = True
                txtOutVoucherNo.BackColor = mColorDisable
                txtOutInvoiceNo.ReadOnly = False
                txtOutInvoiceNo.BackColor = mColorEnable
                txtOutInvoiceSerial.ReadOnly = False
                txtOutInvoiceSerial.BackColor = mColorEnable
                txtOutDescription.ReadOnly = False
                txtOutDescription.BackColor = mColorEnable
                mmcOutAccount.ReadOnly = False
                txtTotalAmount.ReadOnly = True
                mmcOutAccount.BackColor = mColorEnable
                txtTotalAmount.BackColor = mColorDisable
                numOutVatRate.ReadOnly = False
                numOutVatRate.BackColor = mColorEnable
                cboCurrency.Enabled = True
                cboOutCurrency.Enabled = True
                cboAccountType.Enabled = True
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = True
                btnPrint.Enabled = True
                btnFirst.Enabled = False
                btnPrevious.Enabled = False
                btnCopy.Enabled = False
                btnNext.Enabled = False
                btnLast.Enabled = False
                btnSearch.Enabled = False
                btnSave.Enabled = True
        End Select
        SMmodule.SMmodule.mSetButtonContainerEnableChanged(pnlButton, strRight)
        ' A non-empty strHistory makes the form view-only. Every record and navigation button is
        ' disabled except print, and the date is locked, overriding whatever the state branch and
        ' rights allowed.
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = True
            btnFirst.Enabled = False
            btnPrevious.Enabled = False
            btnCopy.Enabled = False
            btnNext.Enabled = False
            btnLast.Enabled = False
            btnSearch.Enabled = False
            dtpDate.Enabled = False
        End If
        ' The close-book record is looked up by the month and year of the date picker, once for
        ' the null check and again for Status. A true Status disables add, edit, delete and copy.
        ' Save is not changed here.
        If CloseBookBus.GetItemByKey(dtpDate.Value.Month, dtpDate.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(dtpDate.Value.Month, dtpDate.Value.Year).Status Then
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnCopy.Enabled = False
            End If
        End If
        ' When the logged-in user exists and isHidePrice converts to True, two detail-grid columns
        ' are hidden. A missing user leaves them visible.
        objUser = UserBus.GetItemByKey(mUserID)
        If objUser IsNot Nothing AndAlso CBool(objUser.isHidePrice) Then
            dgvDetail.Columns("").Visible = False
            dgvDetail.Columns("").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds one picker item per vendor, with the ID as value and "ID + separator + name" as text.
    ''' Any failure, including an element that is not a VendorEntity in the For Each cast, is shown
    ''' to the user and leaves the picker's source unchanged.
    ''' </summary>
    Private Sub FillDataIntoVendorMultiCol()
        Try
            Dim arr As ArrayList = VendorBus.GetListArr
            Dim arrNew As New ArrayList
            Dim arrDsc As New ArrayList
            Dim item As UserCtr.ObjectForListBox
            For Each e As VendorEntity In arr
                item = New UserCtr.ObjectForListBox(e.ID, String.Concat(e.ID, strSeparator, e.Name))
                arrDsc.Add(item)
            Next
            mmcVendor.SetArrSoucre = arrDsc
        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as the vendor picker, applied to the customer list and the customer
    ''' picker.
    ''' </summary>
    Private Sub FillDataIntoCutomerMultiCol()
        Try
            Dim arr As ArrayList = CustomerBus.GetListArr
            Dim arrNew As New ArrayList
            Dim arrDsc As New ArrayList
            Dim item As UserCtr.ObjectForListBox
            For Each e As CustomerEntity In arr
                item = New UserCtr.ObjectForListBox(e.ID, String.Concat(e.ID, strSeparator, e.Name))
                arrDsc.Add(item)
            Next
            mmcCustomer.SetArrSoucre = arrDsc
        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try
    End Sub

    Private Sub FillDataToOutCurrency()
        Try
        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try
    End Sub

#End Region

#End Region


End Class
