' Handles edits in the detail grid of an internal export form. When a cell changes, its column
' name is sent to one dispatcher that checks the typed value against business lookups and opens a
' chooser dialog when the value is not found. It then fills the dependent cells, recalculates
' converted quantity, amount or price, and refreshes detail and footer figures. All work is done
' on the grid's current row, and objCallingOption is passed to every chooser. Two paint handlers
' merge a header band over the same two columns in the detail and footer grids.
Imports System.Data
Imports EntityTier
Imports BussinessTier
Imports SM = SMmodule.SMmodule

Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed unchanged to each chooser dialog; when it equals "Table" the load handler adds no
    ''' starter row.
    ''' </summary>
    Private objCallingOption As String
    ''' <summary>
    ''' Row source checked on load; a blank detail row is added only when it holds no rows.
    ''' </summary>
    Private dtbDetails As DataTable

#Region "----------------------------Form Event----------------------------"
    ''' <summary>
    ''' Adds a single empty detail row so entry can start, but only outside "Table" mode and only
    ''' when the table is empty.
    ''' </summary>
    Private Sub frmInnerExport_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If (objCallingOption = "Table") Then Exit Sub
        Dim intRowCount As Integer = dtbDetails.Rows.Count
        If intRowCount <> 0 Then Return
        AddNewRowDetails()
    End Sub
#End Region

#Region "Usercontrol Event"
    ''' <summary>
    ''' Only the column name is passed on, because ProcessGridDetail reads the row from
    ''' dgrDetails.CurrentRow rather than e.RowIndex, so the changed cell is assumed to be in the
    ''' current row. Setting a cell's Value raises this event again, so writes made by the
    ''' dispatcher re-enter it: for example, setting the unit cell in the product branch runs the
    ''' unit branch for the same row.
    ''' </summary>
    Private Sub dgrDetails_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgrDetails.CellValueChanged
        Try
            Dim ColumnName = dgrDetails.Columns(e.ColumnIndex).Name
            ProcessGridDetail(ColumnName)
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the lowercased column name so matching ignores case; a column with no case
    ''' falls through and nothing happens. Each branch ends by refreshing footer totals, except the
    ''' early exits for blank input.
    ''' </summary>
    Private Sub ProcessGridDetail(ByVal strColumnName As String)
        Try
            Dim strStoreID As String
            Dim strProductID As String
            Dim intProductQuantity As Double = 0
            Dim intQuantity2 As Double = 0
            Dim drwSelected As DataGridViewRow = dgrDetails.CurrentRow
            Select Case strColumnName.ToLower()
                Case colProductID.Name.ToLower()
                    ' when ProductID "KeyDown, Validate"
                    strProductID = drwSelected.Cells(strColumnName).Value & String.Empty

                    ' A blank product returns at once and leaves every other cell and the totals
                    ' as they were.
                    If strProductID.Trim = String.Empty Then Return

                    Dim objProductEntity As ProductEntity
                    Dim objProductChoice As frmProductChoice
                    '' Kieểm tra tồn tại ItemID đó không?
                    objProductEntity = ProductBus.GetItemByKey(strProductID)
                    ' An unknown product opens the product chooser, seeded with the typed text;
                    ' its retProductID replaces what was typed.
                    If objProductEntity Is Nothing Then
                        objProductChoice = New frmProductChoice(objCallingOption, strProductID)
                        SM.mShowFromDialog(objProductChoice)
                        strProductID = objProductChoice.retProductID
                        ' No product came back, so the product-related cells and the store are
                        ' cleared. Price, quantities and amount are kept, and Exit Select skips
                        ' the fill-in below.
                        If strProductID = String.Empty Then
                            drwSelected.Cells(strColumnName).Value = strProductID
                            drwSelected.Cells(colProductName.Name).Value = String.Empty
                            drwSelected.Cells(colUnitID.Name).Value = String.Empty
                            drwSelected.Cells(colUnitID2.Name).Value = String.Empty
                            drwSelected.Cells(colSpecification.Name).Value = String.Empty
                            drwSelected.Cells(colStoreID.Name).Value = String.Empty
                            Exit Select
                        End If
                    End If
                    ' Looked up again so the same fill-in code serves both a typed id that was
                    ' found and an id returned by the chooser.
                    objProductEntity = ProductBus.GetItemByKey(strProductID)
                    drwSelected.Cells(strColumnName).Value = objProductEntity.ID
                    ' The spec is added in parentheses only when it is not empty: Name "Bolt" with
                    ' Spec "M6" gives "Bolt (M6)".
                    drwSelected.Cells(colProductName.Name).Value = objProductEntity.Name & IIf(objProductEntity.Spec <> String.Empty, " (" & objProductEntity.Spec & ")", String.Empty)
                    drwSelected.Cells(colUnitID.Name).Value = objProductEntity.UnitOut
                    drwSelected.Cells(colSpecification.Name).Value = objProductEntity.Spec
                    ' The price starts from the product's BuyPrice, formatted to the price digit
                    ' count.
                    drwSelected.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(objProductEntity.BuyPrice, SM.mIntDigit_Price)
                    ' With a single unit the second-unit cell stays blank. Otherwise it holds
                    ' whichever unit is not the output unit: UnitID "BOX", UnitID2 "PCS", UnitOut
                    ' "BOX" gives "PCS".
                    If objProductEntity.UnitID = objProductEntity.UnitID2 Then
                        drwSelected.Cells(colUnitID2.Name).Value = String.Empty
                    ElseIf objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        drwSelected.Cells(colUnitID2.Name).Value = IIf(objProductEntity.UnitID = objProductEntity.UnitOut, objProductEntity.UnitID2, objProductEntity.UnitID)
                        ' Converts the order quantity from the first unit to the second, using the
                        ' from-date text and an empty code, and stores the result in the quantity
                        ' cell.
                        Dim quantity2 = SM.mGetConvertionQuantity(objProductEntity.ID, String.Empty, SM.mGetNumberDouble(drwSelected.Cells(colOrderQuantity.Name).Value), drwSelected.Cells(colUnitID.Name).Value, drwSelected.Cells(colUnitID2.Name).Value, dtpFromDate.Text)
                        drwSelected.Cells(colQuantity.Name).Value = SM.mFormatNumber(quantity2, SM.mIntDigit_Quantity)
                    End If
                    ' The store always resets to the default SM.mStoreID after a product is
                    ' chosen, replacing any store typed earlier.
                    drwSelected.Cells(colStoreID.Name).Value = SM.mStoreID
                    '' Update Grid Details
                    UpdateGridDetail(drwSelected.Cells(colStoreID.Name).Value & String.Empty, objProductEntity.ID, drwSelected)
                    ProcessGridFooter()
                    ' Rows after the first copy group, customer and import/export id from row 0,
                    ' so all lines carry the first row's values; row 0 keeps its own.
                    If (drwSelected.Index > 0) Then
                        drwSelected.Cells(colProductGroupID.Name).Value = dgrDetails.Rows(0).Cells(colProductGroupID.Name).Value & String.Empty
                        drwSelected.Cells(colCustomerID.Name).Value = dgrDetails.Rows(0).Cells(colCustomerID.Name).Value & String.Empty
                        drwSelected.Cells(colImportExportID.Name).Value = dgrDetails.Rows(0).Cells(colImportExportID.Name).Value & String.Empty
                    End If

                Case colStoreID.Name.ToLower()
                    '' When StoreID "KeyDown, Validate"
                    strStoreID = drwSelected.Cells(strColumnName).Value & String.Empty
                    If strStoreID.Trim = String.Empty Then Return
                    ' An unknown store opens the store chooser, and its result is written even
                    ' when empty. A known store is stored uppercased.
                    If Not StoreBus.isExist(strStoreID.ToUpper) Then
                        Dim objStoreChoice As frmStoreChoice
                        objStoreChoice = New frmStoreChoice(objCallingOption)
                        SM.mShowFromDialog(objStoreChoice)
                        strStoreID = objStoreChoice.retStoreID
                        drwSelected.Cells(strColumnName).Value = strStoreID
                    Else
                        drwSelected.Cells(strColumnName).Value = strStoreID.ToUpper()
                    End If

                    '' Update Grid Details
                    UpdateGridDetail(drwSelected.Cells(colStoreID.Name).Value & String.Empty, drwSelected.Cells(colProductID.Name).Value & String.Empty, drwSelected)
                ' Without a product there are no valid units, so both unit cells are cleared.
                Case colUnitID.Name.ToLower()
                    '' When UnitID "KeyDown, Validate"
                    If drwSelected.Cells(colProductID.Name).Value & String.Empty = String.Empty Then
                        drwSelected.Cells(colUnitID.Name).Value = String.Empty
                        drwSelected.Cells(colUnitID2.Name).Value = String.Empty
                        Exit Select
                    End If

                    If drwSelected.Cells(colProductID.Name).Value & String.Empty = String.Empty Then Exit Select

                    Dim objProductEntity As ProductEntity
                    '' Kieểm tra tồn tại ItemID đó không?
                    objProductEntity = ProductBus.GetItemByKey(drwSelected.Cells(colProductID.Name).Value & String.Empty)
                    Dim strUnitID As String = drwSelected.Cells(colUnitID.Name).Value & String.Empty
                    ' Uppercased before it is compared with the product's two units.
                    strUnitID = strUnitID.ToString.ToUpper
                    ' The typed unit is accepted only if it matches either product unit. Otherwise
                    ' a unit chooser scoped to this product's id supplies the value.
                    If objProductEntity.UnitID <> strUnitID And objProductEntity.UnitID2 <> strUnitID Then
                        Dim objUnitChoice As New frmUnitChoice(objCallingOption, objProductEntity.ID)
                        SM.mShowFromDialog(objUnitChoice)
                        strUnitID = objUnitChoice.retUnitID
                        drwSelected.Cells(colUnitID.Name).Value = strUnitID
                    Else
                        drwSelected.Cells(colUnitID.Name).Value = strUnitID
                    End If

                    ' An empty unit clears both unit cells and refreshes the totals, with no
                    ' conversion or detail update.
                    If strUnitID = String.Empty Then
                        drwSelected.Cells(colUnitID.Name).Value = String.Empty
                        drwSelected.Cells(colUnitID2.Name).Value = String.Empty
                        ProcessGridFooter()
                        Exit Select
                    End If

                    ' The second unit is the other one of the pair: with UnitID "BOX" and UnitID2
                    ' "PCS", choosing "PCS" sets "BOX", and the quantity is converted from PCS to
                    ' BOX.
                    If objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        drwSelected.Cells(colUnitID2.Name).Value = IIf(objProductEntity.UnitID = strUnitID, objProductEntity.UnitID2, objProductEntity.UnitID)
                        Dim quantity2 = SM.mGetConvertionQuantity(objProductEntity.ID, String.Empty, SM.mGetNumberDouble(drwSelected.Cells(colOrderQuantity.Name).Value), drwSelected.Cells(colUnitID.Name).Value, drwSelected.Cells(colUnitID2.Name).Value, dtpFromDate.Text)
                        drwSelected.Cells(colQuantity.Name).Value = SM.mFormatNumber(quantity2, SM.mIntDigit_Quantity)
                    End If
                    '' Update Grid Details
                    UpdateGridDetail(drwSelected.Cells(colStoreID.Name).Value & String.Empty, objProductEntity.ID, drwSelected)
                    ProcessGridFooter()

                ' Amount is price times order quantity: 2,500 × 4 = 10,000, formatted to the
                ' amount digit count.
                Case colUnitPrice.Name.ToLower()
                    '' when UnitPrice "KeyDown, Validate"
                    Dim dblUnitPrice As Double = SM.mGetNumberDouble(drwSelected.Cells(strColumnName).Value)
                    Dim dblQuantity As Double = SM.mGetNumberDouble(drwSelected.Cells(colOrderQuantity.Name).Value)
                    Dim dblAmount = dblUnitPrice * dblQuantity
                    drwSelected.Cells(colOrderAmount.Name).Value = SM.mFormatNumber(dblAmount, SM.mIntDigit_Amount)
                    ProcessGridFooter()
                Case colOrderQuantity.Name.ToLower()
                    '' when Quantity "KeyDown, Validate"
                    If drwSelected.Cells(colProductID.Name).Value & String.Empty = String.Empty Then Exit Select

                    Dim intQuantity As Double = SM.mGetNumberDouble(drwSelected.Cells(strColumnName).Value)
                    Dim intUnitPrice As Double = SM.mGetNumberDouble(drwSelected.Cells(colUnitPrice.Name).Value)
                    Dim dblAmount = intUnitPrice * intQuantity
                    drwSelected.Cells(colOrderAmount.Name).Value = SM.mFormatNumber(dblAmount, SM.mIntDigit_Amount)

                    Dim objProductEntity = ProductBus.GetItemByKey(drwSelected.Cells(colProductID.Name).Value & String.Empty)
                    Dim strUnitID As String = drwSelected.Cells(colUnitID.Name).Value & String.Empty
                    strUnitID = strUnitID.ToString.ToUpper

                    Dim UnitID2 As String = drwSelected.Cells(colUnitID2.Name).Value & String.Empty
                    ' When the product cannot be found or the unit is blank, there is no
                    ' conversion. Only the footer is updated, from the raw product and store cell
                    ' text, with the from-date used for both date arguments.
                    If objProductEntity Is Nothing Or strUnitID = String.Empty Then
                        ' Update Grid Footer
                        UpdateGridFooter(drwSelected.Cells(colProductID.Name).Value & String.Empty, drwSelected.Cells(colStoreID.Name).Value & String.Empty, dtpFromDate.Text, dtpFromDate.Text)
                        ProcessGridFooter()
                        Exit Select
                    End If

                    ' Uses the quantity already parsed above rather than reading the cell again.
                    If objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        drwSelected.Cells(colUnitID2.Name).Value = IIf(objProductEntity.UnitID = strUnitID, objProductEntity.UnitID2, objProductEntity.UnitID)
                        UnitID2 = drwSelected.Cells(colUnitID2.Name).Value & String.Empty
                        Dim Quantity2 As Double = SM.mGetConvertionQuantity(objProductEntity.ID, String.Empty, intQuantity, strUnitID, UnitID2, dtpFromDate.Text)
                        drwSelected.Cells(colQuantity.Name).Value = SM.mFormatNumber(Quantity2, SM.mIntDigit_Quantity)
                    End If

                    ' In this path the totals are refreshed before UpdateGridFooter, the reverse
                    ' of the order in the early-exit path above.
                    ProcessGridFooter()
                    ' Update Grid Footer
                    UpdateGridFooter(objProductEntity.ID, drwSelected.Cells(colStoreID.Name).Value, dtpFromDate.Text, dtpFromDate.Text)
                ' Price is worked back from the typed amount and rounded to whole units away from
                ' zero: 10,000 / 3 = 3,333.33 gives 3,333. A quantity of zero or less gives price
                ' 0. The amount itself is left as typed.
                Case colOrderAmount.Name.ToLower()
                    '' When Amount "KeyDown, Validate"
                    Dim dblQuantity As Double = SM.mGetNumberDouble(drwSelected.Cells(colOrderQuantity.Name).Value)
                    Dim dblAmount As Double = SM.mGetNumberDouble(drwSelected.Cells(colOrderAmount.Name).Value)
                    Dim dblPrice As Double = 0
                    If dblQuantity > 0 Then
                        dblPrice = Math.Round(dblAmount / dblQuantity, 0, MidpointRounding.AwayFromZero)
                    End If
                    drwSelected.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(dblPrice, SM.mIntDigit_Price)
                    ProcessGridFooter()
                Case colCode.Name.ToLower()
                    strProductID = drwSelected.Cells(colProductID.Name).Value & String.Empty
                    ' Uppercased and written back first, which re-enters this branch once with the
                    ' same value.
                    drwSelected.Cells(colCode.Name).Value = (drwSelected.Cells(colCode.Name).Value & String.Empty).ToString().ToUpper()
                    Dim strCodeColumn As String = drwSelected.Cells(colCode.Name).Value & String.Empty

                    ' A blank code returns with no conversion and no total refresh.
                    If strCodeColumn.Trim = String.Empty Then Return
                    ' The code is checked against the row's product. If it is unknown, the code
                    ' chooser gets the product, the typed code and the from-date, and its result
                    ' replaces the cell.
                    If Not GlobalBus.IsExistCode(strProductID, strCodeColumn) Then
                        Dim objReceiptChoice As frmCodeChoice
                        objReceiptChoice = New frmCodeChoice(objCallingOption, strProductID, strCodeColumn, dtpFromDate.Text)
                        SM.mShowFromDialog(objReceiptChoice)
                        strCodeColumn = objReceiptChoice.retCode
                        drwSelected.Cells(colCode.Name).Value = strCodeColumn
                    End If

                    If strCodeColumn.Trim = String.Empty Then
                        Return
                    End If
                    Dim objProductEntity As ProductEntity = ProductBus.GetItemByKey(drwSelected.Cells(colProductID.Name).Value & String.Empty)
                    Dim strUnitIDCloumn As String = drwSelected.Cells(colUnitID.Name).Value & String.Empty
                    strUnitIDCloumn = strUnitIDCloumn.ToString.ToUpper
                    Dim strUnitIDColumn2 As String = drwSelected.Cells(colUnitID2.Name).Value & String.Empty
                    Dim dblOrderQuantity As Double = SM.mGetNumberDouble(drwSelected.Cells(colOrderQuantity.Name).Value)

                    ' Unlike the other branches, the conversion here passes the row's code instead
                    ' of an empty string, so the converted quantity can depend on the chosen code.
                    If objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        drwSelected.Cells(colUnitID2.Name).Value = IIf(objProductEntity.UnitID = strUnitIDCloumn, objProductEntity.UnitID2, objProductEntity.UnitID)
                        strUnitIDColumn2 = drwSelected.Cells(colUnitID2.Name).Value & String.Empty
                        Dim dblQuantity As Double = SM.mGetConvertionQuantity(objProductEntity.ID, drwSelected.Cells(colCode.Name).Value & String.Empty, dblOrderQuantity, strUnitIDCloumn, strUnitIDColumn2, dtpFromDate.Text)
                        drwSelected.Cells(colQuantity.Name).Value = SM.mFormatNumber(dblQuantity, SM.mIntDigit_Quantity)
                    End If
                    '' Update Grid Details
                    UpdateGridDetail(drwSelected.Cells(colStoreID.Name).Value & String.Empty, objProductEntity.ID, drwSelected)
                    ProcessGridFooter()
            End Select
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one merged header over detail columns 10 and 11, captioned with the Vietnamese text
    ''' for the enuLanguage.Nhap_noi_bo entry.
    ''' </summary>
    Private Sub dgrDetails_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            SM.mMergeHeader(dgrDetails, sender, e, 10, 11, SM.mGetStringByLang(enuLanguage.Nhap_noi_bo, enuLanguage.Vi), SM.mBackColorString, SM.mColorString, True)
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same columns and caption as the detail grid, so the footer's merged band lines up
    ''' with the one above it.
    ''' </summary>
    Private Sub dgrFooter_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            SM.mMergeHeader(dgrFooter, sender, e, 10, 11, SM.mGetStringByLang(enuLanguage.Nhap_noi_bo, enuLanguage.Vi), SM.mBackColorString, SM.mColorString, True)
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub
#End Region

End Class
