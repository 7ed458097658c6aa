' Runs a Windows Forms screen for browsing and entering receipts for one month and year. On load
' it fills captions, resolves the store name and number group, fills the income and export combos
' and the month/year picker, and then loads the screen's contents. ValueOfUpdateMode locks or
' unlocks the inputs for Browse, Update or Insert, choosing the combos by the checked receipt-type
' radio button. The history and closed-book checks run after that and can switch buttons off
' again. LoadDataToList fills the list view for a month, and loadInfo copies one receipt into the
' detail controls.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents lblStoreName As Label
    Friend WithEvents cbxObjectName As ComboBox
    Friend WithEvents rdInputType5 As RadioButton
    Friend WithEvents rdInputType4 As RadioButton
    Friend WithEvents rdInputType3 As RadioButton
    Friend WithEvents rdInputType2 As RadioButton
    Friend WithEvents rdInputType1 As RadioButton
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents lblObjectName2 As Label
    Friend WithEvents cbxExport As ComboBox

#Region "Event form"

    Private Sub frmInput_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SMmodule.mFillTitleControl(Me, mStrLang)
        If Not mStoreID = String.Empty Then
            lblStoreName.Text = CType(StoreBus.GetItemByKey(mStoreID), StoreEntity).Name
            ' The configuration value and the store sign are joined with String.Empty so that a
            ' Nothing becomes an empty string. The number group takes the store sign only when the
            ' setting equals SelectStore; otherwise it is cleared.
            If CType(ConfigBus.GetItemByKey(SystemConfig.TextBeforeCode), ConfigEntity).Value & String.Empty = TextBeforeCode.SelectStore.ToString Then
                mNumberGroup = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                mNumberGroup = String.Empty
            End If
        End If
        LoadIncome()
        ' The export combo is filled from the picker's date before mLoadMonthYear runs and before
        ' the picker is moved to the first day of the month and year below.
        LoadExportCombo(Me.dtpMonthYear.Value.Date)
        mLoadMonthYear()
        Me.dtpMonthYear.Value = New DateTime(year, month, 1)
        ' mFirstLoad is False only while LoadInfoToControl runs and is set to True straight after
        ' it.
        mFirstLoad = False
        LoadInfoToControl()
        mFirstLoad = True
        ' The context menu stays attached to the form, but it is hidden and fully transparent.
        ContextMenuStrip1.Visible = False
        Me.ContextMenuStrip = ContextMenuStrip1
        ContextMenuStrip1.Opacity = 0
    End Sub
    Private Sub ClearWhenLoadForm()
        txtObjectAddress.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtCustomerID.Text = String.Empty
        txtAmount.Text = String.Empty
        lblObjectName2.Text = String.Empty
        dtpDate.Value = SMmodule.mStrDefaultDateByMonthYear(month, year)
        ' Setting SelectedIndex to 0 needs at least one item in the income combo, or it throws; -1
        ' on the export combo clears its selection.
        Me.cbxObjectName.SelectedIndex = 0
        Me.cbxExport.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Modes are compared in upper case, so "browse" and "Browse" match. Browse locks every input
    ''' and enables Add, Delete, Print and Save. Update and Insert unlock the inputs and disable
    ''' Add, Delete and Print. A mode string that matches none of the three changes nothing here,
    ''' but the checks after the If still run.
    ''' </summary>
    Private Sub ValueOfUpdateMode(ByVal Mode As String)
        If Mode.ToUpper = DatabaseMode.Browse.ToString.ToUpper Then
            txtObjectAddress.ReadOnly = True
            txtCustomerID.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtDescription.ReadOnly = True
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True
            dtpDate.Enabled = False
            Me.dtpMonthYear.Enabled = True
            Me.cbxObjectName.Enabled = False
            Me.cbxExport.Enabled = False
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnPrint.Enabled = True
            btnSave.Enabled = True
            txtObjectAddress.BackColor = mColorLocked
            txtObjectName.BackColor = mColorLocked
            txtDoccument.BackColor = mColorLocked
            txtDescription.BackColor = mColorLocked
            txtNumber.BackColor = mColorLocked
            txtAmount.BackColor = mColorLocked
            txtCustomerID.BackColor = mColorLocked
            rdInputType1.Enabled = False
            rdInputType2.Enabled = False
            rdInputType3.Enabled = False
            rdInputType4.Enabled = False
        ElseIf Mode.ToUpper = DatabaseMode.Update.ToString.ToUpper Then
            txtObjectAddress.ReadOnly = False
            txtCustomerID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtNumber.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            Me.dtpMonthYear.Enabled = False
            ' Only Type1 enables the income combo. Only Type4 enables the export combo, and it
            ' also makes the customer ID read-only again after the line that unlocked it.
            If rdInputType1.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = True
            ElseIf rdInputType3.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False
            ElseIf rdInputType4.Checked Then
                Me.cbxExport.Enabled = True
                Me.cbxObjectName.Enabled = False
                txtCustomerID.ReadOnly = True
            ElseIf rdInputType5.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False
            ElseIf rdInputType2.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False
            End If
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            txtObjectAddress.BackColor = mColorEditable

            txtObjectName.BackColor = mColorEditable
            txtDoccument.BackColor = mColorEditable
            txtDescription.BackColor = mColorEditable
            txtAmount.BackColor = mColorEditable
            txtCustomerID.BackColor = mColorEditable
            rdInputType1.Enabled = True
            rdInputType2.Enabled = True
            rdInputType3.Enabled = True
            rdInputType4.Enabled = True
        ElseIf Mode.ToUpper = DatabaseMode.Insert.ToString.ToUpper Then
            txtObjectAddress.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtCustomerID.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtNumber.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            Me.dtpMonthYear.Enabled = False

            If rdInputType1.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = True

            ElseIf rdInputType3.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False

            ElseIf rdInputType4.Checked Then
                Me.cbxExport.Enabled = True
                Me.cbxObjectName.Enabled = False
                txtCustomerID.ReadOnly = True

            ElseIf rdInputType5.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False


            ElseIf rdInputType2.Checked Then
                Me.cbxExport.Enabled = False
                Me.cbxObjectName.Enabled = False
            End If
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            txtObjectAddress.BackColor = mColorEditable
            txtObjectName.BackColor = mColorEditable
            txtDoccument.BackColor = mColorEditable
            txtDescription.BackColor = mColorEditable
            txtAmount.BackColor = mColorEditable
            txtCustomerID.BackColor = mColorEditable

            rdInputType1.Enabled = True
            rdInputType2.Enabled = True
            rdInputType3.Enabled = True
            rdInputType4.Enabled = True
        End If


        SMmodule.mSetButtonContainerEnableChanged(GroupBox2, mblnEnable)

        ' A non-empty strHistory overrides the mode settings above and leaves Cancel as the only
        ' action button. It also empties the list, which matches LoadDataToList exiting early in
        ' the same case.
        If Not strHistory = String.Empty Then
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            btnSave.Enabled = False
            btnCancel.Enabled = True
            btnAdd.Enabled = False
            dtpMonthYear.Enabled = False
            lstInformation.Items.Clear()
        End If


        ' The Nothing check has to come before Status is read. When the picker's month is closed
        ' with Status True, Delete, Print and Save are disabled in every mode.
        If Not CloseBookBus.GetItemByKey(dtpMonthYear.Value.Month, dtpMonthYear.Value.Year) Is Nothing Then
            If CloseBookBus.GetItemByKey(dtpMonthYear.Value.Month, dtpMonthYear.Value.Year).Status = True Then
                btnDelete.Enabled = False
                btnPrint.Enabled = False
                btnSave.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back, over tab stops only, including
    ''' nested controls and wrapping at the ends. Suppressing the key press keeps the focused
    ''' control from receiving the key.
    ''' </summary>
    Private Sub EventControlKeyDown(ByVal s As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
#End Region

    Private Sub LoadDataToList(ByVal intMonth As Integer, ByVal intYear As Integer, ByVal strStoreID As String)
        Try
            ' The list is cleared before the history check, so history mode leaves it empty.
            Me.lstInformation.Items.Clear()
            If Not strHistory = String.Empty Then Exit Sub
            ' The receipts come for the given month, year and user, and are then filtered by store
            ' here.
            Dim lstData As ArrayList = BussinessTier.ReceiptBus.ListByMonthYear(intMonth, intYear, mUserID)

            Dim temp As Integer
            Dim item As ListViewItem

            For Each it As ReceiptEntity In lstData
                ' An empty store ID shows every receipt; otherwise only receipts of that store are
                ' listed.
                If strStoreID = String.Empty Or it.StoreID = strStoreID Then
                    Dim strTmp As String()
                    ' The columns are ID, number, date as dd/MM/yyyy, object name, description and
                    ' amount formatted with 0 passed as the second argument, plus an empty last
                    ' column.
                    strTmp = New String() {it.ID, it.Number & String.Empty, it.Date.ToString("dd/MM/yyyy"), _
                                           it.ObjectName, it.Description, mFormatNumber(it.Amount, 0), Nothing}
                    item = New ListViewItem(strTmp)
                    Me.lstInformation.Items.Add(item)
                    ' temp counts only the rows that were added, so the striping follows the
                    ' visible rows. Rows 0, 1, 2 and 3 give AliceBlue on rows 1 and 3.
                    If temp Mod 2 <> 0 Then
                        item.BackColor = Color.AliceBlue
                    End If
                    temp = temp + 1

                End If
            Next
            If Me.lstInformation.Items.Count > 0 Then
                Me.lstInformation.Focus()
                Me.lstInformation.Items.Item(0).Selected = True
            End If
            ' The label shows the row count followed by the text strLang(2101).
            Me.lblHistoryAmount.Text = Me.lstInformation.Items.Count & strLang(2101)
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the detail controls from one receipt. An unknown id returns without changing anything.
    ''' The checked radio button follows ReceiptType. Type1 to Type3 also switch the form into
    ''' Browse mode, while Type4 and Type5 leave the current mode as it is.
    ''' </summary>
    Sub loadInfo(ByVal id As String)
        Try
            Dim obj As ReceiptEntity = ReceiptBus.GetItemByKey(id)
            If obj Is Nothing Then Exit Sub
            Dim objExport As ExportEntity
            If obj.ReceiptType = InputType.Type1 Then
                rdInputType1.Checked = True
                ValueOfUpdateMode(DatabaseMode.Browse.ToString)
                cbxExport.Enabled = False
                cbxExport.SelectedIndex = -1
            ElseIf obj.ReceiptType = InputType.Type2 Then
                rdInputType2.Checked = True
                ValueOfUpdateMode(DatabaseMode.Browse.ToString)
                cbxExport.Enabled = False
                cbxExport.SelectedIndex = -1
            ElseIf obj.ReceiptType = InputType.Type3 Then
                rdInputType3.Checked = True
                ValueOfUpdateMode(DatabaseMode.Browse.ToString)
                cbxExport.Enabled = False
                cbxExport.SelectedIndex = -1
            ElseIf obj.ReceiptType = InputType.Type4 Then
                rdInputType4.Checked = True
                ' Type4 selects the receipt's income in the income combo. The check below then
                ' clears the income combo for every other type.
                cbxObjectName.SelectedValue = obj.IncomeID
            ElseIf obj.ReceiptType = InputType.Type5 Then
                rdInputType5.Checked = True
                cbxExport.Enabled = False
                cbxExport.SelectedIndex = -1
            End If
            ' Only a Type4 receipt carries an income, so the income combo is cleared for the others.
            If obj.ReceiptType <> InputType.Type4 Then cbxObjectName.SelectedIndex = -1
            txtNumber.Text = obj.Number
            dtpDate.Value = obj.Date
            txtObjectName.Text = obj.ObjectName
            txtObjectAddress.Text = obj.ObjectAddress
            txtDescription.Text = obj.Description
            txtDoccument.Text = obj.Doccument
            ' The amount, number and customer ID go into the text boxes as they are, without
            ' mFormatNumber.
            txtAmount.Text = obj.Amount
            txtCustomerID.Text = obj.CustomerID
            CalculateCloseAmount()
            If Not obj.StoreID = String.Empty Then
                lblStoreName.Text = CType(StoreBus.GetItemByKey(obj.StoreID), StoreEntity).Name
            End If
            If Not obj.ExportID = String.Empty Then
                objExport = ExportBus.GetItemByKey(obj.ExportID)


                ' The export combo's DataSource must be an ArrayList of ObjectForComboBox items.
                ' Any other source makes the cast fail, and the Catch below then reports the
                ' error.
                Dim ll As ArrayList = CType(Me.cbxExport.DataSource, ArrayList)
                Dim obE As New ObjectForComboBox
                ' isExist stays True only when no combo entry has the receipt's export ID, and
                ' only then is a new entry built and added.
                Dim isExist As Boolean = True
                'Check obj is exist in combobox
                For Each obE In ll
                    If obE.ValueMember = obj.ExportID Then
                        isExist = False
                        Exit For
                    End If
                Next
                If isExist Then
                    obE = New ObjectForComboBox
                    obE.ValueMember = objExport.ID
                    ' The entry text is the export-type name, number, date and customer name
                    ' joined by " - ". Both language texts get the same value.
                    obE.TextVN = ExportTypeBus.GetItemByKey(ExportType.IkeaExport).Name & " - " & objExport.Number & " - " & objExport.Date.ToString("dd/MM/yyyy") & " - " & objExport.CustomerName
                    obE.TextEN = ExportTypeBus.GetItemByKey(ExportType.IkeaExport).Name & " - " & objExport.Number & " - " & objExport.Date.ToString("dd/MM/yyyy") & " - " & objExport.CustomerName
                    ll.Add(obE)
                    ' The combo is bound again to the enlarged list so that the SelectedValue
                    ' below can find the added export.
                    mLoadComboBox(cbxExport, ll, "ValueMember", "TextVN", "TextEN")
                End If
                Me.cbxExport.SelectedValue = obj.ExportID & String.Empty

            Else
                ' With no export, the selected value is set to an empty string.
                Me.cbxExport.SelectedValue = String.Empty
            End If
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub
End Class
