Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region "Field"
    Private mFormState As String
    Private mNewNumber As String

    Private mCurrentIndex As Integer

    Private mCaptionDelete As String
    Private mIconDelete As String
    Private mCaptionCancelOrDelete As String
    Private mIconCancelOrDelete As String
    Private mCaptionEscape As String
    Private mIconEscape As String
    Private mCaptionCancelOrEscape As String
    Private mIconCancelOrEscape As String

    Private mObjectID As Integer
    Private mObjectTypeID As Integer
    Private mListAll As ArrayList

    Private mSign As String

#End Region

#Region "Bind "
    ''' <summary>
    ''' This resets the form to add-new state with an empty detail table and a freshly fetched
    ''' number.
    ''' </summary>
    Private Sub BindData(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            mFormState = g.mcnAddNew
            ClearInfo()

            mDtbDetail.Rows.Clear()

            Dim grd As UserCtr.DataGridView = DataGridView1
            grd.ReadOnly = False : grd.AllowUserToAddRows = False
            grd.Columns(Me.ColView1.Name).ReadOnly = False
            grd.Columns(Me.ColView2.Name).ReadOnly = False
            grd.Columns(Me.ColView5.Name).ReadOnly = True
            grd.Columns(Me.ColView11.Name).ReadOnly = False
            grd = Nothing

            Me.SetFormState(mFormState)
            mSetCaptionForButton(cmdAddNew, mCaptionCancelOrDelete, mIconCancelOrDelete)
            mSetIconButton(cmdAddNew, CaptionIcons.Cancel)

            Me.cmdAddNew.Enabled = True

            mSetCaptionForButton(cmdSave, mCaptionCancelOrEscape, mIconCancelOrEscape)
            mSetIconButton(cmdSave, CaptionIcons.Cancel)

            mNewNumber = StockTransferBus.GetNewNumberStockTransfer(mObjectTypeID, mObjectID)

            ' The voucher number is the sign, one ConGachCheo, the month/year of the voucher date
            ' with any ConGachCheo removed, and then the running number.
            TextBox7.Text = mSign & ConGachCheo & CDate(txtDate.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNewNumber

            DataGridView1.Refresh()

            txtDate.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub BindInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Select Case mFormState.ToUpper

                ' In view mode this button switches to edit, unless the voucher's date is closed.
                Case g.mcnView
                    Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))
                    If Not mclose Is Nothing Then
                        If mclose.IsClosed = True Then
                            mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnDaKhoaSo, mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If

                    Dim grd As UserCtr.DataGridView = DataGridView1
                    grd.ReadOnly = False : grd.AllowUserToAddRows = False
                    grd.Columns(Me.ColView1.Name).ReadOnly = False
                    grd.Columns(Me.ColView2.Name).ReadOnly = False
                    grd.Columns(Me.ColView5.Name).ReadOnly = True
                    grd.Columns(Me.ColView11.Name).ReadOnly = False
                    grd = Nothing


                    ' A blank row is appended for entering new lines, and validation skips that
                    ' last row. An empty table gets its first row from RowEnter instead.
                    If mDtbDetail.Rows.Count > 0 Then
                        mDtbDetail.Rows.Add(mDtbDetail.NewRow)
                    End If

                    mFormState = g.mcnEdit
                    SetFormState(mFormState)
                    mSetCaptionForButton(cmdAddNew, mCaptionCancelOrDelete, mIconCancelOrDelete)
                    mSetIconButton(cmdAddNew, CaptionIcons.Cancel)

                    mSetCaptionForButton(cmdSave, mCaptionCancelOrEscape, mIconCancelOrEscape)
                    mSetIconButton(cmdSave, CaptionIcons.Cancel)

                    txtDate.Focus()
                Case g.mcnEdit, g.mcnAddNew, g.mcnXoaTam

                    Try
                        ' The waiting form is shown, and DoEvents lets it paint before the save
                        ' blocks the UI thread.
                        If mFrmWaiting Is Nothing Then mFrmWaiting = New frmWaiting : mFrmWaiting.Show() Else : mFrmWaiting.Show()
                        System.Windows.Forms.Application.DoEvents()

                        If IsValidObject() = True Then

                            UpdateDataObject()
                            mFormState = g.mcnView
                            SetFormState(mFormState)

                            mSetCaptionForButton(cmdAddNew, mCaptionDelete, mIconDelete)
                            mSetIconButton(cmdAddNew, CaptionIcons.Delete)

                            mSetCaptionForButton(cmdSave, mCaptionEscape, mIconEscape)
                            mSetIconButton(cmdSave, CaptionIcons.Escape)

                            BindData()
                            LoadInfo(mItemID)
                            System.Windows.Forms.Application.DoEvents()

                        End If
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
                    End Try

                Case Else
            End Select

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion only sets the voucher's status to Deleted. The row stays in the store and is taken
    ''' out of the in-memory list.
    ''' </summary>
    Private Sub BindCancelOrDeleteInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))

            If Not mclose Is Nothing Then
                If mclose.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnDaKhoaSo, mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            If mShowMessage(g.mcnChacChanXoa, g.mcnTitleChacChanXoa, g.mcnKhauTruThanhToanCuaPhieuThuTien & ConEnter & TextBox7.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                StockTransferBus.UpdateStatus(mItemID, TransactionStatus.Deleted)
                ' This step focuses the previous voucher, or index 0 when the first one was
                ' removed. Example: with 3 vouchers, deleting index 2 shows index 1 and deleting
                ' index 0 shows the voucher that moved into slot 0. An emptied list gives -1 and
                ' clears the form.
                mListAll.RemoveAt(mCurrentIndex)

                If mListAll.Count > 0 Then
                    If mCurrentIndex > 0 Then mCurrentIndex = mCurrentIndex - 1 Else : mCurrentIndex = 0
                Else
                    mCurrentIndex = -1
                    Me.ClearInfo()
                End If

                If mCurrentIndex >= 0 Then
                    LoadInfo(CType(Me.mListAll(mCurrentIndex), StockTransferEntity).ID)
                End If
                BindData()
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In view mode this button closes the form. In edit or add mode it discards the changes and
    ''' reloads the current voucher from the list.
    ''' </summary>
    Private Sub BindCancelOrEscapeInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case mFormState.ToUpper
            Case g.mcnView
                Me.Close()

            Case g.mcnEdit, g.mcnAddNew, g.mcnXoaTam
                mFormState = g.mcnView
                SetFormState(mFormState)

                mSetCaptionForButton(cmdAddNew, mCaptionDelete, mIconDelete)
                mSetCaptionForButton(cmdSave, mCaptionEscape, mIconEscape)

                mSetIconButton(cmdAddNew, CaptionIcons.Delete)
                mSetIconButton(cmdSave, CaptionIcons.Escape)


                ClearInfo()
                If mCurrentIndex >= 0 Then
                    LoadInfo(CType(Me.mListAll(mCurrentIndex), StockTransferEntity).ID)
                End If

                BindData()

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' The index stays within the list bounds, so at either end nothing new is loaded.
    ''' </summary>
    Private Sub BindMovePrvInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mCurrentIndex > 0 Then
            mCurrentIndex = mCurrentIndex - 1
            LoadInfo(CType(Me.mListAll(mCurrentIndex), StockTransferEntity).ID)

        End If
        BindData()

    End Sub
    Private Sub BindMoveNextInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If mCurrentIndex < mListAll.Count - 1 Then
            mCurrentIndex = mCurrentIndex + 1
            LoadInfo(CType(mListAll(mCurrentIndex), StockTransferEntity).ID)

        End If
        BindData()
    End Sub

    Private Sub BindAddNewInfo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))


        If Not mclose Is Nothing Then
            If mclose.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnKhongThemHoacXoaDuocSoLieu, mStrCaptionMessage)
                Exit Sub
            End If
        End If

        mFormState = g.mcnAddNew
        SetFormState(mFormState)

        Dim grd As UserCtr.DataGridView = DataGridView1
        grd.ReadOnly = False : grd.AllowUserToAddRows = False
        grd.Columns(Me.ColView1.Name).ReadOnly = False
        ' In a new voucher ColView2 is read-only. In edit mode it is editable.
        grd.Columns(Me.ColView2.Name).ReadOnly = True
        grd = Nothing

        ' This adds the blank trailing entry row when lines are already present.
        If mDtbDetail.Rows.Count > 0 Then
            mDtbDetail.Rows.Add(mDtbDetail.NewRow)
        End If

        mSetCaptionForButton(cmdAddNew, mCaptionCancelOrDelete, mIconCancelOrDelete)
        mSetIconButton(cmdAddNew, CaptionIcons.Cancel)

        cmdAddNew.Enabled = True

        mSetCaptionForButton(cmdSave, mCaptionCancelOrEscape, mIconCancelOrEscape)
        mSetIconButton(cmdSave, CaptionIcons.Cancel)

        mNewNumber = StockTransferBus.GetNewNumberStockTransfer(mObjectTypeID, mObjectID)

        TextBox7.Text = mSign & ConGachCheo & CDate(txtDate.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNewNumber
        txtDate.Focus()
    End Sub

    Private Sub BindPrintInfo(ByVal Sender As Object, ByVal e As System.EventArgs)
        PrintOrder()
    End Sub

    Private Sub PrintOrder()
        Dim strTitle As String = g.mcnXuatKho_nvb
        Dim strReportPath As String = g.mcnBillInventoryTrasfer
        ' The report is built for mItemID, the ID of the latest saved version. It opens inside the
        ' same MDI parent.
        Dim objfrmReportInventoryTrasferDetail As New frmPrintGeneral(strReportPath, mItemID, strTitle)
        objfrmReportInventoryTrasferDetail.MdiParent = Me.ParentForm
        mShowForm(objfrmReportInventoryTrasferDetail)


    End Sub

    Private Sub ControlKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' SuppressKeyPress keeps the key from reaching the control, so Enter and the arrow
            ' keys only move focus.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        End If
    End Sub

    Private Sub txtDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            ' Enter or Down on the date goes straight into the detail grid.
            DataGridView1.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

#End Region

#Region "Data Object: Update - Save - Validate"
    Private Function IsValidObject() As Boolean

        ' A closed accounting date for the voucher's date blocks saving. No close record for that
        ' date means the date is open.
        Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))

        If Not mclose Is Nothing Then
            If mclose.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnKhongThemHoacXoaDuocSoLieu, mStrCaptionMessage)
                Return False
            End If
        End If

        If mFormState = g.mcnAddNew Or mFormState = g.mcnEdit Then
            ' The loop stops one row early because the grid keeps a blank trailing row for entry,
            ' and that row is not validated. Rows without a product are ignored.
            For mintCount As Integer = 0 To mDtbDetail.Rows.Count - 2
                Dim dtrTmp As DataRow = mDtbDetail.Rows(mintCount)

                ' Concatenating with String.Empty makes a null cell compare as empty text.
                If dtrTmp(g.ProductIDcode) & String.Empty <> String.Empty Then
                    If dtrTmp(g.ImportStore) & String.Empty = String.Empty Or dtrTmp(g.ExportStore) & String.Empty = String.Empty Then

                        mShowMessage(g.mcnKhongPhepDeTrongCot, g.mcnKhongPhepDeTrongCotTitle, g.mcnCanBoViTriTrong, mStrCaptionMessage)
                        DataGridView1.Focus()
                        ' The table index is used as the grid row index, so the grid rows must
                        ' stay in table order.
                        DataGridView1.CurrentCell = DataGridView1.Rows(mDtbDetail.Rows.IndexOf(dtrTmp)).Cells(0)
                        Return False
                    End If
                End If

            Next
        End If

        ' Another user may have taken the number fetched when the form entered add mode. On a
        ' clash the number is fetched again and shown, and UpdateDataObject stores the new
        ' mNewNumber.
        If mFormState = g.mcnAddNew Then
            If StockTransferBus.IsExistNumber(mNewNumber, mObjectTypeID, mObjectID) = True Then
                mShowMessage(g.mcnSoPhieuChiDaDuocSuDung, g.mcnSoDaDuocSuDung, g.mcnSoPhieu & TextBox7.Text & g.mcnDaDuocSuDungLaBanKhongTheLuu, mStrCaptionMessage)
                mNewNumber = StockTransferBus.GetNewNumberStockTransfer(mObjectTypeID, mObjectID)
                TextBox7.Text = mSign & ConGachCheo & CDate(txtDate.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNewNumber
            End If

        End If
        Return True

    End Function

    ''' <summary>
    ''' Saving an edit never overwrites the voucher. The current version is set to Hidden, and a new
    ''' header with a new ID is added under the same RootID. Detail lines are written again against
    ''' the new ID.
    ''' </summary>
    Private Sub UpdateDataObject()
        Dim strStockTransferDetailID As String = String.Empty

        If mFormState.ToUpper = g.mcnAddNew Then
            '-----------ADD NEW------------ 
            Dim objOrder As New StockTransferEntity

            With objOrder
                ' A new voucher is the first version, so its RootID is its own ID. Later edits
                ' carry this RootID forward.
                .ID = mGetNewID(0)
                .Date = CDate(txtDate.Text)
                .Description = TextBox3.Text
                .Doccument = txtDocument.Text
                .Number = mNewNumber
                .ObjectAddress = TextBox2.Text
                .ObjectID = String.Empty
                .ObjectName = String.Empty
                .Status = TransactionStatus.Temp
                .Sign = mSign

                .Receiver = TextBox6.Text

                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' The new voucher is appended to the browse list and becomes the current one.
                .RootID = .ID

            End With
            StockTransferBus.AddNew(objOrder)
            mItemID = objOrder.ID
            mListAll.Add(objOrder)
            ' Lines without a product are skipped, so intCount counts only the lines that are
            ' saved. The header uses mGetNewID(0) and the details start at 1.
            mCurrentIndex = mListAll.Count - 1

            '-----------DETAIL------------ 
            Dim intCount As Integer = 0
            For Each dtrTmp As DataRow In mDtbDetail.Rows

                If dtrTmp(g.ProductIDcode) & String.Empty = String.Empty Then
                    Continue For
                End If

                intCount += 1

                Dim objOrderDetail As New StockTransferDetailEntity
                With objOrderDetail
                    .ProductID = dtrTmp(g.ProductIDcode) & String.Empty
                    .Code = dtrTmp(g.Code) & String.Empty
                    .ImportStore = dtrTmp(g.ImportStore) & String.Empty
                    .ExportStore = dtrTmp(g.ExportStore) & String.Empty
                    .Description = dtrTmp(g.DescriptionOrder) & String.Empty
                    .UnitID = dtrTmp(g.UnitID) & String.Empty
                    .UnitID2 = dtrTmp(g.UnitID2) & String.Empty
                    .Quantity = mGetNumBerSQL(dtrTmp(g.Quantity))
                    .Quantity2 = mGetNumBerSQL(dtrTmp(g.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dtrTmp(g.UnitPrice))
                    .Amount = mGetNumBerSQL(dtrTmp(g.Amount))
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .StockTransferID = objOrder.ID
                    .ID = mGetNewID(intCount)
                    ' New detail IDs are retried while the text of IDs issued earlier in this save
                    ' already contains them.
                    While strStockTransferDetailID.IndexOf(.ID) > -1
                        .ID = mGetNewID(intCount)
                    End While
                    strStockTransferDetailID += .ID
                End With
                StockTransferDetailBus.AddNew(objOrderDetail)
            Next

        ElseIf mFormState.ToUpper = g.mcnEdit Or mFormState.ToUpper = g.mcnXoaTam Then
            ' With no voucher loaded there is nothing to replace, so the edit is not saved.
            If mCurrentIndex < 0 Then Exit Sub

            '-----------EDIT------------ 
            StockTransferBus.UpdateStatus(mItemID, TransactionStatus.Hidden)

            Dim objOrder As New StockTransferEntity
            With objOrder
                .ID = mGetNewID(0)
                .Date = CDate(txtDate.Text)
                .Description = TextBox3.Text
                .Doccument = txtDocument.Text
                .Receiver = TextBox6.Text
                .Number = mNewNumber
                .ObjectAddress = TextBox2.Text
                .ObjectID = String.Empty
                .ObjectName = String.Empty
                .Status = TransactionStatus.Temp
                .Sign = mSign
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' The RootID is read from the version being replaced, so every version of one
                ' voucher shares the same root.
                .RootID = StockTransferBus.GetItemByKey(mItemID).RootID

            End With
            StockTransferBus.AddNew(objOrder)

            ' The list slot now holds the new version, and mItemID follows it. Printing and
            ' deleting therefore act on the latest version.
            mListAll(mCurrentIndex) = objOrder

            mItemID = objOrder.ID

            '-----------DETAIL------------  
            Dim intCount As Integer = 0

            For Each dtrTmp As DataRow In mDtbDetail.Rows

                If dtrTmp(g.ProductIDcode) & String.Empty = String.Empty Then
                    Continue For
                End If

                intCount += 1
                Dim objOrderDetail As New StockTransferDetailEntity
                With objOrderDetail
                    .ProductID = dtrTmp(g.ProductIDcode) & String.Empty
                    .Code = dtrTmp(g.Code) & String.Empty
                    .ImportStore = dtrTmp(g.ImportStore) & String.Empty
                    .ExportStore = dtrTmp(g.ExportStore) & String.Empty
                    .Description = dtrTmp(g.DescriptionOrder) & String.Empty
                    .UnitID = dtrTmp(g.UnitID) & String.Empty
                    .UnitID2 = dtrTmp(g.UnitID2) & String.Empty
                    .Quantity = mGetNumBerSQL(dtrTmp(g.Quantity))
                    .Quantity2 = mGetNumBerSQL(dtrTmp(g.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dtrTmp(g.UnitPrice))
                    .Amount = mGetNumBerSQL(dtrTmp(g.Amount))
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .StockTransferID = objOrder.ID
                    .ID = mGetNewID(intCount)
                    While strStockTransferDetailID.IndexOf(.ID) > -1
                        .ID = mGetNewID(intCount)
                    End While
                    strStockTransferDetailID += .ID
                End With
                StockTransferDetailBus.AddNew(objOrderDetail)
            Next
        End If
    End Sub
#End Region

#Region "Cell"

    Private Sub Datagridview1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        If mFormState = g.mcnView Then Exit Sub

        ' Editing the last row appends another one. With AllowUserToAddRows off, this keeps one
        ' blank row at the end for entry.
        If e.RowIndex = mDtbDetail.Rows.Count - 1 Then
            BindAddRow()
        End If
    End Sub

    Private Sub Datagridview1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            CellEnter(DataGridView1.Columns(e.ColumnIndex).Name)

        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub DataGridView1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' In view mode no rows are added. An empty table gets a first row so that lines can be
        ' typed in.
        If mFormState = g.mcnView Then Exit Sub
        If mDtbDetail.Rows.Count = 0 Then
            BindAddRow()
        End If
    End Sub
#End Region

End Class
