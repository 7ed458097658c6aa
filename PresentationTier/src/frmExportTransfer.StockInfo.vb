' Handles the detail grid and keyboard shortcuts of the stock transfer screen. Shortcut handlers
' check the form mode and the matching toolbar button before passing the work to the shared Bind
' routines. When the current grid cell moves, ShowProductInfo looks up the product and asks
' GetQuantityInventoryTransfer for the stock left, which starts from the GlobalBus balance and
' subtracts quantities already typed into the grid. Load reads the month and year, opens the last
' transfer or binds an empty detail table, then fills the header and current row.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Private mActionType As String 'Khai báo kiểu thao tác
    Private mKeyID As String 'Khai bao ma dong hop dong
    Private myPreviousRowIndex As Integer
    ''' <summary>
    ''' These four caption and code pairs are applied by tbrTopMain_ButtonClick to btnEdit and
    ''' btnExit when the form switches from view to edit mode.
    ''' </summary>
    Private mBOPOrderInvisible As String
    Private mBOPOrderInvisibleCode As String
    Private mCancelButtonInvisible As String
    Private mCancelButtonInvisibleCode As String

    Dim arrList As ArrayList
    Dim mStockTransferDetailTable As DataTable
    Dim mStrTitle As String

#End Region

#Region "Các hàm cập nhật thông tin đến Form chức năng"

    ''' <summary>
    ''' Copies every cell of the row above into the current row on the export detail tab. Cells are
    ''' matched by index, which works because both rows come from the same grid. On the first row it
    ''' returns at once, so LoadInfoIntoCurrentRow is not called.
    ''' </summary>
    Private Sub CopyPreviousRow()
        Dim m_TabName As String
        Dim m_PreviousRow, m_CurrentRow As DataGridViewRow
        Dim i As Integer
        Try
            m_TabName = tabDetail.SelectedTab.Name
            If m_TabName.ToLower = tabExportDetail.Name.ToLower AndAlso dgDetail.CurrentCell IsNot Nothing Then
                If dgDetail.CurrentCell.RowIndex = 0 Then
                    Exit Sub
                End If
                ' When the current row is the last grid row, a blank row is appended to mDtbDetail
                ' before the copy, so another row still follows the one being filled.
                If dgDetail.CurrentCell.RowIndex = dgDetail.RowCount - 1 Then
                    AddNewEmptyRow()
                End If
                m_CurrentRow = dgDetail.CurrentRow
                m_PreviousRow = dgDetail.Rows(dgDetail.CurrentCell.RowIndex - 1)
                For i = 0 To m_PreviousRow.Cells.Count - 1
                    m_CurrentRow.Cells(i).Value = m_PreviousRow.Cells(i).Value
                Next
            End If
            ' This runs even when another tab is selected or there is no current cell, so the
            ' current row info is still refreshed.
            LoadInfoIntoCurrentRow()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each shortcut acts only in view mode and only while its toolbar button is enabled, so a key
    ''' can never do what the button currently cannot.
    ''' </summary>
    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If mFormState = g.mcnView And btnAdd.Enabled Then
            BindData(sender, e)
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If mFormState = g.mcnView And btnEdit.Enabled Then
            BindInfo(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If mFormState = g.mcnView And btnDelete.Enabled Then
            BindCancelOrDeleteInfo(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same btnPre check and BindMovePrvInfo call as mnuPrevious_Click.
    ''' </summary>
    Private Sub mnuFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mFormState = g.mcnView And btnPre.Enabled Then
            BindMovePrvInfo(sender, e)
        End If
    End Sub

    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Pre.Click
        If mFormState = g.mcnView And btnPre.Enabled Then
            BindMovePrvInfo(sender, e)
        End If
    End Sub

    Private Sub mnuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Next.Click
        If mFormState = g.mcnView And btnNext.Enabled Then
            BindMoveNextInfo(sender, e)
        End If
    End Sub

    Private Sub mnuLast_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mFormState = g.mcnView And btnNext.Enabled Then
            BindMoveNextInfo(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If mFormState = g.mcnView And btnPrint.Enabled Then
            BindPrintInfo(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Works only outside view mode, that is during add or edit, while btnEdit is enabled.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not mFormState = g.mcnView And btnEdit.Enabled Then
            BindInfo(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancel and Close both call BindCancelOrEscapeInfo. Cancel needs add or edit mode and Close
    ''' needs view mode, so one key abandons a change or closes the screen depending on the mode.
    ''' </summary>
    Private Sub mnuCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not mFormState = g.mcnView And btnExit.Enabled Then
            BindCancelOrEscapeInfo(sender, e)
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If mFormState = g.mcnView And btnExit.Enabled Then
            BindCancelOrEscapeInfo(sender, e)
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub grvDetail_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.CurrentCellChanged
        Try
            ' There is no current cell while the grid is being cleared or rebound, and the label
            ' is then left unchanged.
            If dgDetail.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Dim m_ColumnName As String = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name
            ShowProductInfo(m_ColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses a single TextBox editing control across its columns. Autocomplete is
    ''' therefore set for each column as editing starts, otherwise product suggestions would carry
    ''' over into other columns.
    ''' </summary>
    Private Sub grvInputGrid_EditingControl(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDetail.EditingControlShowing
        Dim m_ColumnName As String
        m_ColumnName = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name

        If m_ColumnName.Equals(mStrColumnProductID) Then
            Dim m_Textbox As TextBox = TryCast(e.Control, TextBox)

            If m_Textbox IsNot Nothing Then
                m_Textbox.AutoCompleteMode = AutoCompleteMode.Suggest
                m_Textbox.AutoCompleteSource = AutoCompleteSource.CustomSource
                m_Textbox.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf m_ColumnName.Equals(mStrColumnProductName) Then
            Dim m_Textbox As TextBox = TryCast(e.Control, TextBox)

            If m_Textbox IsNot Nothing Then
                m_Textbox.AutoCompleteMode = AutoCompleteMode.Suggest
                m_Textbox.AutoCompleteSource = AutoCompleteSource.CustomSource
                m_Textbox.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            ' Turning autocomplete off here stops product ID or name suggestions from appearing in
            ' quantity or location cells.
            Dim m_Textbox As TextBox = TryCast(e.Control, TextBox)
            If m_Textbox IsNot Nothing Then
                m_Textbox.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills lblInformation for the current cell. An empty cell shows mStrDefaultInfo. Product,
    ''' name and source location columns show the product and its stock. The quality column also
    ''' appends the quality value and passes it to the stock lookup.
    ''' </summary>
    Private Sub ShowProductInfo(ByVal columnName As String)
        Try
            Dim m_ProductInfo As String = String.Empty
            Dim m_InventoryInfo As String = String.Empty

            Dim m_CurrentRowID As String = dgDetail.CurrentRow.Cells(mStrColumnProductID).Value & String.Empty
            Dim m_CountryID As String = dgDetail.CurrentRow.Cells(mStrColumnLocationFromID).Value & String.Empty
            Dim m_LocationToID As String = dgDetail.CurrentRow.Cells(mStrColumnLocationToID).Value & String.Empty
            Dim m_Quality As String = dgDetail.CurrentRow.Cells(mStrColumnQuality).Value & String.Empty

            Dim m_CurrentValue As String = dgDetail.CurrentCell.Value & String.Empty
            Dim m_ColumnIndex As Integer = dgDetail.CurrentCell.ColumnIndex


            If m_CurrentValue = String.Empty Then
                lblInformation.Text = mStrDefaultInfo
                Exit Sub
            End If

            Select Case columnName.ToLower
                Case mStrColProductID, mStrColProductName, mStrColLocationFrom

                    Dim m_ProdObj As Object
                    m_ProdObj = ProductBus.GetItemByKey(m_CurrentRowID)
                    If Not m_ProdObj Is Nothing Then
                        m_ProductInfo = CType(m_ProdObj, ProductEntity).ID & " - " & CType(m_ProdObj, ProductEntity).Name

                    End If
                    ' The period runs from day 1 of the txtDat month in mYear up to the txtDat
                    ' date. For example, the 15th of month 3 gives day 1 to day 15 of month 3. If
                    ' txtDat does not hold a date, CDate throws and the Catch below reports it.
                    Dim m_DateBegin As New DateTime(mYear, CDate(txtDat.Text).Month, 1)
                    Dim m_DateEnd As Date = CDate(txtDat.Text)

                    ' Stock is computed only when both the product and the source location are
                    ' filled in. Otherwise the label shows the product text with an empty stock
                    ' part.
                    If m_CurrentRowID <> String.Empty And m_CountryID <> String.Empty Then
                        m_InventoryInfo = GetQuantityInventoryTransfer(m_CurrentRowID, m_CountryID, Nothing, m_DateBegin, m_DateEnd)
                    End If
                    lblInformation.Text = mGetTextForLabelInfo(lblInformation, m_ProductInfo, m_InventoryInfo)

                Case mStrColumnQuality

                    Dim m_ProdObj As Object
                    m_ProdObj = ProductBus.GetItemByKey(m_CurrentRowID)

                    If Not m_ProdObj Is Nothing Then
                        m_ProductInfo = CType(m_ProdObj, ProductEntity).ID & " - " & CType(m_ProdObj, ProductEntity).Name & " - " & m_Quality
                    End If

                    Dim m_DateBegin As New DateTime(mYear, CDate(txtDat.Text).Month, 1)
                    Dim m_DateEnd As Date = CDate(txtDat.Text)

                    If m_CurrentRowID <> String.Empty And m_CountryID <> String.Empty Then
                        ' Unlike the product case, which passes Nothing, the quality value is
                        ' passed as the third argument, so the balance is narrowed by it.
                        m_InventoryInfo = GetQuantityInventoryTransfer(m_CurrentRowID, m_CountryID, m_Quality, m_DateBegin, m_DateEnd)
                    End If

                    lblInformation.Text = mGetTextForLabelInfo(lblInformation, m_ProductInfo, m_InventoryInfo)


                Case Else
                    lblInformation.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Appends a blank DataRow to mDtbDetail, and the grid bound to it shows the row after Refresh.
    ''' mDtbDetail must already be set, which Load ensures even when there are no records.
    ''' </summary>
    Private Sub AddNewEmptyRow()
        Try
            If mDtbDetail.Rows.Count = 0 Then
                Dim m_NewRow As DataRow = mDtbDetail.NewRow()
                mDtbDetail.Rows.Add(m_NewRow)
                dgDetail.Refresh()

            Else
                Dim m_NewRow As DataRow = mDtbDetail.NewRow()
                mDtbDetail.Rows.Add(m_NewRow)
                dgDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text "Tồn kho: " followed by the quantity, formatted with mIntDigit_Quantity
    ''' digits. In view mode the stored balance is shown unchanged. In add and edit mode, the
    ''' Quantity of every grid row with the same product and source location is subtracted, the
    ''' current row included. In any other mode an empty string is returned.
    ''' </summary>
    Private Function GetQuantityInventoryTransfer(ByVal prodID As String, _
                                                  ByVal StockIn As String, _
                                                  ByVal location As String, _
                                                  ByVal dayFrom As DateTime, _
                                                  ByVal dayTo As DateTime) As String
        Dim mResult As String = String.Empty
        Dim mText As String = "Tồn kho: "
        'Lấy số dư đầu kỳ
        Dim mQuantity As Double = GlobalBus.GetQuantityInventory(prodID, StockIn, location, dayFrom, dayTo)

        Dim brcuntExp As Double = 0
        Dim mExport As Double = 0

        Select Case mFormState
            Case g.mcnView
                mResult = mText & mFormatNumber(mQuantity, mIntDigit_Quantity)
            Case g.mcnAddNew
                ' Example: a balance of 100 and two matching rows of 30 and 20 give 100 - 50 = 50.
                For Each item As DataGridViewRow In dgDetail.Rows
                    If (item.Cells(mStrColumnProductID).Value & String.Empty = prodID) And _
                       (item.Cells(mStrColumnLocationFromID).Value & String.Empty = StockIn) Then
                        mExport += mGetNumberDouble(item.Cells(mStrColumnQuantity).Value)
                    End If
                Next item
                mQuantity -= mExport
                mResult = mText & mFormatNumber(mQuantity, mIntDigit_Quantity)
            Case g.mcnEdit
                For Each item As DataGridViewRow In dgDetail.Rows
                    If (item.Cells(mStrColumnProductID).Value & String.Empty = prodID) And _
                       (item.Cells(mStrColumnLocationFromID).Value & String.Empty = StockIn) Then
                        mExport += mGetNumberDouble(item.Cells(mStrColumnQuantity).Value)
                    End If
                Next item
                ' Same subtraction as add mode, with brcuntExp added back to the balance.
                mQuantity = mQuantity + brcuntExp - mExport
                mResult = mText & mFormatNumber(mQuantity, mIntDigit_Quantity)
        End Select

        Return mResult
    End Function

    ''' <summary>
    ''' Enter or Down suppresses the key and moves focus to the next tab stop. The search goes
    ''' forward, includes nested controls and wraps past the last control.
    ''' </summary>
    Private Sub grvDetails_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The order matters. Month and year are read, the transfer list is fetched and the controls
    ''' are set for the mode before any record is loaded. ShowInfo and LoadInfoIntoCurrentRow then
    ''' run on the bound data.
    ''' </summary>
    Private Sub frmExportOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Khoi tao du lieu
        mKeyID = String.Empty
        ResetCurrentRowIndexInGrid()
        mMonth = dtpMonth.Value.Month
        ' mYear and mMonth are read once here; later changes to dtpMonth do not update them.
        mYear = dtpMonth.Value.Year
        ' mIndex stays -1 when the list turns out to be empty.
        mIndex = -1
        mlstStockTransfer = mGetListStockTransfer()
        mChangeStatusControl(mFormState)
        If mlstStockTransfer.Count > 0 Then
            ' Form rights are applied only when at least one transfer exists.
            mSetRightForm(Me, mStrTitle)
            ' The screen opens on the last entry of mlstStockTransfer, and mIndex keeps that
            ' position. It stays -1 when the list is empty.
            mIndex = mlstStockTransfer.Count - 1
            LoadInfo(CType(mlstStockTransfer(mIndex), StockTransferEntity).ID)
        Else
            ' With no records, the grid is still bound, so mDtbDetail is not
            ' Nothing when AddNewEmptyRow later adds rows to it.
            mDtbDetail = StockTransferDetailBus.ListByStockTransferID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mDtbDetail
        End If

        ShowInfo()
        LoadInfoIntoCurrentRow()

        ' Closing inventories are updated for the month and year in dtpMonth after the screen has
        ' been filled.
        GlobalBus.UpdateCloseInventories2(dtpMonth.Value.Month, dtpMonth.Value.Year)
    End Sub

    ''' <summary>
    ''' Acts only when the upper-cased mode equals view. It switches to edit, relabels btnEdit as
    ''' the save button and btnExit as cancel, and puts focus in the grid. In any other mode nothing
    ''' happens.
    ''' </summary>
    Private Sub tbrTopMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim m_Value As String
            m_Value = mFormState.ToUpper

            Select Case m_Value
                Case g.mcnView
                    mFormState = g.mcnEdit
                    mChangeStatusControl(mFormState)
                    ' In edit mode btnEdit becomes the save button, which is why mnuEdit and
                    ' mnuSave both call BindInfo and differ only in the mode they
                    ' require.
                    mSetCaptionForButton(btnEdit, mBOPOrderInvisible, mBOPOrderInvisibleCode)
                    mSetIconButton(btnEdit, CaptionIcons.Save)
                    btnEdit.Enabled = True
                    mSetCaptionForButton(btnExit, mCancelButtonInvisible, mCancelButtonInvisibleCode)
                    mSetIconButton(btnExit, CaptionIcons.Save)
                    dgDetail.Focus()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds each product from ProductBus.GetListArr to two autocomplete lists, the ID to col and
    ''' the name to col2, in the same order. Each item is cast to ProductEntity, so an item of
    ''' another type throws. Duplicate IDs or names are added as they are.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arr As New ArrayList
        arr = ProductBus.GetListArr

        Dim obj As ProductEntity
        For Each obj In arr
            col.Add(obj.ID)
            col2.Add(obj.Name)
        Next

    End Sub


#End Region

End Class
