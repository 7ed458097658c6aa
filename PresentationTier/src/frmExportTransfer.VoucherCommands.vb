' Handles the toolbar and detail grid of a stock transfer voucher form: new, copy, edit/save,
' cancel, delete, move previous/next and print. mFormState picks what each button does, and
' mChangeStatusControl and the caption/icon helpers make the controls match that mode. The open
' voucher is tracked by mlstStockTransfer, mIndex and mItemID, and its detail lines live in
' mDtbDetail. A save runs IsValidObject, then UpdateDataObject, then LoadInfo on the saved ID.
' Saving an edit hides the old header and writes a new header and new detail rows that keep the
' old RootID.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region "Field"
    ''' <summary>
    ''' Mode flag compared with g.mcnView, g.mcnAddNew, g.mcnEdit and g.mcnXoaTam; the form starts
    ''' in view mode.
    ''' </summary>
    Private mFormState As String = g.mcnView
    Private mNewNumber As String

    Private mCurrentIndex As Integer

    ''' <summary>
    ''' The plain caption/icon pairs dress btnDelete and btnExit in view mode; the CancelOr pairs
    ''' dress them while a voucher is being added or edited.
    ''' </summary>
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

    ''' <summary>
    ''' Prefix of every voucher number built on this form; it is also saved in each header's Sign.
    ''' </summary>
    Private mSign As String

#End Region

#Region "Bind "
    Private Sub BindData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try

            mFormState = g.mcnAddNew
            mSetNew()

            ' A new voucher starts with an empty grid, unlike the copy handler, which keeps the
            ' current lines.
            mDtbDetail.Rows.Clear()

            Dim grd As UserCtr.DataGridView = dgDetail
            grd.ReadOnly = False : grd.AllowUserToAddRows = False
            grd.Columns(Me.colCode.Name).ReadOnly = False
            grd.Columns(Me.colProductName.Name).ReadOnly = False
            ' The unit column stays locked while code, product name and ID are opened for typing.
            grd.Columns(Me.colUnit.Name).ReadOnly = True
            grd.Columns(Me.colID.Name).ReadOnly = False
            grd = Nothing

            Me.mChangeStatusControl(mFormState)
            mSetCaptionForButton(btnDelete, mCaptionCancelOrDelete, mIconCancelOrDelete)
            mSetIconButton(btnDelete, CaptionIcons.Cancel)

            Me.btnDelete.Enabled = True

            mSetCaptionForButton(btnExit, mCaptionCancelOrEscape, mIconCancelOrEscape)
            mSetIconButton(btnExit, CaptionIcons.Cancel)

            ' The sequence comes from mMonth and mYear, while the text below takes its month and
            ' year from txtDat.
            mNumber = StockTransferBus.GetNewNumberStockTransfer(mMonth, mYear)

            ' The number is mSign, ConGachCheo, then the voucher date's "MM/yy" text with every
            ' ConGachCheo removed, then mNumber.
            txtNumber.Text = mSign & ConGachCheo & CDate(txtDat.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNumber

            dgDetail.Refresh()

            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub BindInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' The comparison uses the upper-cased state, so these cases match only when the g
            ' constants are upper case.
            Select Case mFormState.ToUpper

                Case g.mcnView
                    ' A voucher dated in a closed book period cannot be opened for editing.
                    Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
                    If Not mclose Is Nothing Then
                        If mclose.IsClosed = True Then
                            mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnDaKhoaSo, mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If

                    Dim grd As UserCtr.DataGridView = dgDetail
                    grd.ReadOnly = False : grd.AllowUserToAddRows = False
                    grd.Columns(Me.colCode.Name).ReadOnly = False
                    grd.Columns(Me.colProductName.Name).ReadOnly = False
                    grd.Columns(Me.colUnit.Name).ReadOnly = True
                    grd.Columns(Me.colID.Name).ReadOnly = False
                    grd = Nothing


                    ' Adds a trailing blank row for new lines; IsValidObject never checks the last
                    ' row, and UpdateDataObject skips rows without a product ID.
                    If mDtbDetail.Rows.Count > 0 Then
                        mDtbDetail.Rows.Add(mDtbDetail.NewRow)
                    End If

                    mFormState = g.mcnEdit
                    mChangeStatusControl(mFormState)
                    mSetCaptionForButton(btnDelete, mCaptionCancelOrDelete, mIconCancelOrDelete)
                    mSetIconButton(btnDelete, CaptionIcons.Cancel)

                    mSetCaptionForButton(btnExit, mCaptionCancelOrEscape, mIconCancelOrEscape)
                    mSetIconButton(btnExit, CaptionIcons.Cancel)

                    txtDat.Focus()
                ' In any editing mode this same button saves, so Edit and Save share one handler.
                Case g.mcnEdit, g.mcnAddNew, g.mcnXoaTam

                    Try
                        If mFrmWaiting Is Nothing Then mFrmWaiting = New frmWaiting : mFrmWaiting.Show() Else : mFrmWaiting.Show()
                        ' Lets the waiting form paint before the save blocks the UI thread.
                        System.Windows.Forms.Application.DoEvents()

                        ' When validation fails, the form stays in its editing mode so the user
                        ' can correct the entry.
                        If IsValidObject() = True Then

                            UpdateDataObject()
                            mFormState = g.mcnView
                            mChangeStatusControl(mFormState)

                            mSetCaptionForButton(btnDelete, mCaptionDelete, mIconDelete)
                            mSetIconButton(btnDelete, CaptionIcons.Delete)

                            mSetCaptionForButton(btnExit, mCaptionEscape, mIconEscape)
                            mSetIconButton(btnExit, CaptionIcons.Escape)

                            mChangeNextPreviousButton()
                            ' mItemID now holds the ID that UpdateDataObject just wrote, so the
                            ' newly saved record is reloaded.
                            LoadInfo(mItemID)
                            System.Windows.Forms.Application.DoEvents()

                        End If
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        ' Hidden in Finally so a failed save does not leave the waiting form on
                        ' screen.
                        If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
                    End Try

                Case Else
            End Select

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same way in every form state: after a closed-period check and a confirmation, it
    ''' marks the record at mIndex as deleted.
    ''' </summary>
    Private Sub BindCancelOrDeleteInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))

            If Not mclose Is Nothing Then
                If mclose.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnDaKhoaSo, mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            If mShowMessage(g.mcnChacChanXoa, g.mcnTitleChacChanXoa, g.mcnKhauTruThanhToanCuaPhieuThuTien & ConEnter & txtNumber.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                StockTransferBus.UpdateStatus(mItemID, TransactionStatus.Deleted)
                ' The in-memory list must stay aligned with mIndex, so the entry is removed before
                ' the index is adjusted.
                mlstStockTransfer.RemoveAt(mIndex)

                If mlstStockTransfer.Count > 0 Then
                    ' The index moves back one; for example, deleting item 2 of 3 leaves 2 items
                    ' and shows item 1, while deleting item 0 keeps index 0, which is now the
                    ' former second voucher.
                    If mIndex > 0 Then mIndex = mIndex - 1 Else : mIndex = 0
                Else
                    ' -1 marks an empty list; LoadInfo and the navigation handlers check for it
                    ' before indexing.
                    mIndex = -1
                    Me.mSetNew()
                End If

                If mIndex >= 0 Then
                    LoadInfo(CType(Me.mlstStockTransfer(mIndex), StockTransferEntity).ID)
                End If
                mChangeNextPreviousButton()
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub BindCancelOrEscapeInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Select Case mFormState.ToUpper
            Case g.mcnView
                ' In view mode this button closes the form; in editing modes it discards the
                ' changes.
                Me.Close()

            Case g.mcnEdit, g.mcnAddNew, g.mcnXoaTam
                mFormState = g.mcnView
                mChangeStatusControl(mFormState)

                mSetCaptionForButton(btnDelete, mCaptionDelete, mIconDelete)
                mSetCaptionForButton(btnExit, mCaptionEscape, mIconEscape)

                mSetIconButton(btnDelete, CaptionIcons.Delete)
                mSetIconButton(btnExit, CaptionIcons.Escape)


                ' Clears the entry fields and then reloads the stored voucher, so unsaved grid and
                ' header changes are lost.
                mSetNew()
                If mIndex >= 0 Then
                    LoadInfo(CType(Me.mlstStockTransfer(mIndex), StockTransferEntity).ID)
                End If

                mChangeNextPreviousButton()

            Case Else

        End Select
    End Sub

    Private Sub BindMovePrvInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        ' The bounds checks keep mIndex inside the list; the button state is refreshed either way.
        If mIndex > 0 Then
            mIndex = mIndex - 1
            LoadInfo(CType(Me.mlstStockTransfer(mIndex), StockTransferEntity).ID)

        End If
        mChangeNextPreviousButton()

    End Sub
    Private Sub BindMoveNextInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        If mIndex < mlstStockTransfer.Count - 1 Then
            mIndex = mIndex + 1
            LoadInfo(CType(mlstStockTransfer(mIndex), StockTransferEntity).ID)

        End If
        mChangeNextPreviousButton()
    End Sub

    ''' <summary>
    ''' Copy: the current header fields and grid rows stay on screen and are saved as a new voucher
    ''' under a freshly fetched number.
    ''' </summary>
    Private Sub BindAddNewInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))


        If Not mclose Is Nothing Then
            If mclose.IsClosed = True Then
                ' The closed-period check uses the date shown, which is the date of the voucher
                ' being copied.
                mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnKhongThemHoacXoaDuocSoLieu, mStrCaptionMessage)
                Exit Sub
            End If
        End If

        mFormState = g.mcnAddNew
        mChangeStatusControl(mFormState)

        Dim grd As UserCtr.DataGridView = dgDetail
        grd.ReadOnly = False : grd.AllowUserToAddRows = False
        grd.Columns(Me.colCode.Name).ReadOnly = False
        ' In a new voucher colProductName is read-only. In edit mode it is editable.
        grd.Columns(Me.colProductName.Name).ReadOnly = True
        grd = Nothing

        ' Same trailing blank row as in edit mode, added only when there are copied lines.
        If mDtbDetail.Rows.Count > 0 Then
            mDtbDetail.Rows.Add(mDtbDetail.NewRow)
        End If

        mSetCaptionForButton(btnDelete, mCaptionCancelOrDelete, mIconCancelOrDelete)
        mSetIconButton(btnDelete, CaptionIcons.Cancel)

        btnDelete.Enabled = True

        mSetCaptionForButton(btnExit, mCaptionCancelOrEscape, mIconCancelOrEscape)
        mSetIconButton(btnExit, CaptionIcons.Cancel)

        mNumber = StockTransferBus.GetNewNumberStockTransfer(mMonth, mYear)

        txtNumber.Text = mSign & ConGachCheo & CDate(txtDat.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNumber
        txtDat.Focus()
    End Sub

    Private Sub BindPrintInfo(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintOrder()
    End Sub

    Private Sub PrintOrder()
        Dim strTitle As String = g.mcnXuatKho_nvb
        Dim strReportPath As String = g.mcnBillInventoryTrasfer
        ' The report form receives mItemID, so it prints the saved voucher currently loaded, not
        ' unsaved edits.
        Dim objfrmReportInventoryTrasferDetail As New frmPrintGeneral(strReportPath, mItemID, strTitle)
        ' Opened as a child of this form's MDI parent rather than as a child of this form.
        objfrmReportInventoryTrasferDetail.MdiParent = Me.ParentForm
        mShowForm(objfrmReportInventoryTrasferDetail)


    End Sub

    Private Sub ControlKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtAddress.KeyDown, txtReceiver.KeyDown, txtContent.KeyDown, txtDocument.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Suppressing the key stops a newline or beep; focus moves forward through tab stops,
            ' entering containers and wrapping at the end.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            ' Up arrow walks the tab order backwards with the same options.
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        End If
    End Sub

    Private Sub txtDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDat.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            ' Enter or Down on the date goes straight to the detail grid instead of the next
            ' control.
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

#End Region

#Region "Data Object: Update - Save - Validate"
    Private Function IsValidObject() As Boolean

        ' Repeats the closed-period check on save, since the date may have been changed while
        ' editing.
        Dim mclose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))

        If Not mclose Is Nothing Then
            If mclose.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, g.mcnDaySoHuan & mclose.Date.ToString("dd/MM/yyyy") & g.mcnKhongThemHoacXoaDuocSoLieu, mStrCaptionMessage)
                Return False
            End If
        End If

        ' In the g.mcnXoaTam state the store check below is skipped.
        If mFormState = g.mcnAddNew Or mFormState = g.mcnEdit Then
            ' Stops at Count - 2 so the trailing blank row is never checked; with 0 or 1 rows the
            ' loop does not run.
            For mintCount As Integer = 0 To mDtbDetail.Rows.Count - 2
                Dim dtrTmp As DataRow = mDtbDetail.Rows(mintCount)

                ' Appending String.Empty turns DBNull into an empty string, so blank and null
                ' cells count as missing.
                If dtrTmp(g.ProductIDcode) & String.Empty <> String.Empty Then
                    If dtrTmp(g.ImportStore) & String.Empty = String.Empty Or dtrTmp(g.ExportStore) & String.Empty = String.Empty Then

                        mShowMessage(g.mcnKhongPhepDeTrongCot, g.mcnKhongPhepDeTrongCotTitle, g.mcnCanBoViTriTrong, mStrCaptionMessage)
                        dgDetail.Focus()
                        ' The table index is used as the grid row index, which relies on the grid
                        ' showing mDtbDetail rows in the same order.
                        dgDetail.CurrentCell = dgDetail.Rows(mDtbDetail.Rows.IndexOf(dtrTmp)).Cells(0)
                        Return False
                    End If
                End If

            Next
        End If

        ' Another user may have taken the number fetched when the form entered add mode. On a
        ' clash the number is fetched again and shown, and UpdateDataObject stores the new
        ' mNumber.
        If mFormState = g.mcnAddNew Then
            If StockTransferBus.IsExistNumber(mNumber, mMonth, mYear) = True Then
                mShowMessage(g.mcnSoPhieuChiDaDuocSuDung, g.mcnSoDaDuocSuDung, g.mcnSoPhieu & txtNumber.Text & g.mcnDaDuocSuDungLaBanKhongTheLuu, mStrCaptionMessage)
                mNumber = StockTransferBus.GetNewNumberStockTransfer(mMonth, mYear)
                txtNumber.Text = mSign & ConGachCheo & CDate(txtDat.Text).ToString("MM/yy").Replace(ConGachCheo, String.Empty) & mNumber
            End If

        End If
        ' Still returns True after a number clash, so the save goes on with the newly fetched
        ' number.
        Return True

    End Function

    ''' <summary>
    ''' Writes the header and detail rows for add, edit or g.mcnXoaTam; in view mode it writes
    ''' nothing.
    ''' </summary>
    Private Sub UpdateDataObject()
        ' Holds every detail ID used in this call, concatenated, so the loops can catch repeats.
        Dim strStockTransferDetailID As String = String.Empty

        If mFormState.ToUpper = g.mcnAddNew Then
            '-----------ADD NEW------------ 
            Dim objOrder As New StockTransferEntity

            With objOrder
                ' mGetNewID(0) is the header ID; detail rows use 1, 2, 3 and so on, counting only
                ' rows that are saved.
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Number = mNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = String.Empty
                .ObjectName = String.Empty
                .Status = TransactionStatus.Temp
                .Sign = mSign

                .Receiver = txtReceiver.Text

                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' A new voucher is its own root; later edited versions copy this RootID.
                .RootID = .ID

            End With
            StockTransferBus.AddNew(objOrder)
            ' mItemID and mIndex point at the new record so the LoadInfo after saving shows it.
            mItemID = objOrder.ID
            mlstStockTransfer.Add(objOrder)
            mIndex = mlstStockTransfer.Count - 1

            '-----------DETAIL------------ 
            Dim intCount As Integer = 0
            For Each dtrTmp As DataRow In mDtbDetail.Rows

                ' Rows without a product ID, including the trailing blank row, are not saved and
                ' do not advance intCount.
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
                    ' Draws again while the ID is found anywhere in the concatenated string, a
                    ' substring test rather than an exact match against earlier IDs.
                    While strStockTransferDetailID.IndexOf(.ID) > -1
                        .ID = mGetNewID(intCount)
                    End While
                    strStockTransferDetailID += .ID
                End With
                StockTransferDetailBus.AddNew(objOrderDetail)
            Next

        ElseIf mFormState.ToUpper = g.mcnEdit Or mFormState.ToUpper = g.mcnXoaTam Then
            ' Edit needs a voucher selected in the list; with mIndex at -1 nothing is written.
            If mIndex < 0 Then Exit Sub

            '-----------EDIT------------ 
            StockTransferBus.UpdateStatus(mItemID, TransactionStatus.Hidden)

            Dim objOrder As New StockTransferEntity
            With objOrder
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Receiver = txtReceiver.Text
                .Number = mNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = String.Empty
                .ObjectName = String.Empty
                .Status = TransactionStatus.Temp
                .Sign = mSign
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' Reads the RootID of the record just hidden, so every version of a voucher shares
                ' one root.
                .RootID = StockTransferBus.GetItemByKey(mItemID).RootID

            End With
            StockTransferBus.AddNew(objOrder)

            ' Replaces the list entry at the same position, so navigation still lands on this
            ' voucher.
            mlstStockTransfer(mIndex) = objOrder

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
                    ' Details are written again in full under the new header ID, taken from the
                    ' current grid.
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

    Private Sub Datagridview1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        ' In view mode the grid is left as it is and no row is added.
        If mFormState = g.mcnView Then Exit Sub

        ' Starting an edit in the last row calls AddNewEmptyRow, so the grid keeps a spare row at
        ' the bottom.
        If e.RowIndex = mDtbDetail.Rows.Count - 1 Then
            AddNewEmptyRow()
        End If
    End Sub

    Private Sub Datagridview1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEnter
        Try
            ' Runs ShowProductInfo for the column being entered, by its name; any error is shown
            ' instead of raised.
            ShowProductInfo(dgDetail.Columns(e.ColumnIndex).Name)

        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both the grid's Enter and RowEnter events; in an editing mode an empty table gets a
    ''' first row from AddNewEmptyRow.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgDetail.RowEnter, dgDetail.Enter
        If mFormState = g.mcnView Then Exit Sub
        If mDtbDetail.Rows.Count = 0 Then
            AddNewEmptyRow()
        End If
    End Sub
#End Region

End Class
