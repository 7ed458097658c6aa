' Shows the stock transfer records of one month, one record at a time, with its detail lines in
' dgDetail. LoadInfo reads a record by ID, fills the text boxes, finds the record's position in
' mlstStockTransfer to set the previous and next buttons, and binds the detail table to the grid.
' mChangeStatusControl switches text boxes, grid and buttons between view, new, update and open
' states, then applies overrides for history mode, for a month whose close-book record has Status
' True, and for users who hide prices. mMonth and mYear drive both the monthly list and the
' close-book check, and mlstStockTransfer must be assigned before LoadInfo or the navigation logic
' runs.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Number of the record last loaded by LoadInfo; it is also the tail of the text shown in
    ''' txtNumber.
    ''' </summary>
    Dim mNumber As String
    Dim mStockTransferID As String
    Dim mCurrentNumber As Double
    ''' <summary>
    ''' Position of the loaded record in mlstStockTransfer: 0 is the first record and Count - 1 is
    ''' the last, which is how the previous and next buttons are chosen.
    ''' </summary>
    Dim mIndex As Integer
    ''' <summary>
    ''' Together with mMonth, selects the month listed by mGetListStockTransfer and the close-book
    ''' record checked in mChangeStatusControl.
    ''' </summary>
    Dim mYear As Integer
    Dim mMonth As Integer
    Dim mlstStockTransfer As ArrayList
    ''' <summary>
    ''' Table bound to dgDetail, so mSetNew empties the grid by clearing its rows rather than
    ''' replacing the table.
    ''' </summary>
    Dim mDtbDetail As DataTable
    Dim mCurrentState As String 'trang thai thay doi Tren giao dien

    Private Sub frmExportTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)

        ' The month picker starts on day 1 of the current month.
        dtpMonth.Value = New Date(Now.Year, Now.Month, 1)
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
        Me.addItems(DataCollection, DataCollectionByName)
    End Sub

#Region "Function & Sub"
    ''' <summary>
    ''' The state is upper-cased before matching, so a lower-case argument still matches an
    ''' upper-case constant; a state matching no case leaves the controls as they were, but the
    ''' overrides below still run.
    ''' </summary>
    Private Sub mChangeStatusControl(ByVal mCurrentState As String)
        '
        'nếu trạng thái dữ liệu trên giao diện là Trạng thái thêm mới (1) thì thuộc tính của các control như sau
        '
        Select Case mCurrentState.ToUpper
            'Trạng thái không sửa dữ liệu được
            Case ActionName.CONS_STATE_VIEW_HISTORY
                txtAddress.ReadOnly = True
                txtContent.ReadOnly = True
                txtDocument.ReadOnly = True
                txtNumber.ReadOnly = True
                txtDat.ReadOnly = True
                txtReceiver.ReadOnly = True
                ' The month picker stays enabled so that another month can be chosen while records
                ' are only being viewed.
                dtpMonth.Enabled = True
                With dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                txtAddress.BackColor = mColorDisable
                txtContent.BackColor = mColorDisable
                txtDocument.BackColor = mColorDisable
                txtNumber.BackColor = mColorDisable
                txtDat.BackColor = mColorDisable
                txtReceiver.BackColor = mColorDisable

                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = True
                btnDelete.Enabled = True
                btnNext.Enabled = True
                btnPre.Enabled = True
                btnSearch.Enabled = True
                btnEditCode.Enabled = True

            Case ActionName.CONS_STATE_NEW
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtDocument.ReadOnly = False
                ' The number box stays read-only and greyed in both new and update states;
                ' LoadInfo builds its text from the record's sign, date and number.
                txtNumber.ReadOnly = True
                txtDat.ReadOnly = False
                txtReceiver.ReadOnly = False
                dtpMonth.Enabled = False
                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtNumber.BackColor = mColorDisable
                txtDat.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable

                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = False
                btnDelete.Enabled = False
                btnNext.Enabled = False
                btnPre.Enabled = False
                btnSearch.Enabled = False

                'Trạng thái sửa dữ liệu
            Case ActionName.CONS_STATE_UPDATE
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtDocument.ReadOnly = False
                txtNumber.ReadOnly = True
                txtDat.ReadOnly = False
                txtReceiver.ReadOnly = False
                dtpMonth.Enabled = False
                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtNumber.BackColor = mColorDisable
                txtDat.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable

                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = False
                btnDelete.Enabled = False
                btnNext.Enabled = False
                btnPre.Enabled = False
                btnSearch.Enabled = False

            ' Here only the code column of the grid accepts input. The back colours of txtAddress
            ' and txtContent keep whatever they had before.
            Case ActionName.CONS_STATE_OPEN_FORM
                txtAddress.ReadOnly = True
                txtContent.ReadOnly = True
                txtReceiver.ReadOnly = True
                txtDocument.ReadOnly = True
                txtNumber.ReadOnly = True
                txtDat.ReadOnly = True
                ' The grid is made editable as a whole, and the loop then locks every column
                ' except colCode.
                dgDetail.ReadOnly = False
                For Each col As DataGridViewColumn In dgDetail.Columns
                    If col.Name = Me.colCode.Name Then
                        col.ReadOnly = False
                    Else
                        col.ReadOnly = True
                    End If
                Next
                dtpMonth.Enabled = True
                txtReceiver.BackColor = mColorDisable
                txtDocument.BackColor = mColorDisable
                txtNumber.BackColor = mColorDisable
                txtDat.BackColor = mColorDisable

                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnCopy.Enabled = False
                btnDelete.Enabled = False
                btnNext.Enabled = False
                btnPre.Enabled = False
                btnSearch.Enabled = False
                btnEditCode.Enabled = False
        End Select
        ' The parameter mCurrentState hides the field of the same name inside this method, so
        ' Me.mCurrentState passes the field and not the argument.
        mSetButtonContainerEnableChanged(panDetail, Me.mCurrentState)
        ' When strHistory is set, these settings replace whatever the chosen state enabled and
        ' leave only Exit usable.
        If Not strHistory = String.Empty Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnEdit.Enabled = False
            btnExit.Enabled = True
            btnCopy.Enabled = False
            btnDelete.Enabled = False
            btnNext.Enabled = False
            btnPre.Enabled = False
            btnSearch.Enabled = False
        End If

        ' If a close-book record exists for mMonth and mYear with Status True, adding, editing and
        ' deleting are turned off in every state.
        If Not CloseBookBus.GetItemByKey(mMonth, mYear) Is Nothing AndAlso CloseBookBus.GetItemByKey(mMonth, mYear).Status = True Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

        Dim mUser As UserEntity
        mUser = UserBus.GetItemByKey(mUserID)

        ' This method only hides the price and amount columns and never shows them again, so once
        ' hidden they stay hidden here.
        If mUser IsNot Nothing AndAlso mUser.isHidePrice Then
            dgDetail.Columns(colAmount.Name).Visible = False
            dgDetail.Columns(colPrice.Name).Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Lấy danh sách Stock Transfer (Theo tháng năm)
    ''' </summary>
    ''' <remarks></remarks>
    Private Function mGetListStockTransfer() As ArrayList
        ' On any error the exception is shown and an empty list is returned, so callers get Count
        ' 0 instead of an exception; with an empty list mChangeNextPreviousButton disables
        ' navigation and editing.
        Try
            Dim mLst As ArrayList
            mLst = StockTransferBus.ListByMonth_Year(mMonth, mYear)
            Return mLst
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    Public Sub LoadInfo(ByVal ID As String)
        Try

            Dim mInfo As StockTransferEntity = StockTransferBus.GetItemByKey(ID)
            ' An unknown ID returns silently, which leaves the previous record's values in the
            ' text boxes and the grid.
            If mInfo Is Nothing Then Return
            With mInfo
                txtContent.Text = .Description
                txtDocument.Text = .Doccument
                ' The number text is the sign, " - ", the date as six digits (day, month,
                ' two-digit year) and the record number; with sign N2C and number 0001 it reads
                ' N2C - followed by the six date digits and 0001.
                txtNumber.Text = .Sign & " - " & .Date.ToString("ddMMyy").Replace("/", String.Empty) & .Number
                txtAddress.Text = .ObjectAddress
                txtDat.Text = .Date.ToString("dd/MM/yyyy")
                txtReceiver.Text = .Receiver
                mNumber = .Number
                mStockTransferID = .ID
            End With
            'look for i th Item; using l:arStockTransfer use detail of i th item display in the grid
            For Each item As StockTransferEntity In mlstStockTransfer
                ' If the ID is not in the list, mIndex keeps its old value and the navigation
                ' buttons are not refreshed.
                If item.ID = ID Then
                    mIndex = mlstStockTransfer.IndexOf(item)
                    mChangeNextPreviousButton()
                    Exit For
                End If
            Next

            mDtbDetail = StockTransferDetailBus.ListByStockTransferID(ID)
            ' A Nothing detail table returns before binding, so the grid keeps showing the
            ' previous record's lines.
            If mDtbDetail Is Nothing Then Return
            ' With auto-generation off, only the columns defined on the grid are shown, each
            ' filled from the table column its DataPropertyName names.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mDtbDetail
            dgDetail.Refresh()
            mSetTotalCell()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: history mode, empty list, single record, first, last and middle.
    ''' With five records, index 0 gives Previous off and Next on, index 4 gives Previous on and
    ''' Next off, and index 2 gives both on.
    ''' </summary>
    Private Sub mChangeNextPreviousButton()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Return
        End If
        ' With no records there is nothing to edit, delete, copy or search, so those buttons are
        ' turned off along with navigation.
        If mlstStockTransfer.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnCopy.Enabled = False
            btnSearch.Enabled = False
            Return
        End If
        'nếu danh sách HOply chỉ có một bản ghi thì 2 nút previos và next đều disable
        '
        If mlstStockTransfer.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Return
        End If


        '
        'nếu bản ghi là bản ghi đầu tiên của danh sách HOply thì nút previous bị disable
        '
        If mIndex = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = True
            Return
        End If
        '
        'nếu bản ghi là bản ghi cuối cùng của danh sách HOply thì nút next bị disable
        '
        If mIndex = mlstStockTransfer.Count - 1 Then
            btnPre.Enabled = True
            btnNext.Enabled = False
            Return
        End If
        '
        'Nếu bản ghi nằm giữa hộp thì 2 nút previos và next đều enable
        '
        btnPre.Enabled = True
        btnNext.Enabled = True
    End Sub
    ''' <summary>
    ''' gán giá trị rỗng cho các textbox, dategrid, combobpx, ... và load lại ban đầu cho dateTime
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mSetNew()
        txtAddress.Text = String.Empty
        txtContent.Text = String.Empty
        txtDocument.Text = String.Empty
        txtNumber.Text = String.Empty
        txtReceiver.Text = String.Empty


        ' The date box gets the default date text from mStrDefaultDate instead of being left
        ' empty.
        txtDat.Text = mStrDefaultDate()
        mSign = "N2C"
        ' Resets the running number used for a new record to 1.
        mCurrentNumber = 1
        ' mDtbDetail must already hold a table, as assigned by LoadInfo, because its Rows
        ' collection is read directly; clearing the rows keeps the grid bound with its columns
        ' intact.
        mDtbDetail.Rows.Clear()

    End Sub

#End Region

End Class
