' Sets up per-column autocomplete for two grids and keeps an entry row available in the detail
' table. The EditingControlShowing handlers choose a suggestion list from the name of the column
' being edited. For every other column they switch suggestions off, because a DataGridView reuses
' its TextBox editing control across cells. CheckLastRow and CheckEmptyTable call AddNewRow when
' the user reaches the last row or the table has no rows, except when headerType equals SIZE_CHAR.
' These handlers depend on headerType, detailTable and sizeCollection being assigned before the
' grid events fire.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule
Imports SMcommon
Imports PresentationTier.frmLeader
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports PresentationTier.Ship_and_Voyage.FormShipPlanning

Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

    ' Ham nay dung de dang ky cac su kien edit auto complate
    ' **********************************************************************
    Private Sub dtgCombine_EditingControlShowing(ByVal e As System.Object, ByVal [as] As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dtgCombine.EditingControlShowing
        ' The editing control belongs to CurrentCell, so the name of that cell's column identifies
        ' which list should feed suggestions.
        Dim str As String = CType(Me.dtgCombine, DataGridView).Columns(CType(Me.dtgCombine, DataGridView).CurrentCell.ColumnIndex).Name
        If str.Equals(CommonConstants.ARTICLE_NUMBER) Then

            ' TryCast gives Nothing for non-text editors such as combo or check cells, so those
            ' are left unchanged.
            Dim tb As TextBox = TryCast([as].Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollection
            End If

            Return
        End If

        If str.Equals(CommonConstants.COLOR_NAME) Then

            Dim tb As TextBox = TryCast([as].Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollectionByName
            End If

            Return
        End If

        ' This reset is required because the TextBox is reused. Without it, suggestions set for
        ' the article or color column would stay on for the next text column edited.
        Dim others As TextBox = TryCast([as].Control, TextBox)
        If others IsNot Nothing Then
            others.AutoCompleteMode = AutoCompleteMode.None
        End If

    End Sub


    ' *******************************************************
    Private Sub dtgList_EditingControlShowing(ByVal e As System.Object, ByVal [as] As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        ' Uses the same scheme as dtgCombine, but matches on the designer columns' names and adds
        ' a size column fed by sizeCollection.
        Dim str As String = CType(Me.dtgList, DataGridView).Columns(CType(Me.dtgList, DataGridView).CurrentCell.ColumnIndex).Name
        If str.Equals(colArticleNumber.Name) Then

            Dim tb As TextBox = TryCast([as].Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollection
            End If

            Return
        End If

        If str.Equals(colSizeName.Name) Then

            Dim tb As TextBox = TryCast([as].Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = sizeCollection
            End If

            Return
        End If

        If str.Equals(colColorName.Name) Then

            Dim tb As TextBox = TryCast([as].Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollectionByName
            End If

            Return
        End If

        Dim others As TextBox = TryCast([as].Control, TextBox)
        If others IsNot Nothing Then
            others.AutoCompleteMode = AutoCompleteMode.None
        End If

    End Sub


    ''' <summary>
    ''' Shared state read by the row handlers and the size autocomplete. headerType decides whether
    ''' rows are added automatically, and detailTable is the table whose row count is checked.
    ''' </summary>
    Dim headerType As String
    Dim detailTable As DataTable
    Dim sizeCollection As AutoCompleteStringCollection

    ' *********************************************************************
    Private Sub CheckLastRow(ByVal e As System.Object, ByVal [as] As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        ' ***** cai su kien nay khi header la single thi khong can
        If Me.headerType = CommonConstants.SIZE_CHAR Then
            Return
        End If

        ' The grid row index is compared against the detailTable row count, so this assumes grid
        ' rows line up one-to-one with table rows.
        Dim idxRow As Integer = [as].RowIndex

        ' For example, with 5 rows in detailTable, entering row index 4 adds a row and entering
        ' row 3 does nothing. The user therefore never edits the final row without a spare row
        ' below it.
        If idxRow = Me.detailTable.Rows.Count() - 1 Then   ' neu row hien tai la row cuoi
            Call AddNewRow()
        End If

    End Sub

    Private Sub CheckEmptyTable(ByVal e As System.Object, ByVal [as] As System.EventArgs)

        ' ***** cai su kien nay khi header la single thi khong can
        If Me.headerType = CommonConstants.SIZE_CHAR Then
            Return
        End If

        ' A row is added only when the table is empty, so the grid always offers at least one
        ' editable line.
        If Me.detailTable.Rows.Count() <> 0 Then
            Return
        End If

        Call AddNewRow()

    End Sub

    ' Ham nay dang ky cac su kien cham vao 1 o trong luoi
    ' ********************************************
    Private Sub dtgList_CellEnter(ByVal e As System.Object, ByVal [as] As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Any exception is reported through mShowException instead of escaping the CellEnter
        ' event.
        Try
            Dim str As String = CType(Me.dtgList, DataGridView).Columns([as].ColumnIndex).Name
            Call ShowColumnHint(str)
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

End Class
