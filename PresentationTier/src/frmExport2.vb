' Holds the state and child controls of a Windows Forms entry form, plus its two constructors and
' its Dispose override. Construction runs in a fixed order: the base Form is built, the field
' initializers take the year and month from the shared working date, and the default date is
' computed from that year and month. Only then are the controls built by InitializeComponent and
' closing on Escape set up through SMmodule. The second constructor does the same and also keeps
' an item ID, and Dispose frees the component container before the base form's own resources.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names are per-instance fields rather than constants, so each form instance carries its own
    ''' copy of this table name, the report path and the column keys below.
    ''' </summary>
    Private mTableName As String = "ExportAccount"
    ''' <summary>
    ''' Both IDs start as empty strings, not Nothing, so string comparisons on them need no null
    ''' check until something assigns Nothing.
    ''' </summary>
    Private mCurrentID As String = String.Empty
    Public strIDMaster As String = String.Empty
    ''' <summary>
    ''' Starts at 1.0, the neutral value for a multiplier, and mDecimalPlaces starts at 3, so a
    ''' fresh form has defined numbers before any data is loaded.
    ''' </summary>
    Private mRate As Double = 1.0
    ''' <summary>
    ''' Starts at -1, which lies outside the zero-based row indexes a DataGridView uses, so no real
    ''' row is selected until this is set.
    ''' </summary>
    Private mRowIndex As Integer = -1
    ''' <summary>
    ''' Each column key is a plain mutable string whose text equals its own name without the mCol
    ''' prefix.
    ''' </summary>
    Private mColSTT As String = "STT"
    Private mColProductID As String = "ProductID"
    Private mColCode As String = "Code"
    Private mColProductName As String = "ProductName"
    Private mColStoreID As String = "StoreID"
    Private mColQuantity2 As String = "Quantity2"
    Private mColQuantityForAmount As String = "QuantityForAmount"
    Private mColUnitPrice2 As String = "UnitPrice2"
    ''' <summary>
    ''' In Visual Basic, instance field initializers run right after MyBase.New and before the rest
    ''' of the constructor body, so year and month already hold the working date's values when
    ''' mDefaultDate is computed. Both are public and are read only once during construction, so
    ''' changing them later does not recompute mDefaultDate.
    ''' </summary>
    Public year As Integer = SMmodule.SMmodule.mDateWorking.Year
    Public month As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' Both ArrayList fields are declared without New and stay Nothing until code assigns them,
    ''' unlike mTable, which gets an empty DataTable for every instance.
    ''' </summary>
    Public arListObject As ArrayList
    Private mDecimalPlaces As Integer = 3
    Private mList As ArrayList
    ''' <summary>
    ''' These flags start False on every new instance.
    ''' </summary>
    Private mIsLoaded As Boolean = False
    Private mReportPath As String = "system\ExportAccountingTax"
    Private mFilter As String = String.Empty
    Private mTable As New DataTable()
    Private mChanged As Boolean = False
    Private mItemID As String
    Public strHistory As String = String.Empty

    ''' <summary>
    ''' Set only in the constructors, from the string SMmodule returns for the current month and
    ''' year; CDate throws InvalidCastException if that string is not a valid date, and the form is
    ''' then never created.
    ''' </summary>
    Private mDefaultDate As Date
    ''' <summary>
    ''' Builds the form without an item ID, so mItemID stays Nothing for the form's lifetime unless
    ''' other code sets it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        mDefaultDate = CDate(SMmodule.SMmodule.mStrDefaultDateByMonthYear(month, year))
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Runs the same steps as the parameterless constructor and then stores _itemID; passing
    ''' Nothing leaves the form in the same state the parameterless constructor gives.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        mDefaultDate = CDate(SMmodule.SMmodule.mStrDefaultDateByMonthYear(month, year))
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SMmodule.SMmodule.mCloseOnEscape(Me)
        ' Assigned after InitializeComponent and mCloseOnEscape, so any handler triggered while
        ' the controls are being built still sees mItemID as Nothing.
        mItemID = _itemID
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are freed only on an explicit Dispose, not during finalization, when
        ' other managed objects may already be gone.
        If disposing Then
            ' components stays Nothing when the designer created nothing that needs the container,
            ' so the check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called whether or not disposing is True, so the base Form always releases its window
        ' handle and controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses; assigning a different
    ''' control to one of these fields moves those handlers to the new control.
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
    ''' The grid and several text boxes are types from the UserCtr namespace rather than standard
    ''' Windows Forms controls.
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
    Friend WithEvents lblExport2 As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    ''' <summary>
    ''' Two separate context menus exist: cMenu carries the row-level items such as Delete, CopyRow,
    ''' InsertRow, Formula and SplittingCode, and cMenuShortKey carries one item per form command
    ''' such as Add, Save, Cancel and Exit.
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
    ''' <summary>
    ''' The grid columns are held as fields so code can reach them by field name rather than by
    ''' column index.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpec As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
