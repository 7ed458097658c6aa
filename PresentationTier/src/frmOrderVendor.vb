' Declares the fields, constructors and Dispose override for the order-vendor form, a partial Form
' class whose controls are declared here as WithEvents fields so that handlers elsewhere in the
' class can bind to them with Handles clauses. On construction, VB runs every field initializer
' first, right after MyBase.New. That fills the caption, menu and flag strings from
' cResourceManager and copies the year and month from SMmodule.mDateWorking. InitializeComponent
' then builds the controls, and SMmodule.mCloseOnEscape receives the finished form. The overload
' that takes an ID also stores it in strOrderVendorID, so later code can tell an existing order
' from a new one by whether that field is Nothing.
Imports BussinessTier
Imports DataAccessTier
Imports EntityTier
Imports UserCtr
Imports VELRIVIA.Protect
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when no designer component needed one, so it is
        ' disposed only when it exists and only on an explicit dispose (disposing True), not
        ' during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, so the base Form always releases its handle and child controls,
        ' even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents, so reassigning one of them detaches the handlers bound
    ''' through Handles and attaches them to the new instance.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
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
    Friend WithEvents tabOrderDetail As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The detail grid uses the UserCtr DataGridView type rather than the standard one, so the
    ''' number and date columns declared below belong to that library.
    ''' </summary>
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
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblNumber_ As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrderVendor As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This context menu holds one item per toolbar action (add, edit, delete, copy, navigate,
    ''' search, print, save, cancel, exit, OK, detail rows), so any new button usually needs a
    ''' matching item here.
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
    Friend WithEvents lblReceiver_ As System.Windows.Forms.Label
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
    ''' <summary>
    ''' The detail grid's column fields, in declaration order; quantity, price and amount use
    ''' UserCtr column types, and a second quantity/unit pair follows the amount.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDensity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents lblSumQty_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryTime As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtReceverTel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReceiverIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiverIDAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReceiverIDDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNoteOther As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem

#Region "Declare Variables"
    ''' <summary>
    ''' These resource lookups run as field initializers, after MyBase.New and before
    ''' InitializeComponent, so cResourceManager must be ready before any instance of the form is
    ''' created.
    ''' </summary>
    Private strCaption As String = cResourceManager.GetString("SMs_frmOrderVendor_strCaption") 'Nhà cung cấp
    'Tách bảng
    Private strTableHead As String = String.Empty
    Private strTableDetail As String = String.Empty
    '-----------------------
    Private dblExchangeRate As Double = 1
    Private intCurrencyDecimal As Integer = -1
    Private strFlagCurrency As String = cResourceManager.GetString("SMs_frmOrderVendor_strFlagCurrency")
    '----CON MENU
    Private strmnuLightBlue As String = cResourceManager.GetString("SMs_frmOrderVendor_strmnuLightBlue") 'LightBlue
    Private strmnuBlue As String = cResourceManager.GetString("SMs_frmOrderVendor_strmnuBlue") 'Blue
    Private strmnuLime As String = cResourceManager.GetString("SMs_frmOrderVendor_strmnuLime") 'Lime
    Private strmnuRose As String = cResourceManager.GetString("SMs_frmOrderVendor_strmnuRose") 'Rose
    Private strmnuYellow As String = cResourceManager.GetString("SMs_frmOrderVendor_strmnuYellow") 'Yellow
    '---------
    Private strCodeMaster As String = ""
    Private strCodeDetail As String = ""
    '----------
    Private strOrderVendorID As String
    ''' <summary>
    ''' Year and month are copied as Integers when the form is built, so a later change to
    ''' SMmodule.mDateWorking does not reach an already-open form.
    ''' </summary>
    Private mCurrentYear As Integer = SMmodule.mDateWorking.Year
    Private mCurrentMonth As Integer = SMmodule.mDateWorking.Month
    Private strObjectID As String = cResourceManager.GetString("SMc_IV_ObjectID") 'general
    Private strObjectName As String = String.Empty
    ''' <summary>
    ''' Both ArrayLists are declared without New and stay Nothing until some method assigns them, so
    ''' calling Add or Count on them earlier throws a NullReferenceException.
    ''' </summary>
    Private arrCurrencyID As ArrayList
    Private intCurrencyID As Integer = 1
    '--------
    Private arrUnitPriceID As ArrayList
    Private blnLanguage As Boolean = False
    Private strFlag As String = cResourceManager.GetString("SMc_frmInDetails_Flag")
    ''' <summary>
    ''' Starts as an empty DataTable with no columns, so code that reads it before it is filled sees
    ''' zero rows instead of Nothing.
    ''' </summary>
    Private mTable As DataTable = New DataTable
    Private blnCheckLoad As Boolean = False
    ''' <summary>
    ''' Public, so code outside the form can set or read this string before or after the form is
    ''' shown.
    ''' </summary>
    Public strHistory As String = String.Empty
#End Region
#Region "Sub New"
    ''' <summary>
    ''' The parameterless constructor leaves strOrderVendorID as Nothing, and the form starts with
    ''' no order selected.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)

    End Sub
    ''' <summary>
    ''' Same steps as the parameterless constructor, plus recording which order the form should work
    ''' with.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)
        ' Assigned after InitializeComponent and mCloseOnEscape, so nothing those calls trigger
        ' can see the ID; only code that runs later, such as a Load handler, can use it.
        strOrderVendorID = _itemID

    End Sub
#End Region

End Class
