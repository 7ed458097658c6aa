' Declares the state part of a Windows Forms window: the controls it holds, the per-instance
' values it starts with, its two constructors and its disposal. In VB, field initializers run
' right after the explicit MyBase.New call and before the rest of the constructor body, so the
' working year and month and the empty DataTables already exist when InitializeComponent builds
' the controls. Both constructors keep the same order: base construction, InitializeComponent,
' then the escape-key hookup. Only the constructor that takes an item ID also records it. Dispose
' releases the designer component container before handing off to the base Form.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.Math

#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

#Region " Const "

    ''' <summary>
    ''' Despite the region name, these are ordinary Private instance fields, not Const, so each form
    ''' instance holds its own copy and any code in the class may reassign them.
    ''' </summary>
    Private strHISTORY_TABLE As String = "InnerExport_History"

    ''' <summary>
    ''' Both account codes are kept as text, so any use of them works with the digit strings as
    ''' written and never with numeric values.
    ''' </summary>
    Private _groupSaleAccount As String = "21013"
    Private _groupImportServiceAccount As String = "152811"

#End Region

#Region " Windows Form Designer generated code "

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses, and assigning a
    ''' different control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
    Friend WithEvents tabExportDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInnerExport As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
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
    Friend WithEvents txtEmployeeName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As UserCtr.ListTextBox
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents chkReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents cboOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents chkIsDelivery As System.Windows.Forms.CheckBox
    Friend WithEvents txtExtras As UserCtr.NumBerTextBox
    Friend WithEvents lblExtras As System.Windows.Forms.Label
    Friend WithEvents lblRemain_value As System.Windows.Forms.Label
    Friend WithEvents lblRemain As System.Windows.Forms.Label
    Friend WithEvents mnuItem_Formula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDueDayQuantity As UserCtr.NumBerTextBox
    Friend WithEvents lblDueDayQuantity As System.Windows.Forms.Label
    Friend WithEvents txtReceivedAmount As UserCtr.NumBerTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDebitOld_value As System.Windows.Forms.Label
    Friend WithEvents lblDebitOld As System.Windows.Forms.Label
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents lblSumQty_value As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents tabImportDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgImportDetail As UserCtr.DataGridView
    Friend WithEvents txtSign As System.Windows.Forms.TextBox
    Friend WithEvents lblQty2Import_value As System.Windows.Forms.Label
    Friend WithEvents lblAmountImport_value As System.Windows.Forms.Label
    Friend WithEvents lblQtyImport_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The first group of grid column fields ends at colID. It includes a button column and
    ''' finished-product columns that the second group lacks.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQtyFinishedProduct As UserCtr.NumberCol_Quantity
    Friend WithEvents colFinishedProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFinishedProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This second group mirrors the first, with a trailing underscore on each name, and adds
    ''' colProductIDParent. Code that looks columns up by name must use the underscored names for
    ''' this group.
    ''' </summary>
    Friend WithEvents colProductID_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductIDParent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity_ As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice_ As UserCtr.NumberCol_Price
    Friend WithEvents colAmount_ As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2_ As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabDetail As System.Windows.Forms.TabControl
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblModeTitle As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

#End Region

#Region " Const "
    ''' <summary>
    ''' strDetailKey equals strTableID followed by "CT". The two table-name fields begin with
    ''' "CREATE TABLE " followed by those same two identifiers, so changing the identifier means
    ''' updating all four strings together.
    ''' </summary>
    Private strTableID As String = "DMTNK"
    Private strTableName As String = "CREATE TABLE DMTNK"
    Private strDetailTableName As String = "CREATE TABLE DMTNKCT"
    Private strDetailKey As String = "DMTNKCT"
    ''' <summary>
    ''' The currency type and sign start empty. The exchange rate starts at 1, so until it is
    ''' reassigned it holds the value that leaves any amount it multiplies unchanged.
    ''' </summary>
    Private _moneyType As String = ""
    Private _moneySign As String = String.Empty
    Private _exchangeRate As Double = 1
    ''' <summary>
    ''' The form mode starts at -1 and keeps that value until some code assigns a mode.
    ''' </summary>
    Private _formMode As Integer = -1
    ''' <summary>
    ''' The filter text starts empty rather than Nothing, so string operations on it work before any
    ''' filter is set.
    ''' </summary>
    Private strFilter As String = ""
    ''' <summary>
    ''' The year and month are copied once, when the instance is created. If the working date is in
    ''' month 3 at that moment, _iMonth stays 3 even when the shared working date changes while this
    ''' form is open.
    ''' </summary>
    Private _iYear As Integer = SMmodule.SMmodule.mDateWorking.Year
    Private _iMonth As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' The value matches the name of the underscored colCode_ column field, not colCode, so it
    ''' points into the second column group.
    ''' </summary>
    Private strCodeColumsName As String = "colCode_"
    ''' <summary>
    ''' Both ArrayList fields start as Nothing because they have no New. Any code that reads them
    ''' must run after something has assigned them.
    ''' </summary>
    Private _dsAmount As ArrayList
    ''' <summary>
    ''' The counter starts at 1, not 0.
    ''' </summary>
    Private _newColumn As Integer = 1
    Private _dsAmountImport As ArrayList
    ''' <summary>
    ''' The copy flag starts off, so rows are not treated as copied until code sets it.
    ''' </summary>
    Private _copyRows As Boolean = False
    Private _sDmdmID As String = ""
    Private _sDmthCode As String = ""
    ''' <summary>
    ''' Each instance gets its own new, empty DataTable objects, so these start as empty tables, not
    ''' Nothing.
    ''' </summary>
    Dim dtRecords As DataTable = New DataTable
    Dim dtRecord As DataTable = New DataTable
    ''' <summary>
    ''' The auto-complete flag starts off, and the collection below starts empty.
    ''' </summary>
    Private _AutoCompleteSource As Boolean = False
    ''' <summary>
    ''' strKeyID has no initializer. It stays Nothing unless the constructor that takes an ID is
    ''' used.
    ''' </summary>
    Private strKeyID As String
    ''' <summary>
    ''' Unlike the other fields, strHistory is Public, so code outside the form can read or replace
    ''' it. It starts as an empty string.
    ''' </summary>
    Public strHistory As String = String.Empty
    '---------------
    Dim totalAmount As Double = 0
    ''' <summary>
    ''' Each form gets a separate, empty auto-complete collection, so entries added on one instance
    ''' do not show in another.
    ''' </summary>
    Private _AutoCompleteStringCollection As System.Windows.Forms.AutoCompleteStringCollection = New System.Windows.Forms.AutoCompleteStringCollection()
#End Region

#Region " Constructors "
    ''' <summary>
    ''' MyBase.New must come first. InitializeComponent then creates every control declared above,
    ''' and the escape-key call runs only after that, so it receives a fully built form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Close form when user presses ESC
        SMmodule.SMmodule.mCloseOnEscape(Me)

    End Sub

    ''' <summary>
    ''' This constructor follows the same order as the parameterless one and differs only in storing
    ''' the given item ID at the end.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Close form when user presses ESC
        SMmodule.SMmodule.mCloseOnEscape(Me)
        ' The ID is stored without any check, so an empty string or Nothing passed in is kept
        ' exactly as given.
        strKeyID = _itemID

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called from code, not during finalization. Only
        ' in that case is it correct to release the managed components container.
        If disposing Then
            ' components stays Nothing when the designer added nothing that needs the container,
            ' so the check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the Form still gets to release its own window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
