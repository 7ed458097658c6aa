' Shows a dialog listing contractors (ID and name) in a list view, lets the user filter by ID or
' name, and hands the choice back to the caller through public fields. The constructor's flag
' picks the mode. "getcontractorinfo" returns one selected ID. "isapproved" turns on check boxes
' and collects every checked contractor. Load fills the search combo and the full list. Accepting
' either runs a search or gathers the selection and closes, after which the caller reads
' retContractorID and arrContractor.
Imports DataAccessTier
Imports SMmodule
Imports BussinessTier
Imports EntityTier
Public Class frmContractorChoice
    ''' <summary>
    ''' Compared case-insensitively in Load and on accept; a non-empty value other than the two
    ''' known modes skips the initial list load.
    ''' </summary>
    Public flag As String = String.Empty
    Dim strReturn As String
    ''' <summary>
    ''' Filled with one ContractorEntity per checked row when accepting in check-box mode, and
    ''' cleared on cancel.
    ''' </summary>
    Public arrContractor As New ArrayList

    '---< AuthorityRequest, 20110125 >---------------------------------
    Dim flagEvent As Boolean = False            '<Flag outPut>
    Dim objManagerCode As String = String.Empty '<manager code>
    ''' <summary>
    ''' Holds a single ID in select mode or after a double-click, a comma-joined list of checked IDs
    ''' otherwise, and is empty after cancel or when nothing was selected.
    ''' </summary>
    Public retContractorID As String = String.Empty ' <mã đại lý >
    '-------------------------------------------------------------------------

    Public Sub New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _flag As String)
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _productID As String)
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
        ' ButtonSearch only tests this value for emptiness.
        objManagerCode = _productID
    End Sub

    Private Sub frmContractorChoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mFillTitleControl(Me, mStrLang)
        SetUpSearchKeyComboBox()
        If flag = String.Empty Then
            ButtonSearch()
        ElseIf flag.ToLower = "getcontractorinfo" Then
            ButtonSearch()
            lsv.CheckBoxes = False
        ElseIf flag.ToLower = "isapproved" Then
            ButtonSearch()
            lsv.CheckBoxes = True
        End If
    End Sub

    ''' <summary>
    ''' Loads every contractor unfiltered; FillContractor renders search results the same way.
    ''' </summary>
    Private Sub ButtonSearch()
        lsv.Items.Clear()
        Dim arrTemp As New ArrayList
        If objManagerCode <> String.Empty Then
            arrTemp = ContractorBus.GetListArr()
        Else : arrTemp = ContractorBus.GetListArr()
        End If
        Dim strArr(1) As String
        Dim i As Integer
        Dim lsvi As ListViewItem
        For Each obj As ContractorEntity In arrTemp
            strArr(0) = obj.ID
            strArr(1) = obj.Name
            lsvi = New ListViewItem(strArr)
            lsv.Items.Add(lsvi)
            ' Alternates row colours starting from white: rows 0, 2, 4 are white and rows 1, 3 are
            ' AliceBlue.
            If i Mod 2 = 0 Then
                lsvi.BackColor = Color.White
            Else : lsvi.BackColor = Color.AliceBlue
            End If
            i += 1
        Next
        ' Focuses and selects the first row so a later accept in select mode has an item to
        ' return.
        If lsv.Items.Count > 0 Then
            lsv.Focus()
            lsv.Items(0).Focused = True
            lsv.Items(0).Selected = True
        End If
    End Sub
    Private Sub ButtonSearch(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' While the search box has focus, accepting runs the search and keeps the dialog open
        ' instead of closing it.
        If txtSearch.Focused Then
            btnSearch_Click(sender, e)
        Else
            'Begin #BUG0000023
            If flag.ToLower = "getcontractorinfo" Then
                If lsv.SelectedItems.Count > 0 Then
                    ' Column 0 of each row holds the contractor ID.
                    retContractorID = lsv.SelectedItems(0).SubItems(0).Text
                    Me.Close()
                Else
                    retContractorID = String.Empty
                    Me.Close()
                End If
            Else
                ' The parameterless overload gathers the checked rows into the return fields
                ' before the form closes.
                ButtonCancel()
                Me.Close()
            End If
            '-------------------------------------------------------------------------
        End If
    End Sub
    Private Sub ButtonCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        arrContractor.Clear()
        retContractorID = String.Empty
        '---< AuthorityRequest, 20110125 >---------------------------------
        Me.Close()
        '-------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Re-reads each checked contractor by its ID and appends "ID,". Checking A1 and B2 yields
    ''' "A1,B2,", and the trailing comma is then trimmed to give "A1,B2".
    ''' </summary>
    Private Sub ButtonCancel()
        arrContractor.Clear()
        Dim ID As String

        For Each lsv1 As ListViewItem In lsv.Items
            If lsv1.Checked Then
                ID = lsv1.SubItems(0).Text
                Dim ctr As ContractorEntity = ContractorBus.GetItemByKey(ID)
                arrContractor.Add(ctr)
                retContractorID += ID & ","
            End If
        Next
        If retContractorID.Length > 1 Then
            retContractorID = retContractorID.Substring(0, retContractorID.Length - 1)
        End If

    End Sub

    Private Sub lsv_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lsv.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the click lands on empty space, so the dialog stays
            ' open.
            Dim lsvItem As ListViewItem = lsv.GetItemAt(e.X, e.Y)
            If Not lsvItem Is Nothing Then
                retContractorID = lsvItem.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each search key has a value member ("ID" or "Name") and two display texts passed to
    ''' mLoadComboBox.
    ''' </summary>
    Private arrComboBox As New ArrayList
    Private Sub SetUpSearchKeyComboBox()
        Dim obj As ObjectForComboBox
        obj = New ObjectForComboBox("ID", "Mã", "")
        arrComboBox.Add(obj)
        obj = New ObjectForComboBox("Name", "Tên", "")
        arrComboBox.Add(obj)
        SMmodule.mLoadComboBox(cboSearch, arrComboBox, "ValueMember", "TextVN", "TextEN")
    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim arr As ArrayList
        ' The selected value is upper-cased so "Name" matches "NAME". Any other key leaves the
        ' list as it was.
        Dim strKey As String = cboSearch.SelectedValue.ToString.ToUpper
        If strKey = "ID" Then
            arr = ContractorBus.SearchByID(txtSearch.Text)
            FillContractor(arr)
        ElseIf strKey = "NAME" Then
            arr = ContractorBus.SearchByName(txtSearch.Text)
            FillContractor(arr)
        End If
    End Sub

    Private Sub FillContractor(ByVal arr As ArrayList)
        lsv.Items.Clear()
        ' A Nothing result still clears the list, leaving it empty.
        If arr Is Nothing Then Exit Sub
        Dim strArr(1) As String
        Dim i As Integer
        Dim lsvi As ListViewItem
        For Each obj As ContractorEntity In arr
            strArr(0) = obj.ID

            strArr(1) = obj.Name
            lsvi = New ListViewItem(strArr)
            lsv.Items.Add(lsvi)
            If i Mod 2 = 0 Then
                lsvi.BackColor = Color.White
            Else : lsvi.BackColor = Color.AliceBlue
            End If
            i += 1
        Next
        If lsv.Items.Count > 0 Then
            lsv.Focus()
            lsv.Items(0).Focused = True
            lsv.Items(0).Selected = True
        End If
    End Sub


End Class
