' Shows one import record and its detail rows on the form, builds the displayed record number, and
' keeps buttons, read-only flags and colours in line with the mode held in action. LoadInfo fills
' the header fields. It then finds the record in lst to set recordIndex, calls SetButtonStatus for
' the navigation buttons and SetStatusButton for the mode-dependent ones, and binds the detail
' table to dgDetail. btnAdd_Click switches to add mode, clears the inputs through
' ClearDataMasterInput, makes the grid editable and asks ImportBus for the next number.
' SetStatusButton applies its history, closed-period and price-hiding rules after the mode
' settings, so those rules override whatever the mode enabled.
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
    Private action As String = ACTION_VIEW
    ''' <summary>
    ''' Sequence part of the record number, taken from the loaded record or from
    ''' ImportBus.GetNewNumberImport when adding; it is the last segment appended to txtNumber.
    ''' </summary>
    Private importNumber As String
    ''' <summary>
    ''' Position of the displayed record within lst; LoadInfo sets it with IndexOf and
    ''' SetButtonStatus reads it to decide which navigation buttons apply.
    ''' </summary>
    Private recordIndex As Integer
    ''' <summary>
    ''' Caption pairs passed to mSetCaptionForButton: while adding, the Add pair goes on btnEdit and
    ''' the Edit pair on btnExit.
    ''' </summary>
    Private strTextAdd1 As String
    Private strTextAdd2 As String
    Private strTextEdit1 As String
    Private strTextEdit2 As String
    'Nam tai chinh thang tai chinh duoc chon
    'Mảng artlist hiển thị đơn hàng
    Private lst As ArrayList
    'Biến hiển thị loại đơn hàng
    Private currentImportID As Integer = 1
    ''' <summary>
    ''' Separator placed between the parts of the vendor and order-vendor display texts, so it must
    ''' be set before LoadComboBoxInput or LoadInfo builds them.
    ''' </summary>
    Private strPattern As String
    'DataTables
    Private dtb As DataTable = New DataTable
    'Lịch sử hay là kho
    'Ngày mặc định
    Private dtmDefault As DateTime

    'xử lý mặc định khi add mới , edit , save , cancel
    Private Sub SetStatusButton(ByVal e As String)
        Dim objUser2 As UserEntity
        ' The mode is compared upper-cased, so a constant matches only if it is upper case itself;
        ' a mode matching none of the three cases changes no controls here, but the rules after
        ' the Select still run.
        Select Case e.ToUpper
            Case CommonConstants.DDLBTNMODE_CANCEL
                txtAddress.ReadOnly = True
                txtContent.ReadOnly = True
                txtDeliverer.ReadOnly = True
                txtDocument.ReadOnly = True
                txtNumber.ReadOnly = True
                txtObjectName.ReadOnly = True
                txtObjectID.ReadOnly = True
                txtTaxCode.ReadOnly = True
                txtDat.ReadOnly = True
                txtDueDayQuantity.ReadOnly = True
                With dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                ' In view (cancel) mode the month picker is the only input left active, so the
                ' user can switch periods while the header stays locked.
                dtpMonth.Enabled = True
                cboOrderVendor.Enabled = False
                txtAddress.BackColor = mColorDisable
                txtContent.BackColor = mColorDisable
                txtDeliverer.BackColor = mColorDisable
                txtDocument.BackColor = mColorDisable
                txtNumber.BackColor = mColorDisable
                txtObjectID.BackColor = mColorDisable
                txtObjectName.BackColor = mColorDisable
                txtDat.BackColor = mColorDisable
                txtTaxCode.BackColor = mColorDisable
                txtDueDayQuantity.BackColor = mColorDisable
                btnAddDetail1.Enabled = True
                btnApportion.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = True
                btnSearch.Enabled = True
                btnPrint.Enabled = True
                btnPre.Enabled = True
                btnNext.Enabled = True
                btnDelete.Enabled = True
                ' Apportion ends disabled in this mode because this assignment comes after the
                ' earlier True.
                btnApportion.Enabled = False

                ' Navigation, copy and delete states are then recomputed from lst and recordIndex,
                ' replacing the values just set here.
                Call SetButtonStatus()

            Case CommonConstants.DDLBTNMODE_ADD
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtDeliverer.ReadOnly = False
                txtDocument.ReadOnly = False
                txtNumber.ReadOnly = False
                txtObjectID.ReadOnly = False
                txtObjectName.ReadOnly = False
                txtDat.ReadOnly = False
                txtDueDayQuantity.ReadOnly = False
                txtTaxCode.ReadOnly = False
                ' While adding, the month picker is locked, so the period checked against the
                ' closed-book entry below cannot change mid-entry.
                dtpMonth.Enabled = False
                cboOrderVendor.Enabled = True

                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtDeliverer.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtObjectID.BackColor = mColorEnable
                txtObjectName.BackColor = mColorEnable
                txtDat.BackColor = mColorEnable
                txtDueDayQuantity.BackColor = mColorEnable
                txtTaxCode.BackColor = mColorEnable
                btnAddDetail1.Enabled = False
                btnApportion.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = False
                btnSearch.Enabled = False
                btnPrint.Enabled = False
                btnPre.Enabled = False
                btnNext.Enabled = False
                btnDelete.Enabled = False
                ' This later assignment leaves Apportion enabled in add mode and overrides the
                ' earlier False.
                btnApportion.Enabled = True
            ' Same settings as add mode, except that txtTaxCode keeps whatever read-only state it
            ' already had.
            Case CommonConstants.DDLBTNMODE_EDIT
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtDeliverer.ReadOnly = False
                txtDocument.ReadOnly = False
                txtNumber.ReadOnly = False
                txtObjectID.ReadOnly = False
                txtObjectName.ReadOnly = False
                txtDat.ReadOnly = False
                txtDueDayQuantity.ReadOnly = False
                dtpMonth.Enabled = False
                cboOrderVendor.Enabled = True

                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtDeliverer.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtObjectID.BackColor = mColorEnable
                txtObjectName.BackColor = mColorEnable
                txtDat.BackColor = mColorEnable
                txtDueDayQuantity.BackColor = mColorEnable
                txtTaxCode.BackColor = mColorEnable

                btnAddDetail1.Enabled = False
                btnApportion.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = False
                btnSearch.Enabled = False
                btnPrint.Enabled = False
                btnPre.Enabled = False
                btnNext.Enabled = False
                btnDelete.Enabled = False
                btnApportion.Enabled = True

        End Select

        Call mSetButtonContainerEnableChanged(panDetail, strItemID)

        'Khi sửa chỉ cho phép sửa số phiếu
        If strHistory <> String.Empty Then
            ' A non-empty strHistory shuts off every action except Exit, whatever the mode, and
            ' also locks the month picker.
            btnAddDetail1.Enabled = False
            btnApportion.Enabled = False
            btnEdit.Enabled = False
            btnExit.Enabled = True
            btnCopy.Enabled = False
            btnSearch.Enabled = False
            btnPrint.Enabled = False
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnDelete.Enabled = False
            dtpMonth.Enabled = False
        End If

        'kiểm tra khóa ngày hoặc khóa sổ
        If CloseBookBus.GetItemByKey(dtpMonth.Value.Month, dtpMonth.Value.Year) IsNot Nothing Then
            ' A period whose close-book entry has Status True blocks adding detail, apportioning,
            ' editing and printing, even in add or edit mode.
            If CloseBookBus.GetItemByKey(dtpMonth.Value.Month, dtpMonth.Value.Year).Status = True Then
                btnAddDetail1.Enabled = False
                btnApportion.Enabled = False
                btnEdit.Enabled = False
                btnPrint.Enabled = False
            End If
        End If

        'check quyền ẩn đơn giá và tiền
        objUser2 = UserBus.GetItemByKey(mUserID)
        If objUser2 IsNot Nothing Then
            ' The price columns are only hidden here; nothing in this method makes them visible
            ' again, so later mode changes leave them hidden.
            If CBool(objUser2.isHidePrice) Then
                dgDetail.Columns("colUnitPrice").Visible = False
                dgDetail.Columns("colAmount").Visible = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns a list holding zero or one ImportEntity for strIDMaster; on any exception it reports
    ''' the error and returns an empty list, so every path yields a list rather than Nothing.
    ''' </summary>
    Private Function LoadListOrderImport() As ArrayList
        Try
            'Khởi tạo mảng
            Dim lstImport As ArrayList
            lstImport = New ArrayList

            'Khởi tạo đối tượng orderImportEntity
            Dim objImport As EntityTier.ImportEntity

            'Gán đối tượng orderImportEntity xuống mảng
            objImport = ImportBus.GetItemByKey(strIDMaster)
            If objImport IsNot Nothing Then
                lstImport.Add(objImport)
            End If

            'Trả về mảng
            Return lstImport
        Catch ex As Exception
            Call mShowException(ex)
            Return New ArrayList
        End Try

    End Function

    ''' <summary>
    ''' Fills txtObjectID's lookup source with the vendors returned for mUserID; each item keeps the
    ''' vendor ID as its value and displays ID, strPattern and name, so ID V01 with name ABC shows
    ''' V01, the separator, then ABC.
    ''' </summary>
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
                objTemp = New UserCtr.ObjectForListBox(objVen.ID, objVen.ID + strPattern + objVen.Name)
                tmp.Add(objTemp)
            Next

            'Load combobox 
            txtObjectID.SetArrSoucre = tmp
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the record with key ID: it returns quietly if ImportBus finds none, otherwise it fills
    ''' the header, refreshes the buttons and binds the detail rows; any exception is reported
    ''' through mShowException instead of propagating.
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
                txtContent.Text = .Description
                txtDeliverer.Text = .Deliverer
                txtDocument.Text = .Doccument
                ' The number is the type name for currentImportID, strSink, the sign plus strSink
                ' when the sign is non-empty, the date as eight digits in ddMMyyyy order, then
                ' .Number; type PN, empty sign, day 5, month 3 and number 0012 give PN, strSink,
                ' 0503 followed by the four year digits, then 0012. Appending String.Empty makes a
                ' Nothing sign count as empty.
                txtNumber.Text = ImportTypeBus.GetItemByKey(currentImportID).Name + strSink & IIf(.Sign & String.Empty = String.Empty, String.Empty, .Sign & strSink) & CDate(.Date).ToString("ddMMyyyy").Replace("-", String.Empty) & .Number
                txtObjectID.Text = .VendorID
                txtAddress.Text = .objectAddress
                txtObjectName.Text = .objectName
                txtTaxCode.Text = .objectTaxCode
                ' A due-day count of zero shows as a blank box rather than 0.
                If .DueDayQuantity = 0 Then
                    txtDueDayQuantity.Text = String.Empty
                Else
                    txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity)
                End If
                txtDat.Text = CDate(.Date).ToString("dd-MM-yyyy")
                importNumber = .Number
                ' strIDMaster follows the shown record, so LoadListOrderImport reads this same
                ' record.
                strIDMaster = .ID
                If .StoreID <> String.Empty Then
                    lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If
                If .OrderVendorID <> String.Empty Then
                    'Load dữ liệu vào combobox
                    objOrderVendor = OrderVendorBus.GetItemByKey(.OrderVendorID)
                    'Load dữ liệu vào combobox
                    Dim tmp As ArrayList
                    ' Relies on the combo's data source already being an ArrayList; if it is
                    ' Nothing, the loop throws and the error goes to mShowException.
                    tmp = CType(cboOrderVendor.DataSource, ArrayList)
                    Dim com As ObjectForComboBox
                    com = New ObjectForComboBox
                    Dim bolResult As Boolean = True
                    For Each com In tmp
                        If com.ValueMember = .OrderVendorID Then
                            bolResult = False
                            Exit For
                        End If
                    Next
                    ' The order vendor is appended only when the list lacks it, so a record that
                    ' refers to an order not in the current list can still show its selection; the
                    ' combo is then rebound with the extended list.
                    If bolResult Then
                        com = New ObjectForComboBox
                        com.ValueMember = objOrderVendor.ID
                        ' Display text is sign, strSink and number, then date and vendor name
                        ' separated by strPattern; the same text serves both languages.
                        com.TextVN = objOrderVendor.Sign + strSink + objOrderVendor.Number + strPattern + CDate(objOrderVendor.Date).ToString("dd-MM-yyyy") + strPattern + objOrderVendor.VendorName
                        com.TextEN = objOrderVendor.Sign + strSink + objOrderVendor.Number + strPattern + CDate(objOrderVendor.Date).ToString("dd-MM-yyyy") + strPattern + objOrderVendor.VendorName
                        tmp.Add(com)
                        mLoadComboBox(cboOrderVendor, tmp, "ValueMember", "TextVN", "TextEN")
                    End If
                    cboOrderVendor.SelectedValue = .OrderVendorID + String.Empty
                Else
                    cboOrderVendor.SelectedValue = String.Empty
                End If
            End With

            Dim item As EntityTier.ImportEntity
            ' If ID is not found in lst, recordIndex and the button states keep their previous
            ' values.
            For Each item In lst
                If item.ID = ID Then 'Đây là đơn nhập cần show
                    recordIndex = lst.IndexOf(item) 'Lấy cái index của đơn đang được bấm
                    'Xử lý sự kiện khi load thông tin phiếu nhập kho lên thì 'lý thuyết' index phải là cuối cùng của artlist
                    SetButtonStatus()
                    ' Mode-specific states are applied after the navigation states; in view mode
                    ' SetStatusButton calls SetButtonStatus again itself.
                    SetStatusButton(action)
                    Exit For
                End If
            Next

            'Load ctiết
            dtb = ImportDetailBus.ListByImportID(ID)
            ' When no detail table is returned, the grid keeps its previous data source and the
            ' footer totals are not recalculated.
            If dtb Is Nothing Then
                Exit Sub
            End If
            ' With column generation off, only the grid's predefined columns show, bound to dtb
            ' through their data property names.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = dtb
            dgDetail.Refresh()
            ' Totals are refreshed only after the new rows are bound.
            Call SumFooter()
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

    ''' <summary>
    ''' Sets the navigation, copy, delete and related buttons from lst's count and recordIndex; a
    ''' non-empty strHistory only disables Previous and Next and leaves every other button to the
    ''' caller.
    ''' </summary>
    Private Sub SetButtonStatus()
        If strHistory <> String.Empty Then
            btnNext.Enabled = False
            btnPre.Enabled = False
            Exit Sub
        End If

        'Xử lý khi gặp 1 đơn hàng duy nhất, ẩn trước đã
        If lst.Count = 0 Then
            btnNext.Enabled = False
            btnPre.Enabled = False
            ' With no records, add mode gives btnEdit and btnExit the add-mode caption pairs with
            ' icon 2, as btnAdd_Click does; in any other mode Edit and Apportion are disabled.
            If action = CommonConstants.DDLBTNMODE_ADD Then
                Call mSetCaptionForButton(btnEdit, strTextAdd1, strTextAdd2)
                Call mSetIconButton(btnEdit, 2)
                btnEdit.Enabled = True
                Call mSetCaptionForButton(btnExit, strTextEdit1, strTextEdit2)
                Call mSetIconButton(btnExit, 2)
                btnExit.Enabled = True
            Else
                btnEdit.Enabled = False
                btnApportion.Enabled = False
            End If
            btnPrint.Enabled = False
            btnCopy.Enabled = False
            btnDelete.Enabled = False
            btnSearch.Enabled = False
        Else
            If lst.Count = 1 Then 'chỉ có 1 đơn hàng
                btnNext.Enabled = False
                btnPre.Enabled = False
                btnCopy.Enabled = False
                btnDelete.Enabled = True

            Else 'có nhiều hơn 1 đơn hàng
                ' Index 0 is the end where only Next is offered. The last index is the end
                ' where only Previous is offered.
                If recordIndex = 0 Then
                    ' At index 0, Copy and Delete are left as the caller set them.
                    btnNext.Enabled = True
                    btnPre.Enabled = False
                Else
                    ' With 4 records, index 3 enables only Previous, and index 1 or 2 enables
                    ' both.
                    If recordIndex = lst.Count - 1 Then
                        btnNext.Enabled = False
                        btnPre.Enabled = True
                        btnCopy.Enabled = False
                        btnDelete.Enabled = True
                    Else
                        btnNext.Enabled = True
                        btnPre.Enabled = True
                        btnCopy.Enabled = False
                        btnDelete.Enabled = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the header inputs and empties dtb, and the grid bound to dtb loses its rows too.
    ''' txtDat gets dtmDefault as text, which btnAdd_Click later parses back with CDate, so that
    ''' text must round-trip in the current culture.
    ''' </summary>
    Private Sub ClearDataMasterInput()
        txtAddress.Text = String.Empty
        txtContent.Text = String.Empty
        txtDeliverer.Text = String.Empty
        txtDocument.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtDueDayQuantity.Text = String.Empty
        txtDat.Text = CStr(dtmDefault)
        lblInformation.Text = strNull
        lblInformation.Text = String.Empty
        ' An index of -1 clears the order-vendor selection without changing the combo's items.
        cboOrderVendor.SelectedIndex = -1
        dtb.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Starts a new record: it switches to add mode first so the status methods see it, clears the
    ''' inputs, prepares the grid, then computes the next number.
    ''' </summary>
    Public Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim iType As ImportTypeEntity
        Try
            action = CommonConstants.DDLBTNMODE_ADD
            ClearDataMasterInput()
            'Load địa chỉ của kho
            If mStoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
                ' The store's sign becomes the number prefix only when the KEY_IMA setting equals
                ' VALUE_IMA; a Nothing sign becomes empty.
                If ConfigBus.GetItemByKey(KEY_IMA).Value & String.Empty = VALUE_IMA Then
                    currentImportPrefix = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
                Else
                    currentImportPrefix = String.Empty
                End If
            End If

            dtb.Rows.Clear()
            With dgDetail
                .ReadOnly = False
                ' Users can edit note, quantity, code and spec but cannot add rows directly in the
                ' grid, and unit price and amount stay locked.
                .AllowUserToAddRows = False
                .Columns(colNote.Name).ReadOnly = False
                .Columns(colQuantity.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = True
                .Columns(colAmount.Name).ReadOnly = True
                .Columns(colCode.Name).ReadOnly = False
                .Columns(colSpec.Name).ReadOnly = False
            End With

            SetStatusButton(action)

            ' These captions are applied after SetStatusButton, so they hold whatever count lst
            ' has.
            Call mSetCaptionForButton(btnEdit, strTextAdd1, strTextAdd2)
            Call mSetIconButton(btnEdit, 2)
            btnEdit.Enabled = True

            Call mSetCaptionForButton(btnExit, strTextEdit1, strTextEdit2)
            Call mSetIconButton(btnExit, 2)

            iType = ImportTypeBus.GetItemByKey(currentImportID)

            ' The new sequence number depends on import type, month, year and store. It is
            ' assembled into txtNumber as in LoadInfo, but with currentImportPrefix in place of
            ' the record's sign.
            importNumber = ImportBus.GetNewNumberImport(currentImportID, month, year, mStoreID)
            ' CDate parses the default date that ClearDataMasterInput put in txtDat; text it
            ' cannot parse throws, and the error is reported by mShowException.
            txtNumber.Text = iType.Name + strSink & IIf(currentImportPrefix = String.Empty, String.Empty, currentImportPrefix + strSink) & CDate(txtDat.Text).ToString("ddMMyyyy").Replace("-", String.Empty) & importNumber

            Call dgDetail.Refresh()

            txtDat.Focus()

        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub


#Region "Các sự kiện cho việc nhập và sửa"


#End Region


End Class
