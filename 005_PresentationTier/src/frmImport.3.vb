Imports VELRIVIA.Protect
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DataAccessTier

Partial Public Class frmImport


    'Biến kiểm tra đơn vị hay tiền tệ chính, để cập nhật ngày trong frmMasterInput
    Private strFormMode As String
    ''' <summary>
    ''' Sequence part of the receipt number, without its prefix.
    ''' </summary>
    Private numberOrder As String
    ''' <summary>
    ''' Position of the shown receipt in artlist.
    ''' </summary>
    Private intIndex As Integer
    Private strTextAdd1 As String
    Private strTextAdd2 As String
    Private strTextEdit1 As String
    Private strTextEdit2 As String
    'Nam tai chinh thang tai chinh duoc chon
    'Mảng artlist hiển thị đơn hàng
    Private artlist As ArrayList
    'Biến hiển thị loại đơn hàng
    Private intTypeID As Integer
    Private strStoreSign As String
    Private strPattern As String
    'DataTables
    Private tblInputDetail As DataTable
    Private strMode As String
    'Lịch sử hay là kho
    'Ngày mặc định
    Private dtmDefaultDate As DateTime

    'xử lý mặc định khi add mới , edit , save , cancel
    Private Sub SetStatusButton(ByVal e As String)
        Dim objUser2 As UserEntity
        Select Case e.ToUpper
            Case CommonConstants.DDLBTNMODE_CANCEL
                cbbAddress.ReadOnly = True
                cbbDescription.ReadOnly = True
                txtDeliver1.ReadOnly = True
                txtDoccument.ReadOnly = True
                txtNumberImport.ReadOnly = True
                cbbVendorName.ReadOnly = True
                txtVendorID.ReadOnly = True
                txtTax.ReadOnly = True
                txtAddressImport.ReadOnly = True
                txtVat.ReadOnly = True
                With grvInputDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                ' The date is only editable outside add and edit mode. It also feeds the
                ' closed-period check below.
                dtpDateImport.Enabled = True
                cbbOrderVendor.Enabled = False
                cbbAddress.BackColor = mColorDisable
                cbbDescription.BackColor = mColorDisable
                txtDeliver1.BackColor = mColorDisable
                txtDoccument.BackColor = mColorDisable
                txtNumberImport.BackColor = mColorDisable
                txtVendorID.BackColor = mColorDisable
                cbbVendorName.BackColor = mColorDisable
                txtAddressImport.BackColor = mColorDisable
                txtTax.BackColor = mColorDisable
                txtVat.BackColor = mColorDisable
                btnInsertProduct.Enabled = True
                btnDeleteProduct.Enabled = True
                btnNew.Enabled = True
                btnSave.Enabled = True
                btnEdit.Enabled = True
                btnEditMaster.Enabled = True
                btnSaveProduct.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = True
                btnDelete.Enabled = True
                btnCancelProduct.Enabled = False

                ' Next, Previous, Edit and Delete were just enabled above. This re-applies the
                ' rules that depend on the position in artlist.
                Call SetButtonStatus()

            Case CommonConstants.DDLBTNMODE_ADD
                cbbAddress.ReadOnly = False
                cbbDescription.ReadOnly = False
                txtDeliver1.ReadOnly = False
                txtDoccument.ReadOnly = False
                txtNumberImport.ReadOnly = False
                txtVendorID.ReadOnly = False
                cbbVendorName.ReadOnly = False
                txtAddressImport.ReadOnly = False
                txtVat.ReadOnly = False
                txtTax.ReadOnly = False
                dtpDateImport.Enabled = False
                cbbOrderVendor.Enabled = True

                cbbAddress.BackColor = mColorEnable
                cbbDescription.BackColor = mColorEnable
                txtDeliver1.BackColor = mColorEnable
                txtDoccument.BackColor = mColorEnable
                txtVendorID.BackColor = mColorEnable
                cbbVendorName.BackColor = mColorEnable
                txtAddressImport.BackColor = mColorEnable
                txtVat.BackColor = mColorEnable
                txtTax.BackColor = mColorEnable
                btnInsertProduct.Enabled = False
                btnDeleteProduct.Enabled = False
                btnNew.Enabled = True
                btnSave.Enabled = True
                btnEdit.Enabled = False
                btnEditMaster.Enabled = False
                btnSaveProduct.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = False
                btnDelete.Enabled = False
                btnCancelProduct.Enabled = True
            Case CommonConstants.DDLBTNMODE_EDIT
                cbbAddress.ReadOnly = False
                cbbDescription.ReadOnly = False
                txtDeliver1.ReadOnly = False
                txtDoccument.ReadOnly = False
                txtNumberImport.ReadOnly = False
                txtVendorID.ReadOnly = False
                cbbVendorName.ReadOnly = False
                txtAddressImport.ReadOnly = False
                txtVat.ReadOnly = False
                dtpDateImport.Enabled = False
                cbbOrderVendor.Enabled = True

                cbbAddress.BackColor = mColorEnable
                cbbDescription.BackColor = mColorEnable
                txtDeliver1.BackColor = mColorEnable
                txtDoccument.BackColor = mColorEnable
                txtVendorID.BackColor = mColorEnable
                cbbVendorName.BackColor = mColorEnable
                txtAddressImport.BackColor = mColorEnable
                txtVat.BackColor = mColorEnable
                txtTax.BackColor = mColorEnable

                btnInsertProduct.Enabled = False
                btnDeleteProduct.Enabled = False
                btnNew.Enabled = True
                btnSave.Enabled = True
                btnEdit.Enabled = False
                btnEditMaster.Enabled = False
                btnSaveProduct.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = False
                btnDelete.Enabled = False
                btnCancelProduct.Enabled = True

        End Select

        ' This is called before the history and closed-period checks, so those checks have the
        ' last word on the buttons they set.
        Call mSetButtonContainerEnableChanged(mnuMainImport, strMode)

        'Khi sửa chỉ cho phép sửa số phiếu
        If strHistory <> String.Empty Then
            ' This runs after the mode switch, so history mode always overrides it. Only Save
            ' stays enabled, and the date cannot change.
            btnInsertProduct.Enabled = False
            btnDeleteProduct.Enabled = False
            btnNew.Enabled = False
            btnSave.Enabled = True
            btnEdit.Enabled = False
            btnEditMaster.Enabled = False
            btnSaveProduct.Enabled = False
            btnPrevious.Enabled = False
            btnNext.Enabled = False
            btnDelete.Enabled = False
            dtpDateImport.Enabled = False
        End If

        'kiểm tra khóa ngày hoặc khóa sổ
        If CloseBookBus.GetItemByKey(dtpDateImport.Value.Month, dtpDateImport.Value.Year) IsNot Nothing Then
            ' A closed period is looked up by the month and year of the date picker. When its
            ' Status is True, adding or removing product lines and starting a new receipt are
            ' blocked. Save, Edit and navigation keep whatever state the earlier steps gave them.
            If CloseBookBus.GetItemByKey(dtpDateImport.Value.Month, dtpDateImport.Value.Year).Status = True Then
                btnInsertProduct.Enabled = False
                btnDeleteProduct.Enabled = False
                btnNew.Enabled = False
                btnSaveProduct.Enabled = False
            End If
        End If

        'check quyền ẩn đơn giá và tiền
        objUser2 = UserBus.GetItemByKey(mUserID)
        ' If no user record is found, the price and money columns are left as they are. The
        ' isHidePrice flag only ever hides them.
        If objUser2 IsNot Nothing Then
            If CBool(objUser2.isHidePrice) Then
                grvInputDetail.Columns("clnImportUnitPrice").Visible = False
                grvInputDetail.Columns("clnImportMoney").Visible = False
            End If
        End If

    End Sub


    Private Function LoadListOrderImport() As ArrayList
        Try
            'Khởi tạo mảng
            Dim lstImport As ArrayList
            lstImport = New ArrayList

            'Khởi tạo đối tượng orderImportEntity
            Dim objImport As EntityTier.ImportEntity

            'Gán đối tượng orderImportEntity xuống mảng
            objImport = ImportBus.GetItemByKey(strIDMaster)
            ' The list holds at most one receipt, and it is empty when the ID is not found.
            If objImport IsNot Nothing Then
                lstImport.Add(objImport)
            End If

            'Trả về mảng
            Return lstImport
        Catch ex As Exception
            Call mShowException(ex)
            ' On error the caller gets an empty list, not Nothing.
            Return New ArrayList
        End Try

    End Function

    Private Sub LoadComboBoxInput()
        Try
            'Tạo một mảng để lấy dữ liệu từ csdl
            Dim datalist As ArrayList
            datalist = VendorBus.GetListArrByUserID(mUserID)
            'Tạo một mảng để lưu dữ liệu đổ vào combobox
            Dim combolist As ArrayList
            combolist = New ArrayList
            'Tạo một mảng tạm
            Dim tmp As ArrayList
            tmp = New ArrayList
            'Tạo một đối tượng tạm
            Dim objTemp As UserCtr.ObjectForListBox
            Dim objVen As VendorEntity

            For Each objVen In datalist
                ' Each vendor is shown as ID, strPattern and Name. The ID is the value.
                objTemp = New UserCtr.ObjectForListBox(objVen.ID, objVen.ID + strPattern + objVen.Name)
                tmp.Add(objTemp)
            Next

            'Load combobox 
            txtVendorID.SetArrSoucre = tmp
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one receipt into the form. An unknown ID leaves the form unchanged.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            'Khai báo đối tượng ordervendorEntity
            Dim objImport As EntityTier.ImportEntity
            Dim objOrderVendor As EntityTier.OrderVendorEntity

            'Gán dữ liệu vào đối tượng
            objImport = ImportBus.GetItemByKey(ID)

            'Kiểm tra đối tượng có nọt không
            If objImport Is Nothing Then
                Exit Sub
            End If

            'Hiển thị lên giao diện
            With objImport
                cbbDescription.Text = .Description
                txtDeliver1.Text = .Deliverer
                txtDoccument.Text = .Doccument
                ' The number is the type name, then strSink, then the sign and strSink only when
                ' the sign is non-empty, then the date as eight digits (ddMMyyyy), then the
                ' sequence. Appending String.Empty makes a Nothing sign count as empty. Example:
                ' sign empty, date day 5 month 3, sequence 0001 gives type name & strSink & "0503"
                ' & four-digit year & "0001".
                txtNumberImport.Text = ImportTypeBus.GetItemByKey(intTypeID).Name + strSink & IIf(.Sign & String.Empty = String.Empty, String.Empty, .Sign & strSink) & CDate(.Date).ToString("ddMMyyyy").Replace("-", String.Empty) & .Number
                txtVendorID.Text = .VendorID
                cbbAddress.Text = .objectAddress
                cbbVendorName.Text = .objectName
                txtTax.Text = .objectTaxCode
                ' A zero DueDayQuantity is shown as a blank box, not as 0.
                If .DueDayQuantity = 0 Then
                    txtVat.Text = String.Empty
                Else
                    txtVat.Text = mFormatNumber(.DueDayQuantity)
                End If
                txtAddressImport.Text = CDate(.Date).ToString("dd-MM-yyyy")
                numberOrder = .Number
                strIDMaster = .ID
                ' In VB, a Nothing StoreID compares equal to String.Empty, so it also skips the
                ' store lookup.
                If .StoreID <> String.Empty Then
                    txtStore.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If
                If .OrderVendorID <> String.Empty Then
                    'Load dữ liệu vào combobox
                    objOrderVendor = OrderVendorBus.GetItemByKey(.OrderVendorID)
                    'Load dữ liệu vào combobox
                    Dim tmp As ArrayList
                    ' The order picker may not already hold the receipt's purchase order. In that
                    ' case the order is appended and the picker is rebound, so SelectedValue below
                    ' can find it. DataSource must be an ArrayList of ObjectForComboBox. If it is
                    ' Nothing, For Each throws, the Catch handles it, and the detail lines are not
                    ' loaded.
                    tmp = CType(cbbOrderVendor.DataSource, ArrayList)
                    Dim com As ObjectForComboBox
                    com = New ObjectForComboBox
                    Dim bolResult As Boolean = True
                    For Each com In tmp
                        If com.ValueMember = .OrderVendorID Then
                            bolResult = False
                            Exit For
                        End If
                    Next
                    If bolResult Then
                        com = New ObjectForComboBox
                        com.ValueMember = objOrderVendor.ID
                        com.TextVN = objOrderVendor.Sign + strSink + objOrderVendor.Number + strPattern + CDate(objOrderVendor.Date).ToString("dd-MM-yyyy") + strPattern + objOrderVendor.VendorName
                        com.TextEN = objOrderVendor.Sign + strSink + objOrderVendor.Number + strPattern + CDate(objOrderVendor.Date).ToString("dd-MM-yyyy") + strPattern + objOrderVendor.VendorName
                        tmp.Add(com)
                        mLoadComboBox(cbbOrderVendor, tmp)
                    End If
                    ' Appending String.Empty turns a Nothing ID into an empty string before it is
                    ' assigned.
                    cbbOrderVendor.SelectedValue = .OrderVendorID + String.Empty
                Else
                    cbbOrderVendor.SelectedValue = String.Empty
                End If
            End With

            Dim item As EntityTier.ImportEntity
            ' The position of the loaded receipt in artlist drives Next and Previous. If the ID is
            ' not in the list, intIndex keeps its old value and neither button routine runs.
            For Each item In artlist
                If item.ID = ID Then 'Đây là đơn nhập cần show
                    intIndex = artlist.IndexOf(item) 'Lấy cái index của đơn đang được bấm
                    'Xử lý sự kiện khi load thông tin phiếu nhập kho lên thì 'lý thuyết' index phải là cuối cùng của artlist
                    SetButtonStatus()
                    ' This runs after SetButtonStatus, so the mode rules win in add and edit. In
                    ' cancel mode it calls SetButtonStatus again.
                    SetStatusButton(strFormMode)
                    Exit For
                End If
            Next

            'Load ctiết
            tblInputDetail = ImportDetailBus.ListByImportID(ID)
            ' When no detail table comes back, the grid keeps the rows it showed before.
            If tblInputDetail Is Nothing Then
                Exit Sub
            End If
            grvInputDetail.AutoGenerateColumns = False
            grvInputDetail.DataSource = tblInputDetail
            grvInputDetail.Refresh()
            Call mSetStyleGridInput()
            Call ShowMinusLine()

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub ShowMinusLine()
        Try
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub SetButtonStatus()
        ' A receipt opened from history has no list to walk.
        If strHistory <> String.Empty Then
            btnNext.Enabled = False
            btnPrevious.Enabled = False
            Exit Sub
        End If

        'Xử lý khi gặp 1 đơn hàng duy nhất, ẩn trước đã
        If artlist.Count = 0 Then
            btnNext.Enabled = False
            btnPrevious.Enabled = False
            If strFormMode = CommonConstants.DDLBTNMODE_ADD Then
                Call mSetCaptionForButton(btnNew, strTextAdd1, strTextAdd2)
                Call mSetIconButton(btnNew, 2)
                btnNew.Enabled = True
                Call mSetCaptionForButton(btnSave, strTextEdit1, strTextEdit2)
                Call mSetIconButton(btnSave, 2)
                btnSave.Enabled = True
            Else
                btnNew.Enabled = False
                btnDeleteProduct.Enabled = False
            End If
            btnSaveProduct.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnEditMaster.Enabled = False
        Else
            If artlist.Count = 1 Then 'chỉ có 1 đơn hàng
                btnNext.Enabled = False
                btnPrevious.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = True

            Else 'có nhiều hơn 1 đơn hàng
                ' Index 0 is the end where only Previous is offered. The last index is the end
                ' where only Next is offered.
                If intIndex = 0 Then
                    btnNext.Enabled = False
                    btnPrevious.Enabled = True
                Else
                    If intIndex = artlist.Count - 1 Then
                        btnNext.Enabled = True
                        btnPrevious.Enabled = False
                        btnEdit.Enabled = False
                        btnDelete.Enabled = True
                    Else
                        btnNext.Enabled = True
                        btnPrevious.Enabled = True
                        btnEdit.Enabled = False
                        btnDelete.Enabled = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub ClearDataMasterInput()
        cbbAddress.Text = String.Empty
        cbbDescription.Text = String.Empty
        txtDeliver1.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtNumberImport.Text = String.Empty
        cbbVendorName.Text = String.Empty
        txtVendorID.Text = String.Empty
        txtTax.Text = String.Empty
        txtVat.Text = String.Empty
        ' This text is read back by CDate when the new receipt number is built.
        txtAddressImport.Text = CStr(dtmDefaultDate)
        txtImportNote.Text = strNull
        txtNote.Text = String.Empty
        cbbOrderVendor.SelectedIndex = -1
        ' tblInputDetail must already exist. If no receipt has been loaded, or ListByImportID
        ' returned Nothing, this throws.
        tblInputDetail.Rows.Clear()

    End Sub

    Public Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iType As ImportTypeEntity
        Try
            strFormMode = CommonConstants.DDLBTNMODE_ADD
            ClearDataMasterInput()
            'Load địa chỉ của kho
            If mStoreID <> String.Empty Then
                txtStore.Text = StoreBus.GetItemByKey(mStoreID).Name
                ' The store sign is used in receipt numbers only when the config value matches
                ' VALUE_IMA. Appending String.Empty makes a Nothing value count as empty. When
                ' mStoreID is empty, strStoreSign keeps its earlier value.
                If ConfigBus.GetItemByKey(KEY_IMA).Value & String.Empty = VALUE_IMA Then
                    strStoreSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
                Else
                    strStoreSign = String.Empty
                End If
            End If

            tblInputDetail.Rows.Clear()
            With grvInputDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(clnInputProductNote.Name).ReadOnly = False
                .Columns(clnImportImportQty.Name).ReadOnly = False
                ' In a new receipt only note, quantity, VAT and discount are editable. Unit price
                ' and money stay read-only.
                .Columns(clnImportUnitPrice.Name).ReadOnly = True
                .Columns(clnImportMoney.Name).ReadOnly = True
                .Columns(clnImportVat.Name).ReadOnly = False
                .Columns(clnImportDiscount.Name).ReadOnly = False
            End With

            SetStatusButton(strFormMode)

            ' Captions and icons are set after SetStatusButton so that they replace what it leaves
            ' on New and Save.
            Call mSetCaptionForButton(btnNew, strTextAdd1, strTextAdd2)
            Call mSetIconButton(btnNew, 2)
            btnNew.Enabled = True

            Call mSetCaptionForButton(btnSave, strTextEdit1, strTextEdit2)
            Call mSetIconButton(btnSave, 2)

            iType = ImportTypeBus.GetItemByKey(intTypeID)

            ' The sequence comes from the chosen financial month and year, not from the date in
            ' txtAddressImport. The two can differ.
            numberOrder = ImportBus.GetNewNumberImport(intTypeID, month, year, mStoreID)
            ' CDate parses the text that ClearDataMasterInput wrote with CStr, so both sides
            ' depend on the same current culture. If the type is not found, iType is Nothing and
            ' the exception goes to the Catch.
            txtNumberImport.Text = iType.Name + strSink & IIf(strStoreSign = String.Empty, String.Empty, strStoreSign + strSink) & CDate(txtAddressImport.Text).ToString("ddMMyyyy").Replace("-", String.Empty) & numberOrder

            Call grvInputDetail.Refresh()

            txtAddressImport.Focus()

        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub


#Region "Các sự kiện cho việc nhập và sửa"


#End Region


End Class
