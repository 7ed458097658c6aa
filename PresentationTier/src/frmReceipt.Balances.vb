' Fills an invoice combo for the chosen date. Choosing an invoice locks the customer fields and
' shows its unpaid balance and a reference, and choosing an object type resets the entry fields
' and decides which list is loaded. The date picker reloads the combo, steps past closed days and
' builds the slip number, but only when mState equals one value. CalculateCloseAmount derives the
' closing-balance label from the object's balance, later vouchers and the entered amount, with a
' different rule for each mState value. mState, mEntityID and the two Loaded flags are the state
' these handlers share.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

#Region "Local"
    ''' <summary>
    ''' Back colour for txtCustomerID and txtObjectName while a chosen invoice makes them read-only.
    ''' </summary>
    Dim mColorLocked As System.Drawing.Color
    ''' <summary>
    ''' Back colour given back to those two boxes when the blank invoice entry is chosen.
    ''' </summary>
    Dim mColorEditable As System.Drawing.Color
    ''' <summary>
    ''' False from the start of LoadExportCombo until its list is bound. If loading throws, it stays
    ''' False and invoice selections are ignored until a later load succeeds.
    ''' </summary>
    Dim mExportComboLoaded As Boolean
    ''' <summary>
    ''' cboStore_SelectionChanged does nothing while this is False, so the selection changes made by
    ''' LoadStoreCombo reload the listing only once it is True.
    ''' </summary>
    Dim mStoreComboLoaded As Boolean

#End Region

#Region "Private Function"
    ''' <summary>
    ''' Lists invoices for receipt type 1 on date e for the current user. Each row becomes an item
    ''' whose key is both value and tag, and whose display text joins several columns. The list is
    ''' then bound with nothing selected.
    ''' </summary>
    Private Sub LoadExportCombo(ByVal e As System.DateTime)
        Try
            mExportComboLoaded = False
            Dim table As DataTable = BussinessTier.ExportBus.ListForReceipt(1, e, SMmodule.SMmodule.mUserID)
            Dim items As New ArrayList
            For Each row As DataRow In table.Rows
                ' Appending String.Empty turns the cell into a String for the item key.
                Dim key As String = row(g.ax(736422635)) & String.Empty
                ' The parts after the first two are joined with strSearch. The date uses a fixed
                ' format and the amount is formatted to mIntDigit_Amount digits.
                Dim display As String = row(g.ax(736378423)) & g.ax(736421853) & _
                    row(g.ax(736413020)) & _
                        strSearch & CType(row(g.ax(736395424)), Date).ToString(g.ax(736422815)) & _
                        strSearch & mFormatNumber(row(g.ax(736378402)), mIntDigit_Amount) & strSearch & _
                        row(g.ax(736378386))
                Dim item As New ObjectForComboBox(key, display, key)
                items.Add(item)
            Next

            Dim emptyItem As New ObjectForComboBox(String.Empty, String.Empty, String.Empty)
            ' The blank item at index 0 lets the user clear the invoice choice. That drives the
            ' unlocking branch of cboExport_SelectionChanged.
            items.Insert(0, emptyItem)
            With cbxExport
                mLoadComboBox(cbxExport, items, g.ax(736407298), g.ax(736425232), g.ax(736425229))
                .SelectedIndex = -1
                mExportComboLoaded = True
            End With
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes Enter act like Tab. Suppressing the key press keeps it from reaching the control, then
    ''' focus moves forward among tab stops, into nested containers, wrapping at the end.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub cboExport_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxExport.SelectedIndexChanged
        ' mExportComboLoaded is False while LoadExportCombo refills the list, so selections raised by the reload
        ' do not load invoice details.
        If Not mExportComboLoaded Or mState = g.ax(736423642) Then Exit Sub
        ' The blank item's value is empty, so choosing it takes the Else branch.
        Dim exportID As String = cbxExport.SelectedValue & String.Empty
        If exportID <> String.Empty Then
            ' Customer and name come from the invoice, so they are locked before ShowExportInfo
            ' fills them.
            txtCustomerID.ReadOnly = True
            txtCustomerID.BackColor = mColorLocked
            txtObjectName.ReadOnly = True
            txtObjectName.BackColor = mColorLocked
            ShowExportInfo(exportID)
            txtCustomerID.Focus()
            txtDoccument.Focus()
        Else
            ' In type 4, ObjectType_CheckedChanged made txtCustomerID read-only. Leaving here
            ' keeps both boxes locked.
            If rdInputType4.Checked Then Exit Sub
            txtCustomerID.ReadOnly = False
            txtCustomerID.BackColor = mColorEditable
            txtObjectName.ReadOnly = False
            txtObjectName.BackColor = mColorEditable
        End If
    End Sub
    ''' <summary>
    ''' Shows the invoice's customer, a reference and what is still owed: total less received, sale
    ''' returns and the linked order's deposit. For example, total 1,000, received 300, returns 100
    ''' and deposit 200 leave 400.
    ''' </summary>
    Private Sub ShowExportInfo(ByVal e As String)
        Try
            Dim export As ExportEntity = BussinessTier.ExportBus.GetItemByKey(e)
            Dim totalAmount As Double = BussinessTier.ExportBus.GetAmountByKey(e)
            Dim returnAmount As Double = BussinessTier.ExportBus.GetSaleReturnAmount(e)
            txtObjectName.Text = export.CustomerName
            Dim balance As Double = totalAmount - export.ReceivedAmount - returnAmount
            Dim deposit As Double = 0
            ' The deposit is subtracted only when the order is found. The order is fetched once
            ' for the test and again for the value.
            If Not BussinessTier.OrderBus.GetItemByKey(export.OrderID) Is Nothing Then _
                deposit = BussinessTier.OrderBus.GetItemByKey(export.OrderID).Deposit
            balance = balance - deposit
            txtAmount.Text = SMmodule.SMmodule.mFormatNumber(balance, 0)
            ' The reference is the name of export type 1, the invoice sign and number joined by
            ' one separator, then strSearch and the formatted invoice date.
            Dim reference As String = BussinessTier.ExportTypeBus.GetItemByKey(1).Name _
                    & g.ax(736421853) & export.Sign & g.ax(736421853) & export.Number & strSearch & export.Date.ToString(g.ax(736422815))
            txtDoccument.Text = reference
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Assigning dtpDate.Value below raises this handler again for the next day. A run of closed
    ''' days is therefore stepped through one at a time, with a message for each.
    ''' </summary>
    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        ' Reloading first means the invoice list always matches the picked date, even one that is
        ' then found closed.
        If mState = g.ax(736421666) Then LoadExportCombo(dtpDate.Value.Date)
        If mState = g.ax(736421666) Then
            Dim closeDate As CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDate Is Nothing AndAlso closeDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) _
                    & closeDate.Date.ToString(g.ax(736422815)) & g.ax(736419983), SMmodule.SMmodule.mStrCaptionMessage)
                ' The outer call goes on after the nested call returns, so the slip number is
                ' built again from the newer date.
                dtpDate.Value = dtpDate.Value.AddDays(1)
                dtpDate.Focus()
            End If

            ' The slip number is mNumberPrefix, then mNumberGroup and a separator when it is set, then the formatted
            ' date with every occurrence of one string removed. It ends with the next number for
            ' the month and year fields and the user's store.
            txtNumber.Text = mNumberPrefix & IIf(mNumberGroup = String.Empty, String.Empty, mNumberGroup _
                    & g.ax(736421853)) & dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), _
                    String.Empty) & BussinessTier.ReceiptBus.GetNewNumberReceipt(month, year, SMmodule.SMmodule.mStoreID)

        End If
    End Sub

    ''' <summary>
    ''' The Changed handlers act only in the browse mode tested here, and the Edited handlers only
    ''' outside it. A disabled combo never triggers a reload.
    ''' </summary>
    Private Sub OnInvoiceChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    Private Sub OnEmployeeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    Private Sub OnCustomerChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    Private Sub OnSupplierChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    ''' <summary>
    ''' VB And evaluates both tests. Edited handlers run only outside the browse state that the
    ''' Changed handlers require.
    ''' </summary>
    Private Sub OnEmployeeEdited(ByVal sender As Object, ByVal e As EventArgs)
        If mState <> g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    Private Sub OnContactEdited(ByVal sender As Object, ByVal e As EventArgs)
        If mState <> g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    Private Sub OnContactChanged(ByVal sender As Object, ByVal e As EventArgs)
        If mState = g.ax(736423642) And txtCustomerID.Enabled Then _
            txtCustomer_TextChangedEx(sender, e)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button being cleared and for the one being set, so one switch
    ''' runs this twice. The ElseIf chain acts on whichever button is checked at the time. Every
    ''' branch clears the ID, name, description and amount.
    ''' </summary>
    Private Sub ObjectType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdInputType1.CheckedChanged, rdInputType2.CheckedChanged, rdInputType3.CheckedChanged, rdInputType4.CheckedChanged, rdInputType5.CheckedChanged
        If mState = g.ax(736423642) Then Exit Sub
        If rdInputType1.Checked Then
            LoadCustomer()
            txtCustomerID.ReadOnly = False
            txtCustomerID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtDescription.Text = String.Empty
            ' Type 1 is the only type that enables invoice choice, and it keeps the current
            ' invoice selection.
            cbxExport.Enabled = True
            txtAmount.Text = String.Empty
            cbxObjectName.Enabled = False
            cbxObjectName.SelectedIndex = -1
        ElseIf rdInputType3.Checked Then
            LoadVendor()
            txtCustomerID.ReadOnly = False
            txtCustomerID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtDescription.Text = String.Empty
            cbxExport.Enabled = False
            cbxExport.SelectedIndex = -1
            txtAmount.Text = String.Empty
            cbxObjectName.Enabled = False
            cbxObjectName.SelectedIndex = -1
        ElseIf rdInputType4.Checked Then
            ' Types 4 and 5 load no list and lock the ID box. Type 4 is the only one that enables
            ' cbxObjectName, and it keeps that combo's selection.
            txtCustomerID.ReadOnly = True
            txtCustomerID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtDescription.Text = String.Empty
            cbxExport.Enabled = False
            cbxExport.SelectedIndex = -1
            cbxObjectName.Enabled = True
            txtAmount.Text = String.Empty
        ElseIf rdInputType5.Checked Then
            txtCustomerID.ReadOnly = True
            txtCustomerID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtDescription.Text = String.Empty
            cbxExport.Enabled = False
            cbxExport.SelectedIndex = -1
            txtAmount.Text = String.Empty
            cbxObjectName.Enabled = False
            cbxObjectName.SelectedIndex = -1
        ElseIf rdInputType2.Checked Then
            LoadEmployee()
            txtCustomerID.ReadOnly = False
            txtCustomerID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtDescription.Text = String.Empty
            cbxExport.Enabled = False
            cbxExport.SelectedIndex = -1
            txtAmount.Text = String.Empty
            cbxObjectName.Enabled = False
            cbxObjectName.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Puts an all-stores entry first, ahead of the user's stores. Setting the index to -1 then 0
    ''' makes sure a selection change is raised. The user's store is then chosen when mStoreID is
    ''' set.
    ''' </summary>
    Private Sub LoadStoreCombo()
        Dim stores As ArrayList = BussinessTier.StoreBus.ListByUserID(SMmodule.SMmodule.mUserID)
        Dim allStore As New StoreEntity
        allStore.ID = g.ax(736420043)
        allStore.Name = g.ax(736404356)
        allStore.Name2 = g.ax(736404067)
        stores.Insert(0, allStore)
        With cboStore
            'Load combobox 
            mLoadComboBox(cboStore, stores, g.ax(736422635), g.ax(736427615), g.ax(736404051))
            .SelectedIndex = -1
            .SelectedIndex = 0
            If .Items.Count > 0 AndAlso SMmodule.SMmodule.mStoreID <> String.Empty Then
                .SelectedValue = SMmodule.SMmodule.mStoreID
            End If
        End With
    End Sub

    Private Sub cboStore_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mStoreComboLoaded Then Exit Sub
        Dim storeID As String

        ' Index 0 is the all-stores entry. It becomes an empty store ID for LoadDataToList.
        If cboStore.SelectedIndex = 0 Then
            storeID = String.Empty
        Else
            storeID = cboStore.SelectedValue & String.Empty
        End If

        LoadDataToList(month, year, storeID)
    End Sub
    ''' <summary>
    ''' Nothing is computed while txtCustomerID is empty. Only types 1, 2 and 3 look up a balance,
    ''' as of dtpDate, so types 4 and 5 start from 0. closeAmount is that balance, adjusted for
    ''' mState, plus the entered amount.
    ''' </summary>
    Private Sub CalculateCloseAmount()
        Try
            Dim closeAmount As Double
            Dim balance As Double = 0
            Dim amountAfter As Double = 0
            Dim amount As Double = 0
            ' The amount is read before this state may overwrite txtAmount, so the old text is
            ' used for the sum.
            amount = mGetNumberDouble(txtAmount.Text)
            If txtCustomerID.Text <> String.Empty Then
                If rdInputType3.Checked Then
                    balance = GlobalBus.GetClosePayableObject(txtCustomerID.Text, dtpDate.Value)
                ElseIf rdInputType1.Checked Then
                    balance = GlobalBus.GetCloseReceivableObject(txtCustomerID.Text, dtpDate.Value)
                ElseIf rdInputType2.Checked Then
                    balance = GlobalBus.GetCloseEmpolyee(txtCustomerID.Text, dtpDate.Value)
                End If
                If mState = g.ax(736421660) Then
                    If rdInputType3.Checked Then
                        amountAfter = BussinessTier.GlobalBus.GetSumAmountPaymentAfter(mEntityID)
                    ElseIf rdInputType1.Checked Then
                        amountAfter = BussinessTier.GlobalBus.GetSumAmountReceiptAfter(mEntityID)
                    ElseIf rdInputType2.Checked Then
                        amountAfter = 0
                    End If
                    ' Payments or receipts after voucher mEntityID are taken off, then the amount is
                    ' added in closeAmount below. For example, balance 1,000, later 300 and amount 200 give 900.
                    balance = balance - amountAfter
                ElseIf mState = g.ax(736421666) Then
                    If rdInputType1.Checked Or rdInputType2.Checked Then
                        ' For types 1 and 2 the whole balance is proposed as the amount, written
                        ' with CStr and not formatted.
                        txtAmount.Text = CStr(balance)
                    End If
                    lblCloseAmount.Text = SMmodule.SMmodule.mFormatNumber(balance, 0)
                    amountAfter = 0
                    ' Subtracting the amount here and adding it back in closeAmount leaves the label equal
                    ' to the balance. For example, balance 500 and amount 200 give 500 - 0 - 200 =
                    ' 300, then 300 + 200 = 500.
                    balance = balance - amountAfter - amount
                Else
                    If mEntityID <> String.Empty Then
                        ' Employees never have later amounts.
                        If rdInputType3.Checked Then
                            amountAfter = BussinessTier.GlobalBus.GetSumAmountPaymentAfter(mEntityID)
                        ElseIf rdInputType1.Checked Then
                            amountAfter = BussinessTier.GlobalBus.GetSumAmountReceiptAfter(mEntityID)
                        ElseIf rdInputType2.Checked Then
                            amountAfter = 0
                        End If
                    End If
                    ' Here later amounts are added instead. For example, balance 1,000, later 300
                    ' and amount 200 give 1,500. With mEntityID empty nothing is added.
                    balance = balance + amountAfter
                End If
                closeAmount = balance + amount
                lblCloseAmount.Text = SMmodule.SMmodule.mFormatNumber(closeAmount, 0)
            End If
            If mState.ToUpper = g.ax(736423642) Or mState.ToUpper = g.ax(736397586) Then Exit Sub
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region "Load Listing"
    ''' <summary>
    ''' Moves the listing date to the voucher's date when the voucher exists. It then records ID in
    ''' mEntityID and selects every matching row.
    ''' </summary>
    Public Sub SelectListViewItem(ByVal ID As String)
        Dim receipt As ReceiptEntity
        receipt = BussinessTier.ReceiptBus.GetItemByKey(ID)
        ' The listing date follows the voucher only when it exists. mEntityID is set either way, and
        ' every row whose first column matches is selected.
        If Not receipt Is Nothing Then
            dtpMonthYear.Value = receipt.Date
        End If

        mEntityID = ID
        For Each item As ListViewItem In lstInformation.Items
            ' The match is an exact text comparison on the first column.
            If item.SubItems(0).Text = ID Then
                lstInformation.Focus()
                item.Selected = True
            End If
        Next
    End Sub
#End Region
End Class
