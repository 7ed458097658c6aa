' A Windows Forms quotation screen. The class declares the header fields and labels, a set of
' action buttons, a detail grid whose columns carry product, unit and quantity, unit price and
' amount with and without VAT, tax rate, and a second unit and quantity, and two context menus. It
' also keeps private working state such as voucher type, keys, store, period and change lists.
' Both constructors build the controls with InitializeComponent and then hand the form to
' SMmodule.mCloseOnEscape. Dispose releases the designer component container before the base form
' cleans up.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form

#Region "Component Designer generated code"

    ''' <summary>
    ''' Container for designer-created components that need disposal; Dispose checks it for Nothing,
    ''' so a form that never gets one skips that step without error.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents on these Friend fields lets handlers attach through Handles clauses, and
    ''' assigning a new control to a field moves those handlers to it.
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
    Friend WithEvents tabQuotationDetail As System.Windows.Forms.TabPage
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
    Friend WithEvents txtPaymentTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryTerm As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentTerm As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblDeliveryTerm As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents lblContactMobile As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shortcut menu whose items match the buttons and also include Save, Cancel, OK, AddDetail and
    ''' DeleteDetail, which have no button fields of their own here.
    ''' </summary>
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
    Friend WithEvents lblContacter As System.Windows.Forms.Label
    Friend WithEvents btnAddDetail1 As System.Windows.Forms.Button
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEndDate As UserCtr.DateTextBox
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    ''' <summary>
    ''' The columns declared below use UserCtr number column types for quantities, prices and
    ''' amounts, and plain text columns for IDs, names, units and notes.
    ''' </summary>
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents txtTolerance As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtChat As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSumNoneVAT_value As System.Windows.Forms.Label
    Friend WithEvents lblSumNoneVAT As System.Windows.Forms.Label
    Friend WithEvents txtContactMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents txtOfferedMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOffered As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOfferedEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSumQuantitty2 As System.Windows.Forms.Label
    Friend WithEvents lblSumQuantitty2_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colUnitPriceNoneVAT As UserCtr.NumberCol_Price
    Friend WithEvents colAmountNoneVAT As UserCtr.NumberCol_Amount
    Friend WithEvents colTaxRate As UserCtr.NumberCol
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQtyRate As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
#End Region

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons on it work before it is
    ''' set.
    ''' </summary>
    Private mVoucherType As String = ""
    Private mOldID As String = String.Empty
    Private mOldNumber As String = String.Empty
    ''' <summary>
    ''' Starts at 1.
    ''' </summary>
    Private mRate As Double = 1
    ''' <summary>
    ''' Starts at -1, which lies outside every valid zero-based row index.
    ''' </summary>
    Private mCurrentRow As Integer = -1
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mKey5 As String = ""
    Private mKey6 As String = ""
    Private mKey7 As String = ""
    Private mKey8 As String = ""
    ''' <summary>
    ''' Read from the shared SMmodule.mDateWorking when field initializers run, at the start of each
    ''' constructor and before InitializeComponent; a working date in month 3 gives mMonth = 3, and
    ''' mYear takes the same date's year.
    ''' </summary>
    Private mYear As Integer = SMmodule.SMmodule.mDateWorking.Year
    Private mMonth As Integer = SMmodule.SMmodule.mDateWorking.Month
    Private mStoreID As String = ""
    Private mObjectID As String = String.Empty
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until something assigns it; mChangedList below
    ''' behaves the same way.
    ''' </summary>
    Private mDeletedList As System.Collections.ArrayList
    ''' <summary>
    ''' Starts at 3.
    ''' </summary>
    Private mRoundDigits As Integer = 3
    Private mChangedList As System.Collections.ArrayList
    Private mIsLoading As Boolean = False
    Private mReportName As String = ""
    ''' <summary>
    ''' Created at construction as an empty DataTable with no columns, so it is never Nothing at
    ''' first.
    ''' </summary>
    Private mDataSource As System.Data.DataTable = New System.Data.DataTable()
    Private mIsChanged As Boolean = False
    ''' <summary>
    ''' Stays Nothing unless the constructor that takes an item ID sets it.
    ''' </summary>
    Private mItemID As String
    ''' <summary>
    ''' Public and starts as an empty string.
    ''' </summary>
    Public strHistory As String = String.Empty

    ''' <summary>
    ''' Leaves mItemID as Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent, so the form passed in already holds all its controls.
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Does the same setup as the parameterless constructor and also records the item ID.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
        ' Stored exactly as given, with no check for Nothing or an empty string.
        mItemID = _itemID
    End Sub

    ''' <summary>
    ''' Makes the debugger step over this method when only user code is being debugged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so the component container is
        ' released on that path and left alone during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form always releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
