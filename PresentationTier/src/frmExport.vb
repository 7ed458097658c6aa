' Declares the controls, grid columns and form-level state for a Windows Forms entry screen that
' pairs a master panel of header fields with a detail grid of product rows, together with action
' buttons and two context menus. Both constructors call InitializeComponent to build the controls
' and then pass the form to SMmodule.SMmodule.mCloseOnEscape. Field initializers run before either
' constructor body, so the working year and month, the derived _dateNow and the strings taken from
' g.ax are fixed when the form is created, not when it is shown. The second constructor also keeps
' the supplied item ID in objectID, and Dispose releases the components container before the base
' form cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is held in a WithEvents field, so Handles clauses in the class attach to
    ''' whatever instance the field currently holds; assigning a different control to the field
    ''' moves those handlers to the new instance.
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
    ''' <summary>
    ''' The detail grid is a UserCtr.DataGridView rather than the standard Windows Forms grid, and
    ''' the columns declared below belong to it.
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
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblExport As System.Windows.Forms.Label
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
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents btnEditCode As System.Windows.Forms.Button
    Friend WithEvents mnuItem_SplittingCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSumQty2 As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryAddress As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerTel As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerTel As System.Windows.Forms.Label
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDiscountRate As System.Windows.Forms.Label
    Friend WithEvents txtDiscountRate As UserCtr.NumBerTextBox
    Friend WithEvents txtDiscountAmount As UserCtr.NumBerTextBox
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    ''' <summary>
    ''' Most detail columns are plain text columns, and colSpecDetail is a button column.
    ''' Quantities, prices and amounts use the UserCtr numeric column types: colQuantity,
    ''' colQuantity2 and colQuantityForAmount share the quantity type, and the two cost columns
    ''' reuse the price and amount types.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colProcessingTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProcessingRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantityForAmount As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitCostPrice As UserCtr.NumberCol_Price
    Friend WithEvents colCostAmount As UserCtr.NumberCol_Amount
    Friend WithEvents chkIsSaleKg As System.Windows.Forms.CheckBox

#Region "DECLARE COMMON VARIABLES"
    ''' <summary>
    ''' Dept_ID comes from g.ax when the form is constructed and is not a literal in this class;
    ''' Cost_ID starts empty.
    ''' </summary>
    Dim Dept_ID As String = g.ax(736423642)
    Dim Cost_ID As String = String.Empty
    ''' <summary>
    ''' strIDMaster is Public and starts empty, so calling code can set it before or after the form
    ''' is built.
    ''' </summary>
    Public strIDMaster As String = String.Empty
    ''' <summary>
    ''' _extrasValue starts at 1, not 0.
    ''' </summary>
    Dim _extrasValue As Double = 1
    ''' <summary>
    ''' itemIndex starts at -1, a value that no zero-based position can take.
    ''' </summary>
    Dim itemIndex As Integer = -1

    ''' <summary>
    ''' These fields end in Index but hold the Strings returned by g.ax, not integer positions.
    ''' </summary>
    Dim TotalAmountColIndex As String = g.ax(736423617)
    Dim QuantityColIndex As String = g.ax(736423600)
    Dim colQuantity2Index As String = g.ax(736423596)
    Dim UnitPriceColIndex As String = g.ax(736423579)
    Dim ProductIDColIndex As String = g.ax(736423575)
    ''' <summary>
    ''' CostID is separate from Cost_ID above. It gets a g.ax value, while Cost_ID starts empty, so
    ''' the two are easy to confuse when editing.
    ''' </summary>
    Dim CostID As String = g.ax(736423556)

    Dim strProductID As String = g.ax(736422256)
    Dim strProduct As String = g.ax(736422245)

    ''' <summary>
    ''' year and month are copied from mDateWorking once for each form instance. A later change to
    ''' mDateWorking does not update them, and because they are Public, code that assigns them after
    ''' construction does not change _dateNow.
    ''' </summary>
    Public year As Integer = SMmodule.SMmodule.mDateWorking.Year
    Public month As Integer = SMmodule.SMmodule.mDateWorking.Month
    Public arListObject As ArrayList
    ''' <summary>
    ''' mintIndexForm starts at 1.
    ''' </summary>
    Dim mintIndexForm As Integer = 1
#End Region

#Region "Customer Search"
    ''' <summary>
    ''' accountObjectCollection is Nothing until something assigns it, and accountObjectSearch
    ''' starts False.
    ''' </summary>
    Dim accountObjectCollection As ArrayList
    Dim accountObjectSearch As Boolean = False
    ''' <summary>
    ''' currentObjectName starts with a value from g.ax, not an empty string.
    ''' </summary>
    Dim currentObjectName As String = g.ax(736410597)
#End Region

    Dim strIDCurr As String = String.Empty

    ''' <summary>
    ''' Each form instance gets its own new, empty DataTable.
    ''' </summary>
    Dim MyDT As New System.Data.DataTable

    ''' <summary>
    ''' wasPressedSearch starts False for each new form.
    ''' </summary>
    Private wasPressedSearch As Boolean = False

    ''' <summary>
    ''' objectID stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Dim objectID As String

    Public strHistory As String = String.Empty

    ''' <summary>
    ''' This line depends on declaration order. VB runs field initializers from top to bottom, so
    ''' month and year above are already set when mStrDefaultDateByMonthYear is called; if this
    ''' declaration moved above them, it would pass 0 for both. If the returned value is a string
    ''' that cannot be read as a date, CType throws InvalidCastException during construction.
    ''' </summary>
    Dim _dateNow As Date = CType(SMmodule.SMmodule.mStrDefaultDateByMonthYear(month, year), Date)

    Public Sub New()
        ' InitializeComponent runs first, so mCloseOnEscape receives the form after the designer
        ' code has built it.
        Me.InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _itemID As String)
        Me.InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
        ' objectID is assigned after InitializeComponent and mCloseOnEscape, so it is still
        ' Nothing while those two calls run.
        objectID = _itemID
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Cleanup of the container happens only on an explicit Dispose; on the finalizer path
        ' (disposing False) it is skipped. The Nothing check covers a form whose designer code
        ' never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases, releasing the form's own resources and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
