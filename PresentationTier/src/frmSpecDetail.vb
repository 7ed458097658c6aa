' Lets the user enter or view the size rows (spec, length and optional width) that make up one
' product's quantity. The caller passes the product, a DataTable of rows, the unit and its own
' status, shows the form, then reads tbReturn, dblSumQty, strFlag, sProcessingID and
' sProcessingRate after it closes. The grid is bound straight to that table; in edit status an
' empty row is kept at the end for typing. After each change mEndingAddNewRow rebuilds every row's
' note text and the total quantity. cmdButtonInf switches controls between view and edit, and the
' processing type box looks up the rate shown beside it.
Imports EntityTier
Imports BussinessTier
Imports UserCtr
Imports SMmodule
Public Class frmSpecDetail
#Region " Windows Form Designer generated code "

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' The caller's DataTable is kept by reference, so edits in the grid change the caller's table
    ''' itself, not a copy.
    ''' </summary>
    Sub New(ByVal _productID As String, ByVal _tbSource As DataTable, ByVal _strUnitID As String, ByVal _strStatusParent As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        strProductID = _productID
        cls_tbSource = _tbSource
        strUnitID = _strUnitID
        strStatusParent = _strStatusParent
    End Sub
#End Region

    ''' <summary>
    ''' Public so the caller can set edit status before the form loads; Load then opens straight
    ''' into edit with an empty entry row.
    ''' </summary>
    Public strStatus As String = STATUS_VIEW
    Dim cls_tbSource As DataTable
    Dim strProductID As String
    Dim strUnitID As String
    Dim strStatusParent As String = String.Empty
    Public tbReturn As DataTable
    ''' <summary>
    ''' Stays empty when the user leaves with Exit and becomes FLAG_ADD only on Save; the caller can
    ''' test it to tell a save from a cancel.
    ''' </summary>
    Public strFlag As String = String.Empty
    Public dblSumQty As Double = 0
    ''' <summary>
    ''' Default width put into an empty width cell once a row has been edited.
    ''' </summary>
    Public dblWidth As Double = 1.08
    Public sProcessingID As String = String.Empty
    Public sProcessingRate As String = STR00

    ''' <summary>
    ''' The product's category supplies the column headers; the width column is hidden when the
    ''' category has no width unit.
    ''' </summary>
    Private Sub frmSpecDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cls_item As ProductEntity = ProductBus.GetItemByKey(strProductID)
        If Not (cls_item Is Nothing) Then
            lblName_value.Text = cls_item.Name
            lblUnit_value.Text = strUnitID
            Dim cls_categories As CategoriesEntity = CategoriesBus.GetItemByKey(cls_item.CategoryID)

            colQty1.HeaderText = cls_categories.UnitIDSpec
            colQty2.HeaderText = cls_categories.UnitIDlength

            colQty3.HeaderText = cls_categories.UnitIDwidth
            If cls_categories.UnitIDwidth = String.Empty Then
                colQty3.Visible = False
                lblWidth.Visible = False
            Else
                ' The upper-cased unit is matched, so a sheet, part or roll unit in any letter
                ' case also hides the width column.
                If lblUnit_value.Text.ToUpper = SHEET Or lblUnit_value.Text.ToUpper = PART Or lblUnit_value.Text.ToUpper = STR_ROLL Then
                    colQty3.Visible = False
                    lblWidth.Visible = False
                End If
            End If
        End If
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = cls_tbSource
        mEndingAddNewRow()
        dgDetail.Focus()
        ' Buttons are set before the parent-status check below; in view status cmdButtonInf
        ' enables Edit, and the check must run after it to turn Edit off again.
        cmdButtonInf(strStatus)

        If strStatus = STATUS_EDIT Then
            'add new row to dataGrid Detail
            cmdButtonInf(strStatus)
            Dim cls_row As DataRow = cls_tbSource.NewRow()
            cls_tbSource.Rows.Add(cls_row)
            dgDetail.Focus()
        End If
        ' A read-only parent keeps this form read-only too, because Edit is the only way into edit
        ' status.
        If strStatusParent = STATUS_VIEW Then
            btnEdit.Enabled = False
        End If
        'LoadcbxProcessingType
        loadCbxProcessingType()
        'Load processing type
        txtProcessingType.ReadOnly = True
        txtProcessingType.Text = sProcessingID
        ' This leaves the processing box read-only in view status and editable otherwise.
        txtProcessingType.ReadOnly = (strStatus.ToUpper = STATUS_VIEW)
        Dim cls_ProcessingType As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(txtProcessingType.Text)
        If Not (cls_ProcessingType Is Nothing) Then
            ' IndexOf < 0 covers a formula without Amount. That shows
            ' the rate passed in by the caller, with 4 decimals.
            If (cls_ProcessingType.Formula & String.Empty).IndexOf(Amount) < 0 Then
                txtRate.Text = mFormatNumber(sProcessingRate, 4)
            Else
                txtRate.Text = cls_ProcessingType.Formula
            End If
        Else
            txtRate.Text = STR00
        End If
    End Sub

    ''' <summary>
    ''' Switches to edit and appends an empty row as the typing line; Save later removes this last
    ''' row.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        strStatus = STATUS_EDIT
        cmdButtonInf(strStatus)
        'add new row to dataGrid Detail
        Dim cls_row As DataRow = cls_tbSource.NewRow()
        cls_tbSource.Rows.Add(cls_row)
        dgDetail.Focus()
    End Sub

    ''' <summary>
    ''' Any status other than view or edit leaves every control as it was.
    ''' </summary>
    Private Sub cmdButtonInf(ByVal _strStatus As String)
        If _strStatus.ToUpper = STATUS_VIEW Then
            dgDetail.ReadOnly = True
            txtProcessingType.ReadOnly = True
            btnEdit.Enabled = True
            btnDelete.Enabled = False
            btnSaveExit.Enabled = False
            btnExit.Enabled = True
        ElseIf _strStatus.ToUpper = STATUS_EDIT Then
            dgDetail.ReadOnly = False
            txtProcessingType.ReadOnly = False
            btnEdit.Enabled = False
            btnDelete.Enabled = True
            btnSaveExit.Enabled = True
            btnExit.Enabled = True
        End If
    End Sub

    Private Sub dgDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        If strStatus = STATUS_VIEW Then
            Exit Sub
        End If
        ' Editing the table's last row appends another empty row, so a blank entry line stays
        ' below the one being filled.
        If e.RowIndex = cls_tbSource.Rows.Count - 1 Then
            Dim cls_row As DataRow = cls_tbSource.NewRow()
            cls_tbSource.Rows.Add(cls_row)
        End If
    End Sub

    ''' <summary>
    ''' Only the current row's note is built here; mEndingAddNewRow at the end rebuilds all notes
    ''' and the total.
    ''' </summary>
    Private Sub dgDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit
        If dgDetail.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim cls_item As ProductEntity
        Dim row As DataGridViewRow = dgDetail.CurrentRow
        Dim strTemplate As String = String.Empty
        cls_item = ProductBus.GetItemByKey(strProductID)
        ' Note format: spec value MULTIPLY spec unit name, OPEN_NONE, length value MULTIPLY length
        ' unit name, and the width value only when the width column is shown and the width is
        ' neither empty nor STR00.
        strTemplate = row.Cells(colQty1.Name).Value & MULTIPLY & UnitBus.GetItemByKey(CategoriesBus.GetItemByKey(cls_item.CategoryID).UnitIDSpec).Name
        strTemplate = strTemplate & OPEN_NONE & row.Cells(colQty2.Name).Value & MULTIPLY & UnitBus.GetItemByKey(CategoriesBus.GetItemByKey(cls_item.CategoryID).UnitIDlength).Name
        If colQty3.Visible And ((row.Cells(colQty3.Name).Value & String.Empty) <> String.Empty And (row.Cells(colQty3.Name).Value & String.Empty) <> STR00) Then
            strTemplate = strTemplate & OPEN_NONE & row.Cells(colQty3.Name).Value
        End If
        row.Cells(colNote.Name).Value = strTemplate
        ' The default width goes in after this row's note has been built; the call to
        ' mEndingAddNewRow below rebuilds the note, so the width appears in it.
        If colQty3.Visible And (row.Cells(colQty3.Name).Value & String.Empty) = String.Empty Then
            row.Cells(colQty3.Name).Value = dblWidth
        End If
        mEndingAddNewRow()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        strFlag = String.Empty
        Me.Close()
    End Sub

    ''' <summary>
    ''' The last row is the empty entry line added in edit status, so it is removed before the
    ''' changes are accepted and the table is handed back.
    ''' </summary>
    Private Sub btnSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExit.Click
        If cls_tbSource.Rows.Count > 0 Then
            cls_tbSource.Rows.RemoveAt(cls_tbSource.Rows.Count - 1)
        End If
        cls_tbSource.AcceptChanges()
        tbReturn = cls_tbSource
        ' The total is read from the quantity box that mEndingAddNewRow keeps up to date, not
        ' recomputed here.
        dblSumQty = mGetNumberDouble(txtQuantity.Text)
        strFlag = FLAG_ADD
        sProcessingID = txtProcessingType.Text
        sProcessingRate = txtRate.Text
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not (dgDetail.CurrentCell Is Nothing) Then
            ' The grid's last row is the entry line and is never deleted; the second check keeps
            ' the index inside the table.
            If dgDetail.CurrentCell.RowIndex <> dgDetail.RowCount - 1 Then
                If dgDetail.CurrentCell.RowIndex < cls_tbSource.Rows.Count Then
                    cls_tbSource.Rows.RemoveAt(dgDetail.CurrentCell.RowIndex)
                    mEndingAddNewRow()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Totals spec times length over all grid rows, and also times width when the width column is
    ''' shown and the unit is not SHEET or PART. Example with width shown: rows 2, 3, 1.08 and 1, 4,
    ''' 1.08 give 6.48 + 4.32 = 10.8.
    ''' </summary>
    Private Sub mEndingAddNewRow()
        Dim dbl As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            If colQty3.Visible Then
                If lblUnit_value.Text.ToString = SHEET Or lblUnit_value.Text.ToString = PART Then
                    dbl += mGetNumberDouble(row.Cells(colQty1.Name).Value) * mGetNumberDouble(row.Cells(colQty2.Name).Value)
                Else
                    dbl += mGetNumberDouble(row.Cells(colQty1.Name).Value) * mGetNumberDouble(row.Cells(colQty2.Name).Value) * mGetNumberDouble(row.Cells(colQty3.Name).Value)
                End If
            Else
                dbl += mGetNumberDouble(row.Cells(colQty1.Name).Value) * mGetNumberDouble(row.Cells(colQty2.Name).Value)
            End If
            ' The product and its category are looked up again for each row so that every row's
            ' note is rebuilt in the same format as in dgDetail_CellEndEdit.
            Dim cls_item As ProductEntity = ProductBus.GetItemByKey(strProductID)
            Dim strTemplate As String = String.Empty
            If Not (cls_item Is Nothing) Then
            strTemplate = row.Cells(colQty1.Name).Value & MULTIPLY & UnitBus.GetItemByKey(CategoriesBus.GetItemByKey(cls_item.CategoryID).UnitIDSpec).Name
            strTemplate = strTemplate & OPEN_NONE & row.Cells(colQty2.Name).Value & MULTIPLY & UnitBus.GetItemByKey(CategoriesBus.GetItemByKey(cls_item.CategoryID).UnitIDlength).Name
            If colQty3.Visible And (row.Cells(colQty3.Name).Value & String.Empty) <> String.Empty And ((row.Cells(colQty3.Name).Value & String.Empty) <> STR00 And (row.Cells(colQty3.Name).Value & String.Empty) <> String.Empty And (row.Cells(colQty3.Name).Value & String.Empty) <> String.Empty) Then
                strTemplate = strTemplate & OPEN_NONE & row.Cells(colQty3.Name).Value
            End If
            row.Cells(colNote.Name).Value = strTemplate
            End If
        Next
        ' The total is written with mIntDigit_Quantity decimals, and btnSaveExit_Click reads it
        ' back from this box.
        txtQuantity.Text = mFormatNumber(dbl, mIntDigit_Quantity)
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        ' The Edit and Exit shortcuts work only in view status, and Delete and Save only outside
        ' it; each also needs its button to be enabled, so the shortcuts follow the button states.
        If (strStatus = STATUS_VIEW And btnEdit.Enabled = True) Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If (Not (strStatus = STATUS_VIEW) And btnDelete.Enabled = True) Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If (Not (strStatus = STATUS_VIEW) And btnSaveExit.Enabled = True) Then
            btnSaveExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If (strStatus = STATUS_VIEW And btnExit.Enabled = True) Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_OK.Click

    End Sub

    Private Sub mnuShortKey_AddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_AddDetail.Click

    End Sub

    Private Sub mnuShortKey_DeleteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_DeleteDetail.Click

    End Sub
    ''' <summary>
    ''' Each list entry holds the processing type ID as its value and "ID - Name" as its text; a
    ''' lookup error is shown to the user and Load then goes on.
    ''' </summary>
    Private Sub loadCbxProcessingType()
        Try
            Dim arrCls As ArrayList = ProcessingTypeBus.GetListArr
            Dim arr As New ArrayList
            For Each cls As ProcessingTypeEntity In arrCls
                Dim cls_ As New ObjectForListBox(cls.ID, cls.ID & " - " & cls.Name)
                arr.Add(cls_)
            Next
            txtProcessingType.SetArrSoucre = arr
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in the processing type box moves the focus to the grid.
    ''' </summary>
    Private Sub frmSpecDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProcessingType.KeyDown
        If e.KeyCode = Keys.Return Then
            dgDetail.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as in Load, except that a formula without Amount shows the type's own Rate, so
    ''' picking a type replaces the rate passed in by the caller. An unknown type shows STR00.
    ''' </summary>
    Private Sub txtProcessingType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProcessingType.Validated
        Dim cls_ProcessingType As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(txtProcessingType.Text)
        If Not (cls_ProcessingType Is Nothing) Then
            If (cls_ProcessingType.Formula & String.Empty).Contains(Amount) Then
                txtRate.Text = cls_ProcessingType.Formula
            Else
                txtRate.Text = mFormatNumber(cls_ProcessingType.Rate, 4)
            End If
        Else
            txtRate.Text = STR00
        End If
    End Sub
End Class
