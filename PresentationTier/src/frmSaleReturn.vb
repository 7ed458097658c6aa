' Declares the designer half of a Windows form: a master panel of text boxes, a date box, list box
' and radio buttons; a detail tab holding a UserCtr grid with product, quantity, price, amount and
' cost columns; navigation and action buttons; and two context menus. Both constructors call
' MyBase.New, then InitializeComponent to build the controls, then mCloseOnEscape on the form. The
' second constructor also keeps the item ID it is given in strTempID. Fields below hold
' per-instance state such as a detail DataTable, flags and ArrayLists, shared by the form's other
' partial code.
Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing if no non-control components were added, hence the check;
        ' disposing is False on the finalizer path, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the window handle and child controls are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPre As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents tabDetail As System.Windows.Forms.TabControl
    Friend WithEvents tabImportDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSaleReturn As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDeliverer As System.Windows.Forms.TextBox
    Friend WithEvents lblDeliverer As System.Windows.Forms.Label
    Friend WithEvents lblByExport As System.Windows.Forms.Label
    Friend WithEvents cboExport As System.Windows.Forms.ComboBox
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
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents lblProAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents radCash As System.Windows.Forms.RadioButton
    Friend WithEvents radDebit As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These columns share one grid; three use UserCtr number column types for quantity and two
    ''' each for price and amount, while the rest are plain text columns.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQtyInven As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitCostPrice As UserCtr.NumberCol_Price
    Friend WithEvents colCostAmount As UserCtr.NumberCol_Amount
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem

#Region "Const String Of ActionID"
    ''' <summary>
    ''' In VB, field initializers run right after MyBase.New() in each constructor, so these strings
    ''' are already set before InitializeComponent runs.
    ''' </summary>
    Dim strInitService As String = g.ax(736423642)
    Dim strInitLocation As String = g.ax(736365770)
    Dim strLocationName As String = String.Empty
#End Region
    ''' <summary>
    ''' This field is Public, so code outside the form can read or set it; it starts as String.Empty
    ''' rather than Nothing.
    ''' </summary>
    Public strIDMaster As String = String.Empty
    ''' <summary>
    ''' The default of 1 is in place before any code in the form assigns it.
    ''' </summary>
    Dim dblProductQty As Double = 1
    ''' <summary>
    ''' -1 lies outside any zero-based index, so it cannot be mistaken for a real row or item
    ''' position.
    ''' </summary>
    Dim intPosition As Integer = -1
    Dim strCashTitle As String = g.ax(736423617)
    Dim strDebitTitle As String = g.ax(736423600)
    Dim strTagCash As String = g.ax(736423596)
    Dim strTagDebit As String = g.ax(736423579)
    Dim strTagSumAmount As String = g.ax(736423575)
    Dim strTagProPlus As String = g.ax(736423556)
    Dim strAddress As String = g.ax(736422256)
    Dim strContent As String = g.ax(736422245)
    ''' <summary>
    ''' Year and month are read from mDateWorking once, when the form instance is created. A later
    ''' change to mDateWorking does not reach these two fields.
    ''' </summary>
    Dim iCurrentYear As Integer = mDateWorking.Year
    Dim iCurrentMonth As Integer = mDateWorking.Month
    Dim CheckMonth As Boolean = False
    Dim isCheckLimitDebit As Boolean = False
    ''' <summary>
    ''' The field is a Double, so fractional amounts are kept.
    ''' </summary>
    Dim intProductAmount As Double = 0
    Dim str_DocumentCode As String = String.Empty
    Dim strExportAt As String = g.ax(736422227)
#Region "Sự kiện load Form"
    ''' <summary>
    ''' This is the parameterless constructor; with it strTempID is never assigned and stays
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)

    End Sub
    ''' <summary>
    ''' This overload does the same setup as the default constructor, then also stores the given ID.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        ' The assignment happens after InitializeComponent, so controls built by the designer code
        ' cannot see this value during their construction.
        strTempID = _itemID
    End Sub
    ''' <summary>
    ''' This table is created empty with each instance, unlike dtbProduct, arrExportDetail and
    ''' arrDeleteLID, which have no New and stay Nothing until assigned.
    ''' </summary>
    Dim dtbReturnDetail As New DataTable
    ''' <summary>
    ''' Both Boolean flags start False with each new form instance.
    ''' </summary>
    Dim checkUpdate As Boolean = False
    Private arrExportDetail As ArrayList
    Private arrDeleteLID As ArrayList
    Public strHistory As String = String.Empty
    Dim dtbProduct As DataTable
    Dim blnEvent As Boolean = False
#End Region
#Region "Declare Variable"
    ''' <summary>
    ''' No initializer here, so the value is Nothing unless the ID-taking constructor sets it.
    ''' </summary>
    Private strTempID As String
#End Region
End Class
