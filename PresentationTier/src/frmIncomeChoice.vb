' A picker dialog that lists income records by ID and name, lets the user narrow the list by ID or
' name search, and returns the choice through public fields read after the form closes. The flag
' given to the constructor picks the mode. In single-choice mode Accept or a double-click puts the
' selected row's ID in retIncomeID. Otherwise Accept gathers the checked rows into arrIncome and
' joins their IDs with commas in retIncomeID. Cancel empties both.
#Region "NameSpaces..."
Imports EntityTier
Imports BussinessTier
Imports SMmodule
#End Region

Public Class frmIncomeChoice
    ''' <summary>
    ''' Compared in lowercase with the StatusCode choice values; an empty flag still loads the list
    ''' but leaves CheckBoxes as designed.
    ''' </summary>
    Public flag As String = String.Empty
    Private IncomeID As String
    Public arrIncome As New ArrayList
    Private AllGroup As Boolean = False
    Private _ProductID As String = String.Empty
    Public retIncomeID As String = String.Empty
    ''' <summary>
    ''' Holds the search field options bound to cboSearch by FillSearchData.
    ''' </summary>
    Private arrList As New ArrayList

    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _flag As String)
        ' Running the parameterless constructor first creates the designer controls before the
        ' mode is stored.
        Me.New()
        Me.flag = _flag
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _productID As String)
        Me.New()
        Me.flag = _flag
        _ProductID = _productID
    End Sub

    Private Sub frmIncomeChoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        Me.FillSearchData()
        ' A flag that is neither empty nor one of the two choice values falls through every
        ' branch, so the list stays empty.
        If flag = String.Empty Then
            Me.LoadListWithFilter()
            Exit Sub
        End If
        If flag.ToLower = StatusCode.IncomeCHOICE_ONE Then
            Me.LoadListWithFilter()
            lsv.CheckBoxes = False
            Exit Sub
        End If
        If flag.ToLower = StatusCode.IncomeCHOICE_MULTI Then
            Me.LoadListWithFilter()
            lsv.CheckBoxes = True
            Exit Sub
        End If
    End Sub

    Private Sub LoadListWithFilter()
        Me.lsv.Items.Clear()
        Dim arr As New ArrayList
        If _ProductID <> String.Empty Then
            arr = IncomeBus.GetListArr()
        Else
            arr = IncomeBus.GetListArr()
        End If
        Dim lsvItem As ListViewItem
        Dim strinfo() As String
        Dim i As Integer
        For Each item As IncomeEntity In arr
            ReDim strinfo(1)
            strinfo(0) = item.ID
            strinfo(1) = item.Name
            lsvItem = New ListViewItem(strinfo)
            Me.lsv.Items.Add(lsvItem)
            ' Rows alternate in colour: row 0 is white, row 1 AliceBlue, row 2 white again.
            If i Mod 2 = 0 Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next
        ' Preselecting the first row lets Accept in single-choice mode return it without a click.
        If lsv.Items.Count > 0 Then
            Me.lsv.Focus()
            Me.lsv.Items.Item(0).Focused = True
            Me.lsv.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' While the search box has focus, Accept runs the search and keeps the dialog open.
        If txtSearch.Focused = True Then
            btnSearch_Click(sender, e)
            Exit Sub
        End If
        ' With no selected row, single-choice mode closes with an empty ID.
        If flag.ToLower = StatusCode.IncomeCHOICE_ONE Then
            If lsv.SelectedItems.Count > 0 Then
                Me.retIncomeID = lsv.SelectedItems.Item(0).SubItems.Item(0).Text
                Me.Close()
            Else
                Me.retIncomeID = String.Empty
                Me.Close()
            End If
            Exit Sub
        End If
        ' Every mode other than single-choice, including an empty flag, collects the checked rows.
        btnCancel_Click()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.arrIncome.Clear()
        retIncomeID = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the full entity for each checked row by its ID. The IDs are appended to whatever
    ''' retIncomeID already holds. Checking A1 and B2 builds "A1,B2," and the trailing comma is then
    ''' cut to give "A1,B2". With no checked rows nothing is appended.
    ''' </summary>
    Private Sub btnCancel_Click()
        Me.arrIncome.Clear()
        Dim _incomeID As String
        Dim income As IncomeEntity
        For Each item As ListViewItem In lsv.Items
            If item.Checked = True Then
                _incomeID = item.SubItems.Item(0).Text
                income = IncomeBus.GetItemByKey(_incomeID)
                arrIncome.Add(income)
                Me.retIncomeID = Me.retIncomeID + _incomeID + ","
            End If
        Next
        If retIncomeID.Length > 1 Then
            retIncomeID = retIncomeID.Substring(0, retIncomeID.Length - 1)
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As _
                        System.Windows.Forms.MouseEventArgs) Handles lsv.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the double-click lands outside any row, and then
            ' nothing is returned. A hit closes the dialog in any mode but leaves arrIncome
            ' untouched.
            Dim singleSelected As ListViewItem = lsv.GetItemAt(e.X, e.Y)
            If singleSelected Is Nothing Then
                Exit Sub
            Else
                Me.retIncomeID = singleSelected.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#Region "Code for search tool bar"
    Private Sub FillSearchData()
        Dim obj As ObjectForComboBox

        obj = New ObjectForComboBox(IncomeEntity.strID, LangMgr.GetString(SearchCodeEunm.ID), SearchControlType.TextBox)
        arrList.Add(obj)
        obj = New ObjectForComboBox(IncomeEntity.strName, LangMgr.GetString(SearchCodeEunm.NAME), SearchControlType.TextBox)
        arrList.Add(obj)
        ' The ValueMember of each entry is the IncomeEntity field constant that btnSearch_Click
        ' compares against.
        mLoadComboBox(cboSearch, arrList, "ValueMember", "TextVN", "TextEN")
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim arr As New ArrayList
        ' The selected value is uppercased before it is compared. A value matching neither field
        ' leaves the current list as it is.
        Dim strSearch As String = cboSearch.SelectedValue.ToString.ToUpper

        If strSearch = IncomeEntity.strID Then
            arr = IncomeBus.SearchByID(txtSearch.Text)
            Me.BindList(arr)
        ElseIf strSearch = IncomeEntity.strName Then
            arr = IncomeBus.SearchByName(txtSearch.Text)
            Me.BindList(arr)
        End If
    End Sub

    Private Sub BindList(ByVal arr As ArrayList)
        Me.lsv.Items.Clear()
        ' A Nothing result leaves the list cleared and empty.
        If arr Is Nothing Then Exit Sub
        Dim lsvItem As ListViewItem
        Dim strinfo() As String
        Dim i As Integer
        For Each item As IncomeEntity In arr
            ReDim strinfo(1)
            strinfo(0) = item.ID
            strinfo(1) = item.Name
            lsvItem = New ListViewItem(strinfo)
            Me.lsv.Items.Add(lsvItem)
            If i Mod 2 = 0 Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next
        If lsv.Items.Count > 0 Then
            Me.lsv.Focus()
            Me.lsv.Items.Item(0).Focused = True
            Me.lsv.Items.Item(0).Selected = True
        End If
    End Sub
#End Region
End Class
