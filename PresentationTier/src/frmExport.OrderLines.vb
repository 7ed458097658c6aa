' Fills the order-detail part of an export form from a chosen order and works out how much of a
' product can still be taken from stock. Picking an order runs mOrderIDChangeValue, which loads
' the order header into the text boxes and then calls FillOrDetail to rebuild the shared
' dtOrderDetail table and recalculate totals. GetQuantityInventory starts from the stored
' quantity, subtracts quantities already entered in dgData for the same product and pin code, and
' applies a configuration setting when the result would be negative. Both dtOrderDetail and dgData
' must be set up before these methods run.
Imports VELRIVIA.UserCtr
Imports CrystalDecisions.CrystalReports.Engine
Imports VELRIVIA.Protect
Imports SMmodule.SMmodule
Imports SMmodule.SMconst
Imports SMcommon.NumberToText

Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region "Inherit forms"
    ''' <summary>
    ''' Holds the form's current mode; GetQuantityInventory and mOrderIDChangeValue both branch on
    ''' it.
    ''' </summary>
    Private mstrFormState As String

#End Region
    ''' <summary>
    ''' mOrderIDChangeValue does nothing unless this is True.
    ''' </summary>
    Private IsLoading As Boolean
    ''' <summary>
    ''' Detail rows for the selected order; FillOrDetail clears and refills it, ending with one
    ''' blank row.
    ''' </summary>
    Private dtOrderDetail As DataTable

#Region "FormEven"


#Region "OrderIDChangeValue"

    ''' <summary>
    ''' Handles a new order selection. An empty selection clears every header field and stops, so no
    ''' order lookup runs for it.
    ''' </summary>
    Private Sub mOrderIDChangeValue(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsLoading = False Then Return
        ' Concatenating with String.Empty turns a Nothing selection into "", so one comparison
        ' covers both cases.
        Dim cm As String = carrOrderID.SelectedValue & String.Empty
        If (cm = String.Empty) Then
            chkIsAllocatedHead.Checked = False
            txtDeposit.Text = String.Empty
            txtExtras.Text = String.Empty
            chkIsDeliveryStatusHead.Checked = False
            txtShippingAddress.Text = String.Empty
            txtCustomerID.Text = String.Empty
            txtMasterCustomerName.Text = String.Empty
            txtReceiver.Text = String.Empty
            Exit Sub
        End If
        Dim order As EntityTier.OrderEntity = BussinessTier.OrderBus.GetItemByKey(cm)
        txtDeposit.Text = SMmodule.SMmodule.mFormatNumber(order.Deposit, 0)

        ' Any non-zero DeliveryStatus counts as delivered for the check box.
        If order.DeliveryStatus = 0 Then
            chkIsDeliveryStatusHead.Checked = False
        Else
            chkIsDeliveryStatusHead.Checked = True
        End If
        ' In the one form state excluded here, only the deposit and delivery flag are refreshed;
        ' customer fields and detail rows are left as they are.
        If mstrFormState <> g.ax(736423642) Then
            txtCustomerID.ReadOnly = True
            txtCustomerID.Text = order.CustomerID
            txtCustomerID.ReadOnly = False

            txtShippingAddress.Text = order.CustomerAddress
            txtMasterCustomerName.Text = order.CustomerName
            txtReceiver.Text = order.Receiver
            txtExtras.Text = SMmodule.SMmodule.mFormatNumber(order.Extras, 0)
            FillOrDetail(cm)
            BindingSumOrder()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dtOrderDetail from the stored detail rows of orderId, copying most columns one to
    ''' one.
    ''' </summary>
    Public Sub FillOrDetail(ByVal orderId As String)
        dtOrderDetail.Rows.Clear()
        Dim id As DataTable = BussinessTier.OrderDetailBus.ListByOrderID(orderId)
        Dim row As DataRow = Nothing
        Dim rw As DataRow = Nothing
        Dim print As String = String.Empty
        For Each row In id.Rows
            rw = dtOrderDetail.NewRow

            rw(g.ax(736422635)) = row(g.ax(736422635))
            rw(g.ax(736426046)) = row(g.ax(736426046))
            rw(g.ax(736413783)) = row(g.ax(736413783))
            rw(g.ax(736408820)) = row(g.ax(736408820))
            ' The store column is taken from the current module setting, not from the source row.
            rw(g.ax(736408780)) = SMmodule.SMmodule.mStoreID
            rw(g.ax(736398897)) = String.Empty
            rw(g.ax(736426147)) = row(g.ax(736426147))
            ' This target column gets the same source value as the next line, so both columns
            ' start equal.
            rw(g.ax(736409589)) = row(g.ax(736413753))
            rw(g.ax(736413753)) = row(g.ax(736413753))
            rw(g.ax(736413736)) = row(g.ax(736413736))
            rw(g.ax(736413707)) = row(g.ax(736413707))
            rw(g.ax(736399001)) = row(g.ax(736399001))
            rw(g.ax(736409507)) = row(g.ax(736409507))
            rw(g.ax(736398892)) = row(g.ax(736398892))
            ' Runs for each row before it is added, with the source row and the new row both
            ' available.
            CalQuantityInventory(CType(row(g.ax(736426046)), String), row, rw)
            dtOrderDetail.Rows.Add(rw)
        Next
        ' A trailing empty row is appended after the copied rows, and totals are recalculated only
        ' after the table is complete.
        rw = dtOrderDetail.NewRow
        dtOrderDetail.Rows.Add(rw)
        CalTotalMoneyDetail()
    End Sub

    ''' <summary>
    ''' Returns the quantity still available for a product and pin code. An empty productId, one
    ''' configuration value, or a service category all give 0 before any grid rows are read.
    ''' </summary>
    Private Function GetQuantityInventory(ByVal productId As String, ByVal pinCode As String, ByVal idMaster As String, ByVal Slexp As Date, ByVal DateManEctFormat As Date) As Double
        If productId = String.Empty Then Return 0.0
        Dim StrAllowNegativeQuantity As String
        StrAllowNegativeQuantity = BussinessTier.ConfigBus.GetItemByKey(g.ax(736397416)).Value + String.Empty
        If StrAllowNegativeQuantity = g.ax(736422086) Then
            Return 0
        End If
        Dim QuantityInStore As Double = BussinessTier.GlobalBus.GetQuantityInventory(productId, pinCode, idMaster, Slexp, DateManEctFormat)
        Dim sumOut As Double = 0
        Dim sumIn As Double = 0
        Dim sumInventory As Double = 0
        Dim sumOutInventory As Double = 0
        Dim strUnitID As String = String.Empty
        Dim strUnitID2 As String = String.Empty
        Dim productObj As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(productId)
        strUnitID = productObj.UnitID
        strUnitID2 = productObj.UnitID2

        ' Products whose category is missing skip this check and go on to the grid sums.
        If Not BussinessTier.CategoriesBus.GetItemByKey(productObj.CategoryID) Is Nothing AndAlso BussinessTier.CategoriesBus.GetItemByKey(productObj.CategoryID).IsService Then
            Return 0
        End If


        ' Any form state other than the two handled below ends without an explicit Return, so
        ' Visual Basic returns 0.0 for the Double.
        Select Case mstrFormState
            Case g.ax(736421666)
                For Each row As DataGridViewRow In dgData.Rows
                    If (row.Cells(numID_Product.Name).Value & String.Empty = productId And row.Cells(strPin_Code.Name).Value & String.Empty = pinCode) Then

                        ' A row adds its storage quantity when its first unit column matches the
                        ' product's main unit, or its exchange quantity when its second unit
                        ' column matches. A row that matches neither adds nothing.
                        If strUnitID = row.Cells(strProductTypeID.Name).Value & String.Empty Then
                            sumOut += mGetNumberDouble(row.Cells(numQuantityStorage.Name).Value)

                        ElseIf strUnitID = row.Cells(strProductTypeID2.Name).Value & String.Empty Then
                            sumOut += mGetNumberDouble(row.Cells(numQuantityExchane.Name).Value)

                        End If
                    End If

                Next

                ' Example: 10 in store with grid rows of 4 and 3 leaves 10 - 7 = 3.
                QuantityInStore = QuantityInStore - sumOut
                If QuantityInStore < 0 Then
                    ' When the result is negative, one configuration value only shows a message
                    ' and returns 0. Another also resets the current row's quantity, price and
                    ' amount cells and recalculates totals, then returns the negative quantity.
                    If StrAllowNegativeQuantity = g.ax(736421892) Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736397384), SMmodule.SMmodule.mStrCaptionMessage)
                        Return 0
                    ElseIf StrAllowNegativeQuantity = g.ax(736397337) Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736397329), SMmodule.SMmodule.mStrCaptionMessage)
                        dgData.CurrentRow.Cells(numQuantityStorage.Name).Value = g.ax(736420043)
                        dgData.CurrentRow.Cells(numQuantityExchane.Name).Value = String.Empty
                        dgData.CurrentRow.Cells(numPrice.Name).Value = g.ax(736420043)
                        dgData.CurrentRow.Cells(numAmount.Name).Value = g.ax(736420043)
                        CalTotalMoneyDetail()
                    End If
                End If
                Return QuantityInStore
            Case g.ax(736421660)
                For Each row As DataGridViewRow In dgData.Rows
                    If (row.Cells(numID_Product.Name).Value & String.Empty = productId And row.Cells(strPin_Code.Name).Value & String.Empty = pinCode) Then

                        If strUnitID = row.Cells(strProductTypeID.Name).Value & String.Empty Then
                            sumOut += mGetNumberDouble(row.Cells(numQuantityStorage.Name).Value)

                        ElseIf strUnitID = row.Cells(strProductTypeID2.Name).Value & String.Empty Then
                            sumOut += mGetNumberDouble(row.Cells(numQuantityExchane.Name).Value)

                        End If
                    End If

                Next
                ' In this state, quantity already exported under strIDMaster in the main unit is
                ' added back before the grid sum is subtracted.
                sumInventory = BussinessTier.GlobalBus.getOutQuantityByExportID_UnitID(productId, pinCode, strIDMaster, strUnitID)
                ' Example: 10 in store, 5 already exported and 7 in the grid gives 10 + 5 - 7 = 8.
                QuantityInStore = QuantityInStore + sumInventory - sumOut
                If QuantityInStore < 0 Then
                    If StrAllowNegativeQuantity = g.ax(736421892) Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736397384), SMmodule.SMmodule.mStrCaptionMessage)
                        Return 0
                    ElseIf StrAllowNegativeQuantity = g.ax(736397337) Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736397329), SMmodule.SMmodule.mStrCaptionMessage)
                        dgData.CurrentRow.Cells(numQuantityStorage.Name).Value = g.ax(736420043)
                        dgData.CurrentRow.Cells(numQuantityExchane.Name).Value = String.Empty
                        dgData.CurrentRow.Cells(numPrice.Name).Value = g.ax(736420043)
                        dgData.CurrentRow.Cells(numAmount.Name).Value = g.ax(736420043)
                        CalTotalMoneyDetail()
                    End If
                End If
                Return QuantityInStore
            Case Else
        End Select
    End Function

#End Region

    ''' <summary>
    ''' A negative other-cost entry is replaced, with a message and focus returned to the box.
    ''' Totals are recalculated whether or not the value was replaced.
    ''' </summary>
    Private Sub TxtOtherCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If mGetNumberDouble(txtOtherCost.Text) < 0 Then
            SMmodule.SMmodule.mShowMessage(g.ax(736420196), g.ax(736419948), g.ax(736397534), SMmodule.SMmodule.mStrCaptionMessage)
            txtOtherCost.Text = g.ax(736420043)
            txtOtherCost.Focus()
        End If
        CalTotalMoneyDetail()
    End Sub


#End Region

End Class
