' Shows a grid of import rows fetched through ImportBus.ListForApportion and lets the user narrow
' it by one chosen field. When the user accepts, it collects the IDs of the ticked rows into arID.
' On load the form applies rights and titles, builds the search combo, then binds the full table.
' The combo choice decides which of three input boxes is visible, and mSearch reads both the combo
' value and that box to filter a freshly fetched copy of the data in memory. Callers read arID
' after the form closes; it stays empty if the user leaves through Exit.
Imports SMmodule
Imports EntityTier
Imports BussinessTier

Public Class frmImportListForApportion
    ''' <summary>
    ''' Only btnAccept_Click appends to this list and nothing clears it, so accepting twice on one
    ''' instance adds the IDs again.
    ''' </summary>
    Public arID As New ArrayList
#Region "Const"

    ''' <summary>
    ''' These strings are the combo keys matched in the Select Case blocks below, not the columns
    ''' searched. For example, cContentVoucher holds "ObjectID" but makes mSearch filter the
    ''' Description column, and cObjectNamePP holds "Description" but filters ObjectID.
    ''' </summary>
    Dim cMyVoucher As String = "BillCode"
    Dim cDateVoucher As String = "Ngày phiếu"
    Dim cContentVoucher As String = "ObjectID"
    Dim cAmountVoucher As String = "Số lượng"
    Dim cObjectNamePP As String = "Description"

    Dim isLoadCbo As Boolean = False
    Dim mIndexCur As Integer = SMmodule.mDateWorking.Month
    Dim mYearCur As Integer = SMmodule.mDateWorking.Year
    Dim mColor As Color
    ''' <summary>
    ''' Passed to mSetRightForm on load; it stays empty when the parameterless constructor is used.
    ''' </summary>
    Dim mImportID As String = String.Empty

#End Region

#Region "Event"
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mImportID = _itemID
    End Sub

    Private Sub frmImportListForApportion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mImportID)
        mFillTitleControl(Me, mStrLang)
        FillCboSearch()
        FillData()
    End Sub

#End Region

#Region "Function"

    Private Function kvyGetDataMaster() As DataTable
        Dim dtbTmp As New DataTable
        ' Fetched anew on each call, so every search filters current data rather than the rows
        ' already bound to the grid.
        dtbTmp = ImportBus.ListForApportion(1)
        Return dtbTmp
    End Function

    Private Sub FillData()
        Dim dtbMain As DataTable = kvyGetDataMaster()
        ' Only the columns defined on the grid are shown, bound to the table through their own
        ' data property names.
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = dtbMain
    End Sub

    Private Sub FillData(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Private Sub FillCboSearch()
        Dim list As New ArrayList
        ' Held False while the combo is filled, so SelectedIndexChanged events raised by the
        ' binding exit early and do not rearrange the boxes.
        isLoadCbo = False
        Dim objOP As New ObjectForComboBox(cMyVoucher, "Số phiếu nhập", "Import's Number")
        list.Add(objOP)

        objOP = New ObjectForComboBox(cDateVoucher, "Ngày phiếu", "Import's Date")
        list.Add(objOP)

        objOP = New ObjectForComboBox(cContentVoucher, "Diễn giải", "Description")
        list.Add(objOP)

        objOP = New ObjectForComboBox(cAmountVoucher, "Số chứng từ", "Bill's Code")
        list.Add(objOP)

        objOP = New ObjectForComboBox(cObjectNamePP, "Đối tượng", "Object's name")
        list.Add(objOP)


        mLoadComboBox(cboSearch, list, "Nội dung cần tìm", "Searching's content", "Search")
        isLoadCbo = True
    End Sub

    Private Sub txtLoad(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown _
        , txtSearchDate.KeyDown, txtSearchAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Search(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' After a selection only one box is visible, so this chain just moves focus to
            ' whichever box the current field uses.
            If txtSearch.Visible Then
                txtSearch.Focus()
            ElseIf txtSearchAmount.Visible Then
                txtSearchAmount.Focus()
            ElseIf txtSearchDate.Visible Then
                txtSearchDate.Focus()
            End If
        End If
    End Sub

    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If Not isLoadCbo Then Exit Sub
        Try
            ' Appending String.Empty turns a Nothing SelectedValue into "", which matches no case
            ' and leaves the boxes unchanged.
            Dim strItemCbo As String = cboSearch.SelectedValue & String.Empty
            Select Case strItemCbo
                Case cMyVoucher, cContentVoucher, cObjectNamePP
                    txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False
                Case cDateVoucher
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    ' Reset to today in dd/MM/yyyy form, the exact text compared with BillDate in
                    ' mSearch.
                    txtSearchDate.Text = Now.Date.ToString("dd/MM/yyyy")
                    txtSearchDate.Visible = True
                    txtSearch.Visible = False
                    txtSearchAmount.Visible = False
                Case cAmountVoucher
                    txtSearchAmount.Size = txtSearch.Size
                    txtSearchAmount.Location = txtSearch.Location
                    txtSearchAmount.Text = String.Empty
                    txtSearchAmount.Visible = True
                    txtSearch.Visible = False
                    txtSearchDate.Visible = False
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            mSearch()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mSearch()
        Dim rowData As DataRow
        Dim strItemCbo As String = cboSearch.SelectedValue & String.Empty
        ' An empty visible box means no filter, so the full list is rebound instead.
        If (txtSearch.Visible And txtSearch.Text.Trim = String.Empty) Then
            FillData()
            Exit Sub
        End If
        If (txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty) Then
            FillData()
            Exit Sub
        End If
        If (txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty) Then
            FillData()
            Exit Sub
        End If

        Dim dtbMain As DataTable = kvyGetDataMaster()
        ' Clone copies only the schema; matching rows are then imported into this empty table,
        ' leaving dtbMain untouched.
        Dim dtbMainCopy As DataTable = dtbMain.Clone
        Select Case strItemCbo
            Case cMyVoucher
                For Each rowData In dtbMain.Rows
                    ' Case-insensitive substring match: typing "ab" keeps a BillCode of "XAB-01".
                    If (rowData("BillCode") & String.Empty).ToString.ToLower.IndexOf(txtSearch.Text.ToLower) >= 0 Then
                        dtbMainCopy.ImportRow(rowData)
                    End If
                Next
                dgDetail.DataSource = dtbMainCopy
            Case cDateVoucher
                For Each rowData In dtbMain.Rows
                    ' Exact string equality, with no partial or date-aware match, so BillDate's
                    ' text must equal the box text character for character.
                    If (rowData("BillDate") & String.Empty) = txtSearchDate.Text Then
                        dtbMainCopy.ImportRow(rowData)
                    End If
                Next
                dgDetail.DataSource = dtbMainCopy
            Case cContentVoucher
                For Each rowData In dtbMain.Rows
                    If (rowData("Description") & String.Empty).ToString.ToLower.IndexOf(txtSearch.Text.ToLower) >= 0 Then
                        dtbMainCopy.ImportRow(rowData)
                    End If
                Next
                dgDetail.DataSource = dtbMainCopy
            Case cAmountVoucher
                For Each rowData In dtbMain.Rows
                    ' Both sides go through mGetNumberDouble, so "5" and "5.0" match if that
                    ' helper parses them to the same number.
                    If mGetNumberDouble(rowData("Quantity")) = mGetNumberDouble(txtSearchAmount.Text) Then
                        dtbMainCopy.ImportRow(rowData)
                    End If
                Next
                dgDetail.DataSource = dtbMainCopy
            Case cObjectNamePP
                For Each rowData In dtbMain.Rows
                    If (rowData("ObjectID") & String.Empty).ToString.ToLower.IndexOf(txtSearch.Text.ToLower) >= 0 Then
                        dtbMainCopy.ImportRow(rowData)
                    End If
                Next
                dgDetail.DataSource = dtbMainCopy
        End Select
    End Sub
#End Region

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        For Each row As DataGridViewRow In dgDetail.Rows
            ' Each ticked row adds its colID value as a string, in grid order.
            If row.Cells("colSelect").Value = True Then
                arID.Add(row.Cells("colID").Value & String.Empty)
            End If
        Next
        ' The form closes the same way as Exit; the caller can tell the two apart only by whether
        ' arID has entries.
        Close()
    End Sub
End Class
