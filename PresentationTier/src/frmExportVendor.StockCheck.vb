' Supports the detail grid of the export-vendor form: menu shortcuts that forward to toolbar
' buttons, row insertion and copying, loading the month's records, and stock checks for a product
' in a stock location. currentDataTableMode decides what each part does. Menu items act only when
' the mode and the matching button allow it, and the quantity routines choose by mode how grid
' rows are netted against inventory. The grid is bound to dtbExportVendorDetail, so rows are added
' to that table rather than to the grid. InitializeData sets the month, list and mode before the
' first record loads.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports VELRIVIA.UserCtr

Partial Public Class frmExportVendor
    Inherits Form

    ''' <summary>
    ''' Selects the branch in computeQuantityRemain and GetQuantityInventory and gates every tsm
    ''' menu handler; ChangeMode receives it during InitializeData.
    ''' </summary>
    Private currentDataTableMode As String
    ''' <summary>
    ''' Position in listExportVendor of the record on screen; InitializeData sets -1 for none, then
    ''' the last index when the month has records.
    ''' </summary>
    Private intIndexSelected As Integer
    ''' <summary>
    ''' Taken from dtpCreatedDate in InitializeData before ListByMonth runs, so the list matches the
    ''' picker's month.
    ''' </summary>
    Private currentYear As Integer
    Private currentMonth As Integer
    ''' <summary>
    ''' Items are cast to EntityTier.ExportVendorEntity when loaded, so anything added here must be
    ''' of that type.
    ''' </summary>
    Private listExportVendor As ArrayList
    ''' <summary>
    ''' Data source of dgvList; new rows go into this table and appear in the grid through binding.
    ''' </summary>
    Private dtbExportVendorDetail As DataTable
    ''' <summary>
    ''' Passed to mSetRightForm when the month has at least one record.
    ''' </summary>
    Private currentModeTable As String

    ''' <summary>
    ''' Copies every cell of the row above into the current row by column index, then recomputes
    ''' that row's total. On the first row there is nothing above, so the method does nothing. On
    ''' the grid's last row a row is first appended to the bound table. Exceptions are shown, not
    ''' rethrown.
    ''' </summary>
    Private Sub CopyRowAbove()
        Try
            If dgvList.CurrentCell Is Nothing = False Then
                If dgvList.CurrentCell.RowIndex = 0 Then Exit Sub
                If dgvList.CurrentCell.RowIndex = (dgvList.RowCount - 1) Then InsertRowDataGrid()
                Dim drv As DataGridViewRow = dgvList.CurrentRow
                Dim drvprev As DataGridViewRow = dgvList.Rows(dgvList.CurrentCell.RowIndex - 1)
                ' The copy goes by position, so both rows share the same column layout, hidden
                ' columns included.
                For i As Integer = 0 To drvprev.Cells.Count - 1
                    drv.Cells(i).Value = drvprev.Cells(i).Value
                Next
            End If
            ' Runs even when no cell is current, so totals are refreshed after any call.
            ComputeTotalInCurrentRow()
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each menu handler below forwards to its toolbar button only in the same mode and only while
    ''' that button is enabled, so the context menu cannot run an action the toolbar has disabled.
    ''' </summary>
    Private Sub tsmInsertRow_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnInsertRow.Enabled Then
            btnInsertRow_Click(sender, e)
        End If
    End Sub

    Private Sub tsmPrint_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub tsmDownRow_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnDownRow.Enabled Then
            btnDownRow_Click(sender, e)
        End If
    End Sub

    Private Sub tsmOnceRecord_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnOnceRecord.Enabled Then
            btnOnceRecord_Click(sender, e)
        End If
    End Sub

    Private Sub tsmSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnSave.Enabled Then
            btnSave_Click(sender, e)
        End If
    End Sub

    Private Sub tsmSaveAndNew_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnSaveAndNew.Enabled Then
            btnSaveAndNew_Click(sender, e)
        End If
    End Sub

    Private Sub tsmCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnCancel.Enabled Then
            btnCancel_Click(sender, e)
        End If
    End Sub

    Private Sub tsmCopyRow_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnCopyRow.Enabled Then
            btnCopyRow_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs in the opposite mode from tsmPrint_Click. Both reach btnPrint_Click, so exactly one of
    ''' the two menu items is active for a given mode.
    ''' </summary>
    Private Sub tsmPrintView_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not Me.currentDataTableMode = g.ax(736423642) And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors tsmView_Click for the other mode; both call btnView_Click.
    ''' </summary>
    Private Sub tsmViewList_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not Me.currentDataTableMode = g.ax(736423642) And btnView.Enabled Then
            btnView_Click(sender, e)
        End If
    End Sub

    Private Sub tsmView_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.currentDataTableMode = g.ax(736423642) And btnView.Enabled Then
            btnView_Click(sender, e)
        End If
    End Sub

    Private Sub dgvMenu_ItemClicked(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub dgvMenu_Opened(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub dgvMenu_Closed(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Passes the name of the entered cell's column to OpenPopUpBy; a grid with no current cell is
    ''' ignored.
    ''' </summary>
    Private Sub dgvList_CellEnter(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Me.dgvList.CurrentCell Is Nothing Then Exit Sub
            Dim strHeader As String = Me.dgvList.Columns(Me.dgvList.CurrentCell.ColumnIndex).Name
            OpenPopUpBy(strHeader)

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    Private Sub OpenPopUpBy(ByVal strHeader As String)
        Try
            Dim intColumnIndex As Integer
            Dim decDown_Down As Double
            Dim decQuantityConvert_Down As Double
            Dim strHeaderOld As String = String.Empty
            Dim strInventoryID As String = String.Empty
            Dim strUnitID As String = String.Empty
            Dim strUnitID2 As String = String.Empty
            Dim strStoreID As String = String.Empty
            Dim strBatchNumber As String = String.Empty
            decDown_Down = 0
            decQuantityConvert_Down = 0
            Dim strProductID As String = dgvList.CurrentRow.Cells(ColProductID.Name).Value & String.Empty
            Dim strTradeMarkID As String = dgvList.CurrentRow.Cells(colBranchId2.Name).Value & String.Empty
            strHeaderOld = Me.dgvList.CurrentCell.Value & String.Empty
            intColumnIndex = Me.dgvList.CurrentCell.ColumnIndex
            ' An empty current cell resets the info label to mStrDefaultInfo and stops there.
            If strHeaderOld = String.Empty Then
                Me.lblInfoOther.Text = mStrDefaultInfo
                Exit Sub
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a blank row from NewRow to the bound table, then repaints the grid. Both paths add
    ''' exactly one row.
    ''' </summary>
    Private Sub InsertRowDataGrid()
        Try
            If Me.dtbExportVendorDetail.Rows.Count = 0 Then
                Me.dtbExportVendorDetail.Rows.Add(Me.dtbExportVendorDetail.NewRow())
                Me.dgvList.Refresh()
                Exit Sub
            End If
            Me.dtbExportVendorDetail.Rows.Add(Me.dtbExportVendorDetail.NewRow())
            Me.dgvList.Refresh()
        Catch ex As Exception
            SMmodule.mShowException(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the remaining-stock text for a product in a stock location and batch over a date
    ''' range. It has the form prefix, quantity, separator and unit name, plus a second quantity and
    ''' unit when the product's two units differ. Returns an empty string for an empty product ID or
    ''' a mode that matches no case.
    ''' </summary>
    Private Function computeQuantityRemain(ByVal strProductID As String, ByVal strStocksID As String, ByVal strBatchNumber As String, ByVal dateFromInventory As Date, ByVal dateEndInventory As Date) As String
        Dim commandText As String = String.Empty
        Dim strQuantityRemain As String = g.ax(736397731)

        If strProductID = String.Empty Then
            Return commandText
        End If
        ' Inventory figures in the product's primary and secondary unit. Each mode below adjusts
        ' them before formatting.
        Dim decQuanitityRemain As Double = BussinessTier.GlobalBus.GetQuantityInventory(strProductID, strStocksID, strBatchNumber, dateFromInventory, dateEndInventory)
        Dim decQuanitityRemain2 As Double = BussinessTier.GlobalBus.GetQuantity2Inventory(strProductID, strStocksID, strBatchNumber, dateFromInventory, dateEndInventory)
        Dim decQuantityInExport As Double = 0
        Dim decQuantityInExport2 As Double = 0
        Dim decQuanitityDownDailyGreater As Double = 0
        Dim decQuanitityDownDailyGreater2 As Double = 0
        Dim strUnitID As String = String.Empty
        Dim strUnitID2 As String = String.Empty
        Dim objProduct As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(strProductID)
        strUnitID = objProduct.UnitID
        strUnitID2 = objProduct.UnitID2
        ' In the mode the menu shortcuts require, the inventory figures are shown as fetched; the
        ' other two cases net them against the grid first.
        Select Case Me.currentDataTableMode
            Case g.ax(736423642)
                If strUnitID <> strUnitID2 Then
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & g.ax(736397636) & _
                                    mFormatNumber(decQuanitityRemain2, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & g.ax(736397629)
                Else
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name

                End If
            Case g.ax(736421666)

                ' Sums every grid row with the same product and stock, the current row included. A
                ' row counts toward a unit through Quantity when its UnitID matches that unit, or
                ' through Quantity2 when its UnitID2 matches.
                For Each drv As DataGridViewRow In Me.dgvList.Rows
                    If drv.Cells(ColProductID.Name).Value & String.Empty = strProductID And drv.Cells(colBranchId2.Name).Value & String.Empty = strStocksID Then
                        If strUnitID = (drv.Cells(UnitID.Name).Value & String.Empty) Then
                            decQuanitityDownDailyGreater += mGetNumberDouble(drv.Cells(Quantity.Name).Value)
                        ElseIf strUnitID = drv.Cells(UnitID2.Name).Value & String.Empty Then
                            decQuanitityDownDailyGreater += mGetNumberDouble(drv.Cells(Quantity2.Name).Value)
                        End If
                        If strUnitID2 = (drv.Cells(UnitID.Name).Value & String.Empty) Then
                            decQuanitityDownDailyGreater2 += mGetNumberDouble(drv.Cells(Quantity.Name).Value)
                        ElseIf strUnitID2 = drv.Cells(UnitID2.Name).Value & String.Empty Then
                            decQuanitityDownDailyGreater2 += mGetNumberDouble(drv.Cells(Quantity2.Name).Value)
                        End If
                    End If
                Next

                ' Example: primary unit box, secondary pc, inventory 10 box and 120 pc, one grid
                ' row with UnitID box Quantity 3 and UnitID2 pc Quantity2 36; the result is 7 box
                ' and 84 pc.
                decQuanitityRemain -= decQuanitityDownDailyGreater
                decQuanitityRemain2 -= decQuanitityDownDailyGreater2
                If strUnitID <> strUnitID2 Then
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & g.ax(736397636) & _
                                    mFormatNumber(decQuanitityRemain2, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & g.ax(736397629)
                Else
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name
                End If

                ' A configuration setting picks the reaction to a negative primary-unit remainder:
                ' one value only warns, another warns and overwrites the current row's Quantity.
                ' The secondary remainder is never checked.
                Dim configItem As EntityTier.ConfigEntity = BussinessTier.ConfigBus.GetItemByKey(g.ax(736397416))
                If configItem.Value = g.ax(736421892) Then
                    If decQuanitityRemain < 0 Then
                        SMmodule.mShowMessage(String.Empty, g.ax(736420445), g.ax(736397384), mStrCaptionMessage)

                    End If
                ElseIf configItem.Value = g.ax(736397337) Then
                    If decQuanitityRemain < 0 Then
                        SMmodule.mShowMessage(String.Empty, g.ax(736425962), g.ax(736395720), mStrCaptionMessage)
                        ' Overwrites the Quantity cell of the grid's current row, which need not
                        ' be the row whose product triggered the check.
                        Me.dgvList.CurrentRow.Cells(Quantity.Name).Value = g.ax(736420043)
                    End If
                End If
            Case g.ax(736421660)

                For Each drv As DataGridViewRow In Me.dgvList.Rows
                    If drv.Cells(ColProductID.Name).Value & String.Empty = strProductID And drv.Cells(colBranchId2.Name).Value & String.Empty = strStocksID Then
                        If strUnitID = (drv.Cells(UnitID.Name).Value & String.Empty) Then
                            decQuanitityDownDailyGreater += mGetNumberDouble(drv.Cells(Quantity.Name).Value)
                        ElseIf strUnitID = drv.Cells(UnitID2.Name).Value & String.Empty Then
                            decQuanitityDownDailyGreater += mGetNumberDouble(drv.Cells(Quantity2.Name).Value)
                        End If
                        If strUnitID2 = (drv.Cells(UnitID.Name).Value & String.Empty) Then
                            decQuanitityDownDailyGreater2 += mGetNumberDouble(drv.Cells(Quantity.Name).Value)
                        ElseIf strUnitID2 = drv.Cells(UnitID2.Name).Value & String.Empty Then
                            decQuanitityDownDailyGreater2 += mGetNumberDouble(drv.Cells(Quantity2.Name).Value)
                        End If
                    End If
                Next

                ' This mode first adds the quantity returned for the record in strIDMaster in each
                ' unit, then subtracts the grid rows. Example: inventory 10, record quantity 4,
                ' grid rows 6 gives 8.
                decQuantityInExport = BussinessTier.GlobalBus.getInQuantityByExportVendorID_UnitID(strProductID, strStocksID, strIDMaster, strUnitID)
                decQuantityInExport2 = BussinessTier.GlobalBus.getInQuantityByExportVendorID_UnitID(strProductID, strStocksID, strIDMaster, strUnitID2)
                decQuanitityRemain = decQuanitityRemain + decQuantityInExport - decQuanitityDownDailyGreater
                decQuanitityRemain2 = decQuanitityRemain2 + decQuantityInExport2 - decQuanitityDownDailyGreater2
                If strUnitID <> strUnitID2 Then
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name & g.ax(736397636) & _
                                    mFormatNumber(decQuanitityRemain2, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID2).Name & g.ax(736397629)
                Else
                    commandText = strQuantityRemain & mFormatNumber(decQuanitityRemain, mIntDigit_Quantity) & g.ax(736410673) & BussinessTier.UnitBus.GetItemByKey(strUnitID).Name
                End If

                Dim configItem2 As EntityTier.ConfigEntity = BussinessTier.ConfigBus.GetItemByKey(g.ax(736397416))
                If configItem2.Value = g.ax(736421892) Then
                    If decQuanitityRemain < 0 Then
                        SMmodule.mShowMessage(String.Empty, g.ax(736420445), g.ax(736397384), mStrCaptionMessage)

                    End If
                ElseIf configItem2.Value = g.ax(736397337) Then
                    If decQuanitityRemain < 0 Then
                        SMmodule.mShowMessage(String.Empty, g.ax(736425962), g.ax(736395720), mStrCaptionMessage)
                        Me.dgvList.CurrentRow.Cells(Quantity.Name).Value = g.ax(736420043)
                    End If
                End If
        End Select
        ' Callers get an empty string when the mode matched no case, even though inventory was
        ' fetched.
        Return commandText
    End Function

    ''' <summary>
    ''' True when the import record's detail lines contain the product. An empty table gives False,
    ''' and an exception is shown and the function then returns the default False.
    ''' </summary>
    Private Function CheckProductInImportVendorDetail(ByVal strProductID As String, ByVal strImportVendorID As String) As Boolean
        Try
            Dim listImportVendorDetail As DataTable = BussinessTier.ImportDetailBus.ListByImportID(strImportVendorID)
            If listImportVendorDetail.Rows.Count = 0 Then Return False
            ' The filter text is built by joining the product ID between two fixed strings, so the
            ' ID goes straight into the DataTable.Select expression.
            Dim rows() As DataRow = listImportVendorDetail.Select(g.ax(736395673) & strProductID & g.ax(736414343))
            If rows.Length > 0 Then Return True
            Return False
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns a column of the first detail line matching the product. No lines, no match or an
    ''' exception gives 0; later matches are ignored.
    ''' </summary>
    Private Function GetQuantityImport(ByVal strProductID As String, ByVal strImportVendorID As String) As Double
        Try
            Dim listImportVendorDetail As DataTable = BussinessTier.ImportDetailBus.ListByImportID(strImportVendorID)
            If listImportVendorDetail.Rows.Count = 0 Then Return 0
            Dim rows() As DataRow = listImportVendorDetail.Select(g.ax(736395673) & strProductID & g.ax(736414343))
            If rows.Length > 0 Then Return mGetNumberDouble(rows(0)(g.ax(736426819)))
            Return 0
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Function

    ''' <summary>
    ''' Sums a column over the export record's detail lines for the product and compares the sum
    ''' with decCurrentQuanitity. A smaller sum shows a message with the sum and limit and returns
    ''' False; otherwise True. Example: lines summing 5 against a current 8 give False, against 5
    ''' give True. Exceptions return the default False.
    ''' </summary>
    Private Function CheckProductInExportVendorDetail(ByVal strProductID As String, ByVal strExportVendorID As String, ByVal decCurrentQuanitity As Double) As Boolean
        Try
            Dim decQuantityLimit As Double = 0
            Dim decQuanitityDown As Double = 0
            Dim listExportVendorDetail As DataTable = BussinessTier.ExportVendorDetailBus.ListByExportVendorID(strExportVendorID)
            Dim rows() As DataRow = listExportVendorDetail.Select(g.ax(736395673) & strProductID & g.ax(736414343))
            Dim row As DataRow
            For Each row In rows
                decQuanitityDown += mGetNumberDouble(row(g.ax(736413753)))
            Next
            decQuantityLimit = 0
            ' decQuantityLimit is always 0 here, so the test is just stored sum against current
            ' quantity.
            If decQuanitityDown < decQuantityLimit + decCurrentQuanitity Then
                SMmodule.mShowMessage(g.ax(736395659), g.ax(736406899), g.ax(736395360) & CType(decQuanitityDown, String) & g.ax(736395489) & CType(decQuantityLimit, String), String.Empty)

                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Function

    ''' <summary>
    ''' Enter or Down moves focus forward through tab-stop controls, nested ones included, wrapping
    ''' at the end; suppressing the key stops the control from handling it too.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to the date picker's month. The record list and mode are set before the last
    ''' record of the month is loaded, so LoadInfo sees the current mode.
    ''' </summary>
    Private Sub InitializeData(ByVal sender As Object, ByVal e As EventArgs)
        Me.strIDMaster = String.Empty
        ClearData()
        Me.currentMonth = dtpCreatedDate.Value.Month
        Me.currentYear = dtpCreatedDate.Value.Year
        Me.intIndexSelected = -1
        Me.listExportVendor = ListByMonth()
        ChangeMode(Me.currentDataTableMode)
        If Me.listExportVendor.Count > 0 Then
            Dim frm As Form = Me
            mSetRightForm(frm, Me.currentModeTable)
            ' The last entry of the month's list is shown first.
            Me.intIndexSelected = Me.listExportVendor.Count - 1
            Me.LoadInfo(CType(Me.listExportVendor(Me.intIndexSelected), EntityTier.ExportVendorEntity).ID)

        Else
            ' With no records, the detail list for an empty ID is bound instead, keeping the
            ' grid's columns and binding in place.
            Me.dtbExportVendorDetail = BussinessTier.ExportVendorDetailBus.ListByExportVendorID(String.Empty)
            ' Set before DataSource so only the grid's own columns are shown.
            Me.dgvList.AutoGenerateColumns = False
            Me.dgvList.DataSource = Me.dtbExportVendorDetail

        End If
        ' Runs in both branches so the totals match what was just loaded.
        ComputeTotalInCurrentRow()

    End Sub

    ''' <summary>
    ''' Inventory for a single day, since dateFromInventory is both the start and the end date. In
    ''' the mode where computeQuantityRemain subtracts only grid rows, this method adds the Quantity
    ''' cells of grid rows with the same product and stock, whatever their unit; in any other mode
    ''' the fetched figure is returned unchanged. Example: inventory 10 and grid rows 2 and 3 give
    ''' 15.
    ''' </summary>
    Private Function GetQuantityInventory(ByVal strProductID As String, ByVal strStocksId As String, ByVal strBatchNumber As String, ByVal dateFromInventory As Date) As Double
        ' An empty product ID returns 0 without querying inventory.
        If strProductID = String.Empty Then Return 0
        Dim decQuantityDownDailyGreater As Double
        Dim decQuanitityRemain As Double = BussinessTier.GlobalBus.GetQuantityInventory(strProductID, strStocksId, strBatchNumber, dateFromInventory, dateFromInventory)
        Dim dblQuantityDownDailyGreater2 As Double = 0
        decQuantityDownDailyGreater = 0
        Dim strUnitID As String = BussinessTier.ProductBus.GetItemByKey(strProductID).UnitID
        Select Case Me.currentDataTableMode
            Case g.ax(736421666)
                For Each drvRow As DataGridViewRow In Me.dgvList.Rows
                    If (drvRow.Cells(ColProductID.Name).Value & String.Empty = strProductID And drvRow.Cells(colBranchId2.Name).Value & String.Empty = strStocksId) Then
                        decQuantityDownDailyGreater += mGetNumberDouble(drvRow.Cells(Quantity.Name).Value)

                    End If
                Next
                decQuanitityRemain += decQuantityDownDailyGreater
            Case g.ax(736421660)
                For Each drvRow As DataGridViewRow In Me.dgvList.Rows
                    If (drvRow.Cells(ColProductID.Name).Value & String.Empty = strProductID And drvRow.Cells(colBranchId2.Name).Value & String.Empty = strStocksId) Then
                        decQuantityDownDailyGreater += mGetNumberDouble(drvRow.Cells(Quantity.Name).Value)

                    End If
                Next
        End Select
        Return decQuanitityRemain
    End Function

End Class
