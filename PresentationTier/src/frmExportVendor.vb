' Declares the controls and per-instance state of a Windows Forms form that pairs a master panel
' of header fields with a detail grid of product rows, each with quantity, unit price and amount
' columns. Both constructors build the control tree through InitializeComponent and then register
' close-on-Escape. The second constructor also stores an item identifier in sID. Field
' initializers run as each instance is constructed, so every SMCommon.g.ax lookup and every
' working-date snapshot is taken once per form and then held. Dispose releases the components
' container before the base form cleans up.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExportVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components. Dispose releases everything in it when the form is
    ''' disposed with disposing set to True.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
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
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblExportVendor As System.Windows.Forms.Label
    ''' <summary>
    ''' Context menu for the detail grid. Its delete, copy-row and insert-row items are the mnuItem_
    ''' fields declared alongside it.
    ''' </summary>
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDeliverer As System.Windows.Forms.TextBox
    Friend WithEvents lblDeliverer As System.Windows.Forms.Label
    Friend WithEvents lblByImport As System.Windows.Forms.Label
    Friend WithEvents cboImport As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the shortcut-key items, one per form action. Each item mirrors a button or grid
    ''' operation such as add, save, cancel or delete-detail.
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
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents lblProAmount_value As System.Windows.Forms.Label
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    ''' <summary>
    ''' Columns of dgDetail. The two quantity columns, the price column and the amount column use
    ''' UserCtr number column types, and the others are plain text columns.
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
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Each of these strings comes from SMCommon.g.ax with a fixed numeric argument. The lookup
    ''' runs once, when the form instance is constructed.
    ''' </summary>
    Dim strKey As String = SMCommon.g.ax(736423642)
    Dim strType As String = SMCommon.g.ax(736396466)
    Dim strConvert As String = String.Empty
    ''' <summary>
    ''' Public, so calling code can set or read it directly. It stays empty until something assigns
    ''' it.
    ''' </summary>
    Public strIDMaster As String = String.Empty
    ''' <summary>
    ''' Starts at 1. The running sum dbcsum, by contrast, starts at 0.
    ''' </summary>
    Dim dblTotalAmount As Double = 1
    Dim intLenID As Integer = -1
    Dim strColumnNumber As String = SMCommon.g.ax(736423617)
    Dim strColumnDate As String = SMCommon.g.ax(736423600)
    Dim strColumnObject As String = SMCommon.g.ax(736423596)
    Dim strColumnObjectName As String = SMCommon.g.ax(736423579)
    Dim strColumnDeliverer As String = SMCommon.g.ax(736423575)
    Dim strColumnAddress As String = SMCommon.g.ax(736423556)
    Dim strSPDetails As String = SMCommon.g.ax(736422256)
    Dim strColumDetailPro As String = SMCommon.g.ax(736422245)
    ''' <summary>
    ''' The year and month are copied from SMmodule.mDateWorking at construction. If the working
    ''' date changes later, an already-open form keeps the old values.
    ''' </summary>
    Dim intYear As Integer = SMmodule.SMmodule.mDateWorking.Year
    Dim intMonth As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' These lists are declared but not created here, so they stay Nothing until assigned. Calling
    ''' a member on either one before that raises a NullReferenceException.
    ''' </summary>
    Dim arrListColumns As System.Collections.ArrayList
    Dim arrListValues As System.Collections.ArrayList

    ''' <summary>
    ''' Both status flags start False whichever constructor is used.
    ''' </summary>
    Dim blnAllstatus As Boolean = False
    Dim blnEditStatus As Boolean = False
    Dim dbcsum As Double = 0
    Dim lstrProductIDOld As String = String.Empty

    Dim strViewDetails As String = SMCommon.g.ax(736422227)
    ''' <summary>
    ''' Created empty at construction, unlike dtbDetail, which remains Nothing until a table is
    ''' assigned to it.
    ''' </summary>
    Dim dtbProduct As New DataTable
    Dim blnFormatKey As Boolean = False
    Dim dtbDetail As DataTable
    Dim blnFormatQuantity As Boolean = False
    ''' <summary>
    ''' Left Nothing by the parameterless constructor. Only the constructor that takes an item
    ''' identifier sets it.
    ''' </summary>
    Dim sID As String
    Public strHistory As String = String.Empty

#Region "Constructors"
    ''' <summary>
    ''' Parameterless constructor, used when the form opens without a preselected item.
    ''' </summary>
    Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        'Close form when press Esc
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Performs the same setup as the parameterless constructor and additionally records the
    ''' caller's identifier.
    ''' </summary>
    Sub New(ByVal _itemID As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        'Close form when press Esc
        SMmodule.SMmodule.mCloseOnEscape(Me)

        ' Assigned after InitializeComponent, so the controls already exist once the identifier is
        ' known.
        Me.sID = _itemID
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A disposing value of False means the call comes from finalization, where other managed
        ' objects must not be touched. The container is released only on an explicit dispose, and
        ' only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
