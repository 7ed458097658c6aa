' Declares the controls and per-instance state of a document-entry form: a header panel of text
' boxes, a detail tab holding a grid with text and numeric columns, navigation and action buttons,
' and context menus. Every control field is WithEvents and is built by InitializeComponent, which
' both constructors call first. The constructors then pass the built form to mCloseOnEscape, and
' the overload taking an id also stores it in mItemID. The remaining fields get their starting
' values from initializers, some read from SMmodule when the form is created.
Imports System.Drawing.Color
Imports SMmodule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose (disposing True) releases the designer container, and only if
        ' one was created; during finalization the managed container is not touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form disposal runs in every case, after the container, so the form's own
        ' resources are released whether or not components existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses elsewhere in the class can bind
    ''' to it; the fields are Nothing until InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPre As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents tabDetail As System.Windows.Forms.TabControl
    Friend WithEvents tabExportDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents panMaster As System.Windows.Forms.Panel
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblExportTransfer As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtReceiver As System.Windows.Forms.TextBox
    Friend WithEvents lblReceiver As System.Windows.Forms.Label
    Friend WithEvents lblSum_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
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
    Friend WithEvents btnEditCode As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid column fields: most are plain text columns, while quantity (twice), price and amount
    ''' use UserCtr numeric column types.
    ''' </summary>
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFromStore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colToStore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuItem_InsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button

#Region " var "
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so comparisons and concatenation work before
    ''' any product code is assigned.
    ''' </summary>
    Private mProduct_Code As String = ""

    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used; only the overload taking an id
    ''' assigns it.
    ''' </summary>
    Private mItemID As String
    Private mItemDetailID As String = String.Empty
    Private mRELATED_ITEM_ID As String = String.Empty
    ''' <summary>
    ''' mRate starts at 1 and mCurrency_ID at -1.
    ''' </summary>
    Dim mRate As Double = 1
    Dim mCurrency_ID As Integer = -1

    ' Variables krever for å få til søk.
    Private tGRID_NAME As String = Chr(40 + 696 - 659)
    ''' <summary>
    ''' Like tGRID_NAME, each of these is a one-character string from Chr over a fixed arithmetic
    ''' expression, computed once per instance when fields initialize.
    ''' </summary>
    Private tGRID_CODE As String = Chr(43 + 818 - 784)
    Private tGRID_DITEM_ID As String = Chr(55 + 932 - 875)
    Private tCS_DATE As String = Chr(96 + 536 - 632)
    Private tTEMPLATE_FILE As String = Chr(122 + 682 - 758)
    Private tREPORT_FILE As String = Chr(107 + 118 - 180)
    ''' <summary>
    ''' Both text fields start blank.
    ''' </summary>
    Private tTEXT_1 As String = ""
    Private tTEXT_2 As String = ""
    ''' <summary>
    ''' Field initializers run before the constructor body, so year and month are captured from
    ''' mDateWorking when the form is created; a later change to that working date does not reach a
    ''' form already open.
    ''' </summary>
    Dim mCurrentYear As Integer = SMmodule.SMmodule.mDateWorking.Year
    Dim mCurrentMonth As Integer = SMmodule.SMmodule.mDateWorking.Month
    ''' <summary>
    ''' Neither list is created here, so both are Nothing until assigned.
    ''' </summary>
    Private mArrayList1 As ArrayList
    Private mArrayList2 As ArrayList

    ' De vanlige variables
    Dim mBUS_DATE As String = Chr(70 + 511 - 570)
    ''' <summary>
    ''' Each form instance gets its own empty DataTable, with no columns defined at this point.
    ''' </summary>
    Private mItemDetailProductList As New DataTable
    ''' <summary>
    ''' Starts at 1, not 0.
    ''' </summary>
    Dim mItemProductIndex As Integer = 1
    ''' <summary>
    ''' A one-character Chr value, built the same way as the search fields above.
    ''' </summary>
    Dim mLastFunc As String = Chr(75 + 424 - 482)
    ''' <summary>
    ''' False for a freshly constructed form.
    ''' </summary>
    Dim mHasChanged As Boolean = False
    Public strHistory As String = String.Empty
#End Region

#Region " Constructors "
    ''' <summary>
    ''' InitializeComponent must run first because it creates the controls; mCloseOnEscape then
    ''' receives the fully built form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Same sequence as the parameterless constructor, followed by storing the caller's id.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        ' The id is only stored here; this constructor loads nothing with it.
        mItemID = _itemID
    End Sub
#End Region

End Class
