' Splits one payment amount across the detail lines of one or more imports, either in proportion
' to each line's value or to its quantity. On load, the master grid (imports linked to the
' payment) and the detail grid (their lines) are filled from Payment_impdtBus, and the running
' total of apportioned values is shown. Adding imports appends master and detail rows in memory
' only, but removing an import deletes its stored payment records at once. ActionStatus decides
' which buttons and columns are editable. The first Edit press enters edit mode and the second
' checks the total and saves each detail row. apportionTable and apportionTable1 back the two
' grids and are shared by every method that adds, removes or recalculates rows.
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMmodule.SMcommon
Imports BussinessTier
Imports UserCtr
Public Class frmApportionFromPayment
    ''' <summary>
    ''' Current mode, one of the View, Edit or Preview constants; SetStatus and the button handlers
    ''' compare it in upper case.
    ''' </summary>
    Private ActionStatus As String = ConstSaveStatus.View
    ''' <summary>
    ''' Total to be split, given to the constructor; CalculateDetail divides it across rows and
    ''' CheckAmountMaster compares the grid total with it.
    ''' </summary>
    Private apportionAmount As Double
    Private PaymentID As String
    Private ModifyCaption As String = ConstModifyCaption
    Private ModifyCaptionAccessKey As String = ConstModifyCaptionAccessKey
    Private EditCaption As String = ConstEditCaption
    Private EditCaptionAccessKey As String = ConstEditCaptionAccessKey
    Private ExitCaption As String = ConstExitCaption
    Private ExitCaptionAccessKey As String = ConstExitCaptionAccessKey
    Private CancelCaption As String = ConstCancelCaption
    Private CancelCaptionAccessKey As String = ConstCancelCaptionAccessKey
    ''' <summary>
    ''' Value of colApportionValue captured when a cell edit begins, so that CheckCellEndEditMaster
    ''' can shift colProgress by the difference.
    ''' </summary>
    Private editAmount As Double
    ''' <summary>
    ''' Data source of the master grid, one row per import, keyed by the "ID" column.
    ''' </summary>
    Private apportionTable As DataTable
    ''' <summary>
    ''' Data source of the detail grid, one row per import detail line, keyed by the "ID" column.
    ''' </summary>
    Private apportionTable1 As DataTable
    ''' <summary>
    ''' Import IDs picked during this session, kept without duplicates; after a cancel,
    ''' DeleteImportFromListSelected re-adds them on top of the data reloaded from the database.
    ''' </summary>
    Private ListImportSelectedID As New ArrayList
    ''' <summary>
    ''' ID of the current master row, or empty when no cell is current; btnDeleteImport_Click does
    ''' nothing while it is empty.
    ''' </summary>
    Private selectedImportID As String
    ''' <summary>
    ''' Passed to mSetRightForm on load; empty when the optional constructor argument is omitted.
    ''' </summary>
    Private ID_KEY As String = String.Empty
    Private PaymentType As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the amount to split, the payment it belongs to and its payment type; PaymentType is
    ''' written onto every saved record.
    ''' </summary>
    Public Sub New(ByVal _apportionAmount As Double, ByVal _PaymentID As String, ByVal _paymentType As Integer, Optional ByVal _itemID As String = "")
        MyBase.New()
        InitializeComponent()
        apportionAmount = _apportionAmount
        PaymentID = _PaymentID
        ID_KEY = _itemID
        PaymentType = _paymentType
    End Sub
    ''' <summary>
    ''' Both grids must be loaded before SetAmountNeedToApportion, because it sums the grid rows.
    ''' radByValue is set first so that LoadGridDetail can override it from the stored apportion
    ''' type.
    ''' </summary>
    Private Sub frmApportionFromPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, ID_KEY)
        Call mFillTitleControl(Me, mStrLang)
        lblAmount_Value.Text = mFormatNumber(apportionAmount, mIntDigit_Amount)
        radByValue.Checked = True
        Call LoadDataGridMaster()
        Call LoadGridDetail()
        Call SetAmountNeedToApportion()
        Call SetStatus(ActionStatus)
    End Sub
    ''' <summary>
    ''' In Edit mode the detail grid becomes editable but only colApportionValue accepts input. View
    ''' also locks the master grid, while the other modes leave it as it is. An unknown status
    ''' changes nothing.
    ''' </summary>
    Private Sub SetStatus(ByVal status As String)
        Select Case status.ToUpper
            Case ConstSaveStatus.View
                dgMaster.ReadOnly = True
                With Me.dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnAutoApportion.Enabled = True
            Case ConstSaveStatus.Preview
                With Me.dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnAutoApportion.Enabled = False
            Case ConstSaveStatus.Edit
                With Me.dgDetail
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .Columns("colInNumber").ReadOnly = True
                    .Columns("colProductName").ReadOnly = True
                    .Columns("colQuantity").ReadOnly = True
                    .Columns("colUnitPrice").ReadOnly = True
                    .Columns("colAmount").ReadOnly = True
                    .Columns("colApportionValue").ReadOnly = False
                    .Columns("colProgress").ReadOnly = True
                End With
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnAutoApportion.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Compares the status in lower case, unlike SetStatus. Only SaveClose changes anything, by
    ''' hiding the two ID columns.
    ''' </summary>
    Private Sub Save(ByVal status As String)
        Select Case status.ToLower
            Case ConstSaveStatus.Save
            Case ConstSaveStatus.SaveClose
                With Me.dgDetail
                    .Columns("colID").Visible = False
                    .Columns("colID_1").Visible = False
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Shows the picker modally and reads its arID list after it closes. New IDs are merged into
    ''' ListImportSelectedID without duplicates. LoadGridMaster then skips imports already in the
    ''' master table, so picking the same import twice adds no rows.
    ''' </summary>
    Private Sub btnAddBenefit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddImport.Click
        Dim frm As New frmImportListForApportion
        Call mShowFromDialog(frm)
        Dim IDList As ArrayList = frm.arID
        For Each ImportID As String In IDList
            If ListImportSelectedID.IndexOf(ImportID) < 0 Then ListImportSelectedID.Add(ImportID)
        Next
        Call LoadGridMaster(IDList)
    End Sub
    Private Sub btnDeleteImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteImport.Click
        If selectedImportID = String.Empty Then Exit Sub
        ' Deletion runs only after the user confirms with Yes; any other answer leaves grids and
        ' stored records unchanged.
        If mShowMessage("strDeleteImportApportion", ConstTitleType.Notice, "strYes", String.Empty) = Windows.Forms.DialogResult.Yes Then Call DeleteImportListMaster(selectedImportID)
    End Sub

    ''' <summary>
    ''' Replaces the master table with a fresh query, which drops any imports added in memory. With
    ''' AutoGenerateColumns off, only the designer's columns are shown.
    ''' </summary>
    Private Sub LoadDataGridMaster()
        apportionTable = Payment_impdtBus.ListImportByPaymentID(PaymentID)
        dgMaster.AutoGenerateColumns = False
        dgMaster.DataSource = apportionTable
    End Sub

    ''' <summary>
    ''' Sets the radio buttons from the apportion type of the first detail row only. Empty or
    ''' by-value selects radByValue, by-quantity selects radByQuantity, and any other value leaves
    ''' the radios as they were. An empty table also leaves them unchanged.
    ''' </summary>
    Private Sub LoadGridDetail()
        apportionTable1 = Payment_impdtBus.ListDetailByPaymentID(PaymentID)
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = apportionTable1

        If apportionTable1.Rows.Count > 0 Then
            Dim dr As DataRow = apportionTable1.Rows.Item(0)
            If dr(ConstColumnApportionType) & String.Empty = String.Empty Then
                radByValue.Checked = True
            ElseIf dr(ConstColumnApportionType) & String.Empty = ConstNrmApportionByValue Then
                radByValue.Checked = True
            ElseIf dr(ConstColumnApportionType) & String.Empty = ConstNrmApportionByQuantity Then
                radByQuantity.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each ID not already in the master table, loads the import and appends one master row
    ''' plus one detail row per import line. An ID for which ImportBus returns Nothing is skipped.
    ''' Any exception is shown and stops the remaining IDs.
    ''' </summary>
    Private Sub LoadGridMaster(ByVal ListID As ArrayList)
        Dim dr As DataRow
        Dim DetailRow As DataRow
        Dim drNew As DataRow
        Dim item As ImportEntity
        Dim dt As DataTable

        Try
            For Each ID As String In ListID
                'Check was added to table
                If apportionTable.Select("ID='" & ID & "'").Length = 0 Then
                    item = ImportBus.GetItemByKey(ID)
                    If item IsNot Nothing Then
                        drNew = apportionTable.NewRow
                        ' Marks the row with the read-only grid status; SaveApportion saves only
                        ' rows carrying this mark.
                        drNew(ConstColumnIsReadOnly) = ConstGridStatusReadOnly
                        drNew("ID") = ID
                        ' The label is the import type name, a space and the import number, e.g.
                        ' type "A" with number "7" gives "A 7"; each detail row copies it so it
                        ' shows which import it belongs to.
                        drNew(ConstColumnNumber) = ImportTypeBus.GetItemByKey(item.ImportTypeID).Name & " " & item.Number
                        drNew(ConstColumnDate) = item.Date.ToString(ConstFormatDate)
                        drNew("ObjectName") = item.Deliverer
                        drNew(ConstColumnInNumber) = item.Description
                        apportionTable.Rows.Add(drNew)

                        'Add detail to detail table
                        dt = ImportDetailBus.ListByImportID(ID)
                        For Each dr In dt.Rows
                            DetailRow = apportionTable1.NewRow
                            DetailRow(ConstColumnIsReadOnly) = ConstGridStatusReadOnly
                            DetailRow("ID") = dr("ID")
                            DetailRow(ConstColumnNumber) = drNew(ConstColumnNumber)
                            DetailRow(ConstColumnInNumber) = dr(ConstColumnInNumber)
                            DetailRow(ConstColumnObjectName) = dr(ConstColumnObjectName)
                            DetailRow(ConstColumnProductName) = dr(ConstColumnProductName)
                            DetailRow("Quantity") = dr("Quantity")
                            DetailRow(ConstColumnAmount) = dr(ConstColumnAmount)
                            ' New detail rows carry apportion type "0" and no apportion value; a
                            ' real value appears only after auto apportion or a manual edit.
                            DetailRow(ConstColumnApportionType) = "0"
                            ' Progress starts from the amount Payment_impdtBus reports for this
                            ' detail line, stored as formatted text; CalculateDetail and
                            ' CheckCellEndEditMaster later adjust it by the change in apportion
                            ' value.
                            DetailRow("Progress") = mFormatNumber(Payment_impdtBus.GetProgressiveAmountByImportDetailID(dr("ID") & String.Empty), mIntDigit_Amount)
                            apportionTable1.Rows.Add(DetailRow)
                        Next

                    End If
                End If
            Next
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the import from the session list and the master table. For each of its detail lines
    ''' it then deletes the stored record for this payment at once, without waiting for Edit to
    ''' save. It also removes the matching detail grid rows and refreshes the total.
    ''' </summary>
    Private Sub DeleteImportListMaster(ByVal ImportID As String)
        Dim dr, drDetail As DataRow
        Dim DeleteEntity As Payment_impdtEntity
        Dim dtDeleteDetail As DataTable

        Try
            If ListImportSelectedID.IndexOf(ImportID) >= 0 Then Call ListImportSelectedID.Remove(ImportID)
            ' Exit For right after the removal is required: continuing a For Each over a
            ' DataRowCollection that has just changed throws.
            For Each dr In apportionTable.Rows
                If dr("ID") & String.Empty = ImportID Then
                    apportionTable.Rows.Remove(dr)
                    Exit For
                End If
            Next

            dtDeleteDetail = ImportDetailBus.ListByImportID(ImportID)

            Dim i As Integer = 0
            For Each drDetail In dtDeleteDetail.Rows
                DeleteEntity = New Payment_impdtEntity
                DeleteEntity.PaymentID = PaymentID
                DeleteEntity.ImportDetailID = drDetail("ID") & String.Empty
                Payment_impdtBus.Delete(DeleteEntity)

                ' Walks backwards so that RemoveAt does not shift rows that have not been visited
                ' yet.
                For i = apportionTable1.Rows.Count - 1 To 0 Step -1
                    dr = apportionTable1.Rows(i)
                    If dr("ID") & String.Empty = drDetail("ID") & String.Empty Then
                        apportionTable1.Rows.RemoveAt(i)
                    End If
                Next
                ' Commits every pending change in the detail table, including unsaved edits on
                ' other rows.
                apportionTable1.AcceptChanges()
            Next
            SetAmountNeedToApportion()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' First press switches View to Edit and relabels the buttons as save and cancel. In Edit or
    ''' Preview it validates the total, saves and returns to View. If the user declines in
    ''' CheckAmountMaster, the form stays in edit mode with its edits intact.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Dim status As String = ActionStatus.ToUpper
            If status = ConstSaveStatus.View Then
                ActionStatus = ConstSaveStatus.Edit
                Call SetStatus(ActionStatus)
                Call mSetCaptionForButton(btnEdit, EditCaption, EditCaptionAccessKey)
                Call mSetIconButton(btnEdit, 2)
                Call mSetCaptionForButton(btnExit, CancelCaption, CancelCaptionAccessKey)
                Call mSetIconButton(btnExit, 2)
                dgDetail.Focus()
            ElseIf status = ConstSaveStatus.Edit OrElse status = ConstSaveStatus.Preview Then
                If Not CheckAmountMaster() Then Exit Sub
                Call SaveApportion()
                ActionStatus = ConstSaveStatus.View
                Call SetStatus(ActionStatus)
                Call mSetCaptionForButton(btnEdit, ModifyCaption, ModifyCaptionAccessKey)
                Call mSetIconButton(btnEdit, 1)
                Call mSetCaptionForButton(btnExit, ExitCaption, ExitCaptionAccessKey)
                Call mSetIconButton(btnExit, 1)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' In View the form closes. In Edit or Preview the unsaved grid edits are dropped by reloading
    ''' both tables from the database and re-adding the imports picked this session, and the form
    ''' returns to View.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim status As String = ActionStatus.ToUpper
        Select Case status
            Case ConstSaveStatus.View
                Me.Close()
            Case ConstSaveStatus.Edit, ConstSaveStatus.Preview
                ActionStatus = ConstSaveStatus.View
                Call SetStatus(ActionStatus)
                Call mSetCaptionForButton(btnEdit, ModifyCaption, ModifyCaptionAccessKey)
                Call mSetIconButton(btnEdit, 1)
                Call mSetCaptionForButton(btnExit, ExitCaption, ExitCaptionAccessKey)
                Call mSetIconButton(btnExit, 1)
                Call DeleteImportFromListSelected(PaymentID)
            Case Else : Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Fills the apportion values automatically and then enters edit mode, so the user can still
    ''' adjust single rows before saving.
    ''' </summary>
    Private Sub btnAutoApportion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoApportion.Click
        Call CalculateDetail()
        ActionStatus = ConstSaveStatus.Edit
        Call SetStatus(ActionStatus)
        Call mSetCaptionForButton(btnEdit, EditCaption, EditCaptionAccessKey)
        Call mSetIconButton(btnEdit, 2)
        Call mSetCaptionForButton(btnExit, CancelCaption, CancelCaptionAccessKey)
        Call mSetIconButton(btnExit, 2)
        Call SetAmountNeedToApportion()
    End Sub
    ''' <summary>
    ''' Splits apportionAmount over all detail rows by value or by quantity, rounding each share to
    ''' mIntDigit_Amount digits. Any rounding remainder goes onto the first row. Progress becomes
    ''' old progress minus old apportion value plus new share, so running it again does not count a
    ''' share twice. It exits without changes when the amount is zero or the chosen total is zero.
    ''' </summary>
    Private Sub CalculateDetail()
        Try
            If apportionAmount = 0 Then Exit Sub

            Dim sumQuantity As Double = 0 'Total quantity of all detail material
            Dim sumValue As Double = 0 'Total value of all detail material
            Dim apportionAmountApplied As Double = 0
            Dim commonAmount As Double

            For Each row As DataGridViewRow In dgDetail.Rows
                sumQuantity += mGetNumberDouble(row.Cells("colQuantity").Value)
                sumValue += mGetNumberDouble(row.Cells("colAmount").Value)
            Next

            Dim unitPrice As Double = 0
            If radByValue.Checked = True Then
                If sumValue = 0 Then Exit Sub
                ' Amount per unit of line value. For example, 100 spread over three lines of value
                ' 1 each gives 33.333 per unit.
                unitPrice = apportionAmount / sumValue

                Dim currentValue As Double
                Dim apportionValue As Double
                For Each row As DataGridViewRow In dgDetail.Rows
                    currentValue = mGetNumberDouble(row.Cells("colApportionValue").Value)
                    apportionValue = mGetNumberDouble(row.Cells("colProgress").Value)
                    commonAmount = unitPrice * mGetNumberDouble(row.Cells("colAmount").Value)
                    row.Cells("colApportionValue").Value = mFormatNumber(Math.Round(commonAmount, mIntDigit_Amount), mIntDigit_Amount)

                    row.Cells("colProgress").Value = mFormatNumber(Math.Round((apportionValue - currentValue + commonAmount), mIntDigit_Amount), mIntDigit_Amount)
                    ' Adds up the rounded shares, so the check below sees exactly what was written
                    ' to the grid. With 0 digits the example above applies 33 three times, 99 in
                    ' all.
                    apportionAmountApplied += Math.Round(commonAmount, mIntDigit_Amount)
                Next
            ElseIf Me.radByQuantity.Checked = True Then
                If sumQuantity = 0 Then Exit Sub
                ' Same scheme as by value, but weighted by colQuantity; the share is still written
                ' to colApportionValue.
                unitPrice = apportionAmount / sumQuantity

                Dim currentQty As Double
                Dim apportionQty As Double
                For Each row As DataGridViewRow In dgDetail.Rows
                    currentQty = mGetNumberDouble(row.Cells("colApportionValue").Value)
                    apportionQty = mGetNumberDouble(row.Cells("colProgress").Value)
                    commonAmount = unitPrice * mGetNumberDouble(row.Cells("colQuantity").Value)
                    row.Cells("colApportionValue").Value = mFormatNumber(Math.Round(commonAmount, mIntDigit_Amount), mIntDigit_Amount)

                    row.Cells("colProgress").Value = mFormatNumber(Math.Round((apportionQty - currentQty + commonAmount), mIntDigit_Amount), mIntDigit_Amount)
                    apportionAmountApplied += Math.Round(commonAmount, mIntDigit_Amount)
                Next
            End If

            ' Puts the rounding difference on the first row. In the example, 100 minus 99 adds 1
            ' to the first row, giving 34, 33, 33, and its progress grows by the same 1.
            If apportionAmount <> Math.Round(apportionAmountApplied, mIntDigit_Amount) Then
                If dgDetail.Rows.Count <= 0 Then Exit Sub
                Dim row As DataGridViewRow
                row = dgDetail.Rows(0)
                row.Cells("colApportionValue").Value = mFormatNumber(mGetNumberDouble(row.Cells("colApportionValue").Value) + (apportionAmount - apportionAmountApplied), mIntDigit_Amount)
                row.Cells("colProgress").Value = mFormatNumber(mGetNumberDouble(row.Cells("colProgress").Value) + (apportionAmount - apportionAmountApplied), mIntDigit_Amount)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sums colApportionValue over all rows and compares it exactly with apportionAmount. On a
    ''' mismatch the user is asked, and False is returned only for a No answer, so any other answer
    ''' lets the save go on.
    ''' </summary>
    Private Function CheckAmountMaster() As Boolean
        Dim totalAmount As Double = 0
        Dim row As DataGridViewRow
        For Each row In dgDetail.Rows
            totalAmount += mGetNumberDouble(row.Cells("colApportionValue").Value)
        Next
        If totalAmount <> apportionAmount Then If mShowMessage(ConstStrCheckApportionAmountMaster, ConstTitleType.Notice, "Thực hiện", "Bỏ qua") = Windows.Forms.DialogResult.No Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Commits the grid edits first, then saves every row marked with the read-only grid status.
    ''' For each, it updates the stored record for this detail line and payment, or creates a new
    ''' one. ApportionType is 1 for by value and 2 for by quantity, from the radio buttons at save
    ''' time. An exception is shown and stops the remaining rows.
    ''' </summary>
    Private Sub SaveApportion()
        Dim importDetailID As String
        Dim importCode As String

        Dim dr As DataRow
        Dim Entity As Payment_impdtEntity
        Try
            apportionTable1.AcceptChanges()
            For Each dr In apportionTable1.Rows
                importDetailID = dr("ID")
                importCode = dr(ConstColumnIsReadOnly)
                If importCode.ToLower = ConstGridStatusReadOnly Then
                    Entity = Payment_impdtBus.GetItemByKey(importDetailID, PaymentID)

                    If Entity Is Nothing Then
                        Entity = New Payment_impdtEntity
                    End If
                    With Entity
                        .ImportDetailID = importDetailID
                        .PaymentID = PaymentID
                        ' The amount is taken from the row's ApportionValue column, which holds
                        ' the value edited in the grid.
                        .Amount = mGetNumBerSQL(dr("ApportionValue"))
                        .Amount2 = "0"
                        .UserID = mUserID
                        ' The time stamp comes from the server clock through GlobalBus, not from
                        ' the local machine.
                        .UpdateTime = GlobalBus.getServerDatetime()
                        If Me.radByValue.Checked = True Then
                            .ApportionType = 1
                        Else : .ApportionType = 2
                        End If
                        .PaymentType = PaymentType
                    End With
                    Payment_impdtBus.Save(Entity)
                End If
            Next
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Discards in-memory grid state by reloading both grids, then re-adds the imports picked this
    ''' session so they stay visible.
    ''' </summary>
    Private Sub DeleteImportFromListSelected(ByVal ImportID As String)
        Try
            Call LoadDataGridMaster()
            Call LoadGridDetail()
            If ListImportSelectedID.Count > 0 Then Call LoadGridMaster(ListImportSelectedID)
            SetAmountNeedToApportion()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums colApportionValue over all detail rows into lblSumAmount_value. It is called after
    ''' every load, delete, recalculation or edit, so the label follows the grid.
    ''' </summary>
    Private Sub SetAmountNeedToApportion()
        Dim sum As Double
        Dim row As DataGridViewRow
        Try
            sum = 0
            For Each row In dgDetail.Rows
                sum += mGetNumberDouble(row.Cells("colApportionValue").Value)
            Next
            lblSumAmount_value.Text = mFormatNumber(sum, mIntDigit_Amount)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Records the current row's apportion value before the edit starts; CheckCellEndEditMaster
    ''' uses it as the old value.
    ''' </summary>
    Private Sub dgDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        Dim dgCurrentRow As DataGridViewRow
        dgCurrentRow = dgDetail.CurrentRow
        If dgCurrentRow Is Nothing Then
            editAmount = 0
        End If
        editAmount = mGetNumberDouble(dgCurrentRow.Cells("colApportionValue").Value)
    End Sub
    ''' <summary>
    ''' Passes the name of the edited column on, so only apportion value edits change progress.
    ''' </summary>
    Private Sub dgDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit
        Dim colName As String
        colName = dgDetail.Columns(e.ColumnIndex).Name
        CheckCellEndEditMaster(colName)
    End Sub
    ''' <summary>
    ''' Handles only colApportionValue, compared in lower case. Progress becomes old progress minus
    ''' the value before the edit plus the new value; for example, progress 50, old 20 and new 30
    ''' give 60. The total label is then refreshed.
    ''' </summary>
    Private Sub CheckCellEndEditMaster(ByVal columnName As String)
        Dim amount As Double
        Try
            Select Case columnName.ToLower
                Case "colapportionvalue"
                    amount = mGetNumberDouble(dgDetail.CurrentRow.Cells("colProgress").Value)
                    amount = amount - editAmount + mGetNumberDouble(dgDetail.CurrentRow.Cells(columnName).Value)
                    dgDetail.CurrentRow.Cells("colProgress").Value = mFormatNumber(amount, mIntDigit_Amount)
                    SetAmountNeedToApportion()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps selectedImportID in step with the current master row; with no current cell it is
    ''' cleared, so delete has nothing to act on.
    ''' </summary>
    Private Sub dgMaster_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMaster.CurrentCellChanged
        If dgMaster.CurrentCell Is Nothing Then
            selectedImportID = String.Empty
            Exit Sub
        End If
        Dim dgCurrentRow As DataGridViewRow
        dgCurrentRow = dgMaster.CurrentRow

        selectedImportID = dgCurrentRow.Cells("colID").Value & String.Empty
    End Sub

End Class
