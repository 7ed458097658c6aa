' Builds a stock-on-hand message for one product at one location, and wires the keyboard and
' autocomplete behaviour of the direct import/export form. ShowActionDetail takes the two-unit
' inventory figure from the database for a date range. Depending on the current action mode, it
' folds in the quantities typed on the detail grid lines for the same product and location, and
' the text is then assembled from unit names. On load the form sets the month and year from the
' picker, fetches the record list, applies search mode and rights, and then shows either the last
' record or an empty detail table.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports System.Data.SqlClient
Imports SMmodule.SMmodule

Partial Public Class frmImExportDirect
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
    Dim mActionType As String
    Dim mImExportDirectID As String

    Dim mIndex As Integer
    Dim mListID As ArrayList
    Dim mTable As DataTable

    Dim mRightForm As String

#End Region

#Region "Validation"
  
    ''' <summary>
    ''' Returns an empty string when productID is empty, and also when mstrAction matches none of
    ''' the three handled modes. Otherwise it returns "current quantity" text in one or both units.
    ''' </summary>
    Private Function ShowActionDetail(ByVal productID As String, ByVal locationID As String, ByVal fromDate As Date, ByVal toDate As Date) As String

        Dim MessgeConvert As String = String.Empty

        Dim str As String = "Số lượng hiện tại: "

        If productID = String.Empty Then Return MessgeConvert

        Dim row As DataRow = GlobalBus.getQuantityInventory_2Unit(productID, locationID, String.Empty, fromDate, toDate)

        Dim Quantity1 As Double = 0
        Dim Quantity2 As Double = 0

        ' A DBNull column leaves that unit's quantity at zero instead of failing the conversion.
        If Not IsDBNull(row.Item(QUANTITY_UNIT1)) Then
            Quantity1 = row.Item(QUANTITY_UNIT1)
        End If

        If Not IsDBNull(row.Item(QUANTITY_UNIT2)) Then
            Quantity2 = row.Item(QUANTITY_UNIT2)
        End If

        Dim in_QUANTITY_UNIT1 As Double = 0
        Dim in_QUANTITY_UNIT2 As Double = 0

        Dim out_QUANTITY_UNIT1 As Double = 0
        Dim out_QUANTITY_UNIT2 As Double = 0

        Dim unit1ID As String = String.Empty
        Dim unit2ID As String = String.Empty

        Dim Entity As ProductEntity = ProductBus.GetItemByKey(productID)

        ' Lấy đơn vị từ sản phẩm
        'get units ID
        unit1ID = Entity.UnitID
        ' When the product's two unit IDs are equal, each message branch prints only Quantity1
        ' with one unit name.
        unit2ID = Entity.UnitID2

        Select Case mstrAction
            Case LOCATION_IN
                If unit1ID <> unit2ID Then
                    MessgeConvert = str & _
                                    mFormatNumber(Quantity1, mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name & " và " & _
                                    mFormatNumber(Quantity2, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit2ID).Name & "." & _
                                    CONVERT_ENDLINE
                Else
                    MessgeConvert = str & mFormatNumber(Quantity1, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name
                End If
            ' Each detail grid line with the same product and store adds to the out totals, and
            ' those totals are then added onto the stored figure. Example: the database gives 10
            ' boxes and the grid has a line of 3 boxes, so the message shows 13 boxes.
            Case LOCATION_OUT

                For Each row_i As DataGridViewRow In dgDetail.Rows
                    ' Appending String.Empty makes a cell holding Nothing compare as an empty
                    ' string. Because And does not short-circuit, both cells are read for every
                    ' row.
                    If (row_i.Cells(colProductID.Name).Value & String.Empty = productID And row_i.Cells(colStoreID.Name).Value & String.Empty = locationID) Then
                        ' If/ElseIf lets a line add to a unit total at most once, and colUnit
                        ' takes priority over colUnit2. Example: unit1 is box, unit2 is piece, and
                        ' a line holds 3 box and 36 piece, so out1 gains 3 and out2 gains 36.
                        If (unit1ID = row_i.Cells(colUnit.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT1 = out_QUANTITY_UNIT1 + mGetNumberDouble(row_i.Cells(colQuantity.Name).Value)
                        ElseIf (unit1ID = row_i.Cells(colUnit2.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT1 = out_QUANTITY_UNIT1 + mGetNumberDouble(row_i.Cells(colQuantity2.Name).Value)
                        End If

                        If (unit2ID = row_i.Cells(colUnit.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT2 = out_QUANTITY_UNIT2 + mGetNumberDouble(row_i.Cells(colQuantity.Name).Value)
                        ElseIf (unit2ID = row_i.Cells(colUnit2.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT2 = out_QUANTITY_UNIT2 + mGetNumberDouble(row_i.Cells(colQuantity2.Name).Value)
                        End If

                    End If
                Next

                Quantity1 = Quantity1 + out_QUANTITY_UNIT1
                Quantity2 = Quantity2 + out_QUANTITY_UNIT2

                If unit1ID <> unit2ID Then
                    MessgeConvert = str & _
                                    mFormatNumber(Quantity1, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name & " và " & _
                                    mFormatNumber(Quantity2, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit2ID).Name & "." & _
                                    CONVERT_ENDLINE
                Else
                    MessgeConvert = str & mFormatNumber(Quantity1, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name
                End If

            ' The grid lines are summed as for LOCATION_OUT. The quantity already recorded under
            ' record mstrID for each unit is then subtracted. Example: a stored 10, a recorded
            ' in-quantity of 4 and grid lines of 3 give 10 - 4 + 3 = 9.
            Case LOCATION_OUTINTERNAL

                For Each row_i As DataGridViewRow In dgDetail.Rows
                    If (row_i.Cells(colProductID.Name).Value & String.Empty = productID And row_i.Cells(colStoreID.Name).Value & String.Empty = locationID) Then
                        If (unit1ID = row_i.Cells(colUnit.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT1 = out_QUANTITY_UNIT1 + mGetNumberDouble(row_i.Cells(colQuantity.Name).Value)
                        ElseIf (unit1ID = row_i.Cells(colUnit2.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT1 = out_QUANTITY_UNIT1 + mGetNumberDouble(row_i.Cells(colQuantity2.Name).Value)
                        End If

                        If (unit2ID = row_i.Cells(colUnit.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT2 = out_QUANTITY_UNIT2 + mGetNumberDouble(row_i.Cells(colQuantity.Name).Value)
                        ElseIf (unit2ID = row_i.Cells(colUnit2.Name).Value & String.Empty) Then
                            out_QUANTITY_UNIT2 = out_QUANTITY_UNIT2 + mGetNumberDouble(row_i.Cells(colQuantity2.Name).Value)
                        End If

                    End If
                Next

                ' Called once per unit ID. When both units are the same, the same in-quantity is
                ' fetched twice.
                in_QUANTITY_UNIT1 = BussinessTier.GlobalBus.getInQuantityByImportID_UnitID(productID, locationID, mstrID, unit1ID)
                in_QUANTITY_UNIT2 = BussinessTier.GlobalBus.getInQuantityByImportID_UnitID(productID, locationID, mstrID, unit2ID)

                Quantity1 = Quantity1 - in_QUANTITY_UNIT1 + out_QUANTITY_UNIT1
                Quantity2 = Quantity2 - in_QUANTITY_UNIT2 + out_QUANTITY_UNIT2

                If unit1ID <> unit2ID Then
                    MessgeConvert = str & _
                                    mFormatNumber(Quantity1, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name & " và " & _
                                    mFormatNumber(Quantity2, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit2ID).Name & "." & _
                                    CONVERT_ENDLINE
                Else
                    MessgeConvert = str & mFormatNumber(Quantity1, SMmodule.mIntDigit_Quantity) & CONVERT_SPACE & _
                                    UnitBus.GetItemByKey(unit1ID).Name
                End If
        End Select

        Return MessgeConvert
    End Function

#End Region

    ''' <summary>
    ''' Enter or Down is swallowed and focus moves forward to the next tab-stop control, searching
    ''' nested containers and wrapping around at the end.
    ''' </summary>
    Private Sub frmImExportDirect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub frmImExportDirect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mstrID is cleared before LoadData, so nothing on load is tied to a previously shown
        ' record.
        mstrID = String.Empty
        LoadData()

        mintMonth = dtpMonth.Value.Month
        mintYear = dtpMonth.Value.Year

        ' The index stays at -1 until the record list is known. It then points at the last entry,
        ' or stays at -1 when the list is empty.
        mintidx = -1
        mobjArray = ListID()
        DoKeySearchChanging(mstrAction)
        mSetRightForm(Me, mRightForm)

        If mobjArray.Count > 0 Then
            mintidx = mobjArray.Count - 1
            ' The record at the last list position is shown first, and its ID is read after
            ' casting the item to ImExportDirectEntity.
            LoadInfo(CType(mobjArray.Item(mintidx), ImExportDirectEntity).ID)
        Else
            ' With no records, the grid is still bound to a detail table fetched for an empty ID.
            ' AutoGenerateColumns is turned off first so the designer's columns are kept rather
            ' than rebuilt from the table.
            mdtbData = ImExportDirectDetailBus.ListByImExportDirectID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mdtbData
        End If

        LoadHotKey()
    End Sub

    Private Sub LoadTemplate()
    End Sub

    ''' <summary>
    ''' Enter moves focus like the form handler, but Down is not handled here. F5 calls
    ''' LoadTemplate, whose body is empty.
    ''' </summary>
    Private Sub textBox_REF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.F5 Then
            LoadTemplate()
        End If
    End Sub

    Private Sub btnPopupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub LoadProduct(ByVal productID As String)
    End Sub

    ''' <summary>
    ''' Adds each product's ID to col and its name to col2 in the same order, so the two collections
    ''' stay parallel. An item that is not a ProductEntity would throw on the For Each cast.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim list As ArrayList = New ArrayList()
        list = ProductBus.GetListArr()
        Dim item As ProductEntity
        For Each item In list
            col.Add(item.ID)
            col2.Add(item.Name)
        Next
    End Sub

    ' Hàm cho gợi ý
    Private Sub dataGridView_ProductList_EditingControlShowing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDetail.EditingControlShowing
        ' The column is taken from the current cell, because this event fires for whichever cell
        ' has just started editing.
        Dim colname As String = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name

        ' Product ID cells suggest from SMmodule.DataCollection, and product name cells suggest
        ' from DataCollectionByName.
        If colname.Equals(IMEP_PRODUCTID) = True Then
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If Not txt Is Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.Suggest
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource
                txt.AutoCompleteCustomSource = SMmodule.DataCollection
            End If
        ElseIf colname.Equals(IMEP_PRODUCTNAME) = True Then
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If Not txt Is Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.Suggest
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource
                txt.AutoCompleteCustomSource = SMmodule.DataCollectionByName
            End If
        Else
            ' The grid can reuse one TextBox editor for different columns, so autocomplete is
            ' switched off here to keep product suggestions from appearing in other columns.
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If Not txt Is Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub

End Class
