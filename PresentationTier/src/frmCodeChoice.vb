' A Windows Forms picker lists codes for a product, store and date, and reports the chosen code
' through the public retCode field. The constructors store a mode flag and the query inputs. Load
' fills the search combo, then calls mLoad, which queries GlobalBus.ListCode. Accept, double-click
' and Cancel each set retCode before closing the form. The search button replaces strCode with the
' typed text and reloads the list.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports PresentationTier.GUI

Public Class frmCodeChoice
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _flag As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
        Me.flag = _flag

    End Sub
    ''' <summary>
    ''' The shorter constructors leave proID and strCode empty and dtmDate at the default Date
    ''' value, so mLoad queries with those values.
    ''' </summary>
    Public Sub New(ByVal _flag As String, ByVal _proID As String, ByVal _strCode As String, ByVal _date As Date)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
        Me.flag = _flag
        Me.proID = _proID
        Me.strCode = _strCode
        Me.dtmDate = _date

    End Sub
    'Returm: Code
    Public flag As String = String.Empty
    Dim strFlag As String
    Public arrVendor As New ArrayList
    Dim blnTyping As Boolean = False
    Dim strCode As String = String.Empty

    Public retCode As String = String.Empty
    Dim arlSearchType As New ArrayList
    Private proID As String = String.Empty
    Private dtmDate As Date

    Private Sub frmVenderChoice_Load(ByVal e As System.Object, ByVal ev As System.EventArgs) Handles Me.Load
        mFillTitleControl(Me, mStrLang)
        mSearchByType()
        ' An empty flag or OutCodeChoice loads the list, and BatchCodeChoice also turns on
        ' checkboxes. Any other flag value leaves the list empty.
        If flag = String.Empty Then
            mLoad()
        ElseIf flag.ToLower = FORMNAME.OutCodeChoice.ToLower Then
            mLoad()
            lsv.CheckBoxes = False
        ElseIf flag.ToLower = FORMNAME.BatchCodeChoice.ToLower Then
            mLoad()
            lsv.CheckBoxes = True

        End If

    End Sub

    Private Sub mLoad()
        lsv.Items.Clear()

        Dim strArrTemp() As String
        Dim intCount As Integer
        Dim itmX As ListViewItem

        Dim dtb As New DataTable
        dtb = GlobalBus.ListCode(Me.proID, Me.strCode, Me.dtmDate, mStoreID)
        ' If a non-empty code filter finds nothing, the query is repeated without it. For example,
        ' a strCode of "A1" with zero matches shows every code for the same product, date and
        ' store.
        If dtb.Rows.Count = 0 And strCode <> String.Empty Then
            dtb = GlobalBus.ListCode(Me.proID, String.Empty, Me.dtmDate, mStoreID)
        End If
        Dim dtr As DataRow

        For Each dtr In dtb.Rows
            ' Each row fills three columns: the first two data columns as text, and Qty formatted
            ' to mIntDigit_Quantity digits.
            ReDim strArrTemp(2)
            strArrTemp(0) = dtr(0) & String.Empty
            strArrTemp(1) = dtr(1) & String.Empty
            strArrTemp(2) = mFormatNumber(dtr("Qty"), mIntDigit_Quantity)

            itmX = New ListViewItem(strArrTemp)
            lsv.Items.Add(itmX)

            ' intCount starts at 0, so row 0 is white, row 1 AliceBlue, row 2 white, and so on.
            If intCount Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If

            intCount += 1
        Next

        ' Preselecting the first row lets Accept return it without a click.
        If lsv.Items.Count > 0 Then
            lsv.Focus()
            lsv.Items(0).Focused = True
            lsv.Items(0).Selected = True

        End If

    End Sub

    Private Sub btnAccept_Click(ByVal e As System.Object, ByVal ev As System.EventArgs) Handles btnAccept.Click
        ' While the search box has focus, the accept action runs the search instead of choosing a
        ' row.
        If txtSearch.Focused Then
            btnSearch_Clicked(e, ev)
            Exit Sub
        End If
        ' Only OutCodeChoice returns the first column of the selected row. Other modes close
        ' without assigning retCode, so it keeps whatever value it already had.
        If flag.ToLower = FORMNAME.OutCodeChoice.ToLower Then
            If lsv.SelectedItems.Count > 0 Then
                retCode = lsv.SelectedItems.Item(0).SubItems(0).Text
                Me.Close()
            Else
                retCode = String.Empty
                Me.Close()
            End If
            Exit Sub
        Else
            btnCancel_Clicked()
            Me.Close()


        End If

    End Sub

    Private Sub btnCancel_Clicked(ByVal e As System.Object, ByVal ev As System.EventArgs) Handles btnCancel.Click
        ' Clearing retCode tells the caller that no choice was made.
        arrVendor.Clear()
        retCode = String.Empty
        Me.Close()
    End Sub
    Private Sub btnCancel_Clicked()


    End Sub
    Private Sub lsv_MouseDoubleClick(ByVal e As System.Object, ByVal ev As System.Windows.Forms.MouseEventArgs) Handles lsv.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the double-click misses every row, and the form then
            ' stays open.
            Dim itmX As ListViewItem = lsv.GetItemAt(ev.X, ev.Y)
            If Not itmX Is Nothing Then
                retCode = itmX.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mSearchByType()
        ' Each option holds a resource key as its value plus two display texts. mLoadComboBox
        ' binds these to cboSearch.
        Dim objOFC As ObjectForComboBox = Nothing
        objOFC = New ObjectForComboBox(mResourcesManager.GetString("vendorid"), _
         mResourcesManager.GetString("vc_txtID"), mResourcesManager.GetString("code"))
        arlSearchType.Add(objOFC)

        objOFC = New ObjectForComboBox(mResourcesManager.GetString("vendorname"), _
        mResourcesManager.GetString("vc_txtName"), mResourcesManager.GetString("nm_name"))
        arlSearchType.Add(objOFC)

        mLoadComboBox(cboSearch, arlSearchType, "ValueMember", "TextVN", "TextEN")
    End Sub

    Private Sub btnSearch_Clicked(ByVal e As System.Object, ByVal ev As System.EventArgs) Handles btnSearch.Click
        Dim arrVendor As ArrayList
        Dim strType As String = String.Empty

        ' The selected key is upper-cased before it is compared with the resource strings. Both
        ' search types do the same thing: the typed text becomes the strCode filter for mLoad.
        strType = CType(cboSearch.SelectedValue, String).ToUpper
        If strType = mResourcesManager.GetString("vendorid") Then
            Me.strCode = txtSearch.Text
            mLoad()
        ElseIf strType = mResourcesManager.GetString("vendorname") Then
            Me.strCode = txtSearch.Text
            mLoad()
        End If
    End Sub

    ''' <summary>
    ''' The list is filled with VendorEntity ID and Name in two columns, using the same striping and
    ''' first-row selection as mLoad. A Nothing argument leaves the list empty.
    ''' </summary>
    Private Sub mFillVendor(ByVal arrVendor As ArrayList)
        lsv.Items.Clear()
        If arrVendor Is Nothing Then Exit Sub

        Dim intCount As Integer
        Dim objVend As VendorEntity
        Dim itmX As ListViewItem
        Dim arrTemp() As String

        For Each objVend In arrVendor
            ReDim arrTemp(1)
            arrTemp(0) = objVend.ID
            arrTemp(1) = objVend.Name
            itmX = New ListViewItem(arrTemp)
            lsv.Items.Add(itmX)

            If intCount Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If
            intCount += 1
        Next

        If lsv.Items.Count > 0 Then
            lsv.Focus()
            lsv.Items(0).Focused = True
            lsv.Items(0).Selected = True
        End If
    End Sub
End Class
