' Starts a new export document on the form and runs the checks done before it is saved.
' cmdNew_Click stops if the period for the date in txtDocumentNo is closed. Otherwise it sets
' MODULE_NAME to "EXPORT", opens grid columns for editing, appends a blank row to _statusTable and
' builds txtNumberNo from the export type name, optional self_Prefix, the MMyy of that date and
' cExtentName. IsValidateMasterData reads the same MODULE_NAME, _statusTable and cExtentName to
' check the header and rows, and it regenerates the number if it is already taken. Key handlers
' move focus between controls with Enter, Down and Up.
Imports System.Windows.Forms
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports DataAccessTier
Imports DMA.UserCtr
Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to "EXPORT" by cmdNew_Click. IsValidateMasterData runs its row checks only for "EXPORT"
    ''' or "EXPORTPILOT", and its duplicate-number check only for "EXPORT".
    ''' </summary>
    Private MODULE_NAME As String
    ''' <summary>
    ''' Sequence part of the document number from ExportBus.GetNewNumberExport. It is appended to
    ''' txtNumberNo and checked for duplicates before saving.
    ''' </summary>
    Private cExtentName As String
    Private cContrSave As String
    Private cNameSaveContr As String
    Private cContr As String
    Private cNameContr As String
    Private _exType As Integer
    Private self_Prefix As String
    ''' <summary>
    ''' Rows behind the grid. Validation stops at Count - 2, so the last row is treated as the blank
    ''' entry row.
    ''' </summary>
    Private _statusTable As DataTable
    ''' <summary>
    ''' True only while IsValidateMasterData refreshes dtgMain.
    ''' </summary>
    Private _isInvalidComboBox As Boolean
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objCloseDate As CloseDateEntity
        ' CType converts the text to Date. Text that does not convert throws InvalidCastException
        ' here.
        objCloseDate = CloseDateBus.GetItemByKey(CType(txtDocumentNo.Text, Date))
        ' With no closing-date record for the date, the period counts as open and a new document
        ' is allowed.
        If objCloseDate IsNot Nothing Then
            If objCloseDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Tháng " & objCloseDate.Date.ToString("MM/yyyy") & " đã khóa sổ nên bạn không thể thêm mới được ", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        MODULE_NAME = "EXPORT"
        With dtgMain
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(subDoNo.Name).ReadOnly = False
            .Columns(subSpare1.Name).ReadOnly = False
            .Columns(subSpare2.Name).ReadOnly = False
            .Columns(subLotNo.Name).ReadOnly = True

        End With
        ' A new row is added only when the table already has rows, so an empty table stays empty.
        If _statusTable.Rows.Count > 0 Then
            _statusTable.Rows.Add(_statusTable.NewRow)
        End If
        disableAllButton(MODULE_NAME)
        ' The save and delete buttons are relabelled after disableAllButton, so cmdSaveContr ends
        ' up enabled.
        mSetCaptionForButton(cmdSaveContr, cContrSave, cNameSaveContr)
        mSetIconButton(cmdSaveContr, TypeButton.aSave)
        cmdSaveContr.Enabled = True
        mSetCaptionForButton(cmdDeleteContr, cContr, cNameContr)
        mSetIconButton(cmdDeleteContr, TypeButton.aSave)
        Dim exportType As ExportTypeEntity = ExportTypeBus.GetItemByKey(_exType)
        cExtentName = ExportBus.GetNewNumberExport(_exType, month, year, mStoreID)
        ' For example, type name "PX", no prefix, a date in March of a year ending in 24 and
        ' cExtentName "001" give "PX 0324001". A non-empty prefix adds itself plus a space after
        ' "PX ".
        txtNumberNo.Text = exportType.Name & Space(1) & IIf(self_Prefix = String.Empty, String.Empty, self_Prefix & Space(1)) & CType(txtDocumentNo.Text, Date).ToString("MMyy").Replace("/", String.Empty) & cExtentName

        call_KeyDownForDatagridView()
        txtDocumentNo.Focus()
    End Sub
    Private Sub cmdPrintContr_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintExportNEW()
    End Sub
    Private Sub PrintExportNEW()
        ' Opens the print form for strIDMaster and the document date as a child of this form's MDI
        ' parent.
        Dim frm As New frmPrintGeneral("", strIDMaster, "", CType(txtDocumentNo.Text, Date))
        frm.MdiParent = ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Opens the customer list dialog with the menu item ID registered for "mnuCustomer", then
    ''' reruns the buyer lookup. Any exception goes to mShowException.
    ''' </summary>
    Private Sub txtNewValue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim objCust As MenuEntity = MenuBus.GetItemByCommand("mnuCustomer")
            Dim objList As New frmCustomerList(objCust.itemID)

            mShowFromDialog(objList)
            call_SearchSupplier()
            txtNewValue.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies name, address and tax code from the customer. txtCustName is filled only when empty,
    ''' so a typed name is kept. An unknown ID unlocks the buyer fields and recolours them for
    ''' manual entry.
    ''' </summary>
    Private Sub call_SearchSupplier(ByVal custID As String)
        Dim objCustomer As CustomerEntity = CustomerBus.GetItemByKey(custID)
        If objCustomer IsNot Nothing Then
            txtBuyerName.Text = objCustomer.Name
            txtBuyerAddr.Text = objCustomer.Address
            txtBuyerTaxCode.Text = objCustomer.TaxCode

            If txtCustName.Text = String.Empty Then
                txtCustName.Text = objCustomer.Name
            End If
        Else
            txtBuyerName.ReadOnly = False
            txtBuyerAddr.ReadOnly = False
            txtBuyerTaxCode.ReadOnly = False
            txtBuyerName.BackColor = mColorEnable
            txtBuyerAddr.BackColor = mColorEnable
            txtBuyerTaxCode.BackColor = mColorEnable
        End If
    End Sub
    Private Sub txtSelect_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selects the first two characters of txtDocumentNo when the control is entered.
        txtDocumentNo.Select(0, 2)
    End Sub
    ''' <summary>
    ''' Enter or Down moves focus forward and Up moves it back. SuppressKeyPress keeps the key from
    ''' also acting on the control.
    ''' </summary>
    Private Sub grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtNewValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter or Down jumps to the grid without suppressing the key. Up moves to the previous
        ' control.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dtgMain.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtCustName_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dtgMain.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: closed period, period mismatch, order status, row data, duplicate
    ''' number. The first failure returns False, with focus on the control at fault.
    ''' </summary>
    Private Function IsValidateMasterData() As Boolean
        _isInvalidComboBox = True
        dtgMain.Refresh()
        _isInvalidComboBox = False
        Dim objCloseDate As CloseDateEntity
        objCloseDate = CloseDateBus.GetItemByKey(CType(txtDocumentNo.Text, Date))
        If objCloseDate IsNot Nothing Then

            If objCloseDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Tháng " & objCloseDate.Date.ToString("MM/yyyy") & " đã khóa sổ nên bạn không thể thêm mới được ", mStrCaptionMessage)
                Return False
            End If
        End If
        ' A month or year that differs from calDocDate only asks the user. Answering No aborts,
        ' and any other answer continues.
        If CType(txtDocumentNo.Text, Date).Month <> calDocDate.Value.Month Or CType(txtDocumentNo.Text, Date).Year <> calDocDate.Value.Year Then
            If mShowMessage(MSG_PERIDO_CAL.Replace("%1", "trên Danh Sách Phiếu"), MSG_CAPTION_QUESTION, MSG_SAVE_LIST, mStrCaptionMessage) = DialogResult.No Then
                txtDocumentNo.Focus()
                Return False
            End If
        End If
        ' A selected order must have Status 1, or the selection is cleared and saving stops. An
        ' order ID with no record passes.
        If cboOrderID.SelectedValue & String.Empty <> String.Empty Then
            Dim _order As OrderEntity = OrderBus.GetItemByKey(cboOrderID.SelectedValue & String.Empty)
            If _order IsNot Nothing Then
                If _order.Status <> 1 Then
                    cboOrderID.SelectedValue = String.Empty
                    mShowMessage(String.Empty, MSG_RECODER_LOCKED, MSG_CAPTION_LOCK, mStrCaptionMessage)
                    cboOrderID.Focus()
                    Return False
                End If
            End If
        End If
        ' An empty txtNewValue forces CheckBox1 on.
        If txtNewValue.Text = String.Empty And CheckBox1.Checked = False Then
            CheckBox1.Checked = True
        End If
        If MODULE_NAME = "EXPORT" Or MODULE_NAME = "EXPORTPILOT" Then
            Dim objRow As DataRow
            ' A row with an empty subDoNo skips the code and name checks. The inventory check
            ' below is outside that If chain, so it still runs for that row.
            For i As Integer = 0 To _statusTable.Rows.Count - 2
                objRow = _statusTable.Rows(i)
                If (objRow(subDoNo.Name) & String.Empty) = String.Empty Then
                ElseIf (objRow(subCustCode.Name) & String.Empty) = String.Empty Then
                    mShowMessage(MSG_ENTER_NOT_VALUE, MSG_CAPTION_WARNING, MSG_PLEASE_ENTER & Space(1) & subCustCode.HeaderText, mStrCaptionMessage)
                    cboType.SelectedIndex = 0
                    dtgMain.Focus()
                    dtgMain.CurrentCell = dtgMain.Rows(i).Cells(subCustCode.Name)
                    Return False
                ElseIf (objRow(subCustName.Name) & String.Empty) = String.Empty Then
                    mShowMessage(MSG_ENTER_NOT_VALUE, MSG_CAPTION_WARNING, MSG_PLEASE_ENTER & Space(1) & subCustName.HeaderText, mStrCaptionMessage)
                    cboType.SelectedIndex = 0
                    dtgMain.Focus()
                    ' A missing name puts the cursor on the subSpare1 cell of that row.
                    dtgMain.CurrentCell = dtgMain.Rows(i).Cells(subSpare1.Name)
                    Return False
                End If
                'Kiem tra cac san pham ton cuoi xem co ton hay k?
                If cboOrderID.SelectedValue & String.Empty <> String.Empty Then
                    ' Runs only when an order is selected. A negative result fails validation and
                    ' focuses that row's lot cell. The document date is passed as both the fourth
                    ' and fifth arguments.
                    If CompareProductEndInventory(objRow(subDoNo.Name), _
                                                  objRow(subCustCode.Name), _
                                                  objRow(subLote.Name), _
                                                  CType(txtDocumentNo.Text, DateTime), _
                                                  CType(txtDocumentNo.Text, Date)) < 0 Then
                        dtgMain.CurrentCell = dtgMain.Rows(i).Cells(subLote.Name)
                        Return False
                    End If
                End If
            Next
        End If

        ' When cExtentName already exists for this type and store, the user is told, a fresh
        ' number is fetched into cExtentName and txtNumberNo, and the function returns True.
        If MODULE_NAME = "EXPORT" AndAlso ExportBus.IsExistNumber(_exType, cExtentName, month, year, mStoreID) Then
            mShowMessage(MSG_POSTED, MSG_PROCESS_ERROR, "Đã có  " & txtNumberNo.Text & " trong hệ thống. Vui lòng liên hệ bộ phần kỹ thuật để được hướng dẫn !", mStrCaptionMessage)

            Dim exportType As ExportTypeEntity = ExportTypeBus.GetItemByKey(_exType)
            cExtentName = ExportBus.GetNewNumberExport(_exType, month, year, mStoreID)
            txtNumberNo.Text = exportType.Name & Space(1) & IIf(self_Prefix = String.Empty, String.Empty, self_Prefix & Space(1)) & CType(txtDocumentNo.Text, Date).ToString("MMyy").Replace("/", String.Empty) & cExtentName
            Return True
        End If
        Return True
    End Function
End Class
