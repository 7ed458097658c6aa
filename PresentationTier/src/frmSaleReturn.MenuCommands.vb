' Runs the toolbar buttons, menu items and detail-grid helpers of the sale-return voucher form,
' with every action gated on the form mode held in strFormMode. Menu clicks only forward to the
' matching button handler when the mode and that button's Enabled state allow it: master and
' search actions in view mode, detail actions outside it. Detail edits go through dtbDetail, the
' table behind dgvDetail, and each edit ends with SumQuantityDetail so totals track the rows. The
' stock helper combines a database inventory figure with the quantities typed in the grid, and the
' export helpers query export-voucher details by product.
Imports BussinessTier
Imports EntityTier
Imports PresentationTier.SystemConstants
Imports Protect
Imports SMmodule

Partial Public Class frmSaleReturn
    Inherits Form

    ''' <summary>
    ''' Compared against cstrViewMode, cstrAddMode and cstrEditMode throughout; it decides which
    ''' handlers act and how getStockUnit_2Unit adjusts stock.
    ''' </summary>
    Dim strFormMode As String
    ''' <summary>
    ''' strPrefixRefNo starts the generated reference number and strRefNoMaster holds the sequence
    ''' number returned by SaleReturnBus for it.
    ''' </summary>
    Dim strPrefixRefNo, strRefNoMaster As String
    ''' <summary>
    ''' Index into arrSaleReturn of the voucher on screen; cmdSearch_Click updates it only when the
    ''' chosen ID is found in the list.
    ''' </summary>
    Dim introwCurrent As Integer
    Dim intCurrentYear_MainForm, intCurrentMonth_MainForm As Integer  'Tháng, năm của dữ liệu được show

    ''' <summary>
    ''' List of SaleReturnEntity items searched by ID to locate the current voucher's position.
    ''' </summary>
    Private arrSaleReturn As ArrayList

    ''' <summary>
    ''' Optional middle segment of the reference number; when empty, both it and its separator are
    ''' left out.
    ''' </summary>
    Dim strNoPX_No As String
    ''' <summary>
    ''' Grid row indices are used directly as indices into this table, so delete and copy rely on
    ''' the grid showing rows in table order.
    ''' </summary>
    Dim dtbDetail As DataTable

#Region " Command Events "

    ''' <summary>
    ''' Checks the create date, then in add mode checks the closing date and builds a new reference
    ''' number into txtRefNo.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode Then Exit Sub
        'Kiểm check dữ liệu trước khi lưu xuống
        If dtpCreateDate.Text.Trim = String.Empty Then
            mShowMessage(cstrNotifyEnterCreateDate, False, cstrErrorCaption, mStrCaptionMessage)
            dtpCreateDate.Focus()
            Exit Sub
        Else
            ' An empty date was handled above, so only unparsable text reaches the else branch
            ' below.
            If IsDate(dtpCreateDate.Text) Then
                dtpCreateDate.Text = dtpCreateDate.Text
                ' Either a month or a year mismatch with the main form's period asks for
                ' confirmation; answering No returns to the date box without going further.
                If CDate(dtpCreateDate.Text).Month <> intCurrentMonth_MainForm Or CDate(dtpCreateDate.Text).Year <> intCurrentYear_MainForm Then
                    If mShowMessage(cstrConfirmDateOtherMonth, True, cstrConfirmCaption, mStrCaptionMessage) = System.Windows.Forms.DialogResult.No Then
                        dtpCreateDate.Focus()
                        Exit Sub
                    End If
                End If
            Else
                mShowMessage(cstrNotifyDateNotTrue)
                dtpCreateDate.Focus()
                Exit Sub
            End If
        End If
        '---Authentic Code User-----
        Dim objkey As New KeyNew
        ' Called with the create date text after the date checks and before the closing-date
        ' check.
        objkey.testOK(dtpCreateDate.Text)
        '-------Check CloseDate--------
        If strFormMode = SystemConstants.cstrAddMode Then
            Dim objclose As CloseDateEntity
            objclose = CloseDateBus.GetItemByKey(CDate(dtpCreateDate.Text))
            If objclose IsNot Nothing Then
                ' When the date falls in a closed period, the user is told and the date is moved
                ' to the day after the closing date, and the method still goes on to build the
                ' reference number.
                If objclose.IsClosed = True Then
                    mShowMessage("", "", ConstNotifyClose1 + objclose.Date.ToString(cstrFormatDate) + ConstNotifyClose2, mStrCaptionMessage)
                    dtpCreateDate.Text = objclose.Date.AddDays(1).ToString(cstrFormatDate)
                    dtpCreateDate.Focus()
                End If
            End If
            'Get new number voucher 
            strRefNoMaster = SaleReturnBus.GetNewNumberSaleReturn(intCurrentMonth_MainForm, intCurrentYear_MainForm, mStoreID)
            ' Reference number = prefix, separator, optional strNoPX_No plus separator, the create
            ' date in month-year format with cstrFormatConvertDate removed, then the sequence
            ' number; with strNoPX_No empty the middle part and its separator drop out.
            txtRefNo.Text = strPrefixRefNo & cstrCharacterAdd & IIf(strNoPX_No = String.Empty, String.Empty, strNoPX_No & cstrCharacterAdd) & CDate(dtpCreateDate.Text).ToString(cstrFormatMonthYear).Replace(cstrFormatConvertDate, String.Empty) & strRefNoMaster
        End If
    End Sub

    ''' <summary>
    ''' Opens the voucher search dialog for the month and year in dtpDate; an empty retID means
    ''' nothing was chosen and the form is left as it was.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As New frmSearchVoucher(strNoSaleReturn, 1, dtpDate.Value.Month, dtpDate.Value.Year)
        mShowFromDialog(frm)
        Dim obj As SaleReturnEntity
        If frm.retID <> String.Empty Then
            strIDMaster = frm.retID
            LoadInfo(strIDMaster)
            'get rowcurrent in LIST
            For Each obj In Me.arrSaleReturn
                If obj.ID = strIDMaster Then
                    introwCurrent = arrSaleReturn.IndexOf(obj)
                    Exit For
                End If
            Next
            ' Runs after LoadInfo and the index lookup so the button states reflect the voucher
            ' just loaded.
            SetButtonStatus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode.ToUpper() = SystemConstants.cstrViewMode Then Exit Sub
        If Me.dgvDetail.CurrentCell IsNot Nothing Then
            ' The grid's last row is never deleted.
            If Me.dgvDetail.CurrentCell.RowIndex <> Me.dgvDetail.RowCount - 1 Then
                If mShowMessage(cstrConfirmDeleteDetail, True, cstrConfirmCaption, mStrCaptionMessage) = System.Windows.Forms.DialogResult.Yes Then
                    ' Guards against a grid index with no matching table row, as the grid can show
                    ' more rows than dtbDetail holds.
                    If Me.dgvDetail.CurrentCell.RowIndex < Me.dtbDetail.Rows.Count Then
                        Me.dtbDetail.Rows.RemoveAt(Me.dgvDetail.CurrentCell.RowIndex)
                    End If
                End If
            End If
        End If
        ' Runs whether or not a row was removed, so totals are recomputed even after a cancelled
        ' delete.
        SumQuantityDetail()
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode.ToUpper = SystemConstants.cstrViewMode Then Exit Sub
        CopyDetail()
    End Sub

    ''' <summary>
    ''' Copies every cell of the row above into the current row; nothing happens on the first row
    ''' since it has no row above.
    ''' </summary>
    Sub CopyDetail()
        Try
            If Me.dgvDetail.CurrentCell IsNot Nothing Then
                If Me.dgvDetail.CurrentCell.RowIndex = 0 Then Exit Sub
                ' On the grid's last row a new table row is added first, so the copied values go
                ' into a row backed by dtbDetail.
                If Me.dgvDetail.CurrentCell.RowIndex = Me.dgvDetail.RowCount - 1 Then
                    AddRowDetail()
                End If

                Dim dgr1, dgr2 As DataGridViewRow
                dgr2 = Me.dgvDetail.CurrentRow
                dgr1 = Me.dgvDetail.Rows(Me.dgvDetail.CurrentCell.RowIndex - 1)
                For intCol2 As Integer = 0 To dgr1.Cells.Count - 1
                    dgr2.Cells(intCol2).Value = dgr1.Cells(intCol2).Value
                Next
            End If
            SumQuantityDetail()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region " Click Menu Item "

    Private Sub mnuAddMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Master actions are only forwarded in view mode and only while their button is enabled.
        If strFormMode = SystemConstants.cstrViewMode And cmdAddMaster.Enabled Then cmdAddMaster_Click(sender, e)
    End Sub

    Private Sub mnuSaveMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode And cmdSaveMaster.Enabled Then cmdSaveMaster_Click(sender, e)
    End Sub

    Private Sub mnuUpdateMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode And cmdUpdateMaster.Enabled Then cmdUpdateMaster_Click(sender, e)
    End Sub

    Private Sub mnuDeleteMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode And cmdDeleteMaster.Enabled Then cmdDeleteMaster_Click(sender, e)
    End Sub

    Private Sub mnuSearchMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode And cmdSearchMaster.Enabled Then cmdSearchMaster_Click(sender, e)
    End Sub

    Private Sub mnuCopyDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Detail actions are the opposite: forwarded only outside view mode. Not binds to the
        ' comparison alone, so this reads (not view mode) And enabled.
        If Not strFormMode = SystemConstants.cstrViewMode And cmdCopyDetail.Enabled Then cmdCopyDetail_Click(sender, e)
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormMode = SystemConstants.cstrViewMode And cmdSearch.Enabled Then cmdSearch_Click(sender, e)
    End Sub

    Private Sub mnuDeleteDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not strFormMode = SystemConstants.cstrViewMode And cmdDeleteDetail.Enabled Then cmdDeleteDetail_Click(sender, e)
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Outside view mode, Save forwards to the same master save button that mnuSaveMaster uses
        ' in view mode.
        If Not strFormMode = SystemConstants.cstrViewMode And cmdSaveMaster.Enabled Then cmdSaveMaster_Click(sender, e)
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same target and condition as mnuAddDetail_Click.
        If Not strFormMode = SystemConstants.cstrViewMode And cmdAddDetail.Enabled Then cmdAddDetail_Click(sender, e)
    End Sub

    Private Sub mnuAddDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not strFormMode = SystemConstants.cstrViewMode And cmdAddDetail.Enabled Then cmdAddDetail_Click(sender, e)
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region " Load Detail "

    ''' <summary>
    ''' Passes the name of the column now holding the caret to the status-bar routine; a Nothing
    ''' current cell returns early, as happens when the grid clears.
    ''' </summary>
    Private Sub dgvDetail_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If dgvDetail.CurrentCell Is Nothing Then Return
            Dim strColumn As String = dgvDetail.Columns(dgvDetail.CurrentCell.ColumnIndex).Name
            DisplayInforOnStatusBar(strColumn)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the product and store cells of the current row and the current cell's value; appending
    ''' String.Empty turns a Nothing or DBNull cell into an empty string. When the current cell is
    ''' empty the status bar is reset to mStrDefaultInfo.
    ''' </summary>
    Private Sub DisplayInforOnStatusBar(ByVal strColChange As String)
        Try
            Dim strCurrentProductCode As String = String.Empty
            Dim strCurrentUnitCode As String = String.Empty
            Dim strQuantityDisplay As String = String.Empty

            Dim strProductCode As String = String.Empty
            Dim strUnitCode As String = String.Empty
            Dim strQuantity As String = String.Empty
            Dim dblQuantity As Double = 0
            Dim dblQuantity2 As Double = 0
            Dim strQuantity2 As String = String.Empty
            Dim intCol As Integer

            '----thông tin hàng tồn kho------------
            strCurrentProductCode = dgvDetail.CurrentRow.Cells(colProduct.Name).Value & String.Empty
            strCurrentUnitCode = dgvDetail.CurrentRow.Cells(colStore.Name).Value & String.Empty
            Dim str As String = dgvDetail.CurrentCell.Value & String.Empty
            intCol = dgvDetail.CurrentCell.ColumnIndex

            If str = String.Empty Then lblTextStatusBar.Text = mStrDefaultInfo : Exit Sub
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a blank row to dtbDetail and refreshes the grid; both branches do the same thing
    ''' whether or not the table is empty.
    ''' </summary>
    Private Sub AddRowDetail()
        Try
            If dtbDetail.Rows.Count = 0 Then
                dtbDetail.Rows.Add(dtbDetail.NewRow)
                dgvDetail.Refresh()
            Else
                dtbDetail.Rows.Add(dtbDetail.NewRow)
                dgvDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the stock text for a product and store in its main unit and second unit. An empty
    ''' product ID gives an empty string, and a mode not listed below also leaves it empty.
    ''' </summary>
    Private Function getStockUnit_2Unit(ByVal strProductID As String, ByVal strStoreID As String, ByVal strSrcCol As String, ByVal dtpDate As Date, ByVal dtpDate2 As Date) As String
        Dim strResult As String = String.Empty
        Dim strDisplay As String = cstrInventoryQuantity
        If strProductID = String.Empty Then Return strResult
        Dim dtb1 As DataRow = GlobalBus.getQuantityInventory_2Unit(strProductID, strStoreID, strSrcCol, dtpDate, dtpDate2)
        Dim dblQuantity1, dblQuantity2 As Double
        dblQuantity1 = 0 : dblQuantity2 = 0
        ' DBNull quantities count as zero.
        If Not IsDBNull(dtb1(cstrColQuantity1)) Then dblQuantity1 = CDbl(dtb1(cstrColQuantity1)) 'unit
        If Not IsDBNull(dtb1(cstrColQuantity2)) Then dblQuantity2 = CDbl(dtb1(cstrColQuantity2)) 'unit2

        Dim dblQuantityReturn1, dblQuantityReturn2, dblTotalQuantity1, dblTotalQuantity2 As Double
        dblTotalQuantity1 = 0 : dblTotalQuantity2 = 0 : dblQuantityReturn1 = 0 : dblQuantityReturn2 = 0

        Dim strUnit1 As String = String.Empty
        Dim strUnit2 As String = String.Empty
        ' The product must exist, since its UnitID and UnitID2 are read right away.
        Dim objInfoProduct As ProductEntity = ProductBus.GetItemByKey(strProductID)
        strUnit1 = objInfoProduct.UnitID
        strUnit2 = objInfoProduct.UnitID2

        ' View mode shows the stored figures; add mode adds the grid quantities; edit mode also
        ' removes what this voucher already recorded.
        Select Case strFormMode
            Case SystemConstants.cstrViewMode
                If strUnit1 <> strUnit2 Then
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name & cstrCharacterAdd & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit2).Name & cstrCharacterBreak
                Else
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name
                End If

            Case SystemConstants.cstrAddMode
                Dim row As DataGridViewRow

                For Each row In Me.dgvDetail.Rows
                    ' Every grid row with the same product and store counts. A row adds to unit 1
                    ' when its unit or exchange unit is unit 1, and the same goes for unit 2, so
                    ' one row can count for both: with unit 1 box, unit 2 piece, a row of 2 box
                    ' with exchange 24 piece adds 2 and 24.
                    If (row.Cells(colProduct.Name).Value & String.Empty = strProductID) And (row.Cells(colStore.Name).Value & String.Empty = strStoreID) Then
                        If strUnit1 = row.Cells(colUnit.Name).Value & String.Empty Then
                            dblQuantityReturn1 += mGetNumberDouble(row.Cells(colNumeric.Name).Value)
                        ElseIf strUnit1 = row.Cells(colUnitExchange.Name).Value & String.Empty Then
                            dblQuantityReturn1 += mGetNumberDouble(row.Cells(colNumericExchange.Name).Value)
                        End If

                        If strUnit2 = row.Cells(colUnit.Name).Value & String.Empty Then
                            dblQuantityReturn2 += mGetNumberDouble(row.Cells(colNumeric.Name).Value)
                        ElseIf strUnit2 = row.Cells(colUnitExchange.Name).Value & String.Empty Then
                            dblQuantityReturn2 += mGetNumberDouble(row.Cells(colNumericExchange.Name).Value)
                        End If
                    End If
                Next

                ' Add mode: stock 10 with 5 returned in the grid shows 15.
                dblQuantity1 += dblQuantityReturn1
                dblQuantity2 += dblQuantityReturn2

                ' With two different units both figures and unit names are shown, followed by
                ' cstrCharacterBreak; with one unit only the first part is shown.
                If strUnit1 <> strUnit2 Then
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name & cstrCharacterAdd & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit2).Name & cstrCharacterBreak
                Else
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name
                End If

            Case SystemConstants.cstrEditMode
                Dim row As DataGridViewRow

                For Each row In Me.dgvDetail.Rows
                    If (row.Cells(colProduct.Name).Value & String.Empty = strProductID) And (row.Cells(colStore.Name).Value & String.Empty = strStoreID) Then
                        If strUnit1 = row.Cells(colUnit.Name).Value & String.Empty Then
                            dblQuantityReturn1 += mGetNumberDouble(row.Cells(colNumeric.Name).Value)
                        ElseIf strUnit1 = row.Cells(colUnitExchange.Name).Value & String.Empty Then
                            dblQuantityReturn1 += mGetNumberDouble(row.Cells(colNumericExchange.Name).Value)
                        End If

                        If strUnit2 = row.Cells(colUnit.Name).Value & String.Empty Then
                            dblQuantityReturn2 += mGetNumberDouble(row.Cells(colNumeric.Name).Value)
                        ElseIf strUnit2 = row.Cells(colUnitExchange.Name).Value & String.Empty Then
                            dblQuantityReturn2 += mGetNumberDouble(row.Cells(colNumericExchange.Name).Value)
                        End If
                    End If
                Next

                ' Quantities already stored for this return voucher (strIDMaster) in each unit, so
                ' the inventory does not count them twice.
                dblTotalQuantity1 = GlobalBus.getInQuantityBySaleReturnID_UnitID(strProductID, strStoreID, strIDMaster, strUnit1)
                dblTotalQuantity2 = GlobalBus.getInQuantityBySaleReturnID_UnitID(strProductID, strStoreID, strIDMaster, strUnit2)

                ' Edit mode example: stock 10, 3 already saved on this voucher, 5 now in the grid
                ' gives 10 − 3 + 5 = 12.
                dblQuantity1 = dblQuantity1 - dblTotalQuantity1 + dblQuantityReturn1
                dblQuantity2 = dblQuantity2 - dblTotalQuantity2 + dblQuantityReturn2

                If strUnit1 <> strUnit2 Then
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name & cstrCharacterAdd & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit2).Name & cstrCharacterBreak
                Else
                    strResult = strDisplay & mFormatNumber(dblQuantity1, mIntDigit_Quantity) & cstrCharacterAdd & UnitBus.GetItemByKey(strUnit1).Name
                End If

        End Select
        Return strResult
    End Function

#End Region

#Region " Check Unit "

    ''' <summary>
    ''' True when the export voucher's details hold a row matching the product, using a
    ''' DataTable.Select filter built from the product ID between two constants. An empty detail
    ''' list gives False, and after an exception is shown the function ends with no Return, so it
    ''' gives the Boolean default False.
    ''' </summary>
    Private Function CheckExportExist(ByVal strProductID As String, ByVal StrCheckID As String) As Boolean
        Try
            Dim dt As DataTable = ExportDetailBus.ListByExportID(StrCheckID)
            If dt.Rows.Count = 0 Then Return False
            If dt.Select(cstrProductFieldName & strProductID & cstrWhere_Like).Length > 0 Then Return True
            Return False
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the unit-2 standard quantity of the first detail row matching the product in the
    ''' given export voucher, read through mGetNumberDouble. No rows, no match, or an exception
    ''' (shown first) all give 0.
    ''' </summary>
    Private Function GetQuantityUnit2FromExport(ByVal strProductID As String, ByVal StrCheckID As String) As Double
        Try
            'Lấy luôn Số lượng quy đổi đơn vị 2 trong phiếu xuất
            Dim dt As DataTable = ExportDetailBus.ListByExportID(StrCheckID)
            If dt.Rows.Count = 0 Then Return 0
            Dim dtr As DataRow() = dt.Select(cstrProductFieldName & strProductID & cstrWhere_Like)
            If dtr.Length > 0 Then Return mGetNumberDouble(dtr(0)(cstrUnitStandardQuantity2))
            Return 0
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Function

#End Region

End Class
