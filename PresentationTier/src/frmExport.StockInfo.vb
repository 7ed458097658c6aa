Imports SMmodule.SMmodule
Imports SMcommon.SMCommon
Imports EntityTier
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    Private Sub frmExport_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' In retail mode the form getting focus runs Add whenever Add is enabled.
        If m_strFormType = sType_Retail And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub dgvList_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' In retail mode, entering the grid runs the menu Add while that item is enabled.
        If m_strFormType = sType_Retail And mnuShortKey_Add.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub txtComment_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnEdit.Enabled = True Then
            mOk_Click(sender, e)
        End If
    End Sub
    Private Sub txtPayment_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnEdit.Enabled = True Then
            mOk_Click(sender, e)
        End If
    End Sub
    Private Sub btnAdd_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub
    Private Sub cboOrderNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnPrint.Enabled = True Then
            btnPrint_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnExit.Enabled = True Then
            mCancel_Click(sender, e)
        End If
    End Sub
    Private Sub txtSign_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnExit.Enabled = True Then
        End If
    End Sub
    Private Sub dtpDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_strFormType = sType_Retail And btnSearch.Enabled = True Then
            btnSearchCode_Click(sender, e)
        End If
    End Sub
    Private Sub dgvList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This runs only outside retail mode.
        If Not m_strFormType = sType_Retail And mnuShortKey_Add.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub cboCustomer_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Refreshes on entering the customer combo, outside retail mode only.
        If Not m_strFormType = sType_Retail And dtpMonth.Enabled = True Then
            dtpMonthOfDate_ValueChanged(sender, e)
        End If
    End Sub
    Private Sub cboStore_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Refreshes on entering the colStoreID combo, in retail mode only.
        If m_strFormType = sType_Retail And dtpMonth.Enabled = True Then
            dtpMonthOfDate_ValueChanged(sender, e)
        End If
    End Sub

#Region "Form Level Variable"
    ''' <summary>
    ''' Compared with sType_Retail, sType_Transport and sType_NoMat to choose each mode's behaviour.
    ''' </summary>
    Private m_strFormType As String
    ' Declare a ArrayList to be used as a dataSource to populate Form from a table.

    Private IsInit As Boolean
    Private strMoney As String
    Private strAllowed As String
    Private strBLANK_DAY As Date

#End Region

#Region "Form Event"
    Private Sub dgvList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgvList_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgvList_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.CellEndEdit
        Try
            Dim strColumnName As String

            ' Ending an edit can leave no current cell, so nothing is looked up then.
            If (dgDetail.CurrentCell Is Nothing) Then
                Exit Sub
            End If
            strColumnName = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name
            dgvList_CellValueChanged_CaculatorTotal(strColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds the stock text for a product in a colStoreID, first in the main unit and then in the
    ''' second unit. Returns an empty string for an empty product ID or for a form type other than
    ''' retail, transport or no-mat.
    ''' </summary>
    Private Function GetQuantityInventory(ByVal pintProductID As String, ByVal pintStoreID As String, ByVal StrExportID As String, ByVal DateBeginCloseReceivable As Date, ByVal DateEndCloseReceivable As Date) As String
        Dim row As DataGridViewRow
        Dim itemExport As DataRow
        Dim objProduct As ProductEntity
        Dim strRetuns As String = String.Empty
        Dim strTemp As String = "Số lượng tồn:"
        If pintProductID = String.Empty Then   'Exit function if It's add mode.
            Return strRetuns
        End If
        itemExport = BussinessTier.GlobalBus.getQuantityInventory_2Unit(pintProductID, pintStoreID, StrExportID, DateBeginCloseReceivable, DateEndCloseReceivable)
        Dim dblQuantity_Opening As Double = 0
        Dim dblQuantity_Closing As Double = 0
        ' A DBNull colQuantity counts as 0.
        If Not IsDBNull(itemExport.Item("QuantityOpening")) Then
            dblQuantity_Opening = CDbl(itemExport.Item("QuantityOpening"))
        End If
        If Not IsDBNull(itemExport.Item("QuantityClosing")) Then
            dblQuantity_Closing = CDbl(itemExport.Item("QuantityClosing"))
        End If
        'Xử lý số lượng tồn của chứng từ và số lượng tồn của chứng từ chỉnh sửa
        'Lay ra don vi chinh & don vi phu cua san pham
        Dim dblQuanity1Old As Double = 0
        Dim dblQuanity2Old As Double = 0
        Dim dblQuanity1New As Double = 0
        Dim dblQuanity2New As Double = 0
        Dim strUnitID As String = String.Empty
        Dim strUnitID2 As String = String.Empty
        objProduct = BussinessTier.ProductBus.GetItemByKey(pintProductID)
        If objProduct Is Nothing Then Return strRetuns
        strUnitID = objProduct.UnitID
        strUnitID2 = objProduct.UnitID2
        Select Case m_strFormType
            ' Retail shows the stored figures as they are, with no grid rows taken off.
            Case sType_Retail
                ' When both colUnit are the same, only the first figure is shown.
                If strUnitID <> strUnitID2 Then
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & _
                            " và " & mFormatNumber(dblQuantity_Closing, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name
                End If
            Case sType_Transport
                ' Only rows with the same product and colStoreID count. A colQuantity cell counts when
                ' colUnit matches the unit, and a colQuantity2 cell counts when colUnit2
                ' matches. A row adds to the main total, the second total, or both.
                For Each row In dgDetail.Rows
                    If row.Cells(colProductID.Name).Value & "" = pintProductID And row.Cells(colStoreID.Name).Value & "" = pintStoreID Then
                        If strUnitID = row.Cells(colUnit.Name).Value & "" Then
                            dblQuanity1New += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf strUnitID = row.Cells(colUnit2.Name).Value & "" Then
                            dblQuanity1New += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                        If strUnitID2 = row.Cells(colUnit.Name).Value & "" Then
                            dblQuanity2New += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf strUnitID2 = row.Cells(colUnit2.Name).Value & "" Then
                            dblQuanity2New += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                ' Stock is shown net of what the grid already takes out. Example: 100 in the main
                ' unit and grid rows of 30 and 20 for this product and colStoreID give 50.
                dblQuantity_Opening = dblQuantity_Opening - dblQuanity1New
                dblQuantity_Closing = dblQuantity_Closing - dblQuanity2New
                If strUnitID <> strUnitID2 Then
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & _
                            " và " & mFormatNumber(dblQuantity_Closing, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name
                End If
            Case sType_NoMat
                For Each row In dgDetail.Rows
                    If row.Cells(colProductID.Name).Value & "" = pintProductID And row.Cells(colStoreID.Name).Value & "" = pintStoreID Then
                        If strUnitID = row.Cells(colUnit.Name).Value & "" Then
                            dblQuanity1New += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf strUnitID = row.Cells(colUnit2.Name).Value & "" Then
                            dblQuanity1New += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                        If strUnitID2 = row.Cells(colUnit.Name).Value & "" Then
                            dblQuanity2New += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf strUnitID2 = row.Cells(colUnit2.Name).Value & "" Then
                            dblQuanity2New += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                dblQuanity1Old = BussinessTier.GlobalBus.getOutQuantityByExportID_UnitID(pintProductID, pintStoreID, strIDMaster, strUnitID)
                dblQuanity2Old = BussinessTier.GlobalBus.getOutQuantityByExportID_UnitID(pintProductID, pintStoreID, strIDMaster, strUnitID2)
                ' This voucher's already saved quantities are added back before the grid rows are
                ' taken off, so rows that are both saved and still in the grid count only once.
                ' Example: stored 70, saved on this voucher 30, grid rows 30 + 5 gives 70 + 30 -
                ' 35 = 65.
                dblQuantity_Opening = dblQuantity_Opening + dblQuanity1Old - dblQuanity1New
                dblQuantity_Closing = dblQuantity_Closing + dblQuanity2Old - dblQuanity2New
                If strUnitID <> strUnitID2 Then
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & _
                            " và " & mFormatNumber(dblQuantity_Closing, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strRetuns = strTemp & mFormatNumber(dblQuantity_Opening, mIntDigit_Quantity) & _
                            " " & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name
                End If
        End Select
        Return strRetuns
    End Function

    ''' <summary>
    ''' Tạo 1 record mới trong list.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgvList_New_In()
        ' Appends an empty row to the bound table and refreshes the grid to show it.
        Try
            ' Tạo một dòng mới ở cuối danh sách mà không cần có dữ liệu
            If (mdtDetail.Rows.Count = 0) Then
                mdtDetail.Rows.Add(mdtDetail.NewRow)
                dgDetail.Refresh()
            Else
                mdtDetail.Rows.Add(mdtDetail.NewRow)
                dgDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the info label for the column just edited. Only the code and name columns look up
    ''' stock. Every other column resets the label.
    ''' </summary>
    Private Sub dgvList_CellValueChanged_CaculatorTotal(ByVal val As String)
        Try
            Dim strResult As String = String.Empty
            Dim strProID, strProName, strColumnSoLuong, strColumnNumber, strIDStorage, strTempInfo, sTitleCustomerAdd As String
            Dim objPro As Object
            Dim intIndex As Integer
            Dim dblSoTien, dblNumber As Double
            sTitleCustomerAdd = String.Empty
            strColumnSoLuong = String.Empty
            strColumnNumber = String.Empty
            strProName = String.Empty
            strTempInfo = String.Empty
            'Khoi tao Sotien = 0
            dblSoTien = 0
            dblNumber = 0
            ' A Nothing current row throws here and ends in mShowException.
            strProID = dgDetail.CurrentRow.Cells(colProductID.Name).Value & String.Empty
            strIDStorage = dgDetail.CurrentRow.Cells(colStoreID.Name).Value & String.Empty
            strResult = dgDetail.CurrentCell.Value & String.Empty
            intIndex = dgDetail.CurrentCell.ColumnIndex
            ' An empty edited cell resets the info label and skips any lookup.
            If strResult.Trim() = String.Empty Then
                lblInformation.Text = mStrDefaultInfo
                Exit Sub
            End If
            Select Case val.ToLower()
                '------------------------------------------------------------------
                ' Là cột mã hàng
                Case colID.Name.ToLower(), colProductID.Name.ToLower()
                    Dim dtpDay, dtpDayEnd As Date

                    objPro = BussinessTier.ProductBus.GetItemByKey(strProID)
                    If Not objPro Is Nothing Then
                        strProName = CType(objPro, ProductEntity).ID & INVENTORY_NAME_SPLITER & CType(objPro, ProductEntity).Name
                    End If
                    ' The range runs from day 1 of the month in txtDat, in the form-level
                    ' year, up to the date in txtDat. Example: a text date of day 15 gives
                    ' days 1 to 15. Text CDate can't parse throws and is reported by the Catch.
                    dtpDay = New Date(year, CDate(txtDat.Text).Month, 1)
                    dtpDayEnd = CDate(txtDat.Text)
                    ' Stock is looked up only when both product and colStoreID are set. Otherwise the
                    ' label gets the product text alone.
                    If strProID <> String.Empty And strIDStorage <> String.Empty Then
                        strTempInfo = GetQuantityInventory(strProID, strIDStorage, Nothing, dtpDay, dtpDayEnd)
                    End If
                    lblInformation.Text = mGetTextForLabelInfo(lblInformation, strProName, strTempInfo)
                    Exit Sub
                Case colProductName.Name.ToLower()
                    Dim strProNameTemp As Object
                    Dim dtpDay, dtpDayEnd As Date

                    objPro = BussinessTier.ProductBus.GetItemByKey(strProID)
                    strProNameTemp = dgDetail.CurrentRow.Cells(colProductName.Name).Value
                    If Not objPro Is Nothing Then
                        strProName = CType(objPro, ProductEntity).ID & INVENTORY_NAME_SPLITER & CType(objPro, ProductEntity).Name & INVENTORY_NAME_SPLITER & strProNameTemp
                    End If
                    dtpDay = New Date(year, CDate(txtDat.Text).Month, 1)
                    dtpDayEnd = CDate(txtDat.Text)
                    If strProID <> String.Empty And strIDStorage <> String.Empty And strProNameTemp <> String.Empty Then
                        ' The name cell's value is passed as the third argument.
                        strTempInfo = GetQuantityInventory(strProID, strIDStorage, CStr(strProNameTemp), dtpDay, dtpDayEnd)
                    End If
                    lblInformation.Text = mGetTextForLabelInfo(lblInformation, strProName, strTempInfo)
                    Exit Sub
                Case Else
                    lblInformation.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub txtPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter or Down moves to the next tab stop, wrapping past the last control.
        ' SuppressKeyPress keeps the key from reaching the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

#Region "Calculator Excel"

    Private Sub dtpMonthOfDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        ' This event occur when user changes month in dtpMonth controler.
        ' What need to do is load a ArrangeList

        month = dtpMonth.Value.Month
        year = dtpMonth.Value.Year

        ' The blank day must be set from the new month and year before the lists below are loaded.
        strBLANK_DAY = CDate(mStrDefaultDateByMonthYear(month, year))

        ' Do not load the customers of the month if form is in transport mode
        If m_strFormType <> sType_Transport Then
            GetListCustomerInMonth()
        End If
        ' -1 means no record is selected until the list is loaded.
        mIntRowIndex = -1

        'a) Load Master Info
        ' We must load data to datasource (arListObject) before any thing: 
        ' sort, seach, add, delete, select a record to show content
        ' Because it must be raise CurrentChanged event 
        ' and then ShowInfo will be call.

        ' Load a arrayList source from table InventoryBus.
        arListObject = GetListMaster()

        GetComboMaster(m_strFormType)
        'Load Detail Info
        If arListObject.Count > 0 Then
            mSetRightForm(Me, strAllowed)
            ' In all other case, we need to load detail Info.
            mIntRowIndex = arListObject.Count - 1
            LoadInfo(CType(arListObject(mIntRowIndex), ExportEntity).ID)
        Else
            ' When the month is empty, an empty ID yields a detail table with no rows, so the grid
            ' still has a bound source.
            mdtDetail = BussinessTier.ExportDetailBus.ListByExportID(String.Empty)

            ' AutoGenerateColumns is off, so only the designer columns show.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mdtDetail
        End If

        End_New_Record()
        SetReadOnlyRowHasOrderID()

        ' Cập nhật số dư kho và công nợ
        BussinessTier.GlobalBus.UpdateCloseReceivable(dtpMonth.Value.Month, dtpMonth.Value.Year)
        BussinessTier.GlobalBus.UpdateCloseInventories2(dtpMonth.Value.Month, dtpMonth.Value.Year)
    End Sub

#End Region

    Private Sub GetListOrder()
        ' IsInit stays False while the combo is refilled and is set back to True only at the end.
        IsInit = False
        Dim dtbListOrder As New ArrayList
        ' Only orders with delivery status 0 for the current user are listed.
        dtbListOrder = BussinessTier.OrderBus.ListByDeliveryStatus_UserID(0, mUserID)
        Dim arListCbo As New ArrayList
        Dim itemCbo As ObjectForComboBox
        For Each itemOrder As OrderEntity In dtbListOrder

            itemCbo = New ObjectForComboBox

            itemCbo.ValueMember = itemOrder.ID

            ' strMoney separates number, date and customer. VN and EN texts are built the same
            ' way.
            itemCbo.TextVN = itemOrder.Sign & _
                            INVENTORY_NAME_SPLITER & itemOrder.Number & _
                            strMoney & _
                        itemOrder.Date.ToString(ClientDateFormat) & _
                         strMoney & _
                         itemOrder.CustomerName

            itemCbo.TextEN = itemOrder.Sign & _
                            INVENTORY_NAME_SPLITER & itemOrder.Number & _
                            strMoney & _
                        itemOrder.Date.ToString(ClientDateFormat) & _
                         strMoney & _
                         itemOrder.CustomerName
            arListCbo.Add(itemCbo)
        Next

        itemCbo = New ObjectForComboBox
        itemCbo.ValueMember = String.Empty
        itemCbo.TextVN = String.Empty
        itemCbo.TextEN = String.Empty
        ' A blank item at index 0 lets the user choose no order.
        arListCbo.Insert(0, itemCbo)
        mLoadComboBox(cboOrder, arListCbo, ValueMember, TextVN, TextEN)

        ' Nothing starts selected, even with the blank item present.
        cboOrder.SelectedIndex = -1
        IsInit = True
    End Sub

#Region "Description of Event"
    Private Sub mtxtComment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only Enter moves on here, and the key itself is suppressed.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
#End Region

End Class
