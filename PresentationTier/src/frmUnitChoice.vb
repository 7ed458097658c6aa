' A dialog that lists units by ID and name, loaded from UnitBus either for one product or in full,
' and hands the user's choice back through public fields that the caller reads once the form
' closes. The flag picks the mode. When it equals vbfActivity1, one selected row's ID goes to
' retUnitID. Otherwise Accept gathers the checked rows into arrUnit as UnitEntity objects and
' joins their IDs with semicolons into retUnitID. Cancel clears both outputs.
Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier
Public Class frmUnitChoice
    ''' <summary>
    ''' Compared case-insensitively in Form_Load and btnAccept_Click; an empty flag loads the grid
    ''' without changing the list's checkbox setting.
    ''' </summary>
    Public flag As String = String.Empty
    Private m_ProductCode As String
    Public arrUnit As New ArrayList
    Private m_Chk As Boolean = False
    Private m_ProductId As String = String.Empty
    Public retUnitID As String = String.Empty

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _flag As String)
        MyBase.New()
        InitializeComponent()
        mCloseOnEscape(Me)
        flag = _flag
    End Sub

    ''' <summary>
    ''' A non-empty product ID makes loadGirdUnit list only that product's units instead of every
    ''' unit.
    ''' </summary>
    Public Sub New(ByVal _flag As String, ByVal _productID As String)
        MyBase.New()
        InitializeComponent()
        mCloseOnEscape(Me)
        flag = _flag
        Me.m_ProductId = _productID


    End Sub
   
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If flag = String.Empty Then
            loadGirdUnit()
        ElseIf flag.ToLower = vbfActivity1 Then
            loadGirdUnit()
            lsvUnit.CheckBoxes = False
        ElseIf flag.ToLower = vbfActivity2 Then
            loadGirdUnit()
            lsvUnit.CheckBoxes = True
        End If
    End Sub

    Private Sub loadGirdUnit()
        lsvUnit.Items.Clear()
        Dim listUnit As New ArrayList

       
        If m_ProductId <> String.Empty Then
            listUnit = UnitBus.ListByProductID(m_ProductId)
        Else
            listUnit = UnitBus.GetListArr
        End If
        '-Declare variable:
        Dim intRowCount As Integer
        Dim lvi As ListViewItem
        '.Declare Unit entity:
        Dim objUnit As UnitEntity
        '.Loading the grid:
        For Each objUnit In listUnit
            ' Column 0 holds the unit ID, which Accept, the checkbox collection and double-click
            ' all read back as SubItems(0).
            Dim listItems(1) As String
            listItems(0) = objUnit.ID
            listItems(1) = objUnit.Name
            lvi = New ListViewItem(listItems)
            lsvUnit.Items.Add(lvi)
            ' Alternates row colours by position: rows 0, 2, 4 are white and rows 1, 3 are
            ' AliceBlue.
            If intRowCount Mod 2 = 0 Then
                lvi.BackColor = Color.White
            Else
                lvi.BackColor = Color.AliceBlue
            End If
            intRowCount = intRowCount + 1
        Next
        ' Preselecting the first row lets single-select Accept return it without a click.
        If lsvUnit.Items.Count > 0 Then
            lsvUnit.Focus()
            lsvUnit.Items(0).Focused = True
            lsvUnit.Items(0).Selected = True
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Any other flag, including empty, takes the checkbox path below.
        If flag.ToLower = vbfActivity1 Then
            If Me.lsvUnit.SelectedItems.Count > 0 Then
                retUnitID = lsvUnit.SelectedItems(0).SubItems(0).Text
                Me.Close()
            Else
                retUnitID = String.Empty
                Me.Close()
            End If
        Else
            btnCancel_Click()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Clearing both outputs lets the caller tell a cancel from a selection.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click 'Close screen
        arrUnit.Clear()
        retUnitID = String.Empty
        Me.Close()

    End Sub

    ''' <summary>
    ''' retUnitID is appended to without being reset first. With rows "A" and "B" checked, it grows
    ''' to "A;B;", and the trim below drops the final ";" to give "A;B".
    ''' </summary>
    Private Sub btnCancel_Click()
        '-Declare variable:
        arrUnit.Clear()
        Dim strID As String
        Dim itemlsv As ListViewItem
        '.Declare Unit entity:
        Dim objUnit As UnitEntity
        '.Collecting the checked units:
        For Each itemlsv In lsvUnit.Items
            If itemlsv.Checked Then
                strID = itemlsv.SubItems(0).Text
                ' Each checked row is turned back into a full entity by looking it up by key, not
                ' built from the row's text.
                objUnit = UnitBus.GetItemByKey(strID)
                arrUnit.Add(objUnit)
                retUnitID = retUnitID + strID + ";"
            End If
        Next
        If retUnitID.Length > 1 Then
            retUnitID = retUnitID.Substring(0, retUnitID.Length - 1)
        End If
    End Sub

    Private Sub lsvUnit_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsvUnit.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the double-click misses every row, so the form stays
            ' open; a hit returns that row's ID in either mode.
            Dim lvi As ListViewItem = lsvUnit.GetItemAt(e.X, e.Y)
            If Not lvi Is Nothing Then
                retUnitID = lvi.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
