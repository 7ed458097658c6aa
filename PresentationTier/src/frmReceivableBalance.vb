''' <summary>
''' Shows and edits each customer's opening balances for one year and one store: a receivable
''' balance and an amount received in advance. On load the form sets rights and titles, enters
''' browse mode, fills the search and store combos, and then fills the grid from
''' ReceivableBalanceBus. strStatus drives the mode. btnAdd moves to an editing mode where new rows
''' and customer IDs can be typed. In browse mode btnEdit moves to a mode where only the amounts of
''' listed rows can change; in either editing mode it saves and returns to browse. tblData is shared
''' by the loaders, the grid binding and saveItem, and the year and selected store key every load,
''' search, save and delete.
''' </summary>
Public Class frmReceivableBalance
    ''' <summary>
    ''' Current mode. loadStatus and the button handlers compare it upper-cased with
    ''' ModActionForm.mc_ADD (browse), mc_EDIT and mc_DELETE.
    ''' </summary>
    Dim strStatus As String = ModActionForm.mc_ADD
    Dim strID As String = String.Empty
    Dim intIndex As Integer
    ''' <summary>
    ''' These caption and description pairs are swapped onto btnEdit and btnExit as the form enters
    ''' or leaves an editing mode.
    ''' </summary>
    Dim strCaptionEdit As String = "Edit"
    Dim strDescriptionEdit As String = "Edit the opening balances"
    Dim strCaptionSave As String = "Save"
    Dim strDescriptionSave As String = "Save the opening balances"
    Dim strCaptionExit As String = "Exit"
    Dim strDescriptionExit As String = "Close this window"
    Dim strCaptionCancel As String = "Cancel"
    Dim strDescriptionCancel As String = "Discard the changes"
    Dim colorReadOnly As Color = Color.LightYellow
    Dim colorNormal As Color = Color.White
    ''' <summary>
    ''' Holds the two search choices given to cboSearch.
    ''' </summary>
    Dim lstSearchOption As ArrayList = New ArrayList
    Dim blnSearchLoaded As Boolean = False
    ''' <summary>
    ''' Year used by every load, search, save and delete. It starts from the working date and is
    ''' replaced by dtpYear's year when the year or the store changes.
    ''' </summary>
    Dim intYear As Integer = SMmodule.mDateWorking.Year
    ''' <summary>
    ''' Stays False while loadCboStore fills cboStore, so the year and store change handlers do not
    ''' reload the grid until loading has finished.
    ''' </summary>
    Dim blnStoreLoaded As Boolean = False
    ''' <summary>
    ''' Backing table of the grid. LoadGrid and Search replace it, and saveItem reads the edited
    ''' rows from it.
    ''' </summary>
    Dim tblData As New DataTable
    Dim strValue As String
    ''' <summary>
    ''' Item ID passed to the SMmodule rights routines on load and on each mode change.
    ''' </summary>
    Dim strItemID As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Same as the parameterless constructor, but it keeps the item ID used for rights checks.
    ''' </summary>
    Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)
        strItemID = _itemID
    End Sub

    ''' <summary>
    ''' LoadGrid runs last because it reads cboStore.SelectedValue, which is only set once
    ''' loadCboStore has finished.
    ''' </summary>
    Private Sub frmReceivableBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mSetRightForm(Me, Me.strItemID)
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        Call loadStatus(strStatus)
        Call LoadComboBoxSearch()
        Call loadCboStore()
        Call LoadGrid()
    End Sub
    ''' <summary>
    ''' Sets which controls are enabled and editable for the given mode. A status that matches none
    ''' of the cases leaves the controls unchanged.
    ''' </summary>
    Private Sub loadStatus(ByVal _mStatus As String)
        Select Case _mStatus.ToUpper
            Case ModActionForm.mc_ADD
                cboSearch.Enabled = True
                cboSearch.BackColor = colorNormal
                txtSearch.ReadOnly = False
                txtSearch.BackColor = colorNormal
                dg.AllowUserToAddRows = False
                dg.AllowUserToDeleteRows = False
                dg.ReadOnly = True
                dtpYear.Enabled = True
                cboStore.Enabled = True
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
                btnPrint.Enabled = True
            ' Adding: the grid accepts new rows and customer IDs. The name stays read-only because
            ' CellEndEdit fills it from the customer lookup.
            Case ModActionForm.mc_EDIT
                txtSearch.ReadOnly = True
                txtSearch.BackColor = colorReadOnly
                cboSearch.Enabled = False
                cboSearch.BackColor = colorReadOnly
                With dg
                    .ReadOnly = False
                    .AllowUserToAddRows = True
                    .Columns(colCustomerID.Name).ReadOnly = False
                    .Columns(colCustomerName.Name).ReadOnly = True
                End With
                ' Year and store are locked while editing, so saveItem writes to the same year and
                ' store the grid was loaded for.
                dtpYear.Enabled = False
                cboStore.Enabled = False
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False
            ' Editing existing rows: no new rows and the customer ID is locked, so only the two
            ' amount columns can change.
            Case ModActionForm.mc_DELETE
                txtSearch.ReadOnly = True
                txtSearch.BackColor = colorReadOnly
                cboSearch.Enabled = False
                cboSearch.BackColor = colorReadOnly
                cboStore.Enabled = False
                With dg
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .Columns(colCustomerID.Name).ReadOnly = True
                    .Columns(colCustomerName.Name).ReadOnly = True
                End With

                dtpYear.Enabled = False
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False

        End Select
        ' Runs after the enable states above have been set, on every mode change.
        SMmodule.mSetButtonContainerEnableChanged(Me.panDetail, Me.strItemID)
    End Sub
    Private Sub LoadComboBoxSearch()
        Dim objOject As EntityTier.ObjectForComboBox
        objOject = New EntityTier.ObjectForComboBox(EntityTier.ObjectForComboBox.mc_ID, "By customer ID", ComboBoxItem.mc_ID)
        lstSearchOption.Add(objOject)
        objOject = New EntityTier.ObjectForComboBox(ComboBoxItem.mc_Name, "By customer name", ComboBoxItem.mc_Name)
        lstSearchOption.Add(objOject)
        blnSearchLoaded = False
        ' blnSearchLoaded brackets the combo fill so the code can tell when cboSearch is being
        ' filled.
        SMmodule.mLoadComboBox(cboSearch, lstSearchOption, ModActionForm.mc_SELECT_OPTION, EntityTier.ObjectForComboBox.mc_Value, EntityTier.ObjectForComboBox.mc_Text)
        blnSearchLoaded = True
    End Sub
    Private Sub LoadGrid()
        ' Appending String.Empty turns a Nothing SelectedValue into an empty store ID when no
        ' store is selected.
        Dim strStoreID As String = cboStore.SelectedValue & String.Empty
        ' Replacing tblData drops any unsaved grid edits, which is how btnExit's cancel path
        ' discards changes.
        tblData = BussinessTier.ReceivableBalanceBus.ListByYear_StoreID(intYear, SMmodule.mUserID, strStoreID)
        ' Only the designer columns are shown, and they bind through their DataPropertyName.
        dg.AutoGenerateColumns = False
        dg.DataSource = tblData
        Call dg.Refresh()
        Call SumColNumber()
    End Sub

    Private Sub Search()
        ' Empty search text falls back to the full list for the year and store.
        If txtSearch.Text.Trim = String.Empty Then
            Call LoadGrid()
        Else
            ' Index 0 searches by customer ID and index 1 by name. Any other index leaves tblData
            ' as it was and just rebinds it.
            If cboSearch.SelectedIndex = 0 Then
                ' The searches, as LoadGrid, are limited to the selected store, the one saveItem
                ' writes the rows to.
                tblData = BussinessTier.ReceivableBalanceBus.SearchByID(intYear, SMmodule.mUserID, txtSearch.Text.Trim, cboStore.SelectedValue & String.Empty)
            ElseIf cboSearch.SelectedIndex = 1 Then
                tblData = BussinessTier.ReceivableBalanceBus.SearchByName(intYear, SMmodule.mUserID, txtSearch.Text.Trim, cboStore.SelectedValue & String.Empty)
            End If
            dg.AutoGenerateColumns = False
            dg.DataSource = tblData
            Call dg.Refresh()
            Call SumColNumber()
        End If
    End Sub
    ''' <summary>
    ''' Adds both amount columns over the grid rows and shows the totals. For example, rows of 100
    ''' and 250 receivable give 350, formatted with mIntDigit_Amount decimals. Only the receivable
    ''' total is returned.
    ''' </summary>
    Private Function SumColNumber() As Double
        Dim Amount As Double = 0
        Dim AmountInAdvance As Double = 0
        For Each row As DataGridViewRow In dg.Rows
            Amount += SMmodule.mGetNumberDouble(row.Cells(colReceivableBalance.Name).Value)
            AmountInAdvance += SMmodule.mGetNumberDouble(row.Cells(colReceivedInAdvance.Name).Value)
        Next
        lblSum_value.Text = SMmodule.mFormatNumber(Amount, SMmodule.mIntDigit_Amount)
        lblSum_value2.Text = SMmodule.mFormatNumber(AmountInAdvance, SMmodule.mIntDigit_Amount)
        Return Amount
    End Function

    ''' <summary>
    ''' Walks tblData rather than the grid, so pending cell edits must be committed before this
    ''' runs. btnEdit_Click does that.
    ''' </summary>
    Private Sub saveItem()
        'Save item informations
        Dim strCustomerID As String
        Dim objRow As DataRow
        Dim objBody As EntityTier.ReceivableBalanceEntity
        Dim strStoreID As String = cboStore.SelectedValue & String.Empty
        For Each objRow In tblData.Rows
            strCustomerID = objRow(colCustomerID.DataPropertyName) & String.Empty
            ' Rows with a blank customer ID, such as an abandoned new row, are skipped.
            If strCustomerID <> String.Empty Then
                ' This is an upsert keyed by customer, year and store. An existing record gets
                ' only its two amounts changed, and otherwise a new entity is built with the full
                ' key.
                objBody = BussinessTier.ReceivableBalanceBus.GetItemByKey(strCustomerID, intYear, strStoreID)
                If Not objBody Is Nothing Then
                    objBody.OpenDebit = SMmodule.mGetNumBerSQL(objRow(colReceivableBalance.DataPropertyName))
                    objBody.OpenCredit = SMmodule.mGetNumBerSQL(objRow(colReceivedInAdvance.DataPropertyName))
                Else
                    objBody = New EntityTier.ReceivableBalanceEntity
                    objBody.CustomerID = strCustomerID
                    objBody.Year = intYear
                    objBody.StoreID = strStoreID
                    objBody.OpenDebit = SMmodule.mGetNumBerSQL(objRow(colReceivableBalance.DataPropertyName))
                    objBody.OpenCredit = SMmodule.mGetNumBerSQL(objRow(colReceivedInAdvance.DataPropertyName))
                End If
                BussinessTier.ReceivableBalanceBus.Save(objBody)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Switches to the adding mode and turns btnEdit into Save and btnExit into Cancel.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.strStatus = ModActionForm.mc_EDIT
        Call loadStatus(strStatus)
        SMmodule.mSetCaptionForButton(btnEdit, strCaptionSave, strDescriptionSave)
        SMmodule.mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        SMmodule.mSetCaptionForButton(btnExit, strCaptionCancel, strDescriptionCancel)
        SMmodule.mSetIconButton(btnExit, 2)
        dg.Refresh()
        dg.Focus()
        With dg
            ' With AllowUserToAddRows on, the last row is the empty new row, so the cursor lands
            ' ready for a new customer ID.
            .Rows(dg.Rows.Count - 1).Cells(0).Selected = True
            .CurrentCell = .Rows(dg.Rows.Count - 1).Cells(0)
        End With

        ' Only the receivable total label is blanked. It is recomputed when an amount cell is
        ' edited.
        lblSum_value.Text = ModActionForm.mc_c_BLANK
    End Sub

    ''' <summary>
    ''' In browse mode this button enters the amount-editing mode. In either editing mode it acts as
    ''' Save.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case Me.strStatus.ToUpper
            Case ModActionForm.mc_ADD
                Me.strStatus = ModActionForm.mc_DELETE
                Call loadStatus(strStatus)
                dg.Focus()
                SMmodule.mSetCaptionForButton(btnEdit, strCaptionSave, strDescriptionSave)
                SMmodule.mSetIconButton(btnEdit, 2)
                SMmodule.mSetCaptionForButton(btnExit, strCaptionCancel, strDescriptionCancel)
                SMmodule.mSetIconButton(btnExit, 2)
            Case ModActionForm.mc_DELETE, ModActionForm.mc_EDIT
                ' EndEdit pushes the open cell into its row, and EndCurrentEdit commits that row
                ' to tblData. Without them the last typed value would be missing when saveItem
                ' reads the table.
                dg.EndEdit()
                Me.BindingContext(tblData).EndCurrentEdit()
                Call saveItem()
                Me.strStatus = ModActionForm.mc_ADD
                Call loadStatus(strStatus)
                ' Reloads from the database so the grid shows what was stored, without the unsaved
                ' new row.
                Call LoadGrid()
                SMmodule.mSetCaptionForButton(btnEdit, strCaptionEdit, strDescriptionEdit)
                SMmodule.mSetCaptionForButton(btnExit, strCaptionExit, strDescriptionExit)
                SMmodule.mSetIconButton(btnEdit, 1)
                SMmodule.mSetIconButton(btnExit, 1)
        End Select

    End Sub

    ''' <summary>
    ''' In browse mode this closes the form. In an editing mode it cancels by reloading the grid
    ''' from the database, which drops the edits.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case Me.strStatus.ToUpper
            Case ModActionForm.mc_ADD
                Me.Close()
            Case ModActionForm.mc_DELETE, ModActionForm.mc_EDIT
                Me.strStatus = ModActionForm.mc_ADD
                Call loadStatus(strStatus)
                Call LoadGrid()
                SMmodule.mSetCaptionForButton(btnEdit, strCaptionEdit, strDescriptionEdit)
                SMmodule.mSetCaptionForButton(btnExit, strCaptionExit, strDescriptionExit)
                SMmodule.mSetIconButton(btnEdit, 1)
                SMmodule.mSetIconButton(btnExit, 1)
        End Select
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call Print()
    End Sub
    ''' <summary>
    ''' The report gets its year from dtpYear and its store from cboStore. The same constant is
    ''' passed as both the report ID and the report name.
    ''' </summary>
    Private Sub Print()
        Dim reportName As String = mc_RPT_TRIAL_BALANCE
        Dim reportNameID As String = mc_RPT_TRIAL_BALANCE
        Dim objFrm As frmPrintGeneral
        objFrm = New frmPrintGeneral(reportNameID, dtpYear.Value.Year.ToString, reportName)
        objFrm.strStoreID = cboStore.SelectedValue & String.Empty
        objFrm.MdiParent = ParentForm
        SMmodule.mShowForm(objFrm)
    End Sub
    ''' <summary>
    ''' Any exception from the lookup or summing is shown to the user instead of being raised out of
    ''' the grid event.
    ''' </summary>
    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        Try
            Dim strColName As String = dg.Columns(e.ColumnIndex).Name
            Call CellEndEdit(strColName)
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Column names are compared in lower case. A customer ID cell is checked against CustomerBus,
    ''' and an amount edit clears the other amount column on the same row.
    ''' </summary>
    Private Sub CellEndEdit(ByVal _cName As String)
        Dim Amount As Double = 0
        Dim AmountInAdvance As Double = 0
        Dim drgv As DataGridViewRow = dg.CurrentRow
        Select Case _cName.ToLower
            Case colCustomerID.Name.ToLower
                Dim strCustomerID As String = dg.CurrentCell.Value & String.Empty
                ' A blank ID clears both the ID and the name. A known ID writes back the stored ID
                ' and name.
                If strCustomerID.Trim <> String.Empty Then
                    Dim objCustomer As EntityTier.CustomerEntity = BussinessTier.CustomerBus.GetItemByKey(strCustomerID)
                    ' An unknown ID opens the customer chooser. An empty return value means
                    ' nothing was chosen, so the row is cleared.
                    If objCustomer Is Nothing Then
                        Dim objCustomerChoice As New frmCustomerChoice(ModActionForm.mc_SEARCH)
                        SMmodule.mShowFromDialog(objCustomerChoice)
                        strCustomerID = objCustomerChoice.retCustomerID
                        If strCustomerID = String.Empty Then
                            dg.CurrentRow.Cells(colCustomerID.Name).Value = String.Empty
                            dg.CurrentRow.Cells(colCustomerName.Name).Value = String.Empty
                        Else
                            objCustomer = BussinessTier.CustomerBus.GetItemByKey(strCustomerID)
                            dg.CurrentRow.Cells(colCustomerID.Name).Value = objCustomer.ID
                            dg.CurrentRow.Cells(colCustomerName.Name).Value = objCustomer.Name
                        End If
                    Else
                        dg.CurrentRow.Cells(colCustomerID.Name).Value = objCustomer.ID
                        dg.CurrentRow.Cells(colCustomerName.Name).Value = objCustomer.Name
                    End If
                Else
                    dg.CurrentRow.Cells(colCustomerID.Name).Value = String.Empty
                    dg.CurrentRow.Cells(colCustomerName.Name).Value = String.Empty
                End If
            ' The two amounts exclude each other. Entering 500 as receivable on a row that had 200
            ' in advance sets the advance to DBNull. A zero entry leaves the other column alone.
            Case colReceivableBalance.Name.ToLower
                If SMmodule.mGetNumberDouble(drgv.Cells(_cName).Value) <> 0 Then
                    drgv.Cells(colReceivedInAdvance.Name).Value = DBNull.Value
                End If
                Call SumColNumber()
            Case colReceivedInAdvance.Name.ToLower
                If SMmodule.mGetNumberDouble(drgv.Cells(_cName).Value) <> 0 Then
                    drgv.Cells(colReceivableBalance.Name).Value = DBNull.Value
                End If
                Call SumColNumber()
        End Select
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call Search()
    End Sub

    ''' <summary>
    ''' Enter runs the search, and Up moves focus back to the search-option combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            Me.cboSearch.Focus()
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the stored record for the current row's customer in the selected year and store,
    ''' after the user confirms, then reloads.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If dg.CurrentRow Is Nothing Then Return
        If SMmodule.mShowMessage(ModuleReference.mc_DELETE_MESSAGE, ModActionForm.mc_DELETE, ModuleReference.mc_MESSAGE_DELETE_ITEM, SMmodule.mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim _objBodyEntity As EntityTier.ReceivableBalanceEntity
            Dim strCustomerID As String
            Dim strStoreID As String
            strCustomerID = dg.CurrentRow.Cells(colCustomerID.Name).Value & String.Empty
            strStoreID = cboStore.SelectedValue & String.Empty
            _objBodyEntity = BussinessTier.ReceivableBalanceBus.GetItemByKey(strCustomerID, intYear, strStoreID)
            BussinessTier.ReceivableBalanceBus.Delete(_objBodyEntity)
            Call LoadGrid() 'Sau khi xoa load lai grid
        End If
    End Sub

    ''' <summary>
    ''' Ignored until loadCboStore has finished. After that, the year change reloads the grid for
    ''' the new year.
    ''' </summary>
    Private Sub dtpYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpYear.ValueChanged
        If blnStoreLoaded = True Then
            intYear = dtpYear.Value.Year
            Call LoadGrid()
        End If
    End Sub
    ''' <summary>
    ''' Fills cboStore with the stores of the current user. If the list is empty the combo stays
    ''' unbound and LoadGrid gets an empty store ID.
    ''' </summary>
    Private Sub loadCboStore()
        blnStoreLoaded = False
        Dim lstStore As ArrayList = BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID)
        If lstStore.Count > 0 Then
            cboStore.DataSource = lstStore
            cboStore.DisplayMember = EntityTier.StoreEntity.mc_Name
            cboStore.ValueMember = EntityTier.StoreEntity.mc_ID

            ' Going from -1 to 0 forces a change of selection even when index 0 was already
            ' current.
            cboStore.SelectedIndex = -1
            cboStore.SelectedIndex = 0
            If cboStore.Items.Count > 0 Then
                If SMmodule.mStoreID <> String.Empty Then
                    ' The store from SMmodule.mStoreID is preferred. If it is not in the list,
                    ' SelectedIndex is -1 and the first store is used instead.
                    cboStore.SelectedValue = SMmodule.mStoreID
                    If cboStore.SelectedIndex = -1 Then cboStore.SelectedIndex = 0
                End If
            End If
        End If
        Me.blnStoreLoaded = True
    End Sub
    ''' <summary>
    ''' Reloads for the chosen store using the current picker year, once loading has finished.
    ''' </summary>
    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If blnStoreLoaded = True Then
            intYear = dtpYear.Value.Year
            Call LoadGrid()
        End If
    End Sub

End Class
