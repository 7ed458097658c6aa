' Shows customer and product pairs in a list view and returns the chosen customer and product
' codes to the caller through the public retCustomerID and retProductID fields. The flag given to
' the constructor picks the mode at load. "inqcp" gives a single-pick list without checkboxes, and
' "updcp" gives a checkbox list. An empty flag loads the list with the designer's checkbox
' setting. refreshData fills the list by passing the fromDate and toDate fields to
' BussinessTier.GlobalBus.TableCustomer_Product, and these fields keep their default Date value
' unless the date constructor sets them. Both buttons and the double-click set or clear the return
' fields before calling Close.
Imports SMmodule.SMmodule
Public Class frmCustomer_ProductChoice

    ''' <summary>
    ''' This is compared case-insensitively in Load and Accept, and any value other than empty,
    ''' "inqcp" or "updcp" leaves the list unloaded.
    ''' </summary>
    Public flag As String = String.Empty
    Private statusCode As String
    Public arrCustomer As New ArrayList
    Private isSCheckAll As Boolean = False
    Private bookCode As String = String.Empty

    ''' <summary>
    ''' These hold one code after an "inqcp" pick, or several codes joined by "','" after a checkbox
    ''' pick; String.Empty means nothing was chosen.
    ''' </summary>
    Public retCustomerID As String = String.Empty
    Public retProductID As String = String.Empty
    Private fromDate As Date
    Private toDate As Date

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _flag As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        flag = _flag
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _productID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        flag = _flag
        bookCode = _productID
    End Sub

    Public Sub New(ByVal _flag As String, ByVal _fromDate As Date, ByVal _toDate As Date)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        flag = _flag
        fromDate = _fromDate
        toDate = _toDate
    End Sub

    Private Sub frm_Customer_ProductChoice_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If flag = String.Empty Then
            refreshData()
        ElseIf flag.ToLower = "inqcp" Then
            refreshData()
            lsv.CheckBoxes = False
        ElseIf flag.ToLower = "updcp" Then
            refreshData()
            lsv.CheckBoxes = True
        End If
    End Sub

    Private Sub refreshData()
        lsv.Items.Clear()
        Dim dr As DataRow
        Dim i As Integer
        Dim lsvItem As ListViewItem
        ' Only the two dates are passed, and a Nothing table leaves the list empty.
        Dim dt As DataTable = BussinessTier.GlobalBus.TableCustomer_Product(fromDate, toDate)
        If dt Is Nothing Then Exit Sub

        For Each dr In dt.Rows
            ' The column order fixes the SubItems indexes read elsewhere: 0 is the customer code
            ' and 2 is the product code. The & String.Empty turns a DBNull into an empty string.
            Dim arrTemp(3) As String
            arrTemp(0) = dr("CustomerID") & String.Empty
            arrTemp(1) = dr("CustomerName") & String.Empty
            arrTemp(2) = dr("ProductID") & String.Empty
            arrTemp(3) = dr("ProductName") & String.Empty

            lsvItem = New ListViewItem(arrTemp)
            lsv.Items.Add(lsvItem)

            ' i counts rows from zero, so the first, third, fifth rows and so on are white and the
            ' others are AliceBlue.
            If (i Mod 2 = 0) Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next
        ' Because row 0 starts selected, Accept in "inqcp" mode returns the first row if the user
        ' changes nothing.
        If lsv.Items.Count > 0 Then
            lsv.Focus()
            lsv.Items.Item(0).Focused = True
            lsv.Items.Item(0).Selected = True
        End If
    End Sub

    'Nut dong y
    Private Sub btnAccept_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Any flag other than "inqcp", including an empty one, takes the checked rows through the
        ' parameterless btnCancel_Click overload instead of the selection.
        If flag.ToLower = "inqcp" Then
            If lsv.SelectedItems.Count > 0 Then
                retCustomerID = lsv.SelectedItems.Item(0).SubItems(0).Text
                retProductID = lsv.SelectedItems.Item(0).SubItems(2).Text
                Me.Close()
            Else
                retCustomerID = String.Empty
                retProductID = String.Empty
                Me.Close()
            End If
        Else
            btnCancel_Click()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.arrCustomer.Clear()
        retCustomerID = String.Empty
        retProductID = String.Empty
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends the customer and product codes of each checked row, each followed by "','", and then
    ''' cuts off the trailing three characters. For example, checked rows A and B give "A','B','",
    ''' which is length 8 and is trimmed to "A','B". The codes are added to whatever the return
    ''' fields already hold.
    ''' </summary>
    Private Sub btnCancel_Click()
        Me.arrCustomer.Clear()
        Dim customerID As String
        Dim productID As String
        Dim item As ListViewItem
        For Each item In lsv.Items
            If item.Checked Then
                customerID = item.SubItems(0).Text
                productID = item.SubItems(2).Text
                retCustomerID = retCustomerID & customerID & "','"
                retProductID = retProductID & productID & "','"
            End If
        Next
        ' With nothing checked the fields keep their earlier value and no cut is made.
        If retCustomerID.Length > 2 Then
            retCustomerID = retCustomerID.Substring(0, retCustomerID.Length - 3)
        End If
        If retProductID.Length > 2 Then
            retProductID = retProductID.Substring(0, retProductID.Length - 3)
        End If
    End Sub
    Private Sub lsv_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsv.MouseDoubleClick
        Try
            ' GetItemAt returns Nothing when the click lands outside every row.
            Dim lsvItem As ListViewItem = lsv.GetItemAt(e.X, e.Y)
            If Not lsvItem Is Nothing Then     'If user double click on listview item
                ' Both the customer code and the product code are set here, as Accept does.
                retCustomerID = lsvItem.SubItems(0).Text
                retProductID = lsvItem.SubItems(2).Text
                Me.Close()
            End If
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub
End Class
