' Holds the field declarations, constructors and per-instance state of a Windows Forms window. The
' window has a master panel of header text boxes and labels, a tab control with two grids
' (dgDetail and dgImportDetail), a row of action buttons, and two context menus whose items mirror
' those buttons. Both constructors run the base constructor, then InitializeComponent, then
' SMmodule.SMmodule.mCloseOnEscape on the form. The String overload also stores its argument in
' mItemID. The private fields below start from fixed defaults or from the shared working date, and
' each new form gets its own copies.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any event handler in this class bind to these controls with a Handles
    ''' clause. Replacing a field's control at run time moves those bindings to the new control.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents lblToTal2 As System.Windows.Forms.Label
    Friend WithEvents lblToTal2_Value As System.Windows.Forms.Label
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
    ''' Grid on the tabExportDetail page. Its column fields are colProductID through colID, the
    ''' names with no trailing underscore.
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
    Friend WithEvents lblCustomer2 As System.Windows.Forms.Label
    Friend WithEvents lblDate_ As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInnerExport As System.Windows.Forms.Label
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
    ''' <summary>
    ''' cMenu carries the row-level items mnuItem_Delete, mnuItem_CopyRow, mnuItem_Formula and
    ''' mnuItem_InsertRow. cMenuShortKey holds the mnuShortKey_* items, which parallel the button
    ''' row (add, edit, delete, copy, previous, next, search, print, exit) plus save, cancel, OK and
    ''' detail add/delete.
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
    Friend WithEvents lblDebitOld_value As System.Windows.Forms.Label
    Friend WithEvents lblDebitOld As System.Windows.Forms.Label
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents lblSumQty_value As System.Windows.Forms.Label
    Friend WithEvents lblSumQty2_value As System.Windows.Forms.Label
    Friend WithEvents tabImportDetail As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Grid on the tabImportDetail page, separate from dgDetail, so the two tabs keep separate row
    ''' sets.
    ''' </summary>
    Friend WithEvents dgImportDetail As UserCtr.DataGridView
    Friend WithEvents txtSign As System.Windows.Forms.TextBox
    Friend WithEvents lblQty2Import_value As System.Windows.Forms.Label
    Friend WithEvents lblAmountImport_value As System.Windows.Forms.Label
    Friend WithEvents lblQtyImport_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Column fields come in two sets, one named without and one named with a trailing underscore.
    ''' The underscore set adds colProductIDParent, colUnitPrice2_ and colAmount2_. The other set
    ''' adds colSpecDetail, colQtyFinishedProduct, colFinishedProductID and colFinishedProductName.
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
    Friend WithEvents colUnitPrice2_ As UserCtr.NumberCol_Price
    Friend WithEvents colAmount2_ As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2_ As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblImportDate As System.Windows.Forms.Label
    Friend WithEvents txtImportDate As UserCtr.DateTextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Parameterless constructor. mItemID is not assigned here, so it stays Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent, so it receives the form with its designer controls
        ' already created. Calling it earlier would hand it a form without those controls.
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Same construction sequence as the parameterless overload, with one extra step at the end:
    ''' the argument is kept in mItemID.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SMmodule.SMmodule.mCloseOnEscape(Me)
        ' Assigned last, after the controls exist. Any Nothing or empty value is stored as given,
        ' because the constructor does not check it.
        mItemID = _itemID
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True). A
        ' finalizer call (disposing False) skips straight to the base class.
        If disposing Then
            ' components is Nothing whenever it was never assigned, and this check avoids a
            ' NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always reached, whatever the disposing flag, so the base Form releases its own resources
        ' in every path.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Starts in the gConstAction.Add mode for both constructors. It is a String, so any
    ''' comparisons against it compare strings.
    ''' </summary>
    Private miMode As String = gConstAction.Add
    Private mObjectID As String = String.Empty
    Private mCurrencyID As String = String.Empty
    ''' <summary>
    ''' Defaults to 1, so any value multiplied by it is unchanged until a different rate is
    ''' assigned.
    ''' </summary>
    Private mExchangeRate As Double = 1
    ''' <summary>
    ''' -1 is the starting value for this Integer, set before any other value is assigned.
    ''' </summary>
    Private miTaxesTypeID As Integer = -1
    Private mAccountDebit As String = String.Empty
    Private mAccountCredit As String = String.Empty
    Private mObjectDebit As String = String.Empty
    Private mObjectCredit As String = String.Empty
    Private mDeliveryCode As String = String.Empty
    Private mInvoiceCode As String = String.Empty
    Private mUnitID As String = String.Empty
    Private mProductID As String = String.Empty
    ''' <summary>
    ''' Field initializers run during construction, before the constructor body. The year and month
    ''' are copied once from SMmodule.SMmodule.mDateWorking when the form is created, so later
    ''' changes to that shared date do not update them.
    ''' </summary>
    Private mWorkingYear As Integer = SMmodule.SMmodule.mDateWorking.Year
    Private mWorkingMonth As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' Declared without New, so this ArrayList is Nothing until it is assigned; the same holds for
    ''' mArrHiddenColumnsIndex. Code that reads either field before assignment gets a
    ''' NullReferenceException.
    ''' </summary>
    Private mArrHiddenColumnsName As System.Collections.ArrayList

    ''' <summary>
    ''' Initialised to 2 for every new form instance.
    ''' </summary>
    Private mCheckAdditem As Integer = 2

    Private mArrHiddenColumnsIndex As System.Collections.ArrayList

    ''' <summary>
    ''' Boolean flag that starts False for every new form instance.
    ''' </summary>
    Private mConvertMode As Boolean = False

    ''' <summary>
    ''' Starts as an empty string, while mArrHiddenColumnsName and mArrHiddenColumnsIndex start as
    ''' Nothing.
    ''' </summary>
    Private mStrHidenColumnsIndex As String = ""
    Private mRowIDProduct As String = String.Empty
    ''' <summary>
    ''' Created empty with no columns. Each form instance gets its own DataTable objects, unlike the
    ''' arrays above, which start as Nothing.
    ''' </summary>
    Private mLayout As DataTable = New DataTable()
    ''' <summary>
    ''' Also an empty, column-less DataTable owned by this form instance, separate from mLayout.
    ''' </summary>
    Private mDataDetail As DataTable = New DataTable()

    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Private mCheckEdit As Boolean = False

    ''' <summary>
    ''' The only field set by a constructor argument, and only by the String overload.
    ''' </summary>
    Private mItemID As String
    ''' <summary>
    ''' Public, so code outside the form can read and replace it. It starts as String.Empty.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Starts at 0 for each form instance.
    ''' </summary>
    Private mTotalAmount As Double = 0
    ''' <summary>
    ''' A new, empty AutoCompleteStringCollection per form. Nothing in the code shown adds entries
    ''' to it.
    ''' </summary>
    Private mAutoComplete As AutoCompleteStringCollection = New AutoCompleteStringCollection()

End Class
