' Drives the display side of the order form: loading sets captions, the store name and currency
' sign, and fills the customer, employee and quotation lookups, and LoadInfo then copies one
' order's header into the controls and binds its detail rows to dgDetail. ChangeAction switches
' the controls between view, add and edit states, then applies the history lock, the closed-period
' lock and price hiding. mcheckButtonInport sets the navigation buttons from mIntPosition within
' mArrList, the orders being browsed. LoadInfo must find the order in mArrList to refresh that
' position and rerun ChangeAction with mStrAction. strIDMaster holds the shown order's ID for
' mBuildArr.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports UserCtr
Imports SMcommon.Language

Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form

#Region "Member variables"
    ''' <summary>
    ''' Current form action; ChangeAction matches it after upper-casing, and mcheckButtonInport
    ''' compares it with gc_ACTION_ADD when the list is empty.
    ''' </summary>
    Private mStrAction As String
    ''' <summary>
    ''' Set by LoadInfo to the stored Number of the loaded order, so it keeps the value from before
    ''' any edit.
    ''' </summary>
    Private mStrOldNumber As String
    ''' <summary>
    ''' Index of the shown order in mArrList, set by LoadInfo; in a list of 5, index 0 disables
    ''' Previous and index 4 disables Next.
    ''' </summary>
    Private mIntPosition As Integer
    ''' <summary>
    ''' This pair and the Update pair below are the captions and tooltips that mcheckButtonInport
    ''' puts on btnEdit and btnExit when mArrList is empty in add mode.
    ''' </summary>
    Private mStrCaptionCreate As String
    Private mStrTooltipCreate As String
    Private mStrCaptionUpdate As String
    Private mStrTooltipUpdate As String
    ''' <summary>
    ''' Store sign read on load; it stays empty unless the money setting equals "1".
    ''' </summary>
    Private mStrSign As String
    ''' <summary>
    ''' OrderEntity objects being browsed; mcheckButtonInport reads Count and LoadInfo searches it
    ''' by ID, so it must be set before either runs.
    ''' </summary>
    Private mArrList As ArrayList
    ''' <summary>
    ''' Text joined between the parts of each lookup entry, e.g. ID "C01" and name "North" become
    ''' "C01", this text, then "North".
    ''' </summary>
    Private mStrTypeWork As String
    ''' <summary>
    ''' Detail rows of the loaded order, bound as the grid's DataSource.
    ''' </summary>
    Private mDtbData As DataTable
    ''' <summary>
    ''' Passed to mSetButtonContainerEnableChanged for panDetail after every action change.
    ''' </summary>
    Private mStrButtonAction As String
#End Region

    ''' <summary>
    ''' Captions are filled first; the lookups are filled before any order is shown, so LoadInfo can
    ''' select the order's quotation in cboQuotation.
    ''' </summary>
    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, SMmodule.mStrLang)
        ' With an empty mStoreID, neither the store label nor mStrSign is set here.
        If mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty turns a missing value into an empty string, so any value
            ' other than "1" clears the sign.
            If ConfigBus.GetItemByKey(Common.gc_CONFIG_MONEY).Value & String.Empty = "1" Then
                mStrSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                mStrSign = String.Empty
            End If
        End If
        mLoadCustomer()
        mLoadEmployee()
        mLoadComboQuotationNumber()
        ' The first day of the current month, e.g. the 17th becomes the 1st; ChangeAction's
        ' closed-period lookup reads only its month and year.
        Me.dtpMonth.Value = New Date(Now.Year, Now.Month, 1)
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.cMenuShortKey.Opacity = 0
        addItems(DataCollection, DataCollectionByName)
    End Sub

#Region "Private method"
    ''' <summary>
    ''' Applies rules in a fixed order, with later steps overriding earlier ones: state for the
    ''' action, detail-panel buttons, history lock, closed-period lock, then price hiding. The value
    ''' is upper-cased before matching, and an unmatched value skips the Select but still gets every
    ''' later step.
    ''' </summary>
    Private Sub ChangeAction(ByVal strValue As String)
        Dim objUser As UserEntity

        Select Case strValue.ToUpper
            ' View mode: header fields read-only with the disabled colour and the grid locked,
            ' while dtpMonth stays enabled. The navigation and action buttons are turned on here
            ' and then trimmed by mcheckButtonInport.
            Case gc_ACTION_RETRIEVE
                Me.txtAddress.ReadOnly = True
                Me.txtContent.ReadOnly = True
                Me.txtReceiver.ReadOnly = True
                Me.txtTaxCode.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtObjectName.ReadOnly = True
                Me.txtObjectID.ReadOnly = True
                Me.txtAddress.ReadOnly = True
                Me.txtDat.ReadOnly = True
                Me.txtDeposit.ReadOnly = True
                Me.txtExtras.ReadOnly = True
                Me.txtDeliveryDate.ReadOnly = True

                With Me.dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                Me.dtpMonth.Enabled = True
                Me.chkIsDelivery.Enabled = False

                Me.txtAddress.BackColor = mColorDisable
                Me.txtContent.BackColor = mColorDisable
                Me.txtReceiver.BackColor = mColorDisable
                Me.txtTaxCode.BackColor = mColorDisable
                Me.txtNumber.BackColor = mColorDisable
                Me.txtObjectID.BackColor = mColorDisable
                Me.txtObjectName.BackColor = mColorDisable
                Me.txtDat.BackColor = mColorDisable
                Me.txtAddress.BackColor = mColorDisable
                Me.txtDeposit.BackColor = mColorDisable
                Me.txtExtras.BackColor = mColorDisable
                Me.txtDeliveryDate.BackColor = mColorDisable

                Me.txtEmployeeID.ReadOnly = True
                Me.txtEmployeeID.BackColor = mColorDisable
                Me.txtEmployeeName.ReadOnly = True
                Me.txtEmployeeName.BackColor = mColorDisable
                Me.cboQuotation.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnAdd.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnNext.Enabled = True
                Me.btnPre.Enabled = True
                Me.btnCopy.Enabled = True
                Me.btnAddDetail1.Enabled = False
                Me.chkIsCancel.Enabled = False

                ' Must follow the enables above, since it turns buttons off again from the list
                ' size and position.
                mcheckButtonInport()
            ' Add mode: header fields editable with the enabled colour; navigation, print, delete
            ' and copy are off while entering, and btnEdit and btnExit end enabled.
            Case gc_ACTION_ADD
                Me.txtAddress.ReadOnly = False
                Me.txtContent.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtNumber.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False
                Me.txtAddress.ReadOnly = False

                ' dtpMonth is locked while adding or editing, so the period used by the
                ' closed-period check cannot change during entry.
                Me.dtpMonth.Enabled = False
                Me.chkIsDelivery.Enabled = True

                Me.txtDeposit.ReadOnly = False
                Me.txtExtras.ReadOnly = False
                Me.txtDeliveryDate.ReadOnly = False

                Me.txtAddress.BackColor = mColorEnable
                Me.txtContent.BackColor = mColorEnable
                Me.txtReceiver.BackColor = mColorEnable
                Me.txtTaxCode.BackColor = mColorEnable
                Me.txtNumber.BackColor = mColorEnable
                Me.txtObjectID.BackColor = mColorEnable
                Me.txtObjectName.BackColor = mColorEnable
                Me.txtDat.BackColor = mColorEnable
                Me.txtAddress.BackColor = mColorEnable
                Me.txtDeposit.BackColor = mColorEnable
                Me.txtExtras.BackColor = mColorEnable
                Me.txtDeliveryDate.BackColor = mColorEnable

                Me.txtEmployeeID.ReadOnly = False
                Me.txtEmployeeID.BackColor = mColorEnable
                Me.txtEmployeeName.ReadOnly = False
                Me.txtEmployeeName.BackColor = mColorEnable
                Me.cboQuotation.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnEdit.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnCopy.Enabled = False
                Me.btnAddDetail1.Enabled = True
                Me.chkIsCancel.Enabled = True
            ' Edit mode gives the same control states as add, and neither case calls
            ' mcheckButtonInport.
            Case gc_ACTION_EDIT
                Me.txtAddress.ReadOnly = False
                Me.txtContent.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtNumber.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False

                Me.dtpMonth.Enabled = False
                Me.chkIsDelivery.Enabled = True

                Me.txtDeposit.ReadOnly = False
                Me.txtExtras.ReadOnly = False
                Me.txtDeliveryDate.ReadOnly = False
                Me.txtEmployeeID.ReadOnly = False
                Me.txtEmployeeID.BackColor = mColorEnable
                Me.txtEmployeeName.ReadOnly = False
                Me.txtEmployeeName.BackColor = mColorEnable
                Me.btnSearch.Enabled = True

                Me.txtAddress.BackColor = mColorEnable
                Me.txtContent.BackColor = mColorEnable
                Me.txtReceiver.BackColor = mColorEnable
                Me.txtTaxCode.BackColor = mColorEnable
                Me.txtNumber.BackColor = mColorEnable
                Me.txtObjectID.BackColor = mColorEnable
                Me.txtObjectName.BackColor = mColorEnable
                Me.txtDat.BackColor = mColorEnable
                Me.txtAddress.BackColor = mColorEnable
                Me.txtDeposit.BackColor = mColorEnable
                Me.txtExtras.BackColor = mColorEnable
                Me.txtDeliveryDate.BackColor = mColorEnable

                Me.cboQuotation.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnEdit.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnCopy.Enabled = False
                Me.btnAddDetail1.Enabled = True
                Me.chkIsCancel.Enabled = True
        End Select
        ' Placed after the Select, so it runs for every action, including unmatched ones.
        mSetButtonContainerEnableChanged(Me.panDetail, mStrButtonAction)
        ' History mode leaves only Update enabled, whatever the action, and it also locks dtpMonth.
        If strHistory <> String.Empty Then
            Me.btnAdd.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnExit.Enabled = True
            Me.btnSearch.Enabled = False
            Me.btnPrint.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnNext.Enabled = False
            Me.btnPre.Enabled = False
            Me.btnCopy.Enabled = False
            Me.dtpMonth.Enabled = False
        End If
        ' The closed-period check uses the month and year of dtpMonth, not the order date. It comes
        ' last among the button rules, so a closed period disables New, Edit, Create and Delete
        ' even in history mode.
        If Not CloseBookBus.GetItemByKey(dtpMonth.Value.Month, dtpMonth.Value.Year) Is Nothing Then
            ' A close-book record whose Status is False leaves the buttons as set above.
            If CloseBookBus.GetItemByKey(dtpMonth.Value.Month, dtpMonth.Value.Year).Status = True Then
                Me.btnAdd.Enabled = False
                Me.btnEdit.Enabled = False
                Me.btnEdit.Enabled = False
                Me.btnDelete.Enabled = False
            End If
        End If
        ' Hiding price
        objUser = UserBus.GetItemByKey(mUserID)
        ' A missing user or a False isHidePrice leaves the columns as they are; nothing here shows
        ' a hidden column again.
        If Not objUser Is Nothing Then
            If objUser.isHidePrice Then
                dgDetail.Columns(Common.gc_ORDER_DETAIL_COLUMN_PRICE).Visible = False
                dgDetail.Columns(Common.gc_RPT_COLUMN_PRICE_GA).Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Build array with the current order
    ''' </summary>
    Private Function mBuildArr() As ArrayList
        ' Returns a list of zero or one order, looked up by strIDMaster; an unknown ID gives an
        ' empty list. On an exception the error is shown and an empty list is returned, so callers
        ' never get Nothing.
        Try
            Dim obj As OrderEntity
            Dim arrObj As New ArrayList
            obj = OrderBus.GetItemByKey(strIDMaster)
            If Not obj Is Nothing Then
                arrObj.Add(obj)
            End If

            Return arrObj
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    ''' <summary>
    ''' Loads the customers returned for mUserID into txtObjectID's lookup, with each entry's value
    ''' being the ID and its text the ID, mStrTypeWork and the name. On an exception the error is
    ''' shown and the lookup source is not replaced.
    ''' </summary>
    Private Sub mLoadCustomer()
        Try
            Dim _list As ArrayList = CustomerBus.GetListArrByUserID(mUserID)
            Dim _objResult As New ArrayList
            Dim _arrObjectForCombo As New ArrayList
            For Each item As CustomerEntity In _list
                Dim _objResultNew As New ObjectForListBox(item.ID, item.ID & mStrTypeWork & item.Name)
                _arrObjectForCombo.Add(_objResultNew)
            Next
            Me.txtObjectID.SetArrSoucre = _arrObjectForCombo
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the customer lookup, but takes the whole employee list with no user filter.
    ''' </summary>
    Private Sub mLoadEmployee()
        Try
            Dim _list As ArrayList = EmployeeBus.GetListArr()
            Dim _objResult As New ArrayList
            Dim _arrObjectForCombo As New ArrayList
            For Each item As EmployeeEntity In _list
                Dim _objResultNew As New ObjectForListBox(item.ID, item.ID & mStrTypeWork & item.Name)
                _arrObjectForCombo.Add(_objResultNew)
            Next
            Me.txtEmployeeID.SetArrSoucre = _arrObjectForCombo
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the order with the given ID; an unknown ID returns at once and leaves every control
    ''' unchanged. Detail rows, totals and status are loaded last, after the header and button
    ''' state.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim itemChoosen As OrderEntity = OrderBus.GetItemByKey(ID)
            If itemChoosen Is Nothing Then
                Return
            End If
            With itemChoosen
                ' An order without a quotation clears the combo selection.
                If .QuotationID <> String.Empty Then
                    Dim objQuotation As QuotationEntity = QuotationBus.GetItemByKey(.QuotationID)
                    ' The combo's DataSource is treated as an ArrayList of ObjectForComboBox and
                    ' is extended in place when the quotation has to be added.
                    Dim arrObj As ArrayList = Me.cboQuotation.DataSource
                    Dim _objResult As New ObjectForComboBox
                    Dim _boolAddObject As Boolean = True
                    ' The order's quotation may be missing from the combo list. In that case it is
                    ' appended, if it is still found, and the combo is rebound so that SelectedValue
                    ' can find it.
                    For Each _objResult In arrObj
                        If _objResult.ValueMember = .QuotationID Then
                            _boolAddObject = False
                            Exit For
                        End If
                    Next
                    If _boolAddObject = True And Not objQuotation Is Nothing Then
                        _objResult = New ObjectForComboBox
                        _objResult.ValueMember = objQuotation.ID
                        ' Text is sign, number sign, number, mStrTypeWork, short date,
                        ' mStrTypeWork, customer name; the VN and EN texts are the same.
                        _objResult.TextVN = objQuotation.Sign & Common.gc_Number_Sign & objQuotation.Number & mStrTypeWork & objQuotation.Date.ToString(DateFormat.SHORT) & mStrTypeWork & objQuotation.CustomerName
                        _objResult.TextEN = objQuotation.Sign & Common.gc_Number_Sign & objQuotation.Number & mStrTypeWork & objQuotation.Date.ToString(DateFormat.SHORT) & mStrTypeWork & objQuotation.CustomerName
                        arrObj.Add(_objResult)
                        mLoadComboBox(Me.cboQuotation, arrObj, "ValueMember", "TextVN", "TextEN")
                    End If
                    ' Appending String.Empty makes a missing ID select the empty value.
                    Me.cboQuotation.SelectedValue = .QuotationID & String.Empty
                Else
                    Me.cboQuotation.SelectedValue = String.Empty
                End If

                Me.txtContent.Text = .Note

                Me.txtReceiver.Text = .Receiver

                ' The shown number is Sign, gc_Number_Sign, the date in NUMBER format with every
                ' dash removed, then Number.
                Me.txtNumber.Text = .Sign & Common.gc_Number_Sign & .Date.ToString(DateFormat.NUMBER).Replace("-", String.Empty) & .Number
                Me.txtEmployeeID.Text = .EmployeeID
                Dim objEmp As EmployeeEntity = EmployeeBus.GetItemByKey(.EmployeeID)
                If Not objEmp Is Nothing Then
                    Me.txtEmployeeName.Text = objEmp.Name
                Else
                    Me.txtEmployeeName.Text = String.Empty
                End If
                Me.txtObjectID.Text = .CustomerID
                Me.txtObjectName.Text = .CustomerName

                Me.txtAddress.Text = .CustomerAddress
                ' Deposit and extras are shown with zero decimals.
                Me.txtDeposit.Text = mFormatNumber(.Deposit, 0)
                Me.txtExtras.Text = mFormatNumber(.Extras, 0)
                ' Only DeliveryStatus 1 ticks the box; every other value clears it.
                Me.chkIsDelivery.Checked = IIf(.DeliveryStatus = 1, True, False)

                Me.txtDat.Text = .Date.ToString(DateFormat.SHORT)
                ' mStrOldNumber keeps the raw Number, not the composed text in txtNumber.
                mStrOldNumber = .Number
                ' strIDMaster now names the shown order, which mBuildArr reads.
                strIDMaster = .ID
                ' A year of 1900 or earlier counts as no delivery date and shows a blank field.
                If .DeliveryDate.Year <= 1900 Then
                    Me.txtDeliveryDate.Text = String.Empty
                Else
                    Me.txtDeliveryDate.Text = .DeliveryDate.ToString(DateFormat.SHORT)
                End If

                ' Only a non-empty StoreID replaces the store name set on load.
                If .StoreID <> String.Empty Then
                    Me.lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If
                ' Any nonzero OrderStatus ticks the cancel box.
                Me.chkIsCancel.Checked = .OrderStatus <> 0

            End With

            ' Position and button state change only when the ID is in mArrList; otherwise
            ' mIntPosition keeps its old value. mIntPosition is set before mcheckButtonInport
            ' reads it.
            For Each objOrder As OrderEntity In mArrList
                If objOrder.ID = ID Then
                    mIntPosition = mArrList.IndexOf(objOrder)
                    mcheckButtonInport()
                    ChangeAction(mStrAction)
                    Exit For
                End If
            Next

            ' With no detail table the method returns here, so the grid keeps its old rows and
            ' totals and status are not recalculated.
            mDtbData = OrderDetailBus.ListByOrderID(ID)
            If mDtbData Is Nothing Then
                Return
            End If
            ' With AutoGenerateColumns off, only the columns defined on the grid are shown,
            ' matched to the table by DataPropertyName.
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = mDtbData
            Me.dgDetail.Refresh()
            ' Totals and status are refreshed only after the new rows are bound.
            mLoadTotal()
            mLoadStatus()

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

    Private Sub mcheckButtonPrintAndVoucher()
        Try

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets navigation buttons in order: history mode, empty list, single order, first, last, then
    ''' middle position. E.g. with 5 orders, index 0 gives Previous off and Next on, index 4 the
    ''' reverse with Search off and Copy on, and index 2 both on.
    ''' </summary>
    Private Sub mcheckButtonInport()
        ' History mode turns off Previous and Next only and leaves every other button as the
        ' caller set it.
        If strHistory <> String.Empty Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Return
        End If
        ' An empty list in add mode relabels btnEdit as Create and btnExit as Update, both with
        ' icon 2 and enabled; in any other mode btnEdit is disabled.
        If mArrList.Count = 0 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            If mStrAction = gc_ACTION_ADD Then
                mSetCaptionForButton(Me.btnEdit, mStrCaptionCreate, mStrTooltipCreate)
                mSetIconButton(Me.btnEdit, 2)
                Me.btnEdit.Enabled = True

                mSetCaptionForButton(Me.btnExit, mStrCaptionUpdate, mStrTooltipUpdate)
                mSetIconButton(Me.btnExit, 2)
                Me.btnExit.Enabled = True
            Else
                Me.btnEdit.Enabled = False
                Me.btnEdit.Enabled = False
            End If
            Me.btnDelete.Enabled = False
            Me.btnSearch.Enabled = False
            Me.btnCopy.Enabled = False
            Me.btnPrint.Enabled = False
            Return
        End If
        ' A single order cannot be navigated but can still be copied.
        If mArrList.Count = 1 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Me.btnSearch.Enabled = False
            Me.btnCopy.Enabled = True
            Return
        End If
        ' At the first position Search and Copy are left as the caller set them.
        If mIntPosition = 0 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = True
            Return
        Else
            If mIntPosition = mArrList.Count - 1 Then
                Me.btnPre.Enabled = True
                Me.btnNext.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnCopy.Enabled = True
                Return
            End If
        End If
        Me.btnPre.Enabled = True
        Me.btnNext.Enabled = True
        Me.btnSearch.Enabled = False
        Me.btnCopy.Enabled = True
    End Sub
End Class
