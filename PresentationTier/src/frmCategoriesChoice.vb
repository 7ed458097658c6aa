' Shows the categories from CategoriesBus in a ListView and hands the user's choice back to the
' caller through public fields, which the caller reads after the form closes. The flag given to
' the constructor sets the mode. Mode "2" returns the selected row's ID on Accept. Mode "3" turns
' on check boxes. In every mode other than "2", Accept gathers the checked rows into arrStore and
' a comma-joined ID string. Double-clicking a row returns that row's ID in any mode.
Imports System.Data.SqlClient
Imports BussinessTier
Imports DataAccessTier
Imports EntityTier
Imports SMmodule

Public Class frmCategoriesChoice

    Public flag As String = String.Empty '1: choose one-default; 2:edit info; 3:choose many
    Private temp As String
    ''' <summary>
    ''' Filled only by the parameterless btnExit_Click, with one CategoriesEntity for each checked
    ''' row; both Exit handlers clear it first.
    ''' </summary>
    Public arrStore As New ArrayList
    Private flagClick As Boolean = False
    ''' <summary>
    ''' The caller reads this after closing: a single ID, a comma-separated list of IDs, or empty
    ''' after Exit.
    ''' </summary>
    Public retCategoriesID As String = String.Empty

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _flag As String)
        MyBase.New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
    End Sub

    Private Sub frmCategoriesChoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mFillTitleControl(Me, mStrLang)
        ' A flag other than empty, "1", "2" or "3" skips RegisEvent, so the list stays empty.
        If flag = String.Empty OrElse flag.ToLower = "1" Then
            RegisEvent()
        ElseIf flag.ToLower = "2" Then
            'edit
            RegisEvent()
            Me.lsvCategories.CheckBoxes = False
        ElseIf flag.ToLower = "3" Then
            'choose many
            RegisEvent()
            Me.lsvCategories.CheckBoxes = True
        End If

    End Sub

    Private Sub RegisEvent()
        Me.lsvCategories.Items.Clear()
        Dim arr As ArrayList = BussinessTier.CategoriesBus.GetListArr
        Dim idx As Integer
        Dim lvi As ListViewItem
        For Each _menu As CategoriesEntity In arr
            Dim arriCV As String() = New String() {CStr(_menu.ID), CStr(_menu.Name)}
            lvi = New ListViewItem(arriCV)
            If flag.ToLower = "3" Then
                Me.lsvCategories.Items.Add(lvi)
                ' idx counts rows added, so rows 0, 2, 4 are white and rows 1, 3 are AliceBlue.
                If idx Mod 2 = 0 Then
                    lvi.BackColor = System.Drawing.Color.White
                Else
                    lvi.BackColor = System.Drawing.Color.AliceBlue
                End If
                idx += 1
            Else
                Me.lsvCategories.Items.Add(lvi)
                If idx Mod 2 = 0 Then
                    lvi.BackColor = System.Drawing.Color.White
                Else
                    lvi.BackColor = System.Drawing.Color.AliceBlue
                End If
                idx += 1
            End If
        Next
        ' Preselecting the first row lets Accept in mode "2" return it without a click.
        If Me.lsvCategories.Items.Count > 0 Then
            Me.lsvCategories.Focus()
            Me.lsvCategories.Items(0).Focused = True
            Me.lsvCategories.Items(0).Selected = True
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If flag.ToLower = "2" Then
            If Me.lsvCategories.SelectedItems.Count > 0 Then
                retCategoriesID = CStr(Me.lsvCategories.SelectedItems(0).SubItems(0).Text)
                Me.Close()
            Else
                retCategoriesID = String.Empty
                Me.Close()
            End If
        Else
            ' This overload only collects the checked rows; closing is left to the next line.
            btnExit_Click()
            Me.Close()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        arrStore.Clear()
        retCategoriesID = String.Empty
        Me.Close()
    End Sub

    Private Sub btnExit_Click()
        arrStore.Clear()
        Dim _ID As String
        Dim _menu As CategoriesEntity
        For Each item As ListViewItem In Me.lsvCategories.Items
            If item.Checked Then
                _ID = CStr(item.SubItems(0).Text)
                _menu = BussinessTier.CategoriesBus.GetItemByKey(_ID)
                arrStore.Add(_menu)
                ' Checking IDs 3 and 7 builds "3,7,", which the trim below turns into "3,7".
                retCategoriesID = retCategoriesID & _ID & ","
            End If
        Next
        ' With nothing checked the string stays empty and is left as is.
        If retCategoriesID.Length > 1 Then
            retCategoriesID = retCategoriesID.Substring(0, retCategoriesID.Length - 1)
        End If

    End Sub
    Private Sub lsvCategories_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsvCategories.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the click lands outside any row, so the form stays
            ' open.
            Dim item As ListViewItem = Me.lsvCategories.GetItemAt(e.X, e.Y)
            If Not item Is Nothing Then
                retCategoriesID = CStr(item.SubItems(0).Text)
                Me.Close()
            End If
        Catch _err As Exception
            mShowException(_err)
        End Try
    End Sub
End Class
