' Declares the state, constructors, disposal and control fields of a Windows Forms dialog built
' around a master panel (vendor, customer, driver, employee, dates, amounts) and a detail grid of
' product lines with quantity, cost and sale price columns. Both constructors run
' InitializeComponent first, so every control field below exists before mCloseOnEscape receives
' the form. The second constructor also records an item ID in strIDItemUpdate. The private fields
' hold mode labels, position, row and vendor data for the form's methods to read and change.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmImExportDirect
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The form's own class name is kept as a string beside mstrTargetForm and mstrFilter, which
    ''' both start empty rather than Nothing, so string operations on them need no null check.
    ''' </summary>
    Private mstrActiveForm As String = "frmImExportDirect"
    Private mstrTargetForm As String = ""
    Private mstrFilter As String = ""

    ''' <summary>
    ''' mCurrentQuantityInle starts at 1, and mCurrentRow starts at -1, which lies outside the
    ''' grid's row index range of 0 upward until a real row index is assigned.
    ''' </summary>
    Private mCurrentQuantityInle As Double = 1
    Private mCurrentRow As Integer = -1

    'mode in frmMat
    Private mModeAdd As String = "Them"
    ''' <summary>
    ''' Each mode is a fixed text value, so any comparison against these fields must match the text
    ''' exactly, including case and the space in "Lich su".
    ''' </summary>
    Private mModeEdit As String = "Sua"
    Private mModeDelete As String = "Xoa"
    Private mModeAppend As String = "Copy"
    Private mModeCancel As String = "Huy"
    Private mModeHistory As String = "Lich su"

    'month, year

    Private mMonth As Integer = SMmodule.mDateWorking.Year
    Private mYear As Integer = SMmodule.mDateWorking.Month
    ''' <summary>
    ''' mintPosition starts at 1, not 0.
    ''' </summary>
    Private mintPosition As Integer = 1

    'list of log delete or add
    Private mListAdd As ArrayList
    ''' <summary>
    ''' Neither list is created here, so both stay Nothing until assigned; calling Add on either
    ''' before that throws a NullReferenceException.
    ''' </summary>
    Private mListDelete As ArrayList

    'permission
    Private mModule As String = "420"
    ''' <summary>
    ''' The module and object type codes are stored as strings, so they compare as text, not as
    ''' numbers.
    ''' </summary>
    Private mObjectType As String = "20"

    ''' <summary>
    ''' mstrItemUnitName and mstrCurDesign both start with the literal text "Default".
    ''' </summary>
    Private mstrItemUnitName As String = "Default"
    Private mstrCurDesign As String = "Default"
    Private mblnIsTas As Boolean = False
    ''' <summary>
    ''' dtVendor is created at construction, so it is never Nothing at first, but it starts with no
    ''' columns and no rows.
    ''' </summary>
    Private dtVendor As DataTable = New DataTable
    ''' <summary>
    ''' _CheckChange starts False, as does bIsAddNew_fLostFocus below.
    ''' </summary>
    Private _CheckChange As Boolean = False
    ''' <summary>
    ''' strHistory is Public and starts as String.Empty, so outside code can read or set it without
    ''' a null check.
    ''' </summary>
    Public strHistory As String = String.Empty

    Private bIsAddNew_fLostFocus As Boolean = False

    ''' <summary>
    ''' The parameterless constructor leaves strIDItemUpdate as Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Call mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' strIDItemUpdate is assigned only by the constructor that takes an item ID.
    ''' </summary>
    Private strIDItemUpdate As String
    ''' <summary>
    ''' This constructor repeats the steps of the parameterless one in the same order, then stores
    ''' _itemID after the controls exist.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Call mCloseOnEscape(Me)
        strIDItemUpdate = _itemID
    End Sub


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False from the finalizer; the
        ' components container is released only in the True case, and only if the designer created
        ' one.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs in both cases, after the components container, so the form and its
        ' child controls are released last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers attach to them with Handles clauses;
    ''' Friend gives code elsewhere in the same assembly access to them.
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
    Friend WithEvents tabImportDetail As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The detail grid, the date box, the list text boxes and the number boxes use the UserCtr
    ''' control types rather than the standard Windows Forms controls.
    ''' </summary>
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtVendorID As UserCtr.ListTextBox
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblImExportDirect As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    ''' <summary>
    ''' cMenu holds the row menu items such as delete, copy row and formula, while cMenuShortKey
    ''' holds one item per toolbar action, from Add to Exit, plus the detail add and delete items.
    ''' </summary>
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
    Friend WithEvents txtDeliverer As System.Windows.Forms.TextBox
    Friend WithEvents lblDeliverer As System.Windows.Forms.Label
    Friend WithEvents btnAddDetail1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Unlike most controls here, mnuItem_CopyRow and mnuItem_Formula are Private, so only code
    ''' inside this class can reach them.
    ''' </summary>
    Private WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Private WithEvents mnuItem_Formula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDueDayQuantity As System.Windows.Forms.Label
    Friend WithEvents txtDueDayQuantity As UserCtr.NumBerTextBox
    ''' <summary>
    ''' lblSumAmount_value and lblSumCostAmount_value are labels, so totals shown there are display
    ''' text only and must be formatted before being assigned.
    ''' </summary>
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents txtDiscountAmount As UserCtr.NumBerTextBox
    Friend WithEvents cboOrderVendor As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents chkIsDelivery As System.Windows.Forms.CheckBox
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer_ As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerID As UserCtr.ListTextBox
    Friend WithEvents txtReceiver As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiver As System.Windows.Forms.Label
    Friend WithEvents lblSumCostAmount_value As System.Windows.Forms.Label
    Friend WithEvents txtTelContact As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDriverTel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNumberPlate As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDriverName As System.Windows.Forms.TextBox
    Friend WithEvents txtDriverID As UserCtr.ListTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As UserCtr.ListTextBox
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents chkIsCompareInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents txtDiscountAmountVendor As UserCtr.NumBerTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid columns are declared in display order; quantity, price and amount columns use the
    ''' UserCtr number column types, while product, store, unit and note columns are plain text
    ''' columns.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDensity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitCostPrice As UserCtr.NumberCol_Price
    Friend WithEvents colCostAmount As UserCtr.NumberCol_Price
    Friend WithEvents colQuantityOut As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    ''' <summary>
    ''' colQuantity2 and colUnit2 form a second quantity and unit pair beside colQuantity and
    ''' colUnit.
    ''' </summary>
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents tDeliverCode As System.Windows.Forms.Label
#End Region
End Class
