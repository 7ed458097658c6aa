' Works out and shows the stock left for the product and colour picked in the inner-export detail
' grid, adds blank rows to two backing tables, and moves focus on Enter or Down. mLoadLabelInfo
' reads the current row of dgvInnerExportDetail and builds a period from the first of the month in
' txtInnerExportMonth up to that date. It passes product and colour to mGeneralLabelQuantity,
' whose text ends up in lblInfo. Both quantity functions start from a two-unit inventory row
' fetched through GlobalBus. Depending on mStrLoadType, they then subtract what is already typed
' into a grid and, for SPH, add back what the saved export mStrInnerExportID already holds.
' mStrLoadType, mStrInnerExportID and mintYear must be set before these run, because they choose
' the branch, the saved document and the year of the period.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports System.Drawing.Printing

Imports EntityTier
Imports BussinessTier
Imports SMmodule

Partial Public Class frmInnerExport2

#Region "Private variables - Khai bao bien"
    ''' <summary>
    ''' Selects the branch in both quantity functions: "PHK", "XPH" or "SPH". Any other value makes
    ''' them return an empty string.
    ''' </summary>
    Dim mStrLoadType As String
    ''' <summary>
    ''' Key of the saved inner export, passed to GlobalBus only in the SPH branch to fetch the
    ''' quantities this document already records per unit.
    ''' </summary>
    Dim mStrInnerExportID As String
    ''' <summary>
    ''' Year used for the first day of the stock period; the month comes from txtInnerExportMonth.
    ''' </summary>
    Dim mintYear As Integer
    ''' <summary>
    ''' Table that mAddRow_Excel_OldBox appends to. It must be assigned before that call, otherwise
    ''' the add throws and the error is shown through mShowException.
    ''' </summary>
    Dim dtbExcel_OldBox As DataTable
    ''' <summary>
    ''' Table that mAddRow_Excel_Accessory appends to before refreshing dgvInnerExportDetail; it
    ''' must be assigned first.
    ''' </summary>
    Dim dtbExcel_Accessory As DataTable

#End Region

#Region "Constructors - Cac ham khoi tao"
#End Region

#Region "Destructors - Cac ham huy"
#End Region

#Region "Private methods - Cac ham rieng"
    ''' <summary>
    ''' Refreshes lblInfo for the current cell of dgvInnerExportDetail. Only the four product and
    ''' old-box quantity columns produce product and stock text; any other column, or a blank cell,
    ''' restores mStrDefaultInfo.
    ''' </summary>
    Private Sub mLoadLabelInfo(ByVal iStrControlName As String)
        Dim intAccessoryQty_OldIndex As Integer
        Dim dbl1_OldQuantity, dbl2_OldQuantity As Double
        Dim objProduct As Object
        Dim strProduct, strInfo, strQuantity, ProductID, ProductName, NewColID, NewColName, ColName2 As String
        Dim dtmFromDate, dtmToDate As DateTime
        Try
            strProduct = String.Empty
            ProductName = String.Empty
            ColName2 = String.Empty
            NewColName = String.Empty
            strInfo = String.Empty
            strQuantity = String.Empty
            dbl2_OldQuantity = 0
            dbl1_OldQuantity = 0

            ' Concatenating String.Empty turns a Nothing cell value into an empty string, so the
            ' comparisons below work on blank rows.
            ProductID = dgvInnerExportDetail.CurrentRow.Cells(clmProductID2.Name).Value & String.Empty
            NewColID = dgvInnerExportDetail.CurrentRow.Cells(clmNewColID.Name).Value & String.Empty
            strProduct = dgvInnerExportDetail.CurrentCell.Value & String.Empty
            intAccessoryQty_OldIndex = dgvInnerExportDetail.CurrentCell.ColumnIndex

            ' Exit Try skips the column check, so a blank cell always shows the default text
            ' whatever the column.
            If strProduct.Trim = String.Empty Then
                lblInfo.Text = mStrDefaultInfo
                Exit Try
            End If

            ' Both sides are lower-cased, so iStrControlName matches a column name regardless of
            ' letter case.
            Select Case iStrControlName.ToLower
                Case clmProductName2.Name.ToLower, clmProductID2.Name.ToLower, clmAccessoryQty_OldBox1.Name.ToLower, clmAccessoryQty_OldBox2.Name.ToLower
                    ' If the product is not found, strInfo stays empty. mGeneralLabelQuantity then
                    ' also returns empty, so only empty pieces reach mGetTextForLabelInfo.
                    objProduct = ProductBus.GetItemByKey(ProductID)
                    If Not objProduct Is Nothing Then
                        strInfo = CType(objProduct, ProductEntity).ID & " - " & CType(objProduct, ProductEntity).Name
                    End If

                    ' The month comes from the parsed text and the year from mintYear. For
                    ' example, text that parses to day 20 of month 5 gives a period from day 1 of
                    ' month 5 of mintYear to that parsed date. Text that is not a date throws here
                    ' and is caught below.
                    dtmFromDate = New Date(mintYear, CType(txtInnerExportMonth.Text, Date).Month, 1)
                    dtmToDate = CType(txtInnerExportMonth.Text, Date)

                    ' Stock is only looked up when both product and colour are present; otherwise
                    ' strQuantity stays empty.
                    If ProductID <> String.Empty And NewColID <> String.Empty Then
                        strQuantity = mGeneralLabelQuantity(ProductID, NewColID, dtmFromDate, dtmToDate)
                    End If

                    lblInfo.Text = mGetTextForLabelInfo(lblInfo, strInfo, strQuantity)
                    Exit Try
                Case Else
                    lblInfo.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            ' mGeneralLabelQuantity has no handler of its own, so failed lookups or conversions
            ' inside it also land here.
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both branches do the same thing, so a new empty row is appended whether or not the table
    ''' already has rows, and dgvOldBoxExportList is then repainted.
    ''' </summary>
    Private Sub mAddRow_Excel_OldBox()
        Try
            If dtbExcel_OldBox.Rows.Count = 0 Then
                Call dtbExcel_OldBox.Rows.Add(dtbExcel_OldBox.NewRow)
                dgvOldBoxExportList.Refresh()
            Else
                Call dtbExcel_OldBox.Rows.Add(dtbExcel_OldBox.NewRow)
                dgvOldBoxExportList.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one empty row to dtbExcel_Accessory in either case, then repaints
    ''' dgvInnerExportDetail.
    ''' </summary>
    Private Sub mAddRow_Excel_Accessory()
        Try
            If dtbExcel_Accessory.Rows.Count = 0 Then
                Call dtbExcel_Accessory.Rows.Add(dtbExcel_Accessory.NewRow)
                dgvInnerExportDetail.Refresh()
            Else
                Call dtbExcel_Accessory.Rows.Add(dtbExcel_Accessory.NewRow)
                dgvInnerExportDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stock text for one product and colour over the given period, adjusted for what
    ''' is typed into dgvInnerExportDetail. It returns an empty string when the product ID is empty,
    ''' the product is not found, or mStrLoadType is none of the three handled values.
    ''' </summary>
    Private Function mGeneralLabelQuantity(ByVal iStrProductID As String, ByVal iStrColID As String, ByVal iDtmFromDate As DateTime, ByVal iDtmToDate As DateTime) As String
        Dim startRowCellsID As Double
        Dim startRowCellsNum As Double
        Dim dgrRow As DataGridViewRow
        Dim drowQty As DataRow
        Dim dbl1_OriginalQty As Double
        Dim dbl2_OriginalQty As Double
        Dim dbl1_ProductImportPrice As Double
        Dim dbl2_ProductImportPrice As Double
        Dim objProduct As ProductEntity
        Dim strInfo As String = String.Empty
        ' Literal prefix placed at the start of every non-empty result.
        Dim mStrToday As String = "label_Today"
        If iStrProductID = String.Empty Then Return strInfo

        ' Item 0 is read as the quantity in the product's first unit and item 1 as the quantity in
        ' its second unit. DBNull in either counts as 0.
        drowQty = GlobalBus.getQuantityInventory_2Unit(iStrProductID, iStrColID, String.Empty, iDtmFromDate, iDtmToDate)

        dbl1_OriginalQty = 0
        dbl2_OriginalQty = 0
        If Not IsDBNull(drowQty.Item(0)) Then dbl1_OriginalQty = drowQty.Item(0)
        If Not IsDBNull(drowQty.Item(1)) Then dbl2_OriginalQty = drowQty.Item(1)

        dbl1_ProductImportPrice = 0
        dbl2_ProductImportPrice = 0
        ' startRowCellsID sums grid quantities in the first unit and startRowCellsNum sums them in
        ' the second. dbl1_ProductImportPrice and dbl2_ProductImportPrice are filled only in the
        ' SPH branch.
        startRowCellsID = 0
        startRowCellsNum = 0

        Dim strUnitID1 As String = String.Empty
        Dim strUnitID2 As String = String.Empty
        objProduct = ProductBus.GetItemByKey(iStrProductID)
        If objProduct Is Nothing Then Return strInfo
        strUnitID1 = objProduct.UnitID
        strUnitID2 = objProduct.UnitID2

        Select Case mStrLoadType
            ' PHK shows the fetched inventory as it is, with no grid adjustment.
            Case "PHK"
                ' With two different units, both amounts are shown with their unit names and a
                ' closing period; with a single unit, only the first amount is shown.
                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

            ' XPH subtracts everything already typed into the detail grid for this product and
            ' colour from the fetched stock.
            Case "XPH" 'Dau ky + nhap - xuat = ton
                'Tinh toan so luong sp tai chi tiet - khi chon cac gia tri: San pham + mau sac
                For Each dgrRow In dgvInnerExportDetail.Rows
                    ' A row counts only when both product and colour match; rows for the same
                    ' product in another colour are ignored.
                    If (dgrRow.Cells(clmProductID2.Name).Value & String.Empty = iStrProductID) And (dgrRow.Cells(clmNewColID.Name).Value & String.Empty = iStrColID) Then
                        ' The old-box unit is checked first. If it equals the first unit, that
                        ' row's new-box quantity is not added to the first-unit sum, even if the
                        ' new-box unit matches too.
                        If strUnitID1 = dgrRow.Cells(clmAccessoryUnit_OldBox.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_OldBox1.Name).Value)
                        ElseIf strUnitID1 = dgrRow.Cells(clmAccessoryUnit_NewBox.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_NewBox1.Name).Value)
                        End If

                        ' The second unit is matched on its own. When both units are the same ID,
                        ' each matching quantity goes into both sums, but only the first sum is
                        ' displayed.
                        If strUnitID2 = dgrRow.Cells(clmAccessoryUnit_OldBox.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_OldBox1.Name).Value)
                        ElseIf strUnitID2 = dgrRow.Cells(clmAccessoryUnit_NewBox.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_NewBox1.Name).Value)
                        End If
                    End If
                Next

                ' Example: stock of 100 in the first unit, with grid rows of 10 and 5 in that
                ' unit, shows 85. If the grid exceeds stock, a negative figure is shown as
                ' computed.
                dbl1_OriginalQty -= startRowCellsID
                dbl2_OriginalQty -= startRowCellsNum

                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

            ' SPH shows stock plus the quantity this saved document already records in each unit,
            ' minus what the grid now holds. Example: stock 80, recorded 20, grid 15 shows 85.
            Case "SPH" ' neu cong phat sinh > cac dong da chon, thi tinh so phat sinh > chi tiet. Neu ngc lai, cong so phat sinh Bang chi tiet va cac dong trong luoi
                'Tinh toan so luong box in và phat sinh khac trong khung chi tiet vao
                For Each dgrRow In dgvInnerExportDetail.Rows
                    If (dgrRow.Cells(clmProductID2.Name).Value & String.Empty = iStrProductID) And (dgrRow.Cells(clmNewColID.Name).Value & String.Empty = iStrColID) Then
                        If strUnitID1 = dgrRow.Cells(clmAccessoryUnit_OldBox.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_OldBox1.Name).Value)
                        ElseIf strUnitID1 = dgrRow.Cells(clmAccessoryUnit_NewBox.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_NewBox1.Name).Value)
                        End If

                        If strUnitID2 = dgrRow.Cells(clmAccessoryUnit_OldBox.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_OldBox1.Name).Value)
                        ElseIf strUnitID2 = dgrRow.Cells(clmAccessoryUnit_NewBox.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmAccessoryQty_NewBox1.Name).Value)
                        End If
                    End If
                Next

                ' Fetched once per unit; when both unit IDs are equal, the same figure is fetched
                ' twice.
                dbl1_ProductImportPrice = GlobalBus.getOutQuantityByInnerExportID_UnitID(iStrProductID, iStrColID, mStrInnerExportID, strUnitID1)
                dbl2_ProductImportPrice = GlobalBus.getOutQuantityByInnerExportID_UnitID(iStrProductID, iStrColID, mStrInnerExportID, strUnitID2)
                dbl1_OriginalQty = dbl1_OriginalQty + dbl1_ProductImportPrice - startRowCellsID
                dbl2_OriginalQty = dbl2_OriginalQty + dbl2_ProductImportPrice - startRowCellsNum

                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

        End Select
        ' Any mStrLoadType other than PHK, XPH or SPH reaches here with strInfo still empty.
        Return strInfo
    End Function

    ''' <summary>
    ''' Same calculation as mGeneralLabelQuantity, but the quantities subtracted come from
    ''' dgvOldBoxExportList and its own product, colour, unit and quantity columns.
    ''' </summary>
    Private Function mGeneralLabelQuantity_NewBox(ByVal iStrProductID As String, ByVal iStrColID As String, ByVal iDtmFromDate As DateTime, ByVal iDtmToDate As DateTime) As String
        Dim startRowCellsID As Double
        Dim startRowCellsNum As Double
        Dim dgrRow As DataGridViewRow
        Dim drowQty As DataRow
        Dim dbl1_OriginalQty As Double
        Dim dbl2_OriginalQty As Double
        Dim dbl1_ProductImportPrice As Double
        Dim dbl2_ProductImportPrice As Double
        Dim objProduct As ProductEntity
        Dim strInfo As String = String.Empty
        Dim mStrToday As String = "label_Today"
        If iStrProductID = String.Empty Then Return strInfo

        drowQty = GlobalBus.getQuantityInventory_2Unit(iStrProductID, iStrColID, String.Empty, iDtmFromDate, iDtmToDate)

        dbl1_OriginalQty = 0
        dbl2_OriginalQty = 0
        If Not IsDBNull(drowQty.Item(0)) Then dbl1_OriginalQty = drowQty.Item(0)
        If Not IsDBNull(drowQty.Item(1)) Then dbl2_OriginalQty = drowQty.Item(1)

        dbl1_ProductImportPrice = 0
        dbl2_ProductImportPrice = 0
        startRowCellsID = 0
        startRowCellsNum = 0

        Dim strUnitID1 As String = String.Empty
        Dim strUnitID2 As String = String.Empty
        objProduct = ProductBus.GetItemByKey(iStrProductID)
        strUnitID1 = objProduct.UnitID
        strUnitID2 = objProduct.UnitID2

        Select Case mStrLoadType
            Case "PHK"
                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

            Case "XPH" 'Dau ky + nhap - xuat = ton
                ' Within each matching row, clmUnitID with clmQuantity is tried before clmUnitID2
                ' with clmQuantity2, so one row adds at most one of its two quantities to each
                ' sum.
                For Each dgrRow In dgvOldBoxExportList.Rows
                    If (dgrRow.Cells(clmProductID.Name).Value & String.Empty = iStrProductID) And (dgrRow.Cells(clmColID.Name).Value & String.Empty = iStrColID) Then
                        If strUnitID1 = dgrRow.Cells(clmUnitID.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmQuantity.Name).Value)
                        ElseIf strUnitID1 = dgrRow.Cells(clmUnitID2.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmQuantity2.Name).Value)
                        End If

                        If strUnitID2 = dgrRow.Cells(clmUnitID.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmQuantity.Name).Value)
                        ElseIf strUnitID2 = dgrRow.Cells(clmUnitID2.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmQuantity2.Name).Value)
                        End If
                    End If
                Next

                ' Example: stock of 40 in the second unit with list rows of 12 in that unit shows
                ' 28 for it.
                dbl1_OriginalQty -= startRowCellsID
                dbl2_OriginalQty -= startRowCellsNum

                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

            Case "SPH" ' neu cong phat sinh > cac dong da chon, thi tinh so phat sinh > chi tiet. Neu ngc lai, cong so phat sinh Bang chi tiet va cac dong trong luoi
                ' Same matching as the XPH branch above; the difference is the saved-document
                ' quantities added below.
                For Each dgrRow In dgvOldBoxExportList.Rows
                    If (dgrRow.Cells(clmProductID.Name).Value & String.Empty = iStrProductID) And (dgrRow.Cells(clmColID.Name).Value & String.Empty = iStrColID) Then
                        If strUnitID1 = dgrRow.Cells(clmUnitID.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmQuantity.Name).Value)
                        ElseIf strUnitID1 = dgrRow.Cells(clmUnitID2.Name).Value & String.Empty Then
                            startRowCellsID += mGetNumberDouble(dgrRow.Cells(clmQuantity2.Name).Value)
                        End If

                        If strUnitID2 = dgrRow.Cells(clmUnitID.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmQuantity.Name).Value)
                        ElseIf strUnitID2 = dgrRow.Cells(clmUnitID2.Name).Value & String.Empty Then
                            startRowCellsNum += mGetNumberDouble(dgrRow.Cells(clmQuantity2.Name).Value)
                        End If
                    End If
                Next

                dbl1_ProductImportPrice = GlobalBus.getOutQuantityByInnerExportID_UnitID(iStrProductID, iStrColID, mStrInnerExportID, strUnitID1)
                dbl2_ProductImportPrice = GlobalBus.getOutQuantityByInnerExportID_UnitID(iStrProductID, iStrColID, mStrInnerExportID, strUnitID2)
                ' Example: stock 50, already recorded under mStrInnerExportID 10, list rows 25
                ' gives 35 for the first unit.
                dbl1_OriginalQty = dbl1_OriginalQty + dbl1_ProductImportPrice - startRowCellsID
                dbl2_OriginalQty = dbl2_OriginalQty + dbl2_ProductImportPrice - startRowCellsNum

                If strUnitID1 <> strUnitID2 Then
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name & " " & mFormatNumber(dbl2_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID2).Name & "."
                Else
                    strInfo = mStrToday & mFormatNumber(dbl1_OriginalQty, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strUnitID1).Name
                End If

        End Select
        Return strInfo
    End Function

    ''' <summary>
    ''' Moves focus forward on Enter or Down, like Tab.
    ''' </summary>
    Private Sub mSetHotKey(ByVal e As System.Object, ByVal es As System.Windows.Forms.KeyEventArgs)
        If es.KeyCode = Keys.Enter Or es.KeyCode = Keys.Down Then
            ' Suppressing the key keeps the focused control from handling Enter or Down itself
            ' before focus moves.
            es.SuppressKeyPress = True
            ' Arguments: move forward, stop only on tab-stop controls, include nested containers,
            ' and wrap from the last control back to the first.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

#End Region

End Class
