' Declares the controls and starting state of a Windows Forms entry screen. The screen has a
' master panel (number, date, object, address, content, document, tax code, deliverer, due days,
' store and order selection), a detail grid with product, quantity, price and amount columns,
' command buttons and shortcut context menus. Class-level fields hold the menu mode, the working
' month and year, and working values such as the last grid snapshot. Two constructors build the
' form the same way, and one of them also records an item identifier.
Option Strict Off
Option Explicit On
Imports System
Imports EntityTier
Imports BussinessTier
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports SMcommon
Imports SMmodule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmImport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container for designer-created components; Dispose releases it only when it was created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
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
    ''' The detail grid's columns are the col* fields declared below; colQuantity and colQuantity2
    ''' share the quantity column type, and colUnitPrice and colAmount use the price and amount
    ''' column types.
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
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents cMenu As ContextMenuStrip
    Friend WithEvents mnuItem_Delete As ToolStripMenuItem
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
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents mnuItem_Formula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDueDayQuantity As System.Windows.Forms.Label
    Friend WithEvents txtDueDayQuantity As UserCtr.NumBerTextBox
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents cboOrderVendor As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents chkIsDelivery As System.Windows.Forms.CheckBox
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSumQty2 As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Both this field and strMenuCode start in the add/edit menu mode from CommonConst.
    ''' </summary>
    Dim check_ADE As String = CommonConst.MENU_CODE_ADD_EDIT
    Dim strWorkingDateMonth As String = ""
    Public strIDMaster As String = ""
    ''' <summary>
    ''' Starts at 1 rather than 0.
    ''' </summary>
    Dim dblChange As Double = 1
    ''' <summary>
    ''' -1 is never a valid DataGridView row index, so this value marks that no row is held yet.
    ''' </summary>
    Dim intNewRow As Integer = -1
    Dim _str1 As String = "00000000"
    Dim _str2 As String = "00000001"
    Dim _str3 As String = "00000002"
    Dim _str4 As String = "00000003"
    Dim _str5 As String = "00000004"
    Dim _str6 As String = "00000005"
    Dim _str7 As String = "00000006"
    Dim _str8 As String = "00000007"
    ''' <summary>
    ''' Field initializers run in declaration order when the form is constructed, so year and month
    ''' take the working date as it stands at that moment, not when the form is shown.
    ''' </summary>
    Public year As Integer = SMmodule.SMmodule.mDateWorking.Year
    Public month As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' Nothing until assigned, because no New is given here; code reading this list or arrStoreCode
    ''' first must expect Nothing.
    ''' </summary>
    Private arrNumberForStoreDay As ArrayList
    Dim intIsDebit As Integer = 1
    Private arrStoreCode As ArrayList
    Dim blnSelectingVendor As Boolean = False
    Dim preDeliverObject As String = ""
    Dim strMenuCode As String = CommonConst.MENU_CODE_ADD_EDIT
    ''' <summary>
    ''' Created empty so it is never Nothing before the first snapshot of the grid is stored in it.
    ''' </summary>
    Dim dtOldGrid As DataTable = New DataTable
    Dim check As Boolean = False
    ''' <summary>
    ''' Assigned only by the constructor that takes an item ID; after the parameterless constructor
    ''' it stays Nothing, not an empty string.
    ''' </summary>
    Dim strItemID As String
    Public strHistory As String = ""
    Dim blnCheckChangeDate As Boolean = False
    ''' <summary>
    ''' Depends on month and year being set first; moving this line above them would pass 0 for
    ''' both. The string built from month and year is converted with CDate, which parses it using
    ''' the current culture.
    ''' </summary>
    Private dtpMonthStartDate As Date = CDate(mStrDefaultDateByMonthYear(month, year))
#Region "Constructor"
    ''' <summary>
    ''' Builds the form without an item ID; field initializers have already run by the time
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Same setup as the parameterless constructor, plus keeping the given item ID for later use by
    ''' the form.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        ' Stored after setup, so nothing run by InitializeComponent or mCloseOnEscape sees this
        ' value; it is still Nothing during those calls.
        strItemID = _itemID
    End Sub
#End Region

#Region "Dispose"
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when called through Dispose() and False from the finalizer; managed
        ' components are released only in the first case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always called, whichever branch ran, so the base Form releases its own resources and
        ' window handle.
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
