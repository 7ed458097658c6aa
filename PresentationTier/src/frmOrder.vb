' Declares the designer-side half of the order form: every control field the layout uses, the
' form's working state, its two constructors and its Dispose override. Both constructors run the
' same sequence. The field initializers first copy the year and month of mDateWorking, then mDate
' is derived from them through mStrDefaultDateByMonthYear, then InitializeComponent is called, and
' finally the form is passed to mCloseOnEscape. The one-argument constructor also stores the
' incoming item identifier in ID. Dispose frees the designer container and then always hands off
' to the base form.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Imports DataAccessTier
Imports BussinessTier.DM_TaxGroup
Imports BussinessTier.DM_Quotation
Imports BussinessTier
Imports BussinessTier.DM_Payment
Imports BussinessTier.DM_Order
Imports SMmodule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these as Friend WithEvents lets other code in the assembly reach the controls and
    ''' lets handler methods bind to them with Handles clauses; each field stays Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnApportion As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPre As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents tabDetail As System.Windows.Forms.TabControl
    Friend WithEvents tabExportDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMenuShortKey As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShortKey_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Pre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_App As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_OK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_AddDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_DeleteDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtReceiver As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiver As System.Windows.Forms.Label
    Friend WithEvents btnAddDetail1 As System.Windows.Forms.Button
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents chkIsDelivery As System.Windows.Forms.CheckBox
    Friend WithEvents txtDeposit As UserCtr.NumBerTextBox
    Friend WithEvents mnuItem_formula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtExtras As UserCtr.NumBerTextBox
    Friend WithEvents lblExtras As System.Windows.Forms.Label
    Friend WithEvents lblRemain_value As System.Windows.Forms.Label
    Friend WithEvents lblRemain As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryDate As UserCtr.DateTextBox
    Friend WithEvents lblDeliveryDate As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As UserCtr.ListTextBox
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2 As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents cboQuotation As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents chkIsCancel As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These grid column fields share types in pairs: colQuantity and colQuantity2 are both
    ''' NumberCol_Quantity, while colSpecDetail is the only button column, so a click on it arrives
    ''' as a cell click in dgDetail.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' _procudtID starts as a non-empty literal, unlike _specDetail beside it, so a
    ''' String.IsNullOrEmpty test on it is False until it is reassigned.
    ''' </summary>
    Dim _procudtID As String = "ggg"
    Dim _specDetail As String = String.Empty
    Public strIDMaster As String = String.Empty
    ''' <summary>
    ''' DOC_STATUS is a Double holding 1, and POSISITION starts at -1, which lies outside the range
    ''' of any zero-based row or list index.
    ''' </summary>
    Private DOC_STATUS As Double = 1
    Private POSISITION As Integer = -1
    ''' <summary>
    ''' Each of these fields holds text identical to its own name. They are instance fields, not
    ''' Const, so they can be reassigned per form instance.
    ''' </summary>
    Private PRODUCT_ID As String = "PRODUCT_ID"
    Private SPEC_DETAIL As String = "SPEC_DETAIL"
    Private QUANTITY As String = "QUANTITY"
    Private QUANTITY2 As String = "QUANTITY2"
    Private UNIT_SELL_PRICE As String = "UNIT_SELL_PRICE"
    Private AMOUNT As String = "AMOUNT"
    Private NOTE As String = "NOTE"
    Private SO_DONDH As String = "SO_DONDH"
    ''' <summary>
    ''' The initializers run once, when the form is constructed, so year and month keep the values
    ''' mDateWorking had at that moment and do not follow later changes to it.
    ''' </summary>
    Public year As Integer = mDateWorking.Year
    Public month As Integer = mDateWorking.Month
    ''' <summary>
    ''' CUS_TYPE_2 is the string "1", so comparisons against it are text comparisons and not numeric
    ''' ones.
    ''' </summary>
    Private CUS_TYPE_2 As String = "1"
    Private ddd_IDTaxCode As String = String.Empty
    ''' <summary>
    ''' mArrItemDelete and mArrDetail are declared without New, so each is Nothing until an
    ''' ArrayList is assigned, and calling Add on it before then throws NullReferenceException.
    ''' </summary>
    Private mArrItemDelete As ArrayList
    ''' <summary>
    ''' mRowLast starts at 1 rather than 0.
    ''' </summary>
    Private mRowLast As Integer = 1
    Private mArrDetail As ArrayList
    Private mIsClick As Boolean = False
    Private mColName As String = "Program.gc"
    Private mIsNhapLieu As Boolean = False
    ''' <summary>
    ''' dtbQuotationInvoice is created with the form as an empty table with no columns.
    ''' </summary>
    Private dtbQuotationInvoice As New DataTable
    Private m_IsListdouble As Boolean = False
    ''' <summary>
    ''' ID is set only by the one-argument constructor, so a form built with New() keeps ID as
    ''' Nothing.
    ''' </summary>
    Private ID As String
    Public strHistory As String = String.Empty
    Private mDate As Date
#Region "Constructor"
    Public Sub New()
        ' VB runs the field initializers right after the implicit base constructor call and before
        ' this line, so month and year already hold mDateWorking's values when mDate is derived
        ' from them.
        mDate = mStrDefaultDateByMonthYear(month, year)
        InitializeComponent()
        ' mCloseOnEscape receives the form only after InitializeComponent has run, so the controls
        ' already exist when it is called.
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        ' This explicit MyBase.New has the same effect as the implicit call in the parameterless
        ' constructor, and the field initializers run immediately after it.
        MyBase.New()
        mDate = mStrDefaultDateByMonthYear(month, year)
        InitializeComponent()
        mCloseOnEscape(Me)
        ' ID is assigned last, so anything triggered while InitializeComponent runs still sees ID
        ' as Nothing.
        ID = _itemID
    End Sub
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False from the finalizer, so the
        ' container is released only in the first case, and only if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the value of disposing, so the base form always releases its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
