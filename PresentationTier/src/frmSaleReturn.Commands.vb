' Drives the sale-return form's command buttons as a small mode machine with three modes: an idle
' mode in which Cancel closes the form, an edit mode and an add mode. mModeForm holds the current
' mode, and mSetStateButton and mSetStateButtonMaster refresh the buttons after each change.
' LoadInfo fills the header controls and binds the detail rows for one record. Previous, Next,
' Delete and Cancel move mPosition through mListMasterEntity and call LoadInfo to show the record
' there. Editing, adding and deleting are refused for dates that CloseDateBus reports closed, and
' editing or deleting is refused for records of another store. Saving runs CheckKey and then
' InsertUpdateData while a waiting form is shown.
Imports EntityTier
Imports BussinessTier

Partial Public Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current mode string. mCallStateButtonEdit and mCallStateButtonCancel compare it, after
    ''' ToUpper, against the same g.ax values that are assigned to it in this file.
    ''' </summary>
    Private mModeForm As String
    Private mSignCode As String
    ''' <summary>
    ''' Sequence part of the document number, appended last to txtNumber. For a new record it comes
    ''' from GetNewNumberSaleReturn; on load it is taken from the record's Number.
    ''' </summary>
    Private mSignNumber As String
    ''' <summary>
    ''' Index of the shown record in mListMasterEntity. It becomes -1 after the only record is
    ''' deleted, and the LoadInfo calls in Delete and Cancel are guarded by it.
    ''' </summary>
    Private mPosition As Integer

    ''' <summary>
    ''' Caption and tooltip pairs swapped onto btnEdit and btnExit: the edit and close texts in idle
    ''' mode, the save and cancel texts while adding or editing.
    ''' </summary>
    Private mFormCaptionEditButton As String
    Private mFormToolTipEditButton As String

    Private mFormCaptionSaveButton As String
    Private mFormToolTipSaveButton As String

    Private mFormCaptionCloseButton As String
    Private mFormToolTipCloseButton As String

    Private mFormCaptionCancelButton As String
    Private mFormToolTipCancelButton As String

    ''' <summary>
    ''' Both values are passed to GetNewNumberSaleReturn, together with the current store, to obtain
    ''' the next sequence number.
    ''' </summary>
    Private mObjectSignBill As Integer
    Private mSignBill As Integer

    ''' <summary>
    ''' Records browsed by Previous and Next. Items are cast to SaleReturnEntity, and LoadInfo finds
    ''' mPosition by matching each item's ID.
    ''' </summary>
    Private mListMasterEntity As ArrayList

    Private mSignID As String
    ''' <summary>
    ''' Separator placed between fields in the display text of both the customer list and the export
    ''' combo.
    ''' </summary>
    Private mSymbolsCombobox As String
    ''' <summary>
    ''' Detail rows bound to dgDetail. LoadInfo replaces the table, mClearInfo empties it, and it
    ''' gets one extra blank row when editing or adding starts on a non-empty table.
    ''' </summary>
    Private mTableDataGridView As DataTable
    ''' <summary>
    ''' False while the export combo is being rebuilt and set True only after binding succeeds; an
    ''' exception leaves it False.
    ''' </summary>
    Private mflgloaded As Boolean

    ''' <summary>
    ''' Feeds txtObjectID's list with the current user's customers. Each item is keyed by customer
    ''' ID and shown as the ID, the separator, then the name.
    ''' </summary>
    Private Sub mLoadComboBoxCustomer()
        Try
            Dim objListMasterEntity As ArrayList = BussinessTier.CustomerBus.GetListArrByUserID(SMmodule.mUserID)
            Dim mListMasterEntityTemp As New ArrayList
            Dim uEntity As UserCtr.ObjectForListBox
            ' Create list store.
            Dim objListSourceStore As New ArrayList
            ' An empty result gives an empty list. An item that is not a CustomerEntity makes the
            ' For Each cast throw, and the error is shown.
            For Each objEntity As CustomerEntity In objListMasterEntity
                uEntity = New UserCtr.ObjectForListBox(objEntity.ID, objEntity.ID & mSymbolsCombobox & objEntity.Name)
                objListSourceStore.Add(uEntity)
            Next
            Me.txtObjectID.SetArrSoucre = objListSourceStore
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-column table of value and display text from ExportBus.GetListTable and binds it
    ''' to cboExport.
    ''' </summary>
    Private Sub mLoadComboBoxInvoice()
        Try
            mflgloaded = False
            Dim mLitsStore As DataTable
            mLitsStore = ExportBus.GetListTable()


            Dim tblSource As DataTable
            Dim objRow As DataRow
            Dim strFild1 As String
            Dim strFild2 As String

            tblSource = New DataTable
            tblSource.Columns.Add(New DataColumn(g.ax(736422635), Type.GetType(g.ax(736366591))))
            tblSource.Columns.Add(New DataColumn(g.ax(736425283), Type.GetType(g.ax(736366591))))

            ' The blank first row gives the combo an empty choice ahead of the real entries.
            objRow = tblSource.NewRow
            tblSource.Rows.Add(objRow)

            For Each objRow In mLitsStore.Rows
                ' With VB's & operator a DBNull field becomes an empty string, so a missing value
                ' does not throw here.
                strFild1 = objRow.Item(g.ax(736422635)) & String.Empty
                ' The display text joins five source columns with mSymbolsCombobox. For example,
                ' fields A, B, C, D and E with separator " - " give "A - B - C - D - E".
                strFild2 = objRow.Item(g.ax(736414093)) & String.Empty & mSymbolsCombobox &
                           objRow.Item(g.ax(736403190)) & String.Empty & mSymbolsCombobox &
                           objRow.Item(g.ax(736413783)) & String.Empty & mSymbolsCombobox &
                           objRow.Item(g.ax(736413707)) & String.Empty & mSymbolsCombobox &
                           objRow.Item(g.ax(736403169))
                ' objRow is reused for the new row. Assigning to a For Each variable does not
                ' disturb the enumeration over mLitsStore.Rows.
                objRow = tblSource.NewRow
                objRow.Item(g.ax(736422635)) = strFild1
                objRow.Item(g.ax(736425283)) = strFild2
                tblSource.Rows.Add(objRow)
            Next

            Call SMmodule.mLoadComboBox(Me.cboExport, tblSource, g.ax(736422635), g.ax(736425283), g.ax(736425283))
            ' Clearing the selection after binding leaves no entry chosen until LoadInfo or the
            ' user picks one.
            Me.cboExport.SelectedIndex = -1
            mflgloaded = True
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the record with the given key. It fills the header, picks the export, resolves the
    ''' store name, syncs mPosition and the buttons, then binds the detail rows and shows the
    ''' totals. A key with no record leaves the form unchanged.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim position As Integer = 0
            Dim objEntity As SaleReturnEntity = SaleReturnBus.GetItemByKey(ID)

            If objEntity IsNot Nothing Then
                With objEntity
                    Me.txtContent.Text = .Description
                    Me.lblNumber.Text = .Doccument
                    ' Displayed number layout: Sign, the separator, the date formatted and
                    ' stripped of one substring, then Number. AddNew builds the same layout from
                    ' mSignCode.
                    Me.txtNumber.Text = .Sign & g.ax(736421853) &
                        .Date.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) &
                        .Number
                    Me.txtAddress.Text = .ObjectAddress
                    Me.txtObjectID.Text = .ObjectID
                    Me.txtObjectName.Text = .ObjectName
                    Me.txtDat.Text = .Date.ToString(g.ax(736422815))
                    Me.txtDeliverer.Text = .Deliverer
                    ' Debit and cash are exclusive, so both radios are set explicitly rather than
                    ' relying on grouping.
                    If .isDebit = True Then
                        Me.radDebit.Checked = True
                        Me.radCash.Checked = False
                    Else
                        Me.radDebit.Checked = False
                        Me.radCash.Checked = True
                    End If
                    mLoadInvoice(.Date, .ObjectID)
                    ' A record without ExportID shows no selection instead of keeping the previous
                    ' record's choice.
                    If .ExportID Is Nothing Then
                        Me.cboExport.SelectedIndex = -1
                    Else
                        Me.cboExport.SelectedValue = .ExportID
                    End If

                    mSignNumber = .Number
                    ' strIDMaster is the key that the later edit, delete and print calls use for
                    ' this record.
                    strIDMaster = .ID

                    ' The store name is looked up only when the record carries a store.
                    If .StoreID <> String.Empty Then
                        Me.lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                    End If
                End With

                ' A linear search keeps mPosition in step when LoadInfo is called directly with an
                ' ID. If the ID is not in the list, mPosition and the button state stay as they
                ' were.
                For Each entityItem As SaleReturnEntity In mListMasterEntity
                    If entityItem.ID = ID Then
                        mPosition = mListMasterEntity.IndexOf(entityItem)
                        Call mSetStateButtonMaster()

                        Call mSetStateButton(mModeForm)
                        Exit For
                    End If
                Next

                mTableDataGridView = SaleReturnDetailBus.ListBySaleReturnID(ID)
                ' With no detail table, the grid keeps its previous source and the totals are not
                ' recomputed.
                If mTableDataGridView Is Nothing Then Exit Sub

                ' With auto-generation off, only the columns already on dgDetail are shown,
                ' whatever extra columns the table holds.
                Me.dgDetail.AutoGenerateColumns = False
                Me.dgDetail.DataSource = mTableDataGridView
                mShowTotal()
            End If

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Previous and Next from mPosition. With 3 records, position 0 enables only Next,
    ''' position 2 only Previous, and position 1 both. A non-empty strHistory disables navigation;
    ''' an empty list also disables edit, copy, delete and the detail shortcuts.
    ''' </summary>
    Private Sub mSetStateButtonMaster()
        If strHistory <> String.Empty Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Exit Sub
        End If

        If mListMasterEntity.Count = 0 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False

            Me.btnEdit.Enabled = False
            Me.btnCopy.Enabled = False

            Me.mnuShortKey_AddDetail.Enabled = False
            Me.mnuShortKey_DeleteDetail.Enabled = False
            Me.btnDelete.Enabled = False
            Exit Sub
        End If

        ' With a single record there is nothing to move to.
        If mListMasterEntity.Count = 1 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Exit Sub
        End If

        If mPosition = 0 Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = True
        Else
            If mPosition = mListMasterEntity.Count - 1 Then
                Me.btnPre.Enabled = True
                Me.btnNext.Enabled = False
            Else
                Me.btnPre.Enabled = True
                Me.btnNext.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the header to blanks, the date to its default and the payment to debit, and empties
    ''' the detail rows. mTableDataGridView must already exist.
    ''' </summary>
    Private Sub mClearInfo()
        Me.txtAddress.Text = String.Empty
        Me.txtContent.Text = String.Empty
        Me.lblNumber.Text = String.Empty
        Me.txtNumber.Text = String.Empty
        Me.txtObjectName.Text = String.Empty
        Me.txtObjectID.Text = String.Empty
        Me.txtDeliverer.Text = String.Empty
        Me.txtDat.Text = SMmodule.mStrDefaultDate()
        Me.cboExport.SelectedValue = -1
        Me.lblProAmount_value.Text = g.ax(736420043)
        mTableDataGridView.Rows.Clear()
        Me.radDebit.Checked = True
        Me.radCash.Checked = False
    End Sub

    ''' <summary>
    ''' Starts the form in add mode. It clears the fields, shows the current store, makes code and
    ''' quantity editable, switches the buttons to save and cancel, and builds a new document number
    ''' from the default date.
    ''' </summary>
    Private Sub SaleReturnBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            mModeForm = g.ax(736421666)
            mClearInfo()
            If SMmodule.mStoreID <> String.Empty Then Me.lblStoreName_value.Text = StoreBus.GetItemByKey(SMmodule.mStoreID).Name

            mTableDataGridView.Rows.Clear()
            With Me.dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns.Item(Me.colCode.Name).ReadOnly = False
                .Columns.Item(Me.colQuantity.Name).ReadOnly = False
                .Columns.Item(Me.colUnitPrice.Name).ReadOnly = True
            End With
            Call mSetStateButton(mModeForm)

            ' In add mode btnEdit acts as save, so it is forced enabled after mSetStateButton
            ' runs.
            SMmodule.mSetCaptionForButton(Me.btnEdit, mFormCaptionSaveButton, mFormToolTipSaveButton)
            SMmodule.mSetIconButton(Me.btnEdit, 2)
            Me.btnEdit.Enabled = True
            SMmodule.mSetCaptionForButton(Me.btnExit, mFormCaptionCancelButton, mFormToolTipCancelButton)
            SMmodule.mSetIconButton(Me.btnExit, 2)

            mSignNumber = SaleReturnBus.GetNewNumberSaleReturn(mSignBill, mObjectSignBill, SMmodule.mStoreID)
            ' Number layout: mSignCode, the separator, then mSignID plus the separator only when
            ' mSignID is set, then the formatted date and the sequence. With an empty mSignID the
            ' middle part is left out entirely.
            Me.txtNumber.Text = mSignCode & g.ax(736421853) &
                                            IIf(mSignID = String.Empty, String.Empty, mSignID & g.ax(736421853)) &
                                            CDate(Me.txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mSignNumber
            Me.dgDetail.Refresh()
            Me.txtDat.Focus()
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' btnEdit serves two purposes: in idle mode it starts editing, and in edit or add mode it
    ''' saves.
    ''' </summary>
    Private Sub mCallStateButtonEdit()
        Try
            Select Case mModeForm.ToUpper
                Case g.ax(736423642)
                    Dim objEntity As CloseDateEntity
                    ' txtDat's date is checked against closed periods. CDate throws on an
                    ' unparsable date, and the outer Catch shows the error.
                    objEntity = CloseDateBus.GetItemByKey(CDate(Me.txtDat.Text))
                    If objEntity IsNot Nothing Then
                        If objEntity.IsClosed Then
                            SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), SMmodule.mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If
                    ' Editing a saved record from another, non-empty store is refused unless the
                    ' first five lower-cased characters of the user ID equal a fixed value. The
                    ' record is fetched again for each comparison.
                    If strIDMaster <> String.Empty And Strings.Left(SMmodule.mUserID.ToLower(), 5) <> g.ax(736408253) AndAlso _
 (SaleReturnBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> SMmodule.mStoreID And _
 SaleReturnBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty) Then
                        SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421458), SMmodule.mStrCaptionMessage)
                        Exit Sub
                    End If
                    With Me.dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns.Item(Me.colCode.Name).ReadOnly = False
                        .Columns.Item(Me.colQuantity.Name).ReadOnly = False
                        .Columns.Item(Me.colUnitPrice.Name).ReadOnly = True
                    End With
                    ' Because AllowUserToAddRows is off, this trailing blank row is where the user
                    ' types a new detail line.
                    If mTableDataGridView.Rows.Count > 0 Then mTableDataGridView.Rows.Add(mTableDataGridView.NewRow)

                    mModeForm = g.ax(736421660)

                    Call mSetStateButton(mModeForm)

                    SMmodule.mSetCaptionForButton(Me.btnEdit, mFormCaptionSaveButton, mFormToolTipSaveButton)
                    SMmodule.mSetIconButton(Me.btnEdit, 2)

                    SMmodule.mSetCaptionForButton(Me.btnExit, mFormCaptionCancelButton, mFormToolTipCancelButton)
                    SMmodule.mSetIconButton(Me.btnExit, 2)

                    Me.txtDat.Focus()

                ' Edit and add modes both save through the same path.
                Case g.ax(736421660), g.ax(736421666)
                    Try
                        If SMmodule.mFrmWaiting Is Nothing Then
                            SMmodule.mFrmWaiting = New frmWaiting
                            SMmodule.mFrmWaiting.Show()
                        Else
                            SMmodule.mFrmWaiting.Show()
                        End If
                        ' DoEvents lets the waiting form paint before the blocking validation and
                        ' save.
                        Application.DoEvents()

                        ' Exit Sub here still runs Finally, so the waiting form is hidden after a
                        ' failed check. The mode stays unchanged, so the user can correct the
                        ' input.
                        If CheckKey() = False Then Exit Sub
                        InsertUpdateData()
                        mModeForm = g.ax(736423642)
                        Call mSetStateButton(mModeForm)

                        ' Back in idle mode, btnEdit and btnExit return to the edit and close
                        ' captions and icon set 1.
                        SMmodule.mSetCaptionForButton(Me.btnEdit, mFormCaptionEditButton, mFormToolTipEditButton)
                        SMmodule.mSetIconButton(Me.btnEdit, 1)

                        SMmodule.mSetCaptionForButton(Me.btnExit, mFormCaptionCloseButton, mFormToolTipCloseButton)
                        SMmodule.mSetIconButton(Me.btnExit, 1)
                        ' Previous and Next are recomputed for the current mPosition after the
                        ' mode change.
                        mSetStateButtonMaster()
                        Application.DoEvents()
                    Catch ex As Exception
                        SMmodule.mShowException(ex)
                    Finally
                        If SMmodule.mFrmWaiting IsNot Nothing Then
                            SMmodule.mFrmWaiting.Hide()
                        End If
                    End Try
            End Select
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the shown record after the closed-date check, the store check and a Yes
    ''' confirmation. It calls UpdateStatus with 0 for strIDMaster, removes the entry from the local
    ''' list and shows a neighbouring record.
    ''' </summary>
    Private Sub mCallStateButtonDelete()
        Dim objEntity As CloseDateEntity
        Try
            objEntity = CloseDateBus.GetItemByKey(CDate(Me.txtDat.Text))
            If objEntity IsNot Nothing Then
                If objEntity.IsClosed Then
                    SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            ' Unlike editing, no user-ID exception applies to this store check.
            If strIDMaster <> String.Empty AndAlso _
 (SaleReturnBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> SMmodule.mStoreID And _
 SaleReturnBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty) Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421595), SMmodule.mStrCaptionMessage)
                Exit Sub
            End If

            If SMmodule.mShowMessage(g.ax(736425201), g.ax(736420190), g.ax(736396881), SMmodule.mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                SaleReturnBus.UpdateStatus(strIDMaster, 0)

                ' Position after removal: deleting index 2 of 3 shows index 1. Deleting index 0
                ' stays at 0, which now holds the former second record. Deleting the only record
                ' sets -1 and clears the form.
                mListMasterEntity.RemoveAt(mPosition)
                If mListMasterEntity.Count > 0 Then
                    If mPosition > 0 Then
                        mPosition -= 1
                    Else
                        mPosition = 0
                    End If
                Else
                    mPosition = -1
                    Call mClearInfo()
                End If
                If mPosition >= 0 Then
                    LoadInfo(CType(mListMasterEntity.Item(mPosition), SaleReturnEntity).ID)
                End If
                mSetStateButtonMaster()
            End If

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In idle mode Cancel closes the form. Otherwise it leaves edit or add mode, restores the idle
    ''' captions, clears the input and reloads the record at mPosition, so unsaved changes vanish
    ''' from view.
    ''' </summary>
    Private Sub mCallStateButtonCancel()
        Select Case mModeForm.ToUpper
            Case g.ax(736423642)
                Me.Close()
            Case g.ax(736421660), g.ax(736421666)
                mModeForm = g.ax(736423642)
                Call mSetStateButton(mModeForm)

                SMmodule.mSetCaptionForButton(Me.btnEdit, mFormCaptionEditButton, mFormToolTipEditButton)
                SMmodule.mSetCaptionForButton(Me.btnExit, mFormCaptionCloseButton, mFormToolTipCloseButton)

                mClearInfo()
                If mPosition >= 0 Then
                    LoadInfo(CType(mListMasterEntity.Item(mPosition), SaleReturnEntity).ID)
                End If
                mSetStateButtonMaster()
        End Select
    End Sub

    ''' <summary>
    ''' The bounds check keeps mPosition from going below 0. The buttons are refreshed even when
    ''' nothing moved.
    ''' </summary>
    Private Sub PreviousMasterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If mPosition > 0 Then
            mPosition -= 1
            LoadInfo(CType(mListMasterEntity.Item(mPosition), SaleReturnEntity).ID)
        End If
        mSetStateButtonMaster()
    End Sub

    ''' <summary>
    ''' Stops at Count - 1, the last record.
    ''' </summary>
    Private Sub NextMasterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If mPosition < mListMasterEntity.Count - 1 Then
            mPosition += 1
            LoadInfo(CType(mListMasterEntity.Item(mPosition), SaleReturnEntity).ID)
        End If
        mSetStateButtonMaster()
    End Sub

    ''' <summary>
    ''' Opens add mode after checking that txtDat's date is not closed, then takes the next sequence
    ''' number and rebuilds txtNumber.
    ''' </summary>
    Private Sub AddNewMasterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objEntity As CloseDateEntity
        objEntity = CloseDateBus.GetItemByKey(CDate(Me.txtDat.Text))


        If objEntity IsNot Nothing Then
            If objEntity.IsClosed Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objEntity.Date.ToString(g.ax(736422815)) & g.ax(736420335), SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If

        mModeForm = g.ax(736421666)
        Call mSetStateButton(mModeForm)
        With Me.dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns.Item(Me.colCode.Name).ReadOnly = False
            ' In add mode quantity stays read-only, unlike on load and in edit mode, where it is
            ' editable.
            .Columns.Item(Me.colQuantity.Name).ReadOnly = True
        End With

        If mTableDataGridView.Rows.Count > 0 Then mTableDataGridView.Rows.Add(mTableDataGridView.NewRow)
        SMmodule.mSetCaptionForButton(Me.btnEdit, mFormCaptionSaveButton, mFormToolTipSaveButton)
        SMmodule.mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True
        SMmodule.mSetCaptionForButton(Me.btnExit, mFormCaptionCancelButton, mFormToolTipCancelButton)
        SMmodule.mSetIconButton(Me.btnExit, 2)

        ' The sequence number is fetched again for the current store each time add mode starts.
        mSignNumber = SaleReturnBus.GetNewNumberSaleReturn(mSignBill, mObjectSignBill, SMmodule.mStoreID)
        Me.txtNumber.Text = mSignCode & g.ax(736421853) &
                                        IIf(mSignID = String.Empty, String.Empty, mSignID & g.ax(736421853)) &
                                        CDate(Me.txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mSignNumber
        Me.txtDat.Focus()
    End Sub

    Private Sub cmdPrint_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call mPrint()
    End Sub

    ''' <summary>
    ''' Opens the general print form as an MDI child of this form's parent. It passes the same key
    ''' as filter and report name, the current record ID and txtDat's date.
    ''' </summary>
    Private Sub mPrint()
        Dim ReportName, strFilter As String
        ReportName = String.Empty
        strFilter = String.Empty
        ReportName = g.ax(736403028)
        strFilter = g.ax(736403028)
        Dim frm As New frmPrintGeneral(strFilter, strIDMaster, ReportName, CDate(Me.txtDat.Text))
        frm.MdiParent = Me.ParentForm
        SMmodule.mShowForm(frm)
    End Sub

    ''' <summary>
    ''' A known customer fills name and address and locks both with the disabled colour. An unknown
    ''' ID clears the ID field and unlocks name and address for manual entry.
    ''' </summary>
    Private Sub mCustomerIDLostFocus(ByVal strCusID As String)
        Dim objEntity As CustomerEntity = CustomerBus.GetItemByKey(strCusID)
        If objEntity IsNot Nothing Then
            Me.txtObjectName.Text = objEntity.Name
            Me.txtAddress.Text = objEntity.Address

            Me.txtObjectName.ReadOnly = True
            Me.txtAddress.ReadOnly = True

            Me.txtObjectName.BackColor = SMmodule.mColorDisable
            Me.txtAddress.BackColor = SMmodule.mColorDisable
        Else
            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.ReadOnly = False
            Me.txtAddress.ReadOnly = False

            Me.txtObjectName.BackColor = SMmodule.mColorEnable
            Me.txtAddress.BackColor = SMmodule.mColorEnable
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward through the tab order, and Up moves it backward.
    ''' SuppressKeyPress stops the key from reaching the focused control.
    ''' </summary>
    Private Sub mResearchCasePress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same keys, but Enter or Down sends focus into dgDetail instead of the next control.
    ''' </summary>
    Private Sub mGridViewCasePress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

End Class
