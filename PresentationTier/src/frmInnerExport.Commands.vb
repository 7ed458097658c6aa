' Drives the inner export voucher form for one month and year: browsing the vouchers, adding,
' editing, saving, cancelling and deleting them. The list from mGetListInnerExport is kept in
' mlistInnerExport, and mintCurrentRecord is the index of the voucher on screen. Previous, next,
' delete and cancel move or check that index and then call LoadInfo, which fills the header
' controls and binds the two detail tables to their grids. strState holds the view, add or edit
' mode, and evtEdit and evtCancel branch on it, so the first Edit click opens the grids for
' editing and the second one saves. The Edit and Exit captions and icons are swapped on every mode
' change to match.
Imports BussinessTier

Imports DataAccessTier

Imports EntityTier

Imports SMmodule.SMmodule

Imports SMCommon.SMCommon


Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

    '================================================
    ' *** Description   : Khai bao bien rieng
    '================================================
    Private strState As String = MODE_VIEW 'trang thai cua form : add, edit, view
    ''' <summary>
    ''' Number part of the voucher being shown or added: LoadInfo copies it from the entity, and
    ''' evtAdd fills it with the next free number from InnerExportBus.
    ''' </summary>
    Private strInnerExportNumber As String
    ''' <summary>
    ''' ID of the voucher on screen, set by LoadInfo; delete and the reload after saving use it.
    ''' </summary>
    Private mstrID As String
    ''' <summary>
    ''' Index into mlistInnerExport of the shown voucher; evtDelete sets it to -1 once the list is
    ''' empty, and the navigation and cancel handlers check for that.
    ''' </summary>
    Private mintCurrentRecord As Integer 'vi tri phan tu dang xu ly trong arraylist

    ''' <summary>
    ''' Caption texts, passed in pairs to mSetCaptionForButton whenever the mode changes the role of
    ''' btnEdit and btnExit.
    ''' </summary>
    Private mstrList As String
    Private mstrAdd As String
    Private mstrEdit As String
    Private mstrSave As String
    Private mstrDelete As String
    Private mstrCancel As String
    Private mstrExit As String
    Private mstrClose As String

    ''' <summary>
    ''' Period whose vouchers are listed; it also feeds the new number and the default date in
    ''' mClearControl.
    ''' </summary>
    Private mintYear As Integer
    Private mintMonth As Integer
    ''' <summary>
    ''' Voucher list for the period, in the order the list query returns it; mintCurrentRecord
    ''' indexes into it.
    ''' </summary>
    Private mlistInnerExport As ArrayList
    ''' <summary>
    ''' Voucher type, passed as a string to both the list query and the new-number query.
    ''' </summary>
    Private mintType As Integer
    ''' <summary>
    ''' Joining text placed between ID and name in lookup entries and between the parts of an
    ''' order's display text.
    ''' </summary>
    Private mstrAnd As String
    ''' <summary>
    ''' Sign prefix shown before the number in txtSign for new vouchers and in the delete prompt.
    ''' </summary>
    Private mstrSignInnerExportNumber As String

    Private mdtbInnerExportDetail As DataTable 'danh sach chi tiet nhap kho
    Private mdtbInnerExportImportDetail As DataTable 'danh sach mat hang nhap kho

    ''' <summary>
    ''' Filled by LoadInfo from the first detail row that has a nonzero unit price.
    ''' </summary>
    Private mdbPrice As Double 'don gia: dung cho tim kiem mat hang theo bar code


#Region "Declare Private Function"
    '================================================
    ' *** Description   : Noi khai bao cac Function khong tra ve gia tri
    '================================================

    Private Function mGetListInnerExport() As ArrayList
        '================================================
        ' *** Description   : Lay dan sach danh san nhap kho
        '================================================
        Try
            ' The type, month, year and current user filter the list.
            Return InnerExportBus.ListByMonth_Year(CStr(mintType), mintMonth, mintYear, mUserID)
        Catch objException As Exception
            ' On failure the error is shown and an empty list is returned, so callers can still
            ' read Count without a null check.
            mShowException(objException)
            Return New ArrayList
        End Try
    End Function

    Private Sub mCustomerLoad()
        '================================================
        ' *** Description   : Lay du lieu cua customer de load len combobox
        '================================================
        Try
            ' Each customer becomes a list entry whose value is its ID and whose text is the ID,
            ' mstrAnd and the name; txtObjectID then uses these entries as its lookup source.
            Dim arlCustomer As ArrayList
            arlCustomer = CustomerBus.GetListArr
            Dim Customer As CustomerEntity
            ' arrCustomer is never filled here.
            Dim arrCustomer As New ArrayList
            Dim arrInfo As New ArrayList
            Dim objInfo As UserCtr.ObjectForListBox
            For Each Customer In arlCustomer
                objInfo = New UserCtr.ObjectForListBox(Customer.ID, Customer.ID & mstrAnd & Customer.Name)
                arrInfo.Add(objInfo)
            Next
            txtObjectID.SetArrSoucre = arrInfo
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    Private Sub mEmployeeLoad()
        '================================================
        ' *** Description   : lay du lieu cua nguoi giao hang
        '================================================
        Try
            ' Same pattern as mCustomerLoad, for the delivering employee lookup on txtEmployeeID.
            Dim arlEmployee As ArrayList
            arlEmployee = EmployeeBus.GetListArr
            Dim EmployeeEntity As EmployeeEntity
            Dim arrEmployee As New ArrayList
            Dim arrInfo As New ArrayList
            Dim objInfo As UserCtr.ObjectForListBox
            For Each EmployeeEntity In arlEmployee
                objInfo = New UserCtr.ObjectForListBox(EmployeeEntity.ID, EmployeeEntity.ID & mstrAnd & EmployeeEntity.Name)
                arrInfo.Add(objInfo)
            Next
            txtEmployeeID.SetArrSoucre = arrInfo
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub
#End Region

#Region "Declare Sub"
    '================================================
    ' *** Description   : Noi khai bao cac Sub
    '================================================

    Public Sub LoadInfo(ByVal ID As String)
        '================================================
        ' *** Description   : Xem thong tin
        ' *** input         : ID
        '================================================
        Try
            ' If no voucher has this ID, the method returns and leaves the controls as they were.
            Dim objInnerExport As InnerExportEntity = InnerExportBus.GetItemByKey(ID)
            If objInnerExport Is Nothing Then Exit Sub
            With objInnerExport
                Dim objOrder As OrderEntity
                ' An empty OrderID shows no order; otherwise the order combo must contain the
                ' order so that SelectedValue can match it.
                If .OrderID <> String.Empty Then
                    objOrder = OrderBus.GetItemByKey(.OrderID)
                    ' Only an order with Delivery status is added to the combo when missing; an
                    ' order with any other status is not added, so the selection may find nothing.
                    If Not objOrder Is Nothing AndAlso objOrder.DeliveryStatus = EnumOrderDeliveryStatus.Delivery Then
                        Dim arrDataSource As ArrayList = DirectCast(cboOrder.DataSource, ArrayList)
                        Dim objItem As New ObjectForComboBox
                        Dim boolNotExist As Boolean = True
                        For Each objItem In arrDataSource
                            If objItem.ValueMember = .OrderID Then
                                boolNotExist = False
                                Exit For
                            End If
                        Next

                        If boolNotExist = True Then
                            objItem = New ObjectForComboBox
                            objItem.ValueMember = objOrder.ID

                            ' The VN and EN texts are built the same way: sign, separator, number,
                            ' then the order date and the customer name joined by mstrAnd.
                            objItem.TextVN = objOrder.Sign & mstrSeparate & objOrder.Number & mstrAnd & objOrder.Date.ToString("dd/MM/yyyy") & mstrAnd & objOrder.CustomerName
                            objItem.TextEN = objOrder.Sign & mstrSeparate & objOrder.Number & mstrAnd & objOrder.Date.ToString("dd/MM/yyyy") & mstrAnd & objOrder.CustomerName

                            arrDataSource.Add(objItem)
                            ' The combo is rebound with the grown list so the new entry can be
                            ' selected.
                            mLoadComboBox(cboOrder, arrDataSource, "ValueMember", "TextVN", "Text")
                        End If
                    End If
                    ' Appending String.Empty turns a Nothing OrderID into an empty string.
                    cboOrder.SelectedValue = .OrderID & String.Empty
                Else
                    cboOrder.SelectedValue = String.Empty
                End If

                txtContent.Text = .Description
                txtReceiver.Text = .Receiver
                txtDocument.Text = .Doccument
                txtSign.Text = .Sign & mstrSeparate
                ' The date formatted as yyMM gives two year and two month digits, any separator
                ' text is removed, and the stored number is appended after them; evtAdd builds a
                ' new number the same way.
                txtNumber.Text = .Date.ToString("yyMM").Replace(mstrSeparate, String.Empty) & .Number
                'customer
                txtObjectID.Text = .CustomerID
                txtObjectName.Text = .CustomerName
                txtAddress.Text = .CustomerAddress
                txtTaxCode.Text = .CustomerTaxCode

                'tong chi phi khac
                txtExtras.Text = mFormatNumber(.Extras, 0)
                'tong da nhan
                txtReceivedAmount.Text = mFormatNumber(.ReceivedAmount, 0)

                'employee
                txtEmployeeID.Text = .EmployeeID
                ' The employee name is looked up separately and is blank when the ID matches no
                ' employee.
                Dim objEmployee As EmployeeEntity = EmployeeBus.GetItemByKey(.EmployeeID)
                If objEmployee IsNot Nothing Then
                    txtEmployeeName.Text = objEmployee.Name
                Else
                    txtEmployeeName.Text = String.Empty
                End If

                'Debt
                If .Debt = True Then
                    chkReceipt.Checked = True
                Else
                    chkReceipt.Checked = False
                End If

                ' A zero due-day count is shown as an empty box instead of 0.
                If CType(.DueDayQuantity, Double) = 0 Then
                    txtDueDayQuantity.Text = String.Empty
                Else
                    txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity, 0)
                End If

                txtDat.Text = .Date.ToString("dd/MM/yyyy")
                strInnerExportNumber = .Number
                mstrID = .ID

                If .StoreID <> String.Empty Then
                    ' The store name is only refreshed when the voucher has a store; otherwise the
                    ' label keeps its previous text.
                    lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If

            End With


            'lay du lieu index cua ID truyen vao

            Dim objInnerImport As InnerExportEntity
            ' Finds the shown voucher's position in the list by ID. If the ID is not in the list,
            ' mintCurrentRecord and the navigation buttons stay as they were.
            For Each objInnerImport In mlistInnerExport

                If objInnerImport.ID = ID Then
                    'dem du lieu moi thi enabled
                    mintCurrentRecord = mlistInnerExport.IndexOf(objInnerImport)
                    mControlButtonNavigation()
                    mEmtileDataGridView(strState)
                    Exit For
                End If
            Next

            'detail
            mdtbInnerExportDetail = InnerExportDetailBus.ListByInnerExportID(ID)

            ' Without detail data the method stops here, before the grids are bound and before the
            ' button-enabling calls at the end run.
            If mdtbInnerExportDetail Is Nothing Then Exit Sub

            ' AutoGenerateColumns is off, so only the grid's designed columns are shown.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mdtbInnerExportDetail
            dgDetail.Refresh()

            'san pham nhap kho :  ProductStatus : 1=> mua  0=>da sx
            mdtbInnerExportImportDetail = InnerExportImportDetailBus.ListByInnerExportID(ID)

            If mdtbInnerExportImportDetail Is Nothing Then Exit Sub
            dgImportDetail.AutoGenerateColumns = False
            dgImportDetail.DataSource = mdtbInnerExportImportDetail
            dgImportDetail.Refresh()

            ''hien thi don gia o luoi
            Dim objRow As DataRow
            Dim intI As Integer

            Dim dbTotalTon As Double 'ton cua 1 mat hang
            Dim dbTotalPrice As Double  'gia tri can tinh nhap kho cua 1 mat hang

            ' Only the first row with a nonzero unit price is examined, because every branch exits
            ' the loop. For a purchase-status product that unit price is used. For a
            ' purchase-status import, the price is the buy value divided by the stock quantity:
            ' for example 150000 over 3 gives 50000, rounded to mIntDigit_Price digits with
            ' midpoints away from zero. A zero stock quantity leaves mdbPrice unchanged.
            For intI = 0 To mdtbInnerExportDetail.Rows.Count - 1
                objRow = mdtbInnerExportDetail.Rows(intI)
                If mGetNumberDouble(objRow(mColInnerExportDetailUnitPrice)) <> 0 Then
                    ' The status text is upper-cased and compared with both the purchase and the
                    ' store-purchase status.
                    If (objRow(mColInnerExportDetailProductStatus) & String.Empty).ToUpper = EnumProductStatus.PurchaseStatus Or _
                                                           (objRow(mColInnerExportDetailProductStatus) & String.Empty).ToUpper = EnumProductStatus.StorePurchaseStatus Then

                        mdbPrice = mGetNumberDouble(objRow(mColInnerExportDetailUnitPrice))
                        Exit For
                    ElseIf (objRow(mColInnerExportDetailImportStatus) & String.Empty).ToUpper = EnumProductStatus.PurchaseStatus Or _
                                                           (objRow(mColInnerExportDetailImportStatus) & String.Empty).ToUpper = EnumProductStatus.StorePurchaseStatus Then
                        dbTotalTon = mGetNumberDouble(objRow(mColInnerExportDetaiTotalTotQuantity))
                        dbTotalPrice = mGetNumberDouble(objRow(mColInnerExportDetaiPriceBuy))
                        If dbTotalTon <> 0 Then
                            mdbPrice = Math.Round(dbTotalPrice / dbTotalTon, mIntDigit_Price, MidpointRounding.AwayFromZero)
                        End If
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next

            mEnableButtonContronForImportDetail()
            mEnableButtonControlForNavigation()
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    Private Sub mSaveDetail()
        Try

        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty strHistory turns off previous and next and skips all other button rules.
    ''' Otherwise: an empty list disables navigation, edit, copy and the detail buttons; a single
    ''' voucher disables only navigation. With more vouchers, previous is off at the first index and
    ''' next is off at the last; for example, with 5 vouchers, index 0 gives previous off and next
    ''' on, and index 4 gives the reverse. Buttons that a branch does not set keep their earlier
    ''' state.
    ''' </summary>
    Private Sub mControlButtonNavigation()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Exit Sub
        End If

        If mlistInnerExport.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = False
            btnCopy.Enabled = False
            btnAddDetail1.Enabled = False
            btnAddProduct.Enabled = False
            btnDelProductDetail.Enabled = False
            btnDeleteDetail.Enabled = False
        ElseIf mlistInnerExport.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnAddProduct.Enabled = True
            btnDelProductDetail.Enabled = True
        Else
            'bat dau enable = false nen neu la dau va cuoi thi can thiet
            'neu khong thi khong can nao xet
            If mintCurrentRecord = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = True
            ElseIf mintCurrentRecord = mlistInnerExport.Count - 1 Then
                btnPre.Enabled = True
                btnNext.Enabled = False
                btnAddProduct.Enabled = True
                btnDelProductDetail.Enabled = True
            Else
                btnPre.Enabled = True
                btnNext.Enabled = True
                btnAddProduct.Enabled = True
                btnDelProductDetail.Enabled = True
            End If
        End If
    End Sub

    Private Sub mClearControl()
        txtAddress.Text = String.Empty
        txtContent.Text = String.Empty
        txtReceiver.Text = String.Empty
        txtDocument.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtEmployeeID.Text = String.Empty
        txtEmployeeName.Text = String.Empty
        ' A cleared form starts with the receipt box checked.
        chkReceipt.Checked = True
        txtInvoiceNumber.Text = String.Empty
        txtDueDayQuantity.Text = String.Empty

        ' This needs cboOrder to hold at least one item. On an empty combo, setting
        ' SelectedIndex to 0 throws ArgumentOutOfRangeException.
        cboOrder.SelectedIndex = 0
        ' The default date comes from the form's month and year; evtAdd later derives the new
        ' number's yyMM prefix from this text.
        txtDat.Text = mStrDefaultDateByMonthYear(mintMonth, mintYear)
        dtpOrderDate.Text = mstrDefaultDate
        txtOrderNote.Text = String.Empty
        txtReceivedAmount.Text = String.Empty


        dtpReadOnlySign.Text = mstrDefaultDate
        dtpReadOnlyDateDelivery.Text = mstrDefaultDate
        dtpReadOnlyDateReceive.Text = mstrDefaultDate
        dtpWriteInvoiceDate.Text = mstrDefaultDate
        dtpInvoiceReceiveDate.Text = mstrDefaultDate
        dtpFinish.Text = mstrDefaultDate

        ' Both detail tables must already exist. LoadForm assigns them on open, through LoadInfo or,
        ' when the date has no export, as the empty lists, so they exist here.
        mdtbInnerExportDetail.Rows.Clear()
        mdtbInnerExportImportDetail.Rows.Clear()
    End Sub

#End Region

#Region "Process"
    '================================================
    ' *** Description   : Noi process cac event call sub, function
    '================================================

    Private Sub evtAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try

            ' The mode is set first so that the grid call and the caption swaps below see add
            ' mode.
            strState = MODE_ADD

            mClearControl()

            mdtbInnerExportDetail.Rows.Clear()
            mdtbInnerExportImportDetail.Rows.Clear()

            'enable grid
            With Me.dgDetail
                ' Product, quantity and unit price become editable, while amount stays read-only;
                ' manual row adding in the grids stays off.
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductName.Name).ReadOnly = False
                .Columns(colQuantity.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = False
                .Columns(colAmount.Name).ReadOnly = True

            End With

            With dgImportDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductName_.Name).ReadOnly = False
                .Columns(colQuantity_.Name).ReadOnly = False
                .Columns(colUnitPrice_.Name).ReadOnly = False
                .Columns(colAmount_.Name).ReadOnly = True
            End With

            mEmtileDataGridView(strState)

            'set caption + icon
            mSetCaptionForButton(btnEdit, mstrEdit, mstrSave)
            mSetIconButton(btnEdit, EnumAction.Edit)
            btnEdit.Enabled = True

            mSetCaptionForButton(btnExit, mstrExit, mstrClose)
            mSetIconButton(btnExit, EnumAction.Edit)

            'load inner export number
            strInnerExportNumber = InnerExportBus.GetNewNumberInnerExport(mintMonth, mintYear, CStr(mintType))

            ' The sign comes from mstrSignInnerExportNumber instead of a loaded entity, because
            ' the voucher is not yet saved.
            txtSign.Text = mstrSignInnerExportNumber & mstrSeparate
            ' This reads txtDat, so it depends on mClearControl having first filled it with the
            ' month's default date.
            txtNumber.Text = CDate(txtDat.Text).ToString("yyMM").Replace(mstrSeparate, String.Empty) & strInnerExportNumber

            dgDetail.Refresh()
            'set text button
            mSetTextButtonForInnerExportControl()
            'set focus cho textbox
            txtDat.Focus()
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    Private Sub evtEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try

            ' In view mode this click opens editing; in edit or add mode the same button saves.
            Select Case strState.ToUpper
                Case MODE_VIEW
                    With Me.dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductName.Name).ReadOnly = False
                        .Columns(colQuantity.Name).ReadOnly = False
                        .Columns(colUnitPrice.Name).ReadOnly = False
                        .Columns(colAmount.Name).ReadOnly = True
                    End With

                    With dgImportDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductName_.Name).ReadOnly = False
                        .Columns(colQuantity_.Name).ReadOnly = False
                        .Columns(colUnitPrice_.Name).ReadOnly = False
                        .Columns(colAmount_.Name).ReadOnly = True
                    End With

                    'khi bat dau an Edit thi old row phai la 1
                    If mdtbInnerExportDetail.Rows.Count > 0 Then
                        ' One blank row is appended to each detail table that already has rows;
                        ' empty tables are left empty.
                        mdtbInnerExportDetail.Rows.Add(mdtbInnerExportDetail.NewRow)
                    End If

                    If mdtbInnerExportImportDetail.Rows.Count > 0 Then
                        mdtbInnerExportImportDetail.Rows.Add(mdtbInnerExportImportDetail.NewRow)
                    End If

                    ' The state changes only after the grids and tables are prepared, so the next
                    ' click of this button takes the save branch.
                    strState = MODE_EDIT

                    mEmtileDataGridView(strState)

                    'set caption + icon
                    mSetCaptionForButton(btnEdit, mstrEdit, mstrSave)
                    mSetIconButton(btnEdit, EnumAction.Edit)
                    mSetCaptionForButton(btnExit, mstrExit, mstrClose)
                    mSetIconButton(btnExit, EnumAction.Edit)
                    mEnableButtonControlForNavigation()
                    'focus cho dgv
                    dgDetail.Focus()
                Case MODE_EDIT, MODE_ADD
                    Try
                        'tao form cho
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            ' The waiting form is created once and reused on later saves.
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If

                        ' DoEvents lets the waiting form paint before the save blocks the UI
                        ' thread.
                        System.Windows.Forms.Application.DoEvents()

                        ' On a failed save, Exit Try leaves the form in edit or add mode, and
                        ' Finally still hides the waiting form.
                        If mAddAndUpdate() = False Then Exit Try

                        StateView()

                        strState = MODE_VIEW
                        mEmtileDataGridView(strState)

                        'set caption + icon
                        mSetCaptionForButton(btnEdit, mstrList, mstrAdd)
                        mSetIconButton(btnEdit, EnumAction.Add)

                        mSetCaptionForButton(btnExit, mstrDelete, mstrCancel)
                        mSetIconButton(btnExit, EnumAction.Add)
                        mControlButtonNavigation()


                        ' The saved voucher is reloaded from the data tier by mstrID, so the
                        ' screen shows the stored values.
                        LoadInfo(mstrID)

                        System.Windows.Forms.Application.DoEvents()
                    Catch objException As Exception
                        mShowException(objException)
                    Finally
                        If Not mFrmWaiting Is Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try

            End Select
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    Private Sub evtDelete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        '================================================
        ' *** Description   : xoa mot item
        ' *** input         : ID
        '================================================
        Try
            ' Asks for confirmation, showing the sign, separator and number of the voucher;
            ' nothing changes unless the answer is Yes.
            If mShowMessage(mstrAskDelete, mstrMessageDeleteData, mstrSpace & _
                            mstrSignInnerExportNumber & mstrSeparate & txtNumber.Text, mStrCaptionMessage) = DialogResult.Yes Then

                ' The voucher is not removed from storage; its status is set to cancel, and then
                ' it is dropped from the in-memory list.
                InnerExportBus.UpdateStatus(mstrID, EnumItemStatus.cancel)

                'xoa tren list
                mlistInnerExport.RemoveAt(mintCurrentRecord)
                'xoa xong giam bot vi tri hien tai di

                'tinh lai vi tri hien tai va tiep tuc xu ly
                If mlistInnerExport.Count > 0 Then
                    If mintCurrentRecord > 0 Then
                        mintCurrentRecord -= 1
                    Else
                        mintCurrentRecord = 0
                    End If
                Else
                    mintCurrentRecord = -1
                    mClearControl()
                End If
                'hien thi len man hinh
                If mintCurrentRecord >= 0 Then
                    LoadInfo(DirectCast(mlistInnerExport(mintCurrentRecord), InnerExportEntity).ID)
                End If
                'control button
                mControlButtonNavigation()
            End If
        Catch objException As Exception
            mShowException(objException)
        End Try
    End Sub

    Private Sub evtCancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '================================================
        ' *** Description   : cancel every thing
        '================================================
        Select Case strState.ToUpper
            Case MODE_VIEW
                Me.Close()
            Case MODE_EDIT, MODE_ADD
                strState = MODE_VIEW

                mEmtileDataGridView(strState)

                mSetCaptionForButton(btnEdit, mstrList, mstrAdd)
                mSetIconButton(btnEdit, EnumAction.Add)

                mSetCaptionForButton(btnExit, mstrDelete, mstrCancel)
                mSetIconButton(btnExit, EnumAction.Add)

                ' The controls are cleared first, so a form with no current voucher (index -1)
                ' stays blank instead of keeping the abandoned input.
                mClearControl()

                If mintCurrentRecord >= 0 Then
                    LoadInfo(DirectCast(mlistInnerExport(mintCurrentRecord), InnerExportEntity).ID)
                End If

                mControlButtonNavigation()
        End Select
    End Sub

    Private Sub evtPrevious(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        '================================================
        ' *** Description   : xu ly nut truoc
        '================================================
        If mintCurrentRecord > 0 Then
            'lui vi tri hien tai lai
            mintCurrentRecord -= 1
            LoadInfo(DirectCast(mlistInnerExport(mintCurrentRecord), InnerExportEntity).ID)
        End If
        mControlButtonNavigation()
    End Sub

    Private Sub evtNext(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        '================================================
        ' *** Description   : xu ly nut sau
        '================================================
        If mintCurrentRecord < mlistInnerExport.Count - 1 Then
            mintCurrentRecord += 1
            LoadInfo(DirectCast(mlistInnerExport(mintCurrentRecord), InnerExportEntity).ID)
        End If
        mControlButtonNavigation()
    End Sub

#End Region

End Class
