' A product picker dialog that fills a list view with products from the business tier and hands
' the chosen IDs back to its caller. On load it fills the list, limited to a category when one was
' given, and then fills a two-entry combo box that picks the search field. The flag string passed
' to the constructor decides whether rows show checkboxes. Accept then returns either the first
' selected row or every checked row. Results leave through the public fields retProductID and
' arrProduct, which the caller reads after the form closes; Exit empties both.
Imports SMmodule

Public Class frmProductChoice
    ''' <summary>
    ''' dinh nghia them bien flag
    ''' bien flag dung de xac dinh:
    ''' - flag = hideCheckBox : An thanhf checkbox hoac 
    ''' - flag = hideCheckBoxMultiChoice : An thanhf checkbox hoac neu co flag nay ma multichoice se mo nhieu dong
    ''' - flag = single: chon xong la dong hop thoai
    ''' 	multi: chon nhieu lan
    ''' </summary>
    ''' <remarks></remarks>
    Public flag As String = String.Empty

    Private flagSearch As String
    ''' <summary>
    ''' Holds a ProductEntity for each checked row after getCheckedProduct runs.
    ''' </summary>
    Public arrProduct As New ArrayList
    ''' <summary>
    ''' When not empty, the first fill searches by this value and falls back to the full list if
    ''' nothing matches; a search with an empty text box clears it.
    ''' </summary>
    Public CategoryID As String = String.Empty
    Private type As Integer = 0
    ''' <summary>
    ''' True while the search box has focus, so that Accept runs a search instead of confirming.
    ''' </summary>
    Private clickEnter As Boolean = False
    Private clickList As Boolean = False
    ''' <summary>
    ''' Holds one product ID after a selection or double-click, or a comma-joined list of IDs after
    ''' the checked rows are read.
    ''' </summary>
    Public retProductID As String = String.Empty

#Region "các hàm new"
    Public Sub New()
        'Default constructor
        InitializeComponent()
        ' Every constructor repeats this pair of calls before storing its arguments, so a new
        ' overload should do the same.
        SMmodule.mCloseOnEscape(Me)

    End Sub

    Public Sub New(ByVal _flag As String)
        'New method
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _categoryID As String)
        'New method
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
        CategoryID = _categoryID
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _type As Integer)
        'New method
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        flag = _flag
        type = _type
    End Sub
#End Region

#Region "Form Event"
    Private Sub frmProductChoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list is filled before the combo box, so a search started later finds both ready.
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        '.1 dat an pham hai chuc nang cho nguoi dung (chuc bao giac hay multi-choice)
        fillCheckBox()
        '.3 Đỗ dữ liệu vào cbo tìm kiếm
        fillCbo()


    End Sub

    Private Sub fillProduct()

        lsvProduct.Items.Clear()
        Dim _lstArr As New ArrayList

        ' A category that matches nothing still shows the full product list rather than an empty
        ' one.
        If CategoryID <> String.Empty Then
            _lstArr = BussinessTier.ProductBus.SearchByID(CategoryID)
            If _lstArr.Count = 0 Then
                _lstArr = BussinessTier.ProductBus.GetListArr()
            End If


        Else
            _lstArr = BussinessTier.ProductBus.GetListArr()

        End If

        'Lien ket du lieu voi listview
        Dim _index As Integer
        ' Each entity becomes a two-column row, ID then Name, and the ID column is what the accept
        ' paths read back. Row colours alternate: index 0 is white, 1 is AliceBlue, 2 is white
        ' again.
        For Each _Product As EntityTier.ProductEntity In _lstArr

            Dim lvwItems(1) As String
            lvwItems(0) = _Product.ID : lvwItems(1) = _Product.Name

            Dim _listviewitem As New ListViewItem(lvwItems)
            lsvProduct.Items.Add(_listviewitem)
            If _index Mod 2 = 0 Then
                _listviewitem.BackColor = Color.White
            Else
                _listviewitem.BackColor = Color.AliceBlue
            End If

            _index += 1
        Next
        ' The first row is focused and selected so that Accept works under the hidecheckbox flags
        ' without a click.
        If lsvProduct.Items.Count > 0 Then
            lsvProduct.Focus()
            lsvProduct.Items(0).Focused = True
            lsvProduct.Items(0).Selected = True
        End If
    End Sub

    Private Sub fillProduct(ByVal searchID As String)
        lsvProduct.Items.Clear()
        '.1 lay danh sach 
        Dim _lstArr As New ArrayList

        ' Index 0 searches by ID and index 1 by name, matching the order in which fillCbo adds its
        ' entries; any other index leaves the list empty.
        If cboSearch.SelectedIndex = 0 Then
            _lstArr = BussinessTier.ProductBus.SearchByID(searchID)
        ElseIf cboSearch.SelectedIndex = 1 Then
            _lstArr = BussinessTier.ProductBus.SearchByName(searchID)
        End If

        'Lien ket du lieu voi listview
        Dim _index As Integer
        For Each _Product As EntityTier.ProductEntity In _lstArr

            Dim lvwItems(1) As String
            lvwItems(0) = _Product.ID : lvwItems(1) = _Product.Name

            Dim _listviewitem As New ListViewItem(lvwItems)
            lsvProduct.Items.Add(_listviewitem)
            If _index Mod 2 = 0 Then
                _listviewitem.BackColor = Color.White
            Else
                _listviewitem.BackColor = Color.AliceBlue
            End If

            _index += 1
        Next
        If lsvProduct.Items.Count > 0 Then
            lsvProduct.Focus()
            lsvProduct.Items(0).Focused = True
            lsvProduct.Items(0).Selected = True
        End If
    End Sub

    Private Sub fillProductByName(ByVal searchName As String)
        lsvProduct.Items.Clear()
        If lsvProduct.Items.Count > 0 Then
            lsvProduct.Focus()
            lsvProduct.Items(0).Focused = True
            lsvProduct.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Flags are compared in lower case, so their case does not matter; a flag that matches no
    ''' branch leaves the list unfilled.
    ''' </summary>
    Private Sub fillCheckBox()

        '.1 Su dung nguoi dung nhieu chuc nang chon loai multi-choice
        If flag = String.Empty Then
            fillProduct()
        ElseIf flag.ToLower = "hidecheckbox" Then  'bao giac multi-choice
            'ko cho hien thi cac checkbox
            fillProduct()
            ' Checkbox visibility is set after filling, so it applies to the rows just added.
            lsvProduct.CheckBoxes = False
        ElseIf flag.ToLower = "hidecheckboxmultichoice" Then
            clickList = True
            fillProduct()
            lsvProduct.CheckBoxes = False
        ElseIf flag.ToLower = "multi" Then  'truong hop truyen vao la multi
            clickList = True
            fillProduct()
            lsvProduct.CheckBoxes = True
        ElseIf flag.ToLower = "singlemultichoice" Then
            fillProduct()
            lsvProduct.CheckBoxes = True
        End If

    End Sub

#End Region

#Region "XỬ LÝ GIAO DIỆN"

    Private Sub fillCbo()
        Dim _lstArr As New ArrayList
        Dim _obj As New EntityTier.ObjectForComboBox("ProductID", "Mã hàng", "Mã hàng")
        _lstArr.Add(_obj)

        _obj = New EntityTier.ObjectForComboBox("ProductName", "Tên hàng", "Tên hàng")
        _lstArr.Add(_obj)

        ' The order of the two entries added above fixes the index values that
        ' fillProduct(searchID) tests.
        mLoadComboBox(cboSearch, _lstArr, "duy", "Và", "Và")
    End Sub

   
#End Region

#Region "Xu ly khi tim kiem du lieu"

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        clickEnter = False
        ' An empty search clears the category as well, so the full product list comes back.
        If txtSearch.Text = String.Empty Then
            CategoryID = String.Empty
            fillProduct()
        Else
            fillProduct(txtSearch.Text)
        End If
        
    End Sub

    Private Sub txtSearch_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        clickEnter = True
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(sender, e)
        End If
    End Sub


#End Region

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If Not clickEnter Then
            ' IndexOf matches both hidecheckbox and hidecheckboxmultichoice, so both return only
            ' the first selected row.
            If flag.ToLower.IndexOf("hidecheckbox") >= 0 Then 'bao giac multi-met chon
                If lsvProduct.SelectedItems.Count > 0 Then
                    ' Sub-item 0 is the ID column written by fillProduct.
                    retProductID = lsvProduct.SelectedItems(0).SubItems(0).Text
                    Me.Close()
                Else
                    retProductID = String.Empty
                    Me.Close()
                End If
            Else
                ' All other flags, including empty and multi, read the checked rows instead.
                getCheckedProduct()
                Me.Close()
            End If
        Else
            ' While the search box has focus, Accept searches and keeps the dialog open, then
            ' clears the flag so that the next Accept confirms.
            btnSearch_Click(sender, e)
            clickEnter = False
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        arrProduct.Clear()
        retProductID = String.Empty
        Me.Close()
    End Sub

    Private Sub getCheckedProduct()
        arrProduct.Clear()
        Dim _productID As String
        For Each _item As ListViewItem In lsvProduct.Items
            If _item.Checked Then
                _productID = _item.SubItems(0).Text
                ' Each checked ID is looked up again by key, so arrProduct holds business-tier
                ' entities rather than list text.
                Dim _product As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(_productID)
                arrProduct.Add(_product)
                retProductID &= _productID & ","
            End If

        Next
        ' Drops the trailing comma: with P01 and P02 checked, "P01,P02," becomes "P01,P02". With
        ' nothing checked, no comma is added.
        If retProductID.Length > 1 Then
            retProductID = retProductID.Substring(0, retProductID.Length - 1)
        End If
    End Sub

    Private Sub lsvProduct_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvProduct.GotFocus
        ' Moving into the list resets clickEnter, so Accept confirms the selection.
        clickEnter = False
    End Sub

    Private Sub lsvProduct_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsvProduct.MouseDoubleClick
        Try
            Dim lsv As ListViewItem = lsvProduct.GetItemAt(e.X, e.Y)
            ' GetItemAt returns Nothing when the click lands outside any row, and the form then
            ' stays open.
            If lsv IsNot Nothing Then
                ' A double-click returns the clicked row whatever the flag is, and it leaves
                ' arrProduct untouched.
                retProductID = lsv.SubItems(0).Text
                Me.Close()
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Sub

    Private Sub btnProductList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductList.Click

        Try
            ' Opens the product list form modally, using the menu item found by the "ProductList"
            ' command.
            Dim _itemMenu As EntityTier.MenuEntity = BussinessTier.MenuBus.GetItemByCommand("ProductList")
            Dim _frmList As New frmProductList(_itemMenu.itemID)
            mShowFromDialog(_frmList)
            ' The list is reloaded after the product form closes, so changes made there show up
            ' here.
            fillCheckBox()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub



End Class
