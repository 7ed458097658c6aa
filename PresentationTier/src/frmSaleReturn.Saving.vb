' Checks and saves a sale-return document from this form. CheckKey runs first and must return True
' before InsertUpdateData writes the master record and its detail rows through the business-tier
' classes. Both methods work on the shared grid table mTableDataGridView and the mode string
' mModeForm, and they use strSignID and strNoline to build the sign. In ADD mode the new master's
' ID is also its RootID. In EDIT mode the current master gets status 2 and a new master with a new
' ID replaces it, so each edit is stored as a new version. The grid handlers keep a blank entry
' row at the bottom of the grid.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    '============================================================================================================================================================
    '== Declaration 
    '============================================================================================================================================================
    '== Biến chung lưu trạng thái 
    '== Các biến chung dung cho master
    Dim strNoline As String
    ''' <summary>
    ''' strSignID and strNoline make up the sign, and an empty strNoline is left out. With strSignID
    ''' "A", strNoline "B" and number 7, txtNumber shows "A-B-7" and the stored Sign is "A-B". With
    ''' an empty strNoline they become "A-7" and "A".
    ''' </summary>
    Dim strSignID As String
    '== Các biến chung dung cho Detail
    '== Các biến chung dung cho tìm kiếm và phân trang


    'Data table used for store general data detal

    '============================================================================================================================================================
    '== Functions
    '============================================================================================================================================================
    Private Function CheckKey() As Boolean
        ' The closing record is looked up by the date text. If its period is closed, the save is
        ' refused before any row is checked, and the message shows that period as MM/yyyy.
        Dim CloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
        Dim i As Integer
        Dim myDataRow As DataRow
        If Not CloseDateEntity Is Nothing AndAlso CloseDateEntity.IsClosed Then
            mShowMessage(String.Empty, String.Empty, "Đã khóa sổ kỳ " & CloseDateEntity.Date _
                        .ToString("MM/yyyy") & ".", SMmodule.SMmodule.mStrCaptionMessage)
            Return False
        End If

        ' In ADD or EDIT mode, a row that has a product but no store stops the save. Focus moves
        ' to that row, and only the first such row is reported.
        If mModeForm = "ADD" Or mModeForm = "EDIT" Then
            ' The loop stops one row short, so the last row of the table is never checked.
            ' InsertUpdateData drops that same last row before saving when it has no product.
            For i = 0 To mTableDataGridView.Rows.Count - 2
                myDataRow = mTableDataGridView.Rows(i)
                If myDataRow("ProductID") & String.Empty <> String.Empty AndAlso myDataRow("StoreID") & String.Empty _
                        = String.Empty Then
                    mShowMessage("Bạn phải nhập thông tin kho hàng.", "Thông báo", "Nhập thông tin hàng trả lại", SMmodule.SMmodule.mStrCaptionMessage)
                    dgDetail.Focus()
                    ' The table row's index is used as the grid row index, so the cursor lands on
                    ' the first cell of the failing line.
                    dgDetail.CurrentCell = dgDetail.Rows(mTableDataGridView.Rows.IndexOf(myDataRow)).Cells(0)
                    Return False
                End If
            Next
        End If
        If mModeForm = "ADD" Then
            ' This number check runs only in ADD mode. If the number is already taken for this
            ' sign and store, a new number is fetched and shown. The function still reaches Return
            ' True, so InsertUpdateData saves with the replacement mSignNumber.
            If SaleReturnBus.IsExistNumber(mSignNumber, mSignBill, mObjectSignBill, SMmodule.SMmodule.mStoreID) Then
                mShowMessage("Thông tin", "Thông báo", "Số " & txtNumber.Text & " đã tồn tại! Đề nghị đổi lại số và ghi lại chứng từ xuất!", SMmodule.SMmodule.mStrCaptionMessage)
                mSignNumber = SaleReturnBus.GetNewNumberSaleReturn(mSignBill, mObjectSignBill, SMmodule.SMmodule.mStoreID)
                txtNumber.Text = strSignID & "-" & IIf(strNoline = String.Empty, "", strNoline & "-") & mSignNumber
            End If
        End If
        Return True
    End Function

    Private Sub InsertUpdateData()
        ' lSeriSQL collects every detail ID made in this call as one concatenated string, so that
        ' IDs within the same save are not reused.
        Dim lSeriSQL As String = String.Empty
        If mTableDataGridView.Rows.Count > 0 Then
            ' This removes the trailing row that CheckKey skipped when it has no product.
            ' AcceptChanges then commits the table so its rows are no longer marked as changed. An
            ' empty table is left as it is.
            If mIsBlankLastRow(mTableDataGridView, "ProductID") Then mTableDataGridView.Rows.RemoveAt(mTableDataGridView.Rows.Count - 1)
            mTableDataGridView.AcceptChanges()
        End If

        Dim myDataRow As DataRow
        Dim myEntity As SaleReturnEntity

        ' Modes other than ADD and EDIT stop after the blank-row trim and write nothing.
        If mModeForm.ToUpper() = "ADD" Then
            myEntity = New SaleReturnEntity
            With myEntity
                ' The master takes mGetNewID(0), while the detail rows pass their order number
                ' instead.
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Number = mSignNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = txtObjectID.Text
                .ObjectName = txtObjectName.Text
                .Status = 1
                .Sign = strSignID & IIf(strNoline = String.Empty, String.Empty, "-" & strNoline)
                .Deliverer = txtDeliverer.Text
                .ExportID = cboExport.SelectedValue & String.Empty
                .UserID = SMmodule.SMmodule.mUserID
                ' The time stamp comes from the server, not from the local clock.
                .UpdateTime = GlobalBus.getServerDatetime()
                ' A brand-new document is its own root. Later edits copy this RootID, so all
                ' versions of the document share it.
                .RootID = .ID
                .StoreID = SMmodule.SMmodule.mStoreID
                .isDebit = radDebit.Checked
            End With
            SaleReturnBus.AddNew(myEntity)
            ' strIDMaster and mPosition now point at the new record, which becomes the current one
            ' in mListMasterEntity.
            strIDMaster = myEntity.ID
            mListMasterEntity.Add(myEntity)
            mPosition = mListMasterEntity.Count - 1

            ' nOrderNumber counts only rows that have a product, so skipped blank rows leave no
            ' gaps. For example, rows with products at table positions 0 and 2 get order numbers 1
            ' and 2.
            Dim nOrderNumber As Integer = 0
            For Each myDataRow In mTableDataGridView.Rows
                If myDataRow("ProductID") & String.Empty = String.Empty Then
                    Continue For
                End If
                nOrderNumber += 1
                Dim myEntityDetail As New SaleReturnDetailEntity
                With myEntityDetail
                    .ProductID = CStr(myDataRow("ProductID") & String.Empty)
                    .Code = CStr(myDataRow("ProductCode") & String.Empty)
                    .UnitID = CStr(myDataRow("UnitID") & String.Empty)
                    .UnitID2 = CStr(myDataRow("UnitID2") & String.Empty)
                    .StoreID = CStr(myDataRow("StoreID") & String.Empty)
                    .Note = CStr(myDataRow("Note") & String.Empty)
                    .Description = CStr(myDataRow("Description") & String.Empty)
                    .Quantity = mGetNumBerSQL(myDataRow("Quantity"))
                    .Quantity2 = mGetNumBerSQL(myDataRow("Quantity2"))
                    .UnitPrice = mGetNumBerSQL(myDataRow("UnitPrice"))
                    .Amount = mGetNumBerSQL(myDataRow("Amount"))
                    .UnitCostPrice = mGetNumBerSQL(myDataRow("UnitCostPrice"))
                    .CostAmount = mGetNumBerSQL(myDataRow("CostAmount"))
                    .TaxRate = mGetNumBerSQL(myDataRow("TaxRate"))
                    .TaxAmount = mGetNumBerSQL(myDataRow("TaxAmount"))
                    .CostAmount = mGetNumBerSQL(myDataRow("CostAmount"))
                    .UnitCostPrice = mGetNumBerSQL(myDataRow("UnitCostPrice"))
                    .QtyInven = mGetNumBerSQL(myDataRow("QTYInven"))
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = SMmodule.SMmodule.mUserID
                    ' Each detail row is linked to the master that was just added.
                    .SaleReturnID = myEntity.ID
                    .ID = mGetNewID(nOrderNumber)
                    ' A new ID is drawn while the candidate appears anywhere inside lSeriSQL.
                    ' Because this is a substring search, a match inside a longer earlier ID also
                    ' forces another draw.
                    Do While lSeriSQL.IndexOf(.ID) > -1
                        .ID = mGetNewID(nOrderNumber)
                    Loop
                    lSeriSQL += .ID
                End With
                SaleReturnDetailBus.AddNew(myEntityDetail)
            Next
        ElseIf mModeForm.ToUpper() = "EDIT" Then
            ' If no record is current, EDIT saves nothing.
            If mPosition < 0 Then
                Exit Sub
            End If
            ' The old master is flagged with status 2, and the replacement below is written with
            ' status 1, so the previous version stays in storage.
            SaleReturnBus.UpdateStatus(strIDMaster, 2)
            myEntity = New SaleReturnEntity
            With myEntity
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Number = mSignNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = txtObjectID.Text
                .ObjectName = txtObjectName.Text
                .Status = 1
                .Sign = SaleReturnBus.GetItemByKey(strIDMaster).Sign
                .Deliverer = txtDeliverer.Text
                .ExportID = cboExport.SelectedValue & String.Empty
                .UserID = SMmodule.SMmodule.mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                .RootID = SaleReturnBus.GetItemByKey(strIDMaster).RootID
                .StoreID = SaleReturnBus.GetItemByKey(strIDMaster).StoreID
                .isDebit = radDebit.Checked
            End With
            SaleReturnBus.AddNew(myEntity)
            ' The new version takes the old entry's place in the list, so mPosition keeps pointing
            ' at the same document.
            mListMasterEntity(mPosition) = myEntity
            strIDMaster = myEntity.ID
            ' All grid rows are written again as new detail records under the new master ID. Their
            ' IDs are drawn as in ADD mode, and the old version's details are not touched here.
            Dim nOrderNumber As Integer = 0
            For Each myDataRow In mTableDataGridView.Rows
                If myDataRow("ProductID") & String.Empty = String.Empty Then
                    Continue For
                End If
                nOrderNumber += 1
                Dim myEntityDetail As New SaleReturnDetailEntity
                With myEntityDetail
                    .ProductID = CStr(myDataRow("ProductID") & String.Empty)
                    .Code = CStr(myDataRow("ProductCode") & String.Empty)
                    .UnitID = CStr(myDataRow("UnitID") & String.Empty)
                    .UnitID2 = CStr(myDataRow("UnitID2") & String.Empty)
                    .StoreID = CStr(myDataRow("StoreID") & String.Empty)
                    .Note = CStr(myDataRow("Note") & String.Empty)
                    .Description = CStr(myDataRow("Description") & String.Empty)
                    .Quantity = mGetNumBerSQL(myDataRow("Quantity"))
                    .Quantity2 = mGetNumBerSQL(myDataRow("Quantity2"))
                    .UnitPrice = mGetNumBerSQL(myDataRow("UnitPrice"))
                    .Amount = mGetNumBerSQL(myDataRow("Amount"))
                    .UnitCostPrice = mGetNumBerSQL(myDataRow("UnitCostPrice"))
                    .CostAmount = mGetNumBerSQL(myDataRow("CostAmount"))
                    .TaxRate = mGetNumBerSQL(myDataRow("TaxRate"))
                    .TaxAmount = mGetNumBerSQL(myDataRow("TaxAmount"))
                    .CostAmount = mGetNumBerSQL(myDataRow("CostAmount"))
                    .UnitCostPrice = mGetNumBerSQL(myDataRow("UnitCostPrice"))
                    .QtyInven = mGetNumBerSQL(myDataRow("QTYInven"))
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = SMmodule.SMmodule.mUserID
                    .SaleReturnID = myEntity.ID
                    .ID = mGetNewID(nOrderNumber)
                    Do While lSeriSQL.IndexOf(.ID) > -1
                        .ID = mGetNewID(nOrderNumber)
                    Loop
                    lSeriSQL += .ID
                End With
                SaleReturnDetailBus.AddNew(myEntityDetail)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Any cell change triggers UpdateAfterChangeValue with the column name. Errors are shown to
    ''' the user instead of being thrown out of the event.
    ''' </summary>
    Private Sub dgrdSaleReturnDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellValueChanged
        Try
            Dim strColumName As String = dgDetail.Columns(e.ColumnIndex).Name
            UpdateAfterChangeValue(strColumName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub dgrdSaleReturnDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        If mModeForm = "DEL" Then
            Exit Sub
        End If
        ' When editing starts on the last row, a blank line is added, so there is always an empty
        ' row for the next entry. In DEL mode this is skipped.
        If e.RowIndex = mTableDataGridView.Rows.Count - 1 Then
            AddEmptyLine()
        End If
    End Sub

    ''' <summary>
    ''' This runs on the grid's Enter event. When the grid gets focus with an empty table, it adds
    ''' the first blank line, and it does nothing in DEL mode.
    ''' </summary>
    Private Sub dgrdSaleReturnDetail_RowValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.Enter
        If mModeForm = "DEL" Then
            Exit Sub
        End If
        If mTableDataGridView.Rows.Count = 0 Then
            AddEmptyLine()
        End If
    End Sub
End Class
