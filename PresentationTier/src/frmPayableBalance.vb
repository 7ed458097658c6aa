' Shows, per vendor, the payable opening balances for one year and one store, and lets the user
' search, add, edit, delete and print them. Load_Grid fetches a DataTable from PayableBalanceBus
' into tblBalance and binds it to dg. Grid edits land in that table, and SavePayableBalance writes
' each row back under a vendor, year and store key. strMode holds one of three mode tokens.
' SetButtonMode turns the mode into control states, and btnEdit and btnExit swap roles between
' Edit/Exit and Save/Cancel. iYear and the selected store are shared by loading, saving and
' deleting.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmPayableBalance
    ''' <summary>
    ''' These mode strings are opaque tokens, compared by SetButtonMode and the button handlers.
    ''' strMode_Add is the browsing state the form starts in and returns to. The Add button enters
    ''' strMode_Edit and the Edit button enters strMode_Search. They are upper case, so the ToUpper
    ''' comparisons match them.
    ''' </summary>
    Private Const strMode_Add As String = "{2F6DE570-9E56-43BE-9D0D-8DEA4EE48EB4}"
    Private Const strMode_Edit As String = "{E303F1C4-4D7A-4E40-B7CB-493EA13910D7}"
    Private Const strMode_Search As String = "{5CBC34F9-54B4-4FA0-AFDA-9FD41A02BFD8}"
    ''' <summary>
    ''' The menu shortcut handlers compare this field without ToUpper, which works because it only
    ''' ever holds one of the three constants.
    ''' </summary>
    Private strMode As String = strMode_Add
    Private strText As String = String.Empty
    Private giPhanTram_ChamCong_HanhChanhKT As Integer

    ''' <summary>
    ''' These caption and icon keys go to SMmodule.mSetCaptionForButton when btnEdit and btnExit
    ''' switch between their Edit/Exit and Save/Cancel roles.
    ''' </summary>
    Private CaptionItem_Edit As String = "{C5C236A4-7B35-4a03-8821-04AB616FFBF0}"
    Private IconItem_Edit As String = "{A95045B2-A2E0-4f70-979D-5E4FAE479292}"

    Private CaptionItem_Save As String = "{3176E5B8-F53A-4bdf-82AA-1AB381F0D01C}"
    Private IconItem_Save As String = "{C09B17D8-8704-4be5-867D-C5422A0E176F}"

    Private CaptionItem_Exit As String = "{742752B8-B924-4bdf-8FC9-D5D02C0F4C2A}"
    Private IconItem_Exit As String = "{A95045B2-A2E0-4f70-979D-5E4FAE479292}"

    Private CaptionItem_Cancel As String = "{9CFBE816-1C4D-4fb1-A82D-09E1C635FEC0}"
    Private IconItem_Cancel As String = "{57D0A26A-3C0A-47b5-833D-4F7DDBFCFC79}"

    Private mColorLock As Color = Color.LightYellow
    Private mColorUnlock As Color = Color.White

    Private lstObjPaymentSource As New ArrayList
    Private blnLoaded_Combo As Boolean = False
    ''' <summary>
    ''' Every load, save and delete uses this year. It starts from SMmodule.mDateWorking and is
    ''' reset from dtpYear when the picker or the store changes.
    ''' </summary>
    Private iYear As Integer = SMmodule.mDateWorking.Year
    Private blnCmbStoreLoaded As Boolean = False
    ''' <summary>
    ''' Cell edits land in this table and SavePayableBalance reads it, so replacing it through
    ''' Load_Grid discards any unsaved edits.
    ''' </summary>
    Private tblBalance As New DataTable
    Private lstSelectedDiaDiem As String
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' _itemID is the key passed to mSetRightForm and mSetButtonContainerEnableChanged; the
    ''' parameterless constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        InitializeComponent()

        SMmodule.mCloseOnEscape(Me)
        _ItemId = _itemID
    End Sub

    Private _ItemId As String

#End Region

    ''' <summary>
    ''' LoadComboStore must run before Load_Grid because the grid query takes the selected store ID.
    ''' Store changes are ignored while that combo loads, so the grid is fetched once, here.
    ''' </summary>
    Private Sub frmPayableBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SMmodule.mSetRightForm(Me, _ItemId)

        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        SetButtonMode(strMode)
        fillCboSearch()
        LoadComboStore()
        Load_Grid()

        ' The context menu is attached but invisible, so its items serve only as keyboard
        ' shortcuts routed to the buttons.
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Add mode makes the grid read-only and opens the filters and buttons. Edit mode makes the
    ''' grid writable, allows new rows and lets the vendor ID be typed. Search mode allows edits to
    ''' existing rows only, with the vendor ID locked. The vendor name is always read-only because
    ''' the vendor lookup fills it. An unrecognised string changes nothing before the final call.
    ''' </summary>
    Private Sub SetButtonMode(ByVal strModeText As String)
        Dim strModeText_Upper As String = strModeText.ToUpper
        If strModeText_Upper = strMode_Add Then

            Me.cboSearch.Enabled = True
            Me.cboSearch.BackColor = mColorUnlock
            Me.txtSearch.ReadOnly = False
            Me.txtSearch.BackColor = mColorUnlock

            Me.dg.AllowUserToAddRows = False
            Me.dg.AllowUserToDeleteRows = False
            Me.dg.ReadOnly = True

            Me.dtpYear.Enabled = True
            Me.cboStore.Enabled = True

            Me.btnAdd.Enabled = True
            Me.btnDelete.Enabled = True
            Me.btnEdit.Enabled = True
            Me.btnExit.Enabled = True
            Me.btnSearch.Enabled = True
            Me.btnPrint.Enabled = True

        ElseIf strModeText_Upper = strMode_Edit Then
            Me.txtSearch.ReadOnly = True
            Me.txtSearch.BackColor = mColorLock

            Me.cboSearch.Enabled = False
            Me.cboSearch.BackColor = mColorLock
            With Me.dg
                .ReadOnly = False
                .AllowUserToAddRows = True
                .Columns(Me.colVendorID.Name).ReadOnly = False
                .Columns(Me.colVendorName.Name).ReadOnly = True
            End With

            Me.dtpYear.Enabled = False
            Me.cboStore.Enabled = False

            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = True
            Me.btnExit.Enabled = True
            Me.btnSearch.Enabled = False
            Me.btnPrint.Enabled = False
        ElseIf strModeText_Upper = strMode_Search Then
            Me.txtSearch.ReadOnly = True
            Me.txtSearch.BackColor = mColorLock

            Me.cboSearch.Enabled = False
            Me.cboSearch.BackColor = mColorLock
            With Me.dg
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(Me.colVendorID.Name).ReadOnly = True
                .Columns(Me.colVendorName.Name).ReadOnly = True
            End With

            Me.dtpYear.Enabled = False
            Me.cboStore.Enabled = False

            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = True
            Me.btnExit.Enabled = True
            Me.btnSearch.Enabled = False
            Me.btnPrint.Enabled = False

        End If
        ' This runs after every mode change, so the rights tied to _ItemId are applied on top of
        ' the enables set above.
        SMmodule.mSetButtonContainerEnableChanged(Me.panDetail, _ItemId)
    End Sub

    ''' <summary>
    ''' The order of entries fixes the index meaning used by Load_Grid_Search_Value: 0 is ID and 1
    ''' is name. Each call appends to lstObjPaymentSource, and only the Load handler calls it.
    ''' </summary>
    Private Sub fillCboSearch()
        Dim obj As ObjectForComboBox = New ObjectForComboBox("ID", "Mã KH", "StoreID")
        lstObjPaymentSource.Add(obj)
        obj = New ObjectForComboBox("StoreName", "Tên KH", "StoreName")
        lstObjPaymentSource.Add(obj)

        blnLoaded_Combo = False
        SMmodule.mLoadComboBox(Me.cboSearch, lstObjPaymentSource, "ValueMember", "TextVN", "TextEN")
        blnLoaded_Combo = True

    End Sub

    Private Sub Load_Grid()
        ' Concatenating String.Empty turns a Nothing SelectedValue, as when the user has no
        ' stores, into an empty store ID.
        Dim strStoreID As String = CStr(Me.cboStore.SelectedValue & String.Empty)
        tblBalance = PayableBalanceBus.ListByYear_StoreID(iYear, mUserID, strStoreID)
        dg.AutoGenerateColumns = False
        dg.DataSource = tblBalance
        dg.Refresh()

        ' The totals are read from the grid rows, so they are computed only after binding.
        GetSum_AmountGrid()

    End Sub

    Private Sub Load_Grid_Search_Value()
        ' Search text that is blank or only whitespace falls back to the full list.
        If Me.txtSearch.Text.Trim = String.Empty Then
            Load_Grid()
            Exit Sub
        End If

        ' Index 0 filters by ID and index 1 by name, in the order fillCboSearch adds them. With
        ' any other index tblBalance is left as it was and is bound again. These searches are
        ' given the selected store, as Load_Grid is, the one SavePayableBalance writes to.
        If Me.cboSearch.SelectedIndex = 0 Then
            tblBalance = BussinessTier.PayableBalanceBus.SearchByID(iYear, mUserID, Me.txtSearch.Text.Trim, CStr(Me.cboStore.SelectedValue & String.Empty))
        ElseIf Me.cboSearch.SelectedIndex = 1 Then
            tblBalance = BussinessTier.PayableBalanceBus.SearchByName(iYear, mUserID, Me.txtSearch.Text.Trim, CStr(Me.cboStore.SelectedValue & String.Empty))
        End If

        Me.dg.AutoGenerateColumns = False
        Me.dg.DataSource = tblBalance
        Me.dg.Refresh()
        GetSum_AmountGrid()

    End Sub

    ''' <summary>
    ''' Adds both balance columns over every grid row and shows each total with mIntDigit_Amount
    ''' digits. For example, payable values 100 and 250 with paid-in-advance values 0 and 40 show
    ''' 350 and 40. Only the payable total is returned.
    ''' </summary>
    Private Function GetSum_AmountGrid() As Double
        Dim sumAmount As Double = 0
        Dim sumPaidInAdvance As Double = 0
        For Each r As DataGridViewRow In Me.dg.Rows
            sumAmount += mGetNumberDouble(r.Cells(Me.colPayableBalance.Name).Value)
            sumPaidInAdvance += mGetNumberDouble(r.Cells(Me.colPaidInAdvance.Name).Value)
        Next

        Me.lblSum_value.Text = mFormatNumber(sumAmount, mIntDigit_Amount)
        Me.lblSum_Value2.Text = mFormatNumber(sumPaidInAdvance, mIntDigit_Amount)

        Return sumAmount

    End Function

    ''' <summary>
    ''' Writes each table row with a non-empty VendorID to the store selected now, under the key of
    ''' vendor, iYear and store. It updates OpenDebit and OpenCredit on an existing record or builds
    ''' a new one with the full key. Rows whose vendor was cleared by a failed lookup are skipped.
    ''' </summary>
    Private Sub SavePayableBalance()
        Dim strStoreID As String = CStr(Me.cboStore.SelectedValue & String.Empty)

        Dim obj As PayableBalanceEntity
        Dim strVendorID As String

        For Each r As DataRow In tblBalance.Rows
            strVendorID = CStr(r("VendorID") & String.Empty)
            If strVendorID <> String.Empty Then
                obj = PayableBalanceBus.GetItemByKey(strVendorID, iYear, strStoreID)
                If obj IsNot Nothing Then
                    obj.OpenDebit = mGetNumBerSQL(r("OpenDebit"))
                    obj.OpenCredit = mGetNumBerSQL(r("OpenCredit"))
                Else
                    'tao moi object
                    obj = New PayableBalanceEntity
                    obj.VendorID = strVendorID
                    obj.Year = iYear
                    obj.StoreID = strStoreID
                    obj.OpenDebit = mGetNumBerSQL(r("OpenDebit"))
                    obj.OpenCredit = mGetNumBerSQL(r("OpenCredit"))
                End If
                'save 
                PayableBalanceBus.Save(obj)
            End If
        Next

    End Sub


#Region " Events "

    ''' <summary>
    ''' Enters Edit mode for adding vendors: btnEdit becomes Save and btnExit becomes Cancel, and
    ''' the cursor goes to the grid's last row, the new-row line in this mode.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        strMode = strMode_Edit
        SetButtonMode(strMode)

        SMmodule.mSetCaptionForButton(btnEdit, CaptionItem_Save, IconItem_Save)
        SMmodule.mSetIconButton(btnEdit, 2)

        ' This is set after SetButtonMode, whose rights pass runs last, so Save ends up enabled
        ' here.
        btnEdit.Enabled = True

        SMmodule.mSetCaptionForButton(btnExit, CaptionItem_Cancel, IconItem_Cancel)
        SMmodule.mSetIconButton(btnExit, 2)

        Me.dg.Refresh()
        Me.dg.Focus()
        Me.dg.Rows(Me.dg.Rows.Count - 1).Cells(0).Selected = True
        Me.dg.CurrentCell = Me.dg.Rows(Me.dg.Rows.Count - 1).Cells(0)
        Me.lblSum_value.Text = "0"
    End Sub

    ''' <summary>
    ''' In Add mode this button enters Search mode to change existing rows; in Edit or Search mode
    ''' it saves and returns to Add mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Select Case strMode.ToUpper
            Case strMode_Add
                strMode = strMode_Search
                SetButtonMode(strMode)
                Me.dg.Focus()
                SMmodule.mSetCaptionForButton(btnEdit, CaptionItem_Save, IconItem_Save)
                SMmodule.mSetIconButton(btnEdit, 2)

                SMmodule.mSetCaptionForButton(btnExit, CaptionItem_Cancel, IconItem_Cancel)
                SMmodule.mSetIconButton(btnExit, 2)
            Case strMode_Search, strMode_Edit
                ' Both commits are needed. EndEdit pushes the pending cell into its row and
                ' EndCurrentEdit commits the row into tblBalance; without them SavePayableBalance
                ' would miss the last typed value.
                Me.dg.EndEdit()
                Me.BindingContext(tblBalance).EndCurrentEdit()
                SavePayableBalance()
                strMode = strMode_Add
                SetButtonMode(strMode)
                ' Reloading after the save shows the stored values and recomputes the totals.
                Load_Grid()

                SMmodule.mSetCaptionForButton(btnEdit, CaptionItem_Edit, IconItem_Edit)
                SMmodule.mSetCaptionForButton(btnExit, CaptionItem_Exit, IconItem_Exit)

                SMmodule.mSetIconButton(btnEdit, 1)
                SMmodule.mSetIconButton(btnExit, 1)

        End Select

    End Sub
    ''' <summary>
    ''' In Add mode this closes the form. In Edit or Search mode it acts as Cancel, returning to Add
    ''' mode and reloading tblBalance, which drops unsaved edits without writing them.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Select Case strMode.ToUpper
            Case strMode_Add
                Me.Close()
            Case strMode_Search, strMode_Edit
                strMode = strMode_Add
                SetButtonMode(strMode)
                Load_Grid()

                SMmodule.mSetCaptionForButton(btnEdit, CaptionItem_Edit, IconItem_Edit)
                SMmodule.mSetCaptionForButton(btnExit, CaptionItem_Exit, IconItem_Exit)

                SMmodule.mSetIconButton(btnEdit, 1)
                SMmodule.mSetIconButton(btnExit, 1)

        End Select
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PageSetup_And_PrintPreview()
    End Sub

    Private Sub PageSetup_And_PrintPreview()
        ' The same report constant is passed as both the file name and the customer argument, and
        ' the year comes from the picker rather than iYear.
        Dim strCustomer As String = REPORT_FORMPAYABLEBALANCEDETAIL
        Dim strFileName As String = REPORT_FORMPAYABLEBALANCEDETAIL
        Dim Year As String = Me.dtpYear.Value.Year.ToString
        Dim frm As New frmPrintGeneral(strFileName, Year, strCustomer)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Forwards the edited column's name, and shows any exception from the lookups or the dialog
    ''' instead of letting it leave the grid event.
    ''' </summary>
    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        Try
            Dim colName As String = Me.dg.Columns(e.ColumnIndex).Name
            Call dg_CellEndEdit(colName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Column names are compared lowercased on both sides.
    ''' </summary>
    Private Sub dg_CellEndEdit(ByVal _ColName As String)
        Dim iTotal_DebitNB As Double = 0
        Dim iTotal_CreditNB As Double = 0
        Dim dr As DataGridViewRow = Me.dg.CurrentRow
        Select Case _ColName.ToLower
            Case Me.colVendorID.Name.ToLower

                ' A known ID fills the ID and name cells from VendorEntity. An unknown ID opens
                ' frmVendorChoice as a dialog and uses its retVendorID. An empty choice or an
                ' empty cell clears both cells, so SavePayableBalance skips that row.
                Dim iVendorID As String = CStr(Me.dg.CurrentCell.Value & String.Empty)
                If iVendorID.Trim <> String.Empty Then

                    Dim obj As VendorEntity
                    obj = BussinessTier.VendorBus.GetItemByKey(iVendorID)

                    If obj Is Nothing Then

                        Dim bt As New frmVendorChoice("frmChonNhaCungCap")
                        SMmodule.mShowFromDialog(bt)
                        iVendorID = bt.retVendorID

                        If iVendorID = String.Empty Then
                            Me.dg.CurrentRow.Cells(Me.colVendorID.Name).Value = String.Empty
                            Me.dg.CurrentRow.Cells(Me.colVendorName.Name).Value = String.Empty
                        Else
                            obj = BussinessTier.VendorBus.GetItemByKey(iVendorID)
                            Me.dg.CurrentRow.Cells(Me.colVendorID.Name).Value = obj.ID
                            Me.dg.CurrentRow.Cells(Me.colVendorName.Name).Value = obj.Name
                        End If

                    Else
                        Me.dg.CurrentRow.Cells(Me.colVendorID.Name).Value = obj.ID
                        Me.dg.CurrentRow.Cells(Me.colVendorName.Name).Value = obj.Name
                    End If

                Else
                    Me.dg.CurrentRow.Cells(Me.colVendorID.Name).Value = String.Empty
                    Me.dg.CurrentRow.Cells(Me.colVendorName.Name).Value = String.Empty
                End If

            ' Within one row, payable balance and paid in advance exclude each other: a non-zero
            ' entry in one sets the other to DBNull. Typing 500 in paid in advance clears that
            ' row's payable cell, while typing 0 leaves it alone; the totals are then recomputed.
            Case Me.colPayableBalance.Name.ToLower
                If mGetNumberDouble(dr.Cells(_ColName).Value) <> 0 Then dr.Cells(Me.colPaidInAdvance.Name).Value = DBNull.Value
                GetSum_AmountGrid()

            Case Me.colPaidInAdvance.Name.ToLower
                If mGetNumberDouble(dr.Cells(_ColName).Value) <> 0 Then dr.Cells(Me.colPayableBalance.Name).Value = DBNull.Value
                GetSum_AmountGrid()

        End Select

    End Sub
    ''' <summary>
    ''' Enter in the search box runs the search; Up moves focus back to the field combo, and Enter
    ''' there returns to the text box.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Load_Grid_Search_Value()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(sender, e)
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
    ''' After a yes from the confirmation, loads the stored record for the current row's vendor
    ''' under iYear and the selected store, deletes it through PayableBalanceBus and reloads the
    ''' grid.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If dg.CurrentRow Is Nothing Then Exit Sub
        Dim rs As DialogResult = mShowMessage("frmXoa", MESSAGE_QUESTION, "FrmXoaDong", mStrCaptionMessage)

        If rs = System.Windows.Forms.DialogResult.Yes Then

            Dim iVendorID As String = CStr(Me.dg.CurrentRow.Cells(Me.colVendorID.Name).Value & String.Empty)
            Dim strStoreID As String = CStr(Me.cboStore.SelectedValue & String.Empty)
            Dim objBalance As PayableBalanceEntity = PayableBalanceBus.GetItemByKey(iVendorID, iYear, strStoreID)
            'Call delete function of Bus object
            PayableBalanceBus.Delete(objBalance)
            Load_Grid()

        End If
    End Sub

    ''' <summary>
    ''' The picker is enabled only in Add mode, so this reload cannot discard edits made in Edit or
    ''' Search mode.
    ''' </summary>
    Private Sub dtpYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpYear.ValueChanged
        iYear = dtpYear.Value.Year
        Load_Grid()
    End Sub

    ''' <summary>
    ''' The shortcut items mirror the buttons. Add, Edit, Delete, Print and Exit act only in Add
    ''' mode, while Save and Cancel act only outside it. Each also requires its button to be
    ''' enabled.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If Me.strMode = strMode_Add And btnAdd.Enabled = True Then btnAdd_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me.strMode = strMode_Add And btnEdit.Enabled = True Then btnEdit_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.strMode = strMode_Add And btnDelete.Enabled = True Then btnDelete_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.strMode = strMode_Add And btnPrint.Enabled = True Then btnPrint_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not (Me.strMode = strMode_Add) And btnEdit.Enabled = True Then
            btnEdit.Focus()
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (Me.strMode = strMode_Add) And btnExit.Enabled = True Then btnExit_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me.strMode = strMode_Add And btnExit.Enabled = True Then btnExit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Binds the current user's stores. Setting SelectedIndex to -1 and then 0 forces a selection,
    ''' after which mStoreID is preferred, falling back to the first store if it is not listed. With
    ''' no stores the combo stays unbound. blnCmbStoreLoaded stays false throughout, so the change
    ''' handler does not reload.
    ''' </summary>
    Private Sub LoadComboStore()
        blnCmbStoreLoaded = False
        Dim lstStore As ArrayList = StoreBus.ListByUserID(mUserID)
        If lstStore.Count > 0 Then
            With Me.cboStore
                .DataSource = lstStore
                .DisplayMember = "Name"
                .ValueMember = "ID"
                .SelectedIndex = -1
                .SelectedIndex = 0
                If .Items.Count > 0 AndAlso mStoreID <> String.Empty Then
                    .SelectedValue = mStoreID
                    If .SelectedIndex = -1 Then .SelectedIndex = 0
                End If
            End With
        End If
        blnCmbStoreLoaded = True
    End Sub
    ''' <summary>
    ''' After loading, a store change resyncs iYear with the picker and reloads. The combo is
    ''' disabled in Edit and Search mode.
    ''' </summary>
    Private Sub cboStore_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If blnCmbStoreLoaded Then
            iYear = dtpYear.Value.Year
            Load_Grid()
        End If
    End Sub
   
#End Region

End Class
