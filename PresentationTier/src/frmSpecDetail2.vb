' A dialog that edits a product's detail rows of dimensions in a DataTable handed in by the
' caller, shows the product name, and keeps a running total plus a note text for each row. The
' caller sets strStatus, sProcessingID and sProcessingRate before showing the form, because Load
' reads them to choose view or add mode and to fill the processing type and rate. In add mode a
' blank row is always kept at the end of the table; the delete and save logic rely on that. After
' the form closes, the caller reads strFlag, tbReturn, dblSumQty, sProcessingID and
' sProcessingRate to learn what was saved.
Option Explicit On

Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule


Public Class frmSpecDetail2


#Region "***Các thuộc tính***"
    ''' <summary>
    ''' Load and the shortcut handlers read this; it must equal mcstStatusView or mcstStatusAdd for
    ''' ControlButtons to change any control.
    ''' </summary>
    Public strStatus As String = mcstStatusView
    '-----------------------------------------------------------------------
    ' Đối tượng kiểu bảng của dtgDetail
    '-----------------------------------------------------------------------
    Private mdtb As DataTable
    '-----------------------------------------------------------------------
    ' Mã sản phẩm, đơn vị tính, trạng thái của form cha
    '-----------------------------------------------------------------------
    Dim mstrProductID As String
    Dim mstrUnitID As String
    ''' <summary>
    ''' When this equals mcstStatusView, Load disables the edit button, so the detail cannot leave
    ''' view mode.
    ''' </summary>
    Dim mstrStatusParent As String = String.Empty

    '-----------------------------------------------------------------------
    ' Mô tả: Tổng số lượng của bảng detail
    ' Ngày 29/11/2007
    '-----------------------------------------------------------------------
    Public tbReturn As DataTable
    ''' <summary>
    ''' Exit sets this to empty and Save &amp; Exit sets it to mcstFlagAdd, which is how the caller
    ''' tells a save from a cancel.
    ''' </summary>
    Public strFlag As String = String.Empty
    Public dblSumQty As Double = 0
    Public dblWidth As Double = 1.08
    ''' <summary>
    ''' This is both an input and an output: Load shows it in txtProcessingType, and Save &amp; Exit
    ''' overwrites it with the text box value.
    ''' </summary>
    Public sProcessingID As String = String.Empty
    ''' <summary>
    ''' Load shows this rate only when the processing type's formula does not hold the width marker
    ''' past position 0; Save &amp; Exit overwrites it with txtRate.
    ''' </summary>
    Public sProcessingRate As String = mcststrDefaultRate

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Only the reference to _tbSource is kept, so every row the grid adds or removes changes the
    ''' caller's own DataTable, even if the user leaves with Exit.
    ''' </summary>
    Public Sub New(ByVal _productID As String, ByVal _tbSource As DataTable, ByVal _strUnitID As String, ByVal _strStatusParent As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        '
        mstrProductID = _productID
        mdtb = _tbSource
        mstrUnitID = _strUnitID
        mstrStatusParent = _strStatusParent
    End Sub

    ''' <summary>
    ''' The order of steps matters: the grid is bound before the sum is computed, and the processing
    ''' type list is filled before its text is set.
    ''' </summary>
    Private Sub frmSpecDetail2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------
        ' Hiển thị tên sản phẩm và đơn vị tính
        '-----------------------------------------------------
        Dim objproductB As ProductEntity = ProductBus.GetItemByKey(mstrProductID)
        ' When the product key is not found, the name, unit label and column headers keep their
        ' designer values.
        If objproductB IsNot Nothing Then
            lblName_value.Text = objproductB.Name
            lblUnit_value.Text = "Quản lý sản xuất"
            Dim objcategory As CategoriesEntity = CategoriesBus.GetItemByKey(objproductB.CategoryID)
            colQty1.HeaderText = "Dài"
            colQty2.HeaderText = "Rộng"
            colQty3.HeaderText = "Chiều rộng phôi"
        End If
        '-----------------------------------------------------

        dgDetail.AutoGenerateColumns = False
        '
        ' Load dữ liệu của bảng detail vào dtgDetail
        dgDetail.DataSource = mdtb
        '
        ' Tính tổng số lượng
        '
        CalculateSumQty()
        dgDetail.Focus()
        '
        ControlButtons(strStatus)
        '
        If strStatus = mcstStatusAdd Then
            ControlButtons(strStatus)
            '
            ' Khi click nút thêm thì tự động thêm một dòng mới
            Dim dtRowAdd As DataRow = mdtb.NewRow
            ' This trailing blank row gives the user a line to type into, and it is the row that
            ' Save & Exit removes.
            mdtb.Rows.Add(dtRowAdd)
            '
            ' Cho focus vào cột diễn giải
            dgDetail.Focus()
        End If
        '
        'Nếu form cha ở chế độ hiển thị thì khóa nút sửa
        If mstrStatusParent = mcstStatusView Then
            btnEdit.Enabled = False
        End If

        Me.ClearChildUserCtrl()

        '
        ' Load the processing type
        '------------------------------------
        Dim blnReadOnly As Boolean = txtProcessingType.ReadOnly
        ' ReadOnly is switched on only while the text is written, then restored to the state that
        ' ControlButtons set.
        txtProcessingType.ReadOnly = True
        txtProcessingType.Text = sProcessingID
        txtProcessingType.ReadOnly = blnReadOnly
        Dim objProcessingTypeEntity As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(txtProcessingType.Text)
        If Not objProcessingTypeEntity Is Nothing Then
            ' IndexOf returns -1 when the marker is absent, and 0 when it is the first character;
            ' both cases show the caller's rate to 4 decimals, and only a marker found later shows
            ' the formula text itself.
            If CType(objProcessingTypeEntity.Formula & String.Empty, Object).IndexOf(mcstStringWidth) <= 0 Then
                txtRate.Text = mFormatNumber(CType(sProcessingRate, Double), 4)
            Else
                txtRate.Text = CType(objProcessingTypeEntity.Formula, Object)
            End If
        Else
            ' When the processing type ID is unknown or empty, the default rate is shown.
            txtRate.Text = mcststrDefaultRate

        End If

    End Sub

    ''' <summary>
    ''' Wired to btnEdit: it switches to add mode and appends a blank row, as Load does for add
    ''' mode.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        '
        'Đặt chế độ thêm mới
        strStatus = mcstStatusAdd
        '
        'Thiết lập trạng thái cho các nút lệnh
        ControlButtons(strStatus)
        '
        ' Khi click nút thêm thì tự động thêm một dòng mới
        Dim dtRowAdd As DataRow = mdtb.NewRow
        mdtb.Rows.Add(dtRowAdd)
        '
        ' Cho focus vào cột diễn giải
        dgDetail.Focus()
    End Sub

    Private Sub ControlButtons(ByVal _strStatus As String)
        ' The status is uppercased before matching the constants, and any status outside the two
        ' cases leaves the controls unchanged.
        Select Case _strStatus.ToUpper
            Case mcstStatusView
                dgDetail.ReadOnly = True
                txtProcessingType.ReadOnly = True

                btnEdit.Enabled = True
                btnDelete.Enabled = False
                btnSaveExit.Enabled = False
                btnExit.Enabled = True
            Case mcstStatusAdd
                dgDetail.ReadOnly = False
                txtProcessingType.ReadOnly = False
                btnEdit.Enabled = False
                btnDelete.Enabled = True
                btnSaveExit.Enabled = True
                btnExit.Enabled = True
        End Select
    End Sub

    Private Sub dtg_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        '
        If strStatus = mcstStatusView Then
            Exit Sub
        End If
        '
        ' Kiểm tra nếu là dòng trống cuối cùng trong bảng thì thêm dòng mới
        '
        If e.RowIndex = mdtb.Rows.Count - 1 Then
            Dim dtRowAdd As DataRow = mdtb.NewRow
            mdtb.Rows.Add(dtRowAdd)
        End If
    End Sub

    Private Sub dtg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit
        If dgDetail.CurrentCell Is Nothing Then Exit Sub
        Dim drBrowse As DataGridViewRow = dgDetail.CurrentRow
        Dim strDescription As String = String.Empty
        Dim objBusProduct As ProductEntity = ProductBus.GetItemByKey(mstrProductID)
        ' The note is built from Qty1, the cross constant, a space, Qty2 and the plus constant.
        ' For example, 120 and 80 give "120", the cross string, " 80", then the plus string.
        strDescription = CType(drBrowse.Cells(colQty1.Name).Value & mcststrCrossString, String)
        strDescription = CType(strDescription & " " & drBrowse.Cells(colQty2.Name).Value & mcststrPlusString, String)
        drBrowse.Cells(colNote.Name).Value = strDescription
        ' The total and all the notes are rebuilt after every cell edit.
        CalculateSumQty()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        strFlag = String.Empty
        Me.Close()
    End Sub

    Private Sub btnSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExit.Click
        '
        ' Kiểm tra nếu dòng cuối cùng nhưng không có dữ liệu thì xóa nó đi
        '
        If mdtb.Rows.Count > 0 Then mdtb.Rows.RemoveAt(mdtb.Rows.Count - 1)
        ' AcceptChanges commits the added and deleted rows, so the table handed back has every row
        ' in the Unchanged state.
        mdtb.AcceptChanges()
        tbReturn = mdtb
        '
        ' Capture values
        '
        dblSumQty = mGetNumberDouble(txtQuantity.Text)
        strFlag = mcstFlagAdd
        '
        ' Capture rate and processing type
        '--------------------------------------------
        sProcessingID = txtProcessingType.Text
        sProcessingRate = txtRate.Text
        '
        ' Close form
        '
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletion is refused for the grid's last row and for any index outside the table. This
    ''' assumes grid row indexes match DataTable row indexes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        '
        If Not (dgDetail.CurrentCell Is Nothing) AndAlso _
        Not (dgDetail.CurrentCell.RowIndex = dgDetail.RowCount - 1) AndAlso _
        dgDetail.CurrentCell.RowIndex < mdtb.Rows.Count Then
            '
            mdtb.Rows.RemoveAt(dgDetail.CurrentCell.RowIndex)
            CalculateSumQty()

        End If
    End Sub

    '
    ' Tính tổng số lượng và cập nhật diễn giải cho từng dòng
    '
    Private Sub CalculateSumQty()
        Dim dblSum As Double = 0
        Dim dgRow As DataGridViewRow
        Dim objBusProduct As ProductEntity
        Dim strDescription As String
        For Each dgRow In dgDetail.Rows
            ' Only colQty3 is summed; for example, rows holding 1.5 and 2.25 give 3.75.
            dblSum += mGetNumberDouble(dgRow.Cells(colQty3.Name).Value)
            objBusProduct = ProductBus.GetItemByKey(mstrProductID)
            strDescription = String.Empty
            strDescription = CType(dgRow.Cells(colQty1.Name).Value & mcststrCrossString, String)
            strDescription = CType(strDescription & " " & dgRow.Cells(colQty2.Name).Value & mcststrPlusString, String)
            dgRow.Cells(colNote.Name).Value = strDescription
        Next
        ' The sum is shown with mIntDigit_Quantity digits, and Save & Exit later reads it back
        ' from here.
        txtQuantity.Text = mFormatNumber(dblSum, mIntDigit_Quantity)
    End Sub

    'Thực hiện khi nhấn phím tắt sửa
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        ' Each shortcut acts only when the form status and the matching button's Enabled state
        ' both allow it.
        If strStatus = mcstStatusView And btnEdit.Enabled = True Then
            btnAddNew_Click(sender, e)
        End If
    End Sub

    'Thực hiện khi nhấn phím tắt xóa
    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strStatus <> mcstStatusView And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    'Ghi dữ liệu
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If strStatus <> mcstStatusView And btnSaveExit.Enabled = True Then
            btnSaveExit_Click(sender, e)
        End If
    End Sub

    'Thoát
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' The exit shortcut works only in view mode, while the Exit button itself stays enabled in
        ' both modes.
        If strStatus = mcstStatusView And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_OK.Click
    End Sub
    Private Sub mnuShortKey_AddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_AddDetail.Click
    End Sub
    Private Sub mnuShortKey_DeleteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_DeleteDetail.Click
    End Sub

    '
    Private Sub ClearChildUserCtrl()
        Dim arrCityList As ArrayList
        Try
            ' Each processing type becomes a list item with its ID as the value and "ID - Name" as
            ' the display text. On an exception the error is shown and the list source is not set.
            arrCityList = ProcessingTypeBus.GetListArr()
            Dim arrResuilt As New ArrayList
            For Each pEntity As ProcessingTypeEntity In arrCityList
                Dim objcbo As New UserCtr.ObjectForListBox(pEntity.ID, pEntity.ID & " - " & pEntity.Name)
                arrResuilt.Add(objcbo)
            Next
            txtProcessingType.SetArrSoucre = arrResuilt
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub UserControl11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProcessingType.KeyDown
        ' Pressing Enter moves focus to the grid.
        If e.KeyCode = Keys.Enter Then
            dgDetail.Focus()
        End If
    End Sub

    Private Sub UserControl11_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProcessingType.Validated
        ' When the type changes, the rate is recomputed with the same marker test as Load. The
        ' difference is that it takes the entity's own Rate instead of sProcessingRate.
        Dim objProcessingTypeEntity As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(txtProcessingType.Text)
        If Not objProcessingTypeEntity Is Nothing Then
            If CType(objProcessingTypeEntity.Formula & String.Empty, Object).IndexOf(mcstStringWidth) > 0 Then
                txtRate.Text = CType(objProcessingTypeEntity.Formula, Object)
            Else
                txtRate.Text = mFormatNumber(objProcessingTypeEntity.Rate, 4)
            End If
        Else
            txtRate.Text = mcststrDefaultRate

        End If
    End Sub

End Class
