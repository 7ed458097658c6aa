' Lets the user pick one or more expenses from a list view and hands the choice back through
' public fields. A constructor sets the mode flag, and the Load handler fills the list and decides
' whether rows show check boxes. Accept, Cancel or a double-click then write retExpenseID, and on
' the checked-items path also arrExpense, before closing, so callers read these fields after the
' form closes. A search box with a field chooser replaces the list contents with the matching
' expenses.
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports VELRIVIA.UserCtr

Imports SMmodule
Imports SMcommon

Public Class frmExpenseChoice

#Region "Base Method"

    ''' <summary>
    ''' With no flag, Load fills the list without touching CheckBoxes, and Accept takes the
    ''' checked-items path rather than the single-selection one.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Call mCloseOnEscape(Me)

    End Sub
    Public Sub New(ByVal _flag As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Call mCloseOnEscape(Me)

        flag = _flag
    End Sub
    Public Sub New(ByVal _flag As String, ByVal _productID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Call mCloseOnEscape(Me)

        flag = _flag
        ProductID = _productID
    End Sub

#End Region

#Region "Members"
    ''' <summary>
    ''' Compared in lower case against the single and multi action constants to choose how rows are
    ''' selected and returned.
    ''' </summary>
    Public flag As String = String.Empty
    Private strFilter As String

    ' ==========================================================================
    ' Summary: các thuộc tính bao
    ' ==========================================================================

    Public arrExpense As New ArrayList
    Private blnLoaded As Boolean = False
    Private ProductID As String = String.Empty

    ' ==========================================================================
    ' Summary:  trả về mã chi phí đã được chọn
    ' ==========================================================================

    Public retExpenseID As String = String.Empty

    ''' <summary>
    ''' Holds the search options shown in cboSearch; their keys are what btnSearch_Click matches
    ''' against the selected value.
    ''' </summary>
    Private arrSearch As New ArrayList

#End Region

#Region "Routines"
    Private Sub frmAccount_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load

        ' -- Fill Title of Control --
        Call mFillTitleControl(Me, mStrLang)

        ' -- load ComboBox Search --
        Call LoadComboBoxSearch()
        ' -- LoadListview --
        If flag = String.Empty Then
            Call LoadListview()
        Else
            ' A non-empty flag that matches neither constant skips loading, so the list stays
            ' empty until a search is run.
            If flag.ToLower = GlobalVariable.ACTION_CURRENCY_SINGLE Then
                Call LoadListview()

                Me.lsv.CheckBoxes = False

            ElseIf flag.ToLower = GlobalVariable.ACTION_CURRENCY_MULTI Then
                Call LoadListview()

                Me.lsv.CheckBoxes = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from every expense returned by ExpenseBus.GetListArr, one row per entity
    ''' with the ID in the first column and the name in the second; the other handlers read the ID
    ''' back from SubItems(0).
    ''' </summary>
    Private Sub LoadListview()
        Me.lsv.Items.Clear()

        Dim ars As New ArrayList

        If ProductID <> String.Empty Then
            ars = ExpenseBus.GetListArr()
        Else
            ars = ExpenseBus.GetListArr()

        End If

        For Each objExpenseEntity As ExpenseEntity In ars
            ' -- Caption = ID, Name
            Dim strCaptions(1) As String
            strCaptions(0) = objExpenseEntity.ID
            strCaptions(1) = objExpenseEntity.Name

            Dim itm As New ListViewItem(strCaptions)


            ' -- Add Item --
            Me.lsv.Items.Add(itm)

            ' -- Backcolor --
            Dim i As Integer
            ' i has no initializer, so in VB it keeps its value across loop iterations, which
            ' stripes the rows: rows 0, 2 and 4 are white, rows 1 and 3 AliceBlue.
            If i Mod 2 = 0 Then
                itm.BackColor = System.Drawing.Color.White
            Else
                itm.BackColor = System.Drawing.Color.AliceBlue
            End If
            i += 1


        Next
        ' Selecting the first row lets a single-mode Accept return it without any click.
        If Me.lsv.Items.Count > 0 Then
            Me.lsv.Focus()
            Me.lsv.Items.Item(0).Focused = True
            Me.lsv.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnAccept.Click

        ' While the search box has focus, Accept runs the search and leaves the form open instead
        ' of confirming.
        If Me.txtSearch.Focused = True Then
            Call btnSearch_Click(sender, e)
            Exit Sub
        End If

        ' In single mode only the first selected row counts; with nothing selected an empty ID is
        ' returned.
        If flag.ToLower = GlobalVariable.ACTION_CURRENCY_SINGLE Then
            If Me.lsv.SelectedItems.Count > 0 Then
                retExpenseID = Me.lsv.SelectedItems(0).SubItems(0).Text
                Me.Close()
            Else
                retExpenseID = String.Empty
                Me.Close()
            End If
        Else
            ' Every other mode, including an empty flag, collects the checked rows instead of the
            ' selection.
            Call SaveArrayList()

            Me.Close()

        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Clearing both outputs tells the caller that nothing was chosen.
        arrExpense.Clear()

        retExpenseID = String.Empty
        Me.Close()

    End Sub

    ''' <summary>
    ''' Looks up each checked row's entity by its ID into arrExpense and appends "ID; " to
    ''' retExpenseID for each one.
    ''' </summary>
    Private Sub SaveArrayList()
        arrExpense.Clear()

        Dim strExpenseID As String
        For Each lvwItem As ListViewItem In Me.lsv.Items
            If lvwItem.Checked = True Then
                strExpenseID = lvwItem.SubItems(0).Text
                Dim objExpenseEntity As ExpenseEntity = ExpenseBus.GetItemByKey(strExpenseID)
                arrExpense.Add(objExpenseEntity)
                retExpenseID = retExpenseID & strExpenseID & "; "
            End If
        Next

        ' Drops only the final space: checking E01 and E02 builds "E01; E02; " and then yields
        ' "E01; E02;".
        If retExpenseID.Length > 1 Then
            retExpenseID = retExpenseID.Substring(0, retExpenseID.Length - 1)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Double-clicking a row returns its ID and closes in any mode, without filling arrExpense; a
    ''' double-click on empty space does nothing.
    ''' </summary>
    Private Sub lsv_MouseDoubleClick(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsv.MouseDoubleClick
        Try
            Dim lvwItem As ListViewItem = Me.lsv.GetItemAt(e.X, e.Y)
            If lvwItem IsNot Nothing Then
                retExpenseID = lvwItem.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

#Region "Search"
    ''' <summary>
    ''' Builds two search options keyed CbExpenseID and CbExpenseName, each with a caption and a
    ''' hint text, and loads them into cboSearch.
    ''' </summary>
    Private Sub LoadComboBoxSearch()
        Dim objObjectForComboBox As ObjectForComboBox

        objObjectForComboBox = New ObjectForComboBox("CbExpenseID", "Mã dự án", "Tìm dự án theo Mã dự án")
        arrSearch.Add(objObjectForComboBox)
        objObjectForComboBox = New ObjectForComboBox("CbExpenseName", "Tên dự án", "Tìm dự án theo Tên dự án")
        arrSearch.Add(objObjectForComboBox)

        ' -- Load cboSearch
        Dim cbo As ComboBox = Me.cboSearch
        Call mLoadComboBox(cbo, arrSearch, Cst_Key, mStrLang, Cst_Value)
        Me.cboSearch = cbo

    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles btnSearch.Click


        Dim Ars As ArrayList
        ' Both sides are upper-cased, so the key match ignores case; an unrecognised key leaves
        ' the list as it is.
        Dim strAction As String = cboSearch.SelectedValue.ToString.ToUpper
        'ID
        If strAction = "CbExpenseID".ToUpper Then
            Ars = ExpenseBus.SearchByID(Me.txtSearch.Text)
            Call DisplaySearchResult(Ars)
        ElseIf strAction = "CbExpenseName".ToUpper Then
            Ars = ExpenseBus.SearchByName(Me.txtSearch.Text)
            Call DisplaySearchResult(Ars)
        End If


    End Sub

    ''' <summary>
    ''' Clears the list first, so a Nothing result leaves it empty; otherwise rows are filled,
    ''' striped and focused as in LoadListview.
    ''' </summary>
    Private Sub DisplaySearchResult(ByVal Ars As ArrayList)

        Me.lsv.Items.Clear()

        If Ars Is Nothing Then
            Exit Sub
        End If
        For Each objExpenseEntity As ExpenseEntity In Ars
            ' -- Caption = ID, Name
            Dim strCaptions(1) As String
            strCaptions(0) = objExpenseEntity.ID
            strCaptions(1) = objExpenseEntity.Name


            Dim itm As New ListViewItem(strCaptions)


            ' -- Add Item --
            Me.lsv.Items.Add(itm)

            ' -- Backcolor --
            Dim i As Integer
            If i Mod 2 = 0 Then
                itm.BackColor = System.Drawing.Color.White
            Else
                itm.BackColor = System.Drawing.Color.AliceBlue
            End If
            i += 1


        Next
        If Me.lsv.Items.Count > 0 Then
            Me.lsv.Focus()
            Me.lsv.Items.Item(0).Focused = True
            Me.lsv.Items.Item(0).Selected = True
        End If

    End Sub

#End Region

End Class
