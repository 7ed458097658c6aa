' Maintains processing-type records in a Windows form: a list view shows each record's ID and
' name, selecting a row loads the full record into text boxes, and the Add, Edit/Save, Delete and
' Exit/Cancel buttons drive a three-state mode held in mStatus. mSetDefault sets which fields can
' be edited, their colors and which buttons are available in each mode. mCurrentID and mCurrentRow
' tie the selected list row to the record being edited, cancelled or deleted. Saves and deletes go
' through the ProcessingTypeBus calls, and the list view is patched in place rather than reloaded.
' Excel export fills a copied template through COM, and Excel import bulk-copies a sheet into a
' temp table before handing it to the business layer.
#Region "System"
Imports System.Data.OleDb
#End Region

#Region "Custom"
Imports BussinessTier.ProcessingTypeBus
Imports EntityTier.ProcessingTypeEntity
Imports SMmodule.SMmodule
#End Region

Public Class frmProcessingType
    ''' <summary>
    ''' Current mode: IDLE for browsing, ADD or EDIT. Every action handler branches on it and
    ''' mSetDefault reads it to set the controls. Several checks compare mStatus.ToUpper with the
    ''' M_STATUS_ constants, so those constants must be upper case to match.
    ''' </summary>
    Private mStatus As String = M_STATUS_IDLE
    ''' <summary>
    ''' ID of the record last selected or added. Cancel reloads this record, and an empty value
    ''' makes that reload do nothing.
    ''' </summary>
    Private mCurrentID As String = String.Empty
    ''' <summary>
    ''' Index in lsvCurrencyList of that record. Save-edit, delete and cancel all address the list
    ''' row by this index, so it must stay in step with the list contents.
    ''' </summary>
    Private mCurrentRow As Integer

    'Action captions
    Private ACTION_CMD_EDIT As String = "Sửa"
    ''' <summary>
    ''' Captions come in pairs and are passed together to mSetCaptionForButton. The _E member holds
    ''' the English text. btnEdit shows Edit or Save and btnExit shows Exit or Cancel, depending on
    ''' the mode.
    ''' </summary>
    Private ACTION_CMD_EDIT_E As String = "Edit"
    Private ACTION_CMD_SAVE As String = "Lưu"
    Private ACTION_CMD_SAVE_E As String = "Save"
    Private ACTION_CMD_EXIT As String = "Thoát"
    Private ACTION_CMD_EXIT_E As String = "Exit"
    Private ACTION_CMD_CANCEL As String = "Bỏ qua"
    Private ACTION_CMD_CANCEL_E As String = "Cancel"

    'Color
    Private mBackColorDisabled As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Background colors that mark read-only (WhiteSmoke) versus editable (White) text boxes in
    ''' mSetDefault.
    ''' </summary>
    Private mBackColorEnabled As Color = Color.White

    Private mArrayOldData As New ArrayList
    Private mIsImport As Boolean = False

    ''' <summary>
    ''' Item ID from the second constructor, handed to the rights helpers. With the parameterless
    ''' constructor it stays Nothing.
    ''' </summary>
    Dim mFromProcessingTypeID As String
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Overload for callers that supply the ID used by mSetRightForm and
    ''' mSetButtonContainerEnableChanged.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        mFromProcessingTypeID = _itemID
    End Sub

    ''' <summary>
    ''' Rights and translation are applied first, then mSetDefault sets the IDLE control states and
    ''' the list is filled. Selecting the first row then raises SelectedIndexChanged, which loads
    ''' that record into the text boxes because the mode is IDLE.
    ''' </summary>
    Private Sub frmProcessingType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Right.
        mSetRightForm(Me, mFromProcessingTypeID)

        'Translate language.
        mFillTitleControl(Me, mStrLang)

        'Set default.
        mSetDefault(mStatus)
        loadListViewProcessingType()

        'Set focus.
        If lsvCurrencyList.Items.Count > 0 Then
            lsvCurrencyList.Focus()
            lsvCurrencyList.Items(0).Focused = True
            lsvCurrencyList.Items(0).Selected = True
        End If
    End Sub

#Region "set default & enable value"
    ''' <summary>
    ''' IDLE makes every field read-only and enables all buttons. ADD makes every field editable and
    ''' leaves only Edit (acting as Save) and Exit (acting as Cancel) enabled. EDIT matches ADD
    ''' except that the ID stays read-only, since it is the record's key. A status that matches no
    ''' case leaves the fields and buttons unchanged.
    ''' </summary>
    Private Sub mSetDefault(ByVal aStatus As String)

        Select Case aStatus.ToUpper
            Case M_STATUS_IDLE
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtNote.ReadOnly = True
                Me.txtQuantityRate.ReadOnly = True
                Me.txtSalePrice.ReadOnly = True
                Me.txtSalePrice2.ReadOnly = True
                Me.txtFormula.ReadOnly = True

                Me.txtQuantityRate.BackColor = mBackColorDisabled
                txtID.BackColor = mBackColorDisabled
                txtName.BackColor = mBackColorDisabled
                txtNote.BackColor = mBackColorDisabled
                Me.txtSalePrice.BackColor = mBackColorDisabled
                Me.txtSalePrice2.BackColor = mBackColorDisabled
                Me.txtFormula.BackColor = mBackColorDisabled


                btnExportExcel.Enabled = True
                btnImportExcel.Enabled = True
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True

            Case M_STATUS_ADD
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtNote.ReadOnly = False
                Me.txtQuantityRate.ReadOnly = False
                Me.txtSalePrice.ReadOnly = False
                Me.txtSalePrice2.ReadOnly = False
                Me.txtFormula.ReadOnly = False

                Me.txtQuantityRate.BackColor = mBackColorEnabled
                txtID.BackColor = mBackColorEnabled
                txtName.BackColor = mBackColorEnabled
                txtNote.BackColor = mBackColorEnabled
                Me.txtSalePrice.BackColor = mBackColorEnabled
                Me.txtSalePrice2.BackColor = mBackColorEnabled
                Me.txtFormula.BackColor = mBackColorEnabled


                btnExportExcel.Enabled = False
                btnImportExcel.Enabled = False
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True

            Case M_STATUS_EDIT
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtNote.ReadOnly = False
                Me.txtQuantityRate.ReadOnly = False
                Me.txtSalePrice.ReadOnly = False
                Me.txtSalePrice2.ReadOnly = False
                Me.txtFormula.ReadOnly = False

                Me.txtQuantityRate.BackColor = mBackColorEnabled
                txtID.BackColor = mBackColorDisabled
                txtName.BackColor = mBackColorEnabled
                txtNote.BackColor = mBackColorEnabled
                Me.txtSalePrice.BackColor = mBackColorEnabled
                Me.txtSalePrice2.BackColor = mBackColorEnabled
                Me.txtFormula.BackColor = mBackColorEnabled

                btnExportExcel.Enabled = False
                btnImportExcel.Enabled = False
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True

        End Select

        ' Runs after the per-mode settings, so any enable state it applies to the buttons in
        ' panRight takes precedence over the Select above.
        mSetButtonContainerEnableChanged(panRight, mFromProcessingTypeID)
    End Sub

    ''' <summary>
    ''' Rebuilds the list from GetListArr, one row per entity with the ID then the name. j stripes
    ''' the rows: indices 0, 2 and 4 are White, and 1 and 3 are AliceBlue.
    ''' </summary>
    Private Sub loadListViewProcessingType()
        Dim j As Integer

        lsvCurrencyList.Items.Clear()
        Dim arr As ArrayList = GetListArr()

        For Each itm As EntityTier.ProcessingTypeEntity In arr
            Dim str(1) As String
            str(0) = itm.ID
            str(1) = itm.Name
            Dim lsvItem As New ListViewItem(str)
            lsvCurrencyList.Items.Add(lsvItem)
            If (j Mod 2 = 0) Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            j = j + 1
        Next

    End Sub

    ''' <summary>
    ''' Works like the parameterless version, but takes the list from the caller and treats Nothing
    ''' as an empty list. Afterwards it selects the first row, which loads its details through
    ''' SelectedIndexChanged, or clears the text boxes when there are no rows.
    ''' </summary>
    Private Sub loadListViewProcessingType(ByVal arr As ArrayList)
        Dim j As Integer

        lsvCurrencyList.Items.Clear()
        If arr Is Nothing Then Exit Sub

        For Each itm As EntityTier.ProcessingTypeEntity In arr
            Dim str(1) As String
            str(0) = itm.ID
            str(1) = itm.Name
            Dim lsvItem As New ListViewItem(str)
            lsvCurrencyList.Items.Add(lsvItem)
            If (j Mod 2 = 0) Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            j = j + 1
        Next

        If lsvCurrencyList.Items.Count > 0 Then
            lsvCurrencyList.Focus()
            lsvCurrencyList.Items(0).Focused = True
            lsvCurrencyList.Items(0).Selected = True
        Else
            ClearDataControl()
        End If

    End Sub

    ''' <summary>
    ''' Empties every detail text box. The list view, mCurrentID and mCurrentRow are left as they
    ''' are.
    ''' </summary>
    Private Sub ClearDataControl()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtNote.Text = String.Empty
        Me.txtQuantityRate.Text = String.Empty
        Me.txtSalePrice.Text = String.Empty
        Me.txtSalePrice2.Text = String.Empty

        Me.txtFormula.Text = String.Empty
    End Sub
#End Region

#Region "Action"

    ''' <summary>
    ''' Enters ADD mode with empty fields. btnEdit is relabelled Save and btnExit Cancel, so the
    ''' next click on either reaches the ADD branch of mActionEdit or mActionOK_Cancel.
    ''' </summary>
    Private Sub mActionAdd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mStatus = M_STATUS_ADD
        mSetDefault(mStatus)
        mSetCaptionForButton(btnEdit, ACTION_CMD_SAVE, ACTION_CMD_SAVE_E)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, ACTION_CMD_CANCEL, ACTION_CMD_CANCEL_E)
        ClearDataControl()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' Two-step button. In IDLE it switches to EDIT, but only if a record is loaded (the ID is not
    ''' empty). In EDIT or ADD it validates, saves and returns to IDLE.
    ''' </summary>
    Private Sub mActionEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case mStatus.ToUpper
            Case M_STATUS_IDLE
                If txtID.Text.Trim = String.Empty Then Exit Sub

                mStatus = M_STATUS_EDIT
                mSetDefault(mStatus)
                mSetCaptionForButton(btnEdit, ACTION_CMD_SAVE, ACTION_CMD_SAVE_E)
                mSetCaptionForButton(btnExit, ACTION_CMD_CANCEL, ACTION_CMD_CANCEL_E)
                txtName.Focus()

            Case M_STATUS_EDIT, M_STATUS_ADD
                If Not mCheckValidate() Then Exit Sub

                ' Must run before mStatus is reset, because mActionUpdateData chooses between
                ' insert and update from the current mode.
                mActionUpdateData()
                mStatus = M_STATUS_IDLE
                mSetDefault(mStatus)
                mSetCaptionForButton(btnEdit, ACTION_CMD_EDIT, ACTION_CMD_EDIT_E)
                mSetCaptionForButton(btnExit, ACTION_CMD_EXIT, ACTION_CMD_EXIT_E)
        End Select
    End Sub

    ''' <summary>
    ''' In IDLE the button closes the form. In ADD or EDIT it discards the typed values, returns to
    ''' IDLE, reloads the previously selected record by mCurrentID and reselects mCurrentRow.
    ''' Cancelling an Add before any row was selected leaves the fields empty, because mCurrentID is
    ''' still empty.
    ''' </summary>
    Private Sub mActionOK_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Select Case mStatus.ToUpper
            Case M_STATUS_IDLE
                Me.Close()

                'CANCEL
            Case M_STATUS_EDIT, M_STATUS_ADD
                mStatus = M_STATUS_IDLE
                mSetDefault(mStatus)
                mSetCaptionForButton(btnEdit, ACTION_CMD_EDIT, ACTION_CMD_EDIT_E)
                mSetCaptionForButton(btnExit, ACTION_CMD_EXIT, ACTION_CMD_EXIT_E)

                ClearDataControl()

                mActionLoadDataToControl(mCurrentID)

                If lsvCurrencyList.Items.Count > 0 Then
                    lsvCurrencyList.Focus()
                    lsvCurrencyList.Items(mCurrentRow).Focused = True
                    lsvCurrencyList.Items(mCurrentRow).Selected = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fetches the record by key and fills the detail boxes. The rate is formatted with 4 decimals
    ''' and both sale prices with mIntDigit_Price digits. An empty ID returns at once and leaves the
    ''' boxes untouched.
    ''' </summary>
    Private Sub mActionLoadDataToControl(ByVal aCurrencyID As String)
        If aCurrencyID = String.Empty Then Exit Sub

        Dim aCurrency As EntityTier.ProcessingTypeEntity = GetItemByKey(aCurrencyID)
        txtID.Text = aCurrency.ID
        txtName.Text = aCurrency.Name
        txtNote.Text = aCurrency.Note
        Me.txtQuantityRate.Text = mFormatNumber(aCurrency.Rate, 4)
        Me.txtSalePrice.Text = mFormatNumber(aCurrency.SalePrice, mIntDigit_Price)
        Me.txtSalePrice2.Text = mFormatNumber(aCurrency.SalePrice2, mIntDigit_Price)

        Me.txtFormula.Text = aCurrency.Formula
    End Sub

    ''' <summary>
    ''' Only ADD is checked: the trimmed ID must be non-empty and must not already exist. On failure
    ''' a warning is shown, focus returns to txtID and False stops the save. In EDIT every input
    ''' passes.
    ''' </summary>
    Private Function mCheckValidate() As Boolean
        If mStatus = M_STATUS_ADD Then
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(M_EnterKey, CONST_WARNING_TITLE, RM_ID_CURRENCY_REQUIRED, mStrCaptionMessage)
                txtID.Focus()
                Return False

            ElseIf IsExist(txtID.Text.Trim) Then
                mShowMessage(RM_ID_CURRENCY_EXISTED, CONST_WARNING_TITLE, RM_ID_CURRENCY_EXISTED_2, mStrCaptionMessage)
                txtID.Focus()
                Return False
            End If

        ElseIf mStatus = M_STATUS_EDIT Then

        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds an entity from the text boxes, converting the three numeric boxes with mGetNumBerSQL
    ''' and trimming the formula. In ADD the record is inserted and a row is appended without the
    ''' alternating stripe color; that last row becomes the current row and ID. In EDIT the record
    ''' is updated and only the name column of the row at mCurrentRow changes, since the ID cannot
    ''' be edited in that mode.
    ''' </summary>
    Private Sub mActionUpdateData()
        Dim objCurrencyListView As ListViewItem
        If mStatus.ToUpper = M_STATUS_ADD Then
            'Add new
            Dim objCurrencyEntity As New EntityTier.ProcessingTypeEntity
            With objCurrencyEntity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
                .Rate = mGetNumBerSQL(Me.txtQuantityRate.Text)
                .SalePrice = mGetNumBerSQL(Me.txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(Me.txtSalePrice2.Text)
                .Formula = Me.txtFormula.Text.Trim
            End With

            AddNew(objCurrencyEntity)

            Dim listStr(1) As String : listStr(0) = objCurrencyEntity.ID : listStr(1) = objCurrencyEntity.Name
            objCurrencyListView = New ListViewItem(listStr)
            lsvCurrencyList.Items.Add(objCurrencyListView)

            lsvCurrencyList.Focus()
            lsvCurrencyList.Items.Item(lsvCurrencyList.Items.Count - 1).Focused = True
            lsvCurrencyList.Items.Item(lsvCurrencyList.Items.Count - 1).Selected = True
            mCurrentRow = lsvCurrencyList.Items.Count - 1
            mCurrentID = objCurrencyEntity.ID

        ElseIf mStatus.ToUpper = M_STATUS_EDIT Then
            Dim objCurrencyEntity As New EntityTier.ProcessingTypeEntity
            With objCurrencyEntity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
                .Rate = mGetNumBerSQL(Me.txtQuantityRate.Text)
                .SalePrice = mGetNumBerSQL(Me.txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(Me.txtSalePrice2.Text)

                .Formula = Me.txtFormula.Text.Trim
            End With

            'update sql
            BussinessTier.ProcessingTypeBus.Update(objCurrencyEntity)

            'update listview
            objCurrencyListView = lsvCurrencyList.Items.Item(mCurrentRow)
            objCurrencyListView.SubItems(1).Text = txtName.Text
        End If
    End Sub

    ''' <summary>
    ''' Deletes the displayed record after a Yes confirmation, then removes the list row at
    ''' mCurrentRow, which must still point at that record. Selecting row 0 afterwards loads it into
    ''' the cleared boxes through SelectedIndexChanged.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtID.Text.Trim = String.Empty Then Exit Sub
        If mShowMessage(RM_DELETING_CONFIRM, CONST_CONFIRM_TITLE, RM_DELETING_CONFIRM_2, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim objCurrencyEntity As New EntityTier.ProcessingTypeEntity
            objCurrencyEntity.ID = txtID.Text
            Delete(objCurrencyEntity)

            'remove listview
            lsvCurrencyList.Items.RemoveAt(mCurrentRow)

            'clear data textbox
            ClearDataControl()

            If lsvCurrencyList.Items.Count > 0 Then
                lsvCurrencyList.Focus()
                lsvCurrencyList.Items(0).Focused = True
                lsvCurrencyList.Items(0).Selected = True
            End If
        End If
    End Sub
#End Region

#Region "Event Control"
    ''' <summary>
    ''' Enter and Down move to the next control and Up to the previous one, wrapping at the ends.
    ''' SuppressKeyPress keeps the key from reaching the text box.
    ''' </summary>
    Private Sub Currency_Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown, txtFormula.KeyDown, txtSalePrice.KeyDown, txtName.KeyDown, txtNote.KeyDown, txtQuantityRate.KeyDown, txtSalePrice2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Forces the ID to upper case. Assigning Text raises TextChanged again, but the text then
    ''' already matches its upper-case form, so it stops after one extra call. The caret is moved to
    ''' the end because reassigning Text resets it.
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Checks for a duplicate as soon as the user leaves the ID box in ADD mode, ahead of the same
    ''' check in mCheckValidate at save time.
    ''' </summary>
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        If mStatus.ToUpper = M_STATUS_ADD Then
            If IsExist(txtID.Text.Trim()) Then
                mShowMessage(RM_ID_CURRENCY_EXISTED, CONST_WARNING_TITLE, RM_ID_CURRENCY_EXISTED_2, mStrCaptionMessage)
                txtID.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected record only in IDLE, so selection changes during ADD or EDIT cannot
    ''' overwrite unsaved input. Only the first selected item is used. When the selection is cleared
    ''' the collection is empty, the ID stays empty and nothing is loaded.
    ''' </summary>
    Private Sub lsvCurrencyList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvCurrencyList.SelectedIndexChanged
        If mStatus <> M_STATUS_IDLE Then Exit Sub
        Dim aSelectedListCollection As ListView.SelectedListViewItemCollection = lsvCurrencyList.SelectedItems
        Dim aProcessingTypeID As String = String.Empty

        For Each itm As ListViewItem In aSelectedListCollection
            aProcessingTypeID = itm.SubItems(0).Text
            mCurrentRow = itm.Index
            Exit For
        Next

        If aProcessingTypeID <> String.Empty Then
            mCurrentID = aProcessingTypeID
            mActionLoadDataToControl(aProcessingTypeID)
        End If
    End Sub

#End Region

#Region "Custome Context Menu Event"

    'Brief: Set Default Status and load data to control
    Private Sub mnuShortKey_CancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Cancel.Click
        ' Each shortcut menu handler acts only when its matching button could act: it checks both
        ' the mode and that button's Enabled flag before calling the button's handler.
        If mStatus <> M_STATUS_IDLE And btnExit.Enabled Then
            mActionOK_Cancel(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_DeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Delete.Click
        If mStatus = M_STATUS_IDLE And btnDelete.Enabled Then
            DeleteToolStripMenuItem_Click(sender, e)
        End If
    End Sub
#End Region

    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ExportExcel()
    End Sub

#Region "Export/Import - Excel"
    ''' <summary>
    ''' Exports ListForExportExcel into a copy of a report template and opens it. The copy goes to
    ''' the temp folder under a name built from unpadded date and time parts, so the template itself
    ''' is never written. If the template is missing, Excel is quit and released and the method
    ''' returns; Finally still hides the waiting form.
    ''' </summary>
    Private Sub ExportExcel()
        Dim xlWorkBook As Excel.Workbook = Nothing
        Dim xlApp As New Excel.ApplicationClass
        Dim bSysInfoSet As Boolean = False
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the long work starts.
            Application.DoEvents()

            Dim dtbDetail As DataTable = ListForExportExcel()

            'STEP 1: Copy file to TEMP
            Dim strOriginalFilePath As String = mStrReportFolder & "\Branch.xls"
            Dim strFilePath As String = mTempFolder & "\Branch" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString & ".xls"
            If System.IO.File.Exists(strOriginalFilePath) Then
                System.IO.File.Copy(strOriginalFilePath, strFilePath)
            Else
                mShowMessage(String.Empty, String.Empty, RM_NO_REPORT_FILE, mStrCaptionMessage)
                xlApp.Quit()
                mReleaseComObject(xlApp)
                Exit Sub
            End If

            'STEP 2: Open file, fill data
            mSetSystemInfo_E()
            ' Records that mSetSystemInfo_E ran, so the Catch block calls the matching
            ' mSetSystemInfo_V only in that case.
            bSysInfoSet = True

            'START EXCEL AND GET APPLICATION OBJECT
            xlWorkBook = xlApp.Workbooks.Open(strFilePath)

            'get each sheet.
            Dim xlSheet1 As Excel.Worksheet = CType(xlWorkBook.ActiveSheet, Excel.Worksheet)
            Dim strTitleData As String = String.Empty

            'export data
            Dim data(dtbDetail.Rows.Count, dtbDetail.Columns.Count - 1) As Object
            For i As Integer = 0 To dtbDetail.Columns.Count - 1
                For j As Integer = 0 To dtbDetail.Rows.Count - 1
                    data(j, i) = dtbDetail.Rows(j).ItemArray(i)
                Next
            Next

            Dim strFirstChar As String = String.Empty
            ' The end column of the range comes from mExcelColName for the column count.
            strFirstChar = mExcelColName(dtbDetail.Columns.Count)
            Dim cell As String = String.Format("A1:{0}{1}", strFirstChar, dtbDetail.Rows.Count + 1)
            xlSheet1.Range(cell).Value2 = data

            xlSheet1 = Nothing

            'save file
            xlWorkBook.Save()

            'Close Book
            xlWorkBook.Close(False)
            'Release Com
            mReleaseComObject(xlWorkBook)
            ' Setting the references to Nothing after release keeps the Catch block from closing
            ' or quitting them a second time if a later step throws.
            xlWorkBook = Nothing
            'Quit Excel
            xlApp.Quit()
            'Release Com
            mReleaseComObject(xlApp)
            xlApp = Nothing
            ' Forces collection of the remaining COM wrappers before the saved file is opened with
            ' its associated program.
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            Application.DoEvents()
            System.Diagnostics.Process.Start(strFilePath)

            mSetSystemInfo_V()

        Catch ex As Exception
            If bSysInfoSet Then mSetSystemInfo_V()
            If xlWorkBook IsNot Nothing Then
                xlWorkBook.Close(False)
                mReleaseComObject(xlWorkBook)
            End If
            If xlApp IsNot Nothing Then
                xlApp.Quit()
                mReleaseComObject(xlApp)
            End If
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' The list is reloaded after every import attempt, including a cancelled dialog or a failed
    ''' import.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        ImportExcel()
        loadListViewProcessingType()
    End Sub

    ''' <summary>
    ''' Lets the user pick an .xls file and bulk-copies its first sheet into the RM_TABLE_TEMP
    ''' table. It then calls ProcessingTypeTempToProcessingType with the current user. Any rows it
    ''' returns are listed by RM_FIELD_ID as rejected; otherwise a no-error message is shown. Early
    ''' exits inside Try still run Finally, which hides the waiting form.
    ''' </summary>
    Private Sub ImportExcel()
        Dim openFileDialog As New OpenFileDialog
        Try
            openFileDialog.Title = "Chọn file Excel cần Nhập liệu"
            openFileDialog.Filter = "Excel Files | *.xls"
            openFileDialog.DefaultExt = "*.xls"
            openFileDialog.FilterIndex = 1
            openFileDialog.FileName = String.Empty

            If openFileDialog.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If

            ' WRITING DATA FROM EXCEL TO SQL
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim fileName As String
            fileName = openFileDialog.FileName

            If fileName = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(fileName) Then Exit Sub

            ' Runs before the bulk copy into the temp table.
            DeleteProcessingTypeTemp()

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If

            Application.DoEvents()
            fileName = openFileDialog.FileName

            If fileName = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(fileName) Then Exit Sub
            ' 7 maps the first seven sheet columns, by position, onto the first seven columns of
            ' the temp table.
            CopyTable(fileName, RM_TABLE_TEMP, 7)
            Dim sqlTable As DataTable = ProcessingTypeTempToProcessingType(mUserID)
            If sqlTable.Rows.Count > 0 Then
                Dim s As String = "Danh sách Khách hàng không hợp lệ"
                For Each r As DataRow In sqlTable.Rows
                    ' Each rejected ID is followed by a carriage return. The first ID is appended
                    ' directly after the heading text.
                    s = s & r(RM_FIELD_ID) & ControlChars.Cr
                Next
                mShowMessage(String.Empty, String.Empty, s, mStrCaptionMessage)
            Else
                mShowMessage(String.Empty, String.Empty, RM_DATA_IMPORT_NO_ERROR, mStrCaptionMessage)
            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            'hide waiting
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of the sheet named Sheet1 through OLE DB and streams it with SqlBulkCopy
    ''' into tableName, on the database named by BaseData.strConnect. Columns are mapped by ordinal
    ''' from 0 to fieldCount - 1, so the sheet's column order must match the table's. The provider
    ''' follows the extension: .xlsx uses ACE with a header row, and anything else uses Jet with
    ''' Excel 8.0. A path with no dot makes LastIndexOf return -1, so Substring throws.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)
        Dim queryString As String = "SELECT * FROM [Sheet1$]"
        Dim connString As String
        If filePath.Substring(filePath.LastIndexOf(".")).ToLower = ".xlsx" Then
            connString = "Provider=Microsoft.ACE.OLEDB.14.0; Data Source='" & filePath & "';Extended Properties=""Excel 12.0;HDR=True"""
        Else
            connString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source='" & filePath & "';Extended Properties=Excel 8.0"
        End If
        ' The nested Using blocks close the reader, the bulk copy and the connection even if
        ' WriteToServer throws.
        Using xlCon As New Data.OleDb.OleDbConnection(connString)
            Dim xlCmd As New Data.OleDb.OleDbCommand(queryString, xlCon)
            xlCon.Open()

            Using xlReader As Data.Common.DbDataReader = xlCmd.ExecuteReader()
                Dim dbConnString As String = DataAccessTier.BaseData.strConnect
                Using bulkCopy As New SqlClient.SqlBulkCopy(dbConnString)
                    For i As Integer = 0 To fieldCount - 1
                        bulkCopy.ColumnMappings.Add(i, i)
                    Next
                    bulkCopy.DestinationTableName = tableName
                    bulkCopy.WriteToServer(xlReader)
                End Using

            End Using
        End Using

    End Sub

#End Region

#Region "Custom Context Menu Event"
    Private Sub mnuShortKey_AddClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Add.Click
        If mStatus = M_STATUS_IDLE And btnAdd.Enabled Then
            mActionAdd(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Edit is allowed only from IDLE and Save only from ADD or EDIT. Both call mActionEdit, which
    ''' picks its branch from mStatus.
    ''' </summary>
    Private Sub mnuShortKey_EditClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Edit.Click
        If mStatus = M_STATUS_IDLE And btnEdit.Enabled Then
            mActionEdit(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_SaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Save.Click
        If mStatus <> M_STATUS_IDLE And btnEdit.Enabled Then
            mActionEdit(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Exit closes the form only from IDLE. In ADD or EDIT the Cancel shortcut is the way back to
    ''' IDLE.
    ''' </summary>
    Private Sub mnuShortKey_ExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShortKey_Exit.Click
        If mStatus = M_STATUS_IDLE And btnExit.Enabled Then
            mActionOK_Cancel(sender, e)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rejects a non-empty formula unless it has a '[' after its first character. LastIndexOf
    ''' returns -1 when '[' is absent and 0 when it starts the text, and both fail the &lt;= 0 test.
    ''' A formula whose last '[' is followed only by 'P]' gets a further warning. For example, in
    ''' 'A[P]' the '[' is at 1, so the substring from index 2 with length 2 is 'P]' and it warns.
    ''' Focus returns to the box in both cases.
    ''' </summary>
    Private Sub txtFormula_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormula.Validated
        If txtFormula.Text.Trim <> String.Empty And txtFormula.Text.LastIndexOf("[") <= 0 Then
            mShowMessage(M_EnterKey, CONST_WARNING_TITLE, "Công thức không phù hợp", mStrCaptionMessage)
            txtFormula.Focus()
            Exit Sub
        End If
        If txtFormula.Text.Trim <> String.Empty Then
            If txtFormula.Text.Substring(txtFormula.Text.LastIndexOf("[") + 1, txtFormula.Text.Length - (txtFormula.Text.LastIndexOf("[") + 1)) = "P]" Then
                mShowMessage(M_EnterKey, CONST_WARNING_TITLE, "Bạn phải nhập mã hàng nếu sử dụng công thức", mStrCaptionMessage)
                txtFormula.Focus()
            End If
        End If
    End Sub
End Class
