' Runs a browse-and-edit form for direct import/export vouchers, with one header record and its
' detail rows shown at a time. mstrAction holds the mode: gc_ACTION_REVIEW, gc_ACTION_Add or
' gc_ACTION_Update. btnEdit switches between Edit and Save, and btnDelete between Delete and
' Cancel, by swapping their captions and icons. mobjArray holds the records to browse, and mintidx
' is the position of the one shown. Navigation, delete and cancel all call LoadInfo with the ID at
' mintidx and then ShowButtonMoveNextAndPrevious, which sets which buttons are enabled. New
' voucher numbers join mstrPrefixNumber, the yyMM of txtDat and a sequence from ImExportDirectBus.
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon.SM
Imports UserCtr

Partial Public Class frmImExportDirect
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The Select Case blocks compare mstrAction.ToUpper with the mode constants, so a mode only
    ''' matches a constant written in upper case.
    ''' </summary>
    Private mstrAction As String = gc_ACTION_REVIEW
    ''' <summary>
    ''' Holds the sequence part of the voucher number. LoadInfo sets it from the stored record, and
    ''' btnAdd_Click and ChangeDate set it from GetNewNumberImExportDirect.
    ''' </summary>
    Private mstrNumber As String
    ''' <summary>
    ''' Holds the key of the displayed record. The edit and delete guards, UpdateStatus and printing
    ''' all read it.
    ''' </summary>
    Private mstrID As String
    ''' <summary>
    ''' Holds the index in mobjArray of the displayed record. btnDelete_Click sets it to -1 after
    ''' the last record is removed, and btnCloseForm_Click then skips reloading.
    ''' </summary>
    Private mintidx As Integer
    ''' <summary>
    ''' These caption and description pairs are swapped onto btnEdit (Edit or Save) and btnDelete
    ''' (Delete or Cancel) each time the mode changes.
    ''' </summary>
    Private mstrActionCaptionEdit As String
    Private mstrActionDescEdit As String
    Private mstrActionCaptionSave As String
    Private mstrActionDescSave As String
    Private mstrBtnDeleteCaption As String
    Private mstrBtnDeleteDesc As String
    Private mstrBtnCancelCaption As String
    Private mstrBtnCancelDesc As String
    ''' <summary>
    ''' The month and year give both the default date that ClearData writes into txtDat and the
    ''' period for new number sequences.
    ''' </summary>
    Private mintYear As Integer
    Private mintMonth As Integer
    ''' <summary>
    ''' Every element is cast to ImExportDirectEntity when navigating or reloading, so the list must
    ''' hold only that type.
    ''' </summary>
    Private mobjArray As ArrayList
    ''' <summary>
    ''' Separator placed between an employee ID and name in the lookup text.
    ''' </summary>
    Private mstrSplit As String
    Private mstrPrefixNumber As String
    ''' <summary>
    ''' Detail rows bound to dgDetail. ClearData calls Rows.Clear on it, so it must be loaded before
    ''' that runs.
    ''' </summary>
    Private mdtbData As DataTable

    ''' <summary>
    ''' Builds the employee lookup source for txtEmployeeID. Each entry keeps the ID as its value
    ''' and shows ID, mstrSplit and Name, so ID "E01" with a split of " - " shows as "E01 - "
    ''' followed by the name.
    ''' </summary>
    Private Sub LoadData()
        Try

            Dim colList As ArrayList = EmployeeBus.GetListArr()
            Dim colListShow As New ArrayList
            Dim colListObj As New ArrayList
            For Each en As EmployeeEntity In colList
                Dim obj As New ObjectForListBox(en.ID, en.ID & mstrSplit & en.Name)
                colListObj.Add(obj)
            Next

            Me.txtEmployeeID.SetArrSoucre = colListObj
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header from the stored record, resolves the vendor and employee names, moves
    ''' mintidx to the record, then binds its detail rows. If the ID is not found it exits and the
    ''' previous values stay on screen.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim entImExportDirect As ImExportDirectEntity = ImExportDirectBus.GetItemByKey(ID)
            If entImExportDirect Is Nothing Then Exit Sub
            With entImExportDirect

                Me.txtContent.Text = .Description
                Me.txtDeliverer.Text = .Deliverer
                Me.txtDocument.Text = .Doccument
                ' Chr(47) is "/", so Sign "PN" with Number "2403005" shows as "PN/2403005".
                Me.txtNumber.Text = .Sign & Chr(47) & .Number

                Me.txtVendorID.Text = .VendorID
                ' When no vendor is found the vendor fields are blanked, so details from the
                ' previous record cannot remain.
                Dim entVendor As VendorEntity = VendorBus.GetItemByKey(.VendorID)
                If (Not entVendor Is Nothing) Then
                    Me.txtAddress.Text = entVendor.Address
                    Me.txtVendorName.Text = entVendor.Name
                    Me.txtTaxCode.Text = entVendor.TaxCode
                Else
                    Me.txtAddress.Text = String.Empty
                    Me.txtVendorName.Text = String.Empty
                    Me.txtTaxCode.Text = String.Empty
                End If

                Me.txtCustomerID.Text = .CustomerID
                Me.txtCustomerAddress.Text = .CustomerAddress
                Me.txtCustomerName.Text = .CustomerName

                Me.txtReceiver.Text = .Receiver

                ' A zero due-day quantity shows as an empty box. Any other value is formatted with
                ' zero decimals.
                If CDbl(.DueDayQuantity) = 0 Then
                    Me.txtDueDayQuantity.Text = String.Empty
                Else
                    Me.txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity, 0)
                End If

                Me.txtDiscountAmount.Text = mFormatNumber(.DiscountAmount, 0)
                Me.txtDiscountAmountVendor.Text = mFormatNumber(.DiscountAmountVendor, 0)

                ' The date is written as dd/MM/yyyy. This is the text that CDate later parses in
                ' btnAdd_Click, ChangeDate and ExportImExportForm.
                Me.txtDat.Text = .Date.ToString("dd/MM/yyyy")
                mstrNumber = .Number
                mstrID = .ID

                Me.txtDriverID.Text = .DriverID
                Me.txtDriverTel.Text = .DriverTel
                Me.txtNumberPlate.Text = .NumberPlate
                Me.txtTelContact.Text = .TelContact

                Me.txtEmployeeID.Text = .EmployeeID
                Dim entEmployee As EmployeeEntity = EmployeeBus.GetItemByKey(.EmployeeID)
                If Not entEmployee Is Nothing Then
                    Me.txtEmployeeName.Text = entEmployee.Name
                Else
                    Me.txtEmployeeName.Text = String.Empty
                End If
                Me.chkIsCompareInvoice.Checked = .IsCompareInvoice

            End With
            ' Finds the record in mobjArray by ID. Only a match updates mintidx and refreshes the
            ' buttons and key-search state; an ID not in the list leaves mintidx as it was.
            Dim entTest As ImExportDirectEntity
            For Each entTest In mobjArray
                If entTest.ID = ID Then
                    Me.mintidx = mobjArray.IndexOf(entTest)
                    ShowButtonMoveNextAndPrevious()
                    DoKeySearchChanging(Me.mstrAction)
                    Exit For
                End If
            Next

            '------------ LoadDetail ----------------
            mdtbData = ImExportDirectDetailBus.ListByImExportDirectID(ID)
            ' With no detail table the method returns before binding, so the grid and totals keep
            ' their earlier contents.
            If mdtbData Is Nothing Then Exit Sub
            With Me.dgDetail
                ' With AutoGenerateColumns off, only the designer columns appear, and each binds
                ' through its own DataPropertyName.
                .AutoGenerateColumns = False
                .DataSource = mdtbData
                .Refresh()
            End With
            ' Totals are recomputed only after the new rows are bound.
            SumAmountInGrid()
            SetFormatCurrencyCols()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub SetFormatCurrencyCols()
        Try
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the button states from the list size and mintidx. With 3 records, index 0 enables only
    ''' Next, index 2 only Previous, and index 1 both. Only an empty list disables Edit, Print, Copy
    ''' and the related buttons. The other branches do not turn Edit, Print, Apportion or AddDetail1
    ''' back on, and the first-record branch leaves Copy and Search as they were. A non-empty
    ''' strHistory disables navigation and skips all other changes.
    ''' </summary>
    Private Sub ShowButtonMoveNextAndPrevious()
        If Me.strHistory <> String.Empty Then
            btnNext.Enabled = False
            btnPre.Enabled = False
            Exit Sub
        End If
        If Me.mobjArray.Count = 0 Then
            btnNext.Enabled = False
            btnPre.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnApportion.Enabled = False
            Me.btnPrint.Enabled = False
            Me.btnCopy.Enabled = False
            Me.btnSearch.Enabled = False
            Me.btnAddDetail1.Enabled = False
        ElseIf Me.mobjArray.Count = 1 Then
            btnNext.Enabled = False
            btnPre.Enabled = False
            Me.btnCopy.Enabled = True
            Me.btnSearch.Enabled = True
        ElseIf Me.mintidx = 0 Then '-- first record
            btnNext.Enabled = True
            btnPre.Enabled = False
        ElseIf Me.mintidx = (Me.mobjArray.Count - 1) Then '-- last record
            btnNext.Enabled = False
            btnPre.Enabled = True
            Me.btnCopy.Enabled = True
            Me.btnSearch.Enabled = True
        Else
            btnNext.Enabled = True
            btnPre.Enabled = True
            Me.btnCopy.Enabled = True
            Me.btnSearch.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Resets every header field and empties the detail rows. txtDat gets the default date for
    ''' mintMonth and mintYear rather than an empty value.
    ''' </summary>
    Private Sub ClearData()
        Me.txtAddress.Text = Trim("")
        Me.txtContent.Text = Trim("")
        Me.txtDeliverer.Text = Trim("")
        Me.txtDocument.Text = Trim("")
        Me.txtNumber.Text = Trim("")
        Me.txtVendorName.Text = Trim("")
        Me.txtVendorID.Text = Trim("")
        Me.txtTaxCode.Text = Trim("")

        Me.txtDueDayQuantity.Text = String.Empty
        Me.txtCustomerID.Text = String.Empty
        Me.txtCustomerAddress.Text = String.Empty
        Me.txtCustomerName.Text = String.Empty
        Me.txtReceiver.Text = String.Empty

        Me.txtDat.Text = mStrDefaultDateByMonthYear(mintMonth, mintYear)
        Me.dtpDateRegister.Text = gc_STR_Default_Date
        Me.dtpDateCheck.Text = gc_STR_Default_Date
        Me.txtDiscountAmount.Text = String.Empty
        Me.txtDiscountAmountVendor.Text = String.Empty
        Me.cboOrderVendor.SelectedValue = String.Empty

        Me.txtDriverID.Text = String.Empty
        Me.txtDriverName.Text = String.Empty
        Me.txtDriverTel.Text = String.Empty
        Me.txtNumberPlate.Text = String.Empty
        Me.txtTelContact.Text = String.Empty
        Me.txtEmployeeID.Text = String.Empty
        Me.txtEmployeeName.Text = String.Empty
        Me.chkIsCompareInvoice.Checked = False
        Me.mdtbData.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Enters add mode on an empty form. Store and product cells become editable, while density,
    ''' unit, cost amount and unit cost price stay read-only.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Me.mstrAction = gc_ACTION_Add

            ' ClearData must run before numbering below, because the new number reads the
            ' reset txtDat.
            ClearData()
            mdtbData.Rows.Clear()

            With Me.dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(Me.colStoreID.Name).ReadOnly = False
                .Columns(Me.colProductID.Name).ReadOnly = False
                .Columns(Me.colDensity.Name).ReadOnly = True
                .Columns(Me.colUnit.Name).ReadOnly = True

                .Columns(Me.colCostAmount.Name).ReadOnly = True
                .Columns(Me.colUnitCostPrice.Name).ReadOnly = True

                Me.dtgCoef.ReadOnly = True
            End With
            ' btnEdit becomes Save here, so its next click takes the Update/Add branch of
            ' btnEdit_Click and saves.
            DoKeySearchChanging(Me.mstrAction)
            mSetCaptionForButton(Me.btnEdit, Me.mstrActionCaptionSave, Me.mstrActionDescSave)
            mSetIconButton(Me.btnEdit, 2)
            Me.btnEdit.Enabled = True
            mSetCaptionForButton(Me.btnDelete, Me.mstrBtnCancelCaption, Me.mstrBtnCancelDesc)
            mSetIconButton(Me.btnDelete, 2)
            ' The sequence comes from mintMonth and mintYear, while the yyMM part comes from
            ' txtDat. For example, prefix "PN", yy 24, MM 03 and sequence "005" give
            ' "PN/2403005". CDate parses with the current culture, so the "dd/MM/yyyy" text
            ' depends on it.
            Me.mstrNumber = ImExportDirectBus.GetNewNumberImExportDirect(mintMonth, mintYear)
            Me.txtNumber.Text = Me.mstrPrefixNumber & Chr(47) & CDate(Me.txtDat.Text).ToString("yyMM").Replace("/", String.Empty) & mstrNumber
            dgDetail.Refresh()
            Me.txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does two jobs, chosen by mstrAction. In review mode it checks the guards and switches to
    ''' update mode. In add or update mode it saves through DoUpdate and returns to review.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case mstrAction.ToUpper
                Case gc_ACTION_REVIEW
                    ' A record with IsCompareInvoice set cannot be edited, except by
                    ' gc_USERNAME_DEVELOPMENT. The user name is compared in lower case.
                    If mUserID.ToLower <> gc_USERNAME_DEVELOPMENT Then
                        Dim entImExportDirect As ImExportDirectEntity = BussinessTier.ImExportDirectBus.GetItemByKey(Me.mstrID)
                        If entImExportDirect.IsCompareInvoice = True Then
                            mShowMessage(String.Empty, gc_MESSAGE_DO_NOT_FIX, gc_MESSAGE_ClientObject, String.Empty)
                            Exit Sub
                        End If
                    End If

                    ' A record that has an export-vendor ID cannot be edited by anyone.
                    If ImExportDirectBus.GetExportVendorID(Me.mstrID) <> String.Empty Then
                        mShowMessage(String.Empty, gc_MESSAGE_DO_NOT_FIX, gc_MESSAGE_Export_Vendor, String.Empty)
                        Exit Sub
                    End If

                    With Me.dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(Me.colStoreID.Name).ReadOnly = False
                        .Columns(Me.colProductID.Name).ReadOnly = False
                        .Columns(Me.colDensity.Name).ReadOnly = True
                        .Columns(Me.colUnit.Name).ReadOnly = True

                        .Columns(Me.colCostAmount.Name).ReadOnly = True
                        .Columns(Me.colUnitCostPrice.Name).ReadOnly = True

                        Me.dtgCoef.ReadOnly = True
                    End With
                    ' AllowUserToAddRows is off, so one blank row is appended for typing a new
                    ' line. A record with no detail rows gets no blank row.
                    If Me.mdtbData.Rows.Count > 0 Then
                        Me.mdtbData.Rows.Add(Me.mdtbData.NewRow)
                    End If

                    Me.mstrAction = gc_ACTION_Update
                    DoKeySearchChanging(Me.mstrAction)
                    mSetCaptionForButton(Me.btnEdit, Me.mstrActionCaptionSave, Me.mstrActionDescSave)
                    mSetIconButton(Me.btnEdit, 2)

                    mSetCaptionForButton(Me.btnDelete, Me.mstrBtnCancelCaption, Me.mstrBtnCancelDesc)
                    mSetIconButton(Me.btnDelete, 2)

                    Me.txtAddress.Focus()

                Case gc_ACTION_Update, gc_ACTION_Add
                    ' The waiting form is shown first, and DoEvents lets it paint before DoUpdate
                    ' blocks the UI thread.
                    Try
                        If Not mFrmWaiting Is Nothing Then
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        End If
                        Application.DoEvents()

                        Dim check As Boolean
                        check = Me.DoUpdate()
                        ' A failed save keeps the form in add or update mode with the entries
                        ' still there. The Finally block still hides the waiting form.
                        If check = False Then Exit Sub
                        ' The list is reloaded so that navigation and mintidx see the saved
                        ' record.
                        LoadListArray()
                        Me.mstrAction = gc_ACTION_REVIEW
                        DoKeySearchChanging(Me.mstrAction)
                        mSetCaptionForButton(Me.btnEdit, Me.mstrActionCaptionEdit, Me.mstrActionDescEdit)
                        mSetIconButton(Me.btnEdit, 1)

                        mSetCaptionForButton(Me.btnDelete, Me.mstrBtnDeleteCaption, Me.mstrBtnDeleteDesc)
                        mSetIconButton(Me.btnDelete, 1)
                        ShowButtonMoveNextAndPrevious()

                        Application.DoEvents()
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If Not mFrmWaiting Is Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try
            End Select

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same IsCompareInvoice guard as editing. A record linked to an export vendor
    ''' cannot be deleted, and the message shows that voucher's Sign and Number.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If mUserID.ToLower <> gc_USERNAME_DEVELOPMENT Then
                Dim entImExportDirect As ImExportDirectEntity = BussinessTier.ImExportDirectBus.GetItemByKey(Me.mstrID)
                If entImExportDirect.IsCompareInvoice = True Then
                    mShowMessage(String.Empty, gc_MESSAGE_DO_NOT_FIX, gc_MESSAGE_DO_NOT_DELETE, String.Empty)
                    Exit Sub
                End If
            End If

            If ImExportDirectBus.GetExportVendorID(Me.mstrID) <> String.Empty Then
                Dim entExportVendor As ExportVendorEntity
                entExportVendor = BussinessTier.ExportVendorBus.GetItemByKey(ImExportDirectBus.GetExportVendorID(Me.mstrID))
                mShowMessage(String.Empty, gc_MESSAGE_NOTIFY_CANNOT_DELETE, gc_MESSAGE_Export_Vendor & entExportVendor.Sign & entExportVendor.Number & gc_STR_Paren_End, String.Empty)
                Exit Sub
            Else
                Dim result As DialogResult = mShowMessage(gc_MESSAGE_CLOSE_SAVE_DEFAULT, gc_MESSAGE_CONFIRM_DELETE_EXPORT_INPUT, gc_MESSAGE_CONFIRM_DELETE_RECORD & Me.txtNumber.Text, mStrCaptionMessage)
                If result = Windows.Forms.DialogResult.Yes Then
                    ' The row is not removed here; its status is set to 0 through UpdateStatus,
                    ' and only the in-memory list drops it.
                    ImExportDirectBus.UpdateStatus(mstrID, 0)
                    '-- delete ok --
                    mobjArray.RemoveAt(mintidx)
                    If mobjArray.Count > 0 Then
                        If (mintidx > 0) Then
                            mintidx = mintidx - 1
                        Else
                            mintidx = 0
                        End If
                    Else
                        Me.mintidx = -1
                        ClearData()
                    End If
                    If Me.mintidx >= 0 Then LoadInfo(CType(Me.mobjArray.Item(mintidx), ImExportDirectEntity).ID)
                    ShowButtonMoveNextAndPrevious()
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In review mode it closes the form. In add or update mode it acts as Cancel: it returns to
    ''' review, clears the form and reloads the current record from storage, which drops unsaved
    ''' changes.
    ''' </summary>
    Private Sub btnCloseForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim iCase As String = Me.mstrAction.ToUpper

        Select Case iCase
            Case gc_ACTION_REVIEW
                Me.Close()
            Case gc_ACTION_Update, gc_ACTION_Add
                Me.mstrAction = gc_ACTION_REVIEW
                DoKeySearchChanging(Me.mstrAction)
                mSetCaptionForButton(Me.btnEdit, Me.mstrActionCaptionEdit, Me.mstrActionDescEdit)
                mSetIconButton(Me.btnEdit, 1)

                mSetCaptionForButton(Me.btnDelete, Me.mstrBtnDeleteCaption, Me.mstrBtnDeleteDesc)
                mSetIconButton(Me.btnDelete, 1)
                ClearData()
                If mintidx >= 0 Then LoadInfo(CType(Me.mobjArray.Item(mintidx), ImExportDirectEntity).ID)
                ShowButtonMoveNextAndPrevious()
        End Select

    End Sub

    ''' <summary>
    ''' Moves back only when not on the first record. The buttons are recomputed either way.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If mintidx > 0 Then
            mintidx = mintidx - 1
            LoadInfo(CType(Me.mobjArray.Item(mintidx), ImExportDirectEntity).ID)
        End If
        ShowButtonMoveNextAndPrevious()
    End Sub

    ''' <summary>
    ''' Moves forward only when not on the last record. The buttons are recomputed either way.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If mintidx < (Me.mobjArray.Count - 1) Then
            mintidx = mintidx + 1
            LoadInfo(CType(Me.mobjArray.Item(mintidx), ImExportDirectEntity).ID)
        End If
        ShowButtonMoveNextAndPrevious()
    End Sub

    ''' <summary>
    ''' Wired to btnCopy. It turns the displayed record into a new one by keeping the header and
    ''' detail values and giving it a fresh number. It refuses when the date in txtDat falls in a
    ''' closed period.
    ''' </summary>
    Private Sub ChangeDate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim entCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(Me.txtDat.Text))
        If Not entCloseDate Is Nothing AndAlso entCloseDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, gc_CONTENT_MESSAGE_CANNOT_CREAT_DOC & entCloseDate.Date.ToString("dd/MM/yyyy") & gc_MESSAGE_ClonseDateObject, mStrCaptionMessage)
            Exit Sub
        End If

        Me.mstrAction = gc_ACTION_Add
        With Me.dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(Me.colStoreID.Name).ReadOnly = False
            .Columns(Me.colProductID.Name).ReadOnly = False
            ' Unlike btnAdd_Click, the unit column is editable when copying, and cost columns are
            ' not set read-only here.
            .Columns(Me.colUnit.Name).ReadOnly = False
            .Columns(Me.colDensity.Name).ReadOnly = True
            Me.dtgCoef.ReadOnly = True
        End With

        ' Adds a blank entry row, as in btnEdit_Click, because AllowUserToAddRows is off.
        If Me.mdtbData.Rows.Count > 0 Then
            Me.mdtbData.Rows.Add(Me.mdtbData.NewRow)
        End If
        DoKeySearchChanging(Me.mstrAction)
        mSetCaptionForButton(Me.btnEdit, Me.mstrActionCaptionSave, Me.mstrActionDescSave)
        mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True

        mSetCaptionForButton(Me.btnDelete, Me.mstrBtnCancelCaption, Me.mstrBtnCancelDesc)
        mSetIconButton(Me.btnDelete, 2)

        Me.mstrNumber = ImExportDirectBus.GetNewNumberImExportDirect(mintMonth, mintYear)
        ' As in btnAdd_Click, Chr(47) ("/") goes between the prefix and yyMM.
        Me.txtNumber.Text = Me.mstrPrefixNumber & Chr(47) & CDate(Me.txtDat.Text).ToString("yyMM").Replace("/", String.Empty) & mstrNumber
        Me.txtDat.Focus()
    End Sub

    Private Sub btnPrintForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call ExportImExportForm()
    End Sub
    ''' <summary>
    ''' Opens the general print viewer as an MDI child of this form's parent. It passes the report
    ''' and group IDs, the record key and the date parsed from txtDat.
    ''' </summary>
    Private Sub ExportImExportForm()
        Dim strReportIDExport As String = gc_Report_ID_ImportDirectForm
        Dim strGroupIDExport As String = gc_Group_ID_ImportDirectForm
        Dim frmView As New frmPrintGeneral(strReportIDExport, Me.mstrID, strGroupIDExport, CDate(Me.txtDat.Text))
        frmView.MdiParent = Me.ParentForm
        mShowForm(frmView)
    End Sub
    ''' <summary>
    ''' Opens the customer list as a dialog, then reloads customers and returns focus to the vendor
    ''' ID box. No Handles clause wires it in this partial.
    ''' </summary>
    Private Sub frmExportActionAddNew_CustomerName_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim entMenu As MenuEntity = MenuBus.GetItemByCommand(gc_ACTION_CUSTOMER)
            Dim frmAction As New frmCustomerList(entMenu.itemID)
            mShowFromDialog(frmAction)
            Call LoadCustomer()
            Me.txtVendorID.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the vendor details for the given ID. When no vendor exists, it clears the fields,
    ''' including the ID, and unlocks name, address and tax code for manual entry with the enabled
    ''' color.
    ''' </summary>
    Private Sub LoadVendorFromProductGroup(ByVal vendorID As String)
        Dim entVendor As VendorEntity = VendorBus.GetItemByKey(vendorID)
        If Not entVendor Is Nothing Then
            Me.txtVendorName.Text = entVendor.Name
            Me.txtAddress.Text = entVendor.Address
            Me.txtTaxCode.Text = entVendor.TaxCode
        Else
            Me.txtVendorID.Text = String.Empty
            Me.txtVendorName.Text = String.Empty
            Me.txtAddress.Text = String.Empty
            Me.txtTaxCode.Text = String.Empty
            Me.txtVendorName.ReadOnly = False
            Me.txtAddress.ReadOnly = False
            Me.txtTaxCode.ReadOnly = False
            Me.txtVendorName.BackColor = SMmodule.SMmodule.mColorEnable
            Me.txtAddress.BackColor = SMmodule.SMmodule.mColorEnable
            Me.txtTaxCode.BackColor = SMmodule.SMmodule.mColorEnable
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves focus forward, and Up moves it back. SuppressKeyPress stops the key from
    ''' also reaching the text box.
    ''' </summary>
    Private Sub txtVendorID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendorID.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down jumps straight into the detail grid without suppressing the key. Up moves back
    ''' as in the other handlers.
    ''' </summary>
    Private Sub txtNumber_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Has an event-handler signature so SumAmountInGrid can be attached directly to control
    ''' events.
    ''' </summary>
    Private Sub RefreshAmount(ByVal sender As Object, ByVal e As System.EventArgs)
        SumAmountInGrid()
    End Sub

End Class
