' Builds the fields of a Windows Forms voucher search form and creates, configures and disposes
' it. The fields hold the designer-generated controls: a result grid with a link column and a
' check-box column, text, amount and date search boxes, month, year, store and delivery-status
' combo boxes, and a shortcut context menu. They also hold the search state the form keeps.
' Caption strings are read once per instance by field initializers, which run before any
' constructor body. Each of the four constructors creates the controls, calls mCloseOnEscape, and
' then stores only the values it was given, so the other fields keep their defaults. Dispose
' releases the component container and then hands off to the base form.
Imports System.Resources
Imports SMmodule.SMmodule
Imports DataAccessTier.clsDB
Imports SMcommon.SMcom
Imports System.Data.SqlClient
Imports EntityTier
Imports BussinessTier.clsReportBL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSearchVoucher : Inherits System.Windows.Forms.Form
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblSearchVoucher As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dgResult As UserCtr.DataGridView
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtSearchAmount As UserCtr.NumBerTextBox
    Friend WithEvents txtSearchDate As UserCtr.DateTextBox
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
    Friend WithEvents chkSearchForAddCode As System.Windows.Forms.CheckBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblDeliveryStatus As System.Windows.Forms.Label
    Friend WithEvents cboDeliveryStatus As System.Windows.Forms.ComboBox
    Friend WithEvents colOtherTransID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpdateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChoice As System.Windows.Forms.DataGridViewCheckBoxColumn
#Region "Declarations"
    ''' <summary>
    ''' Public and starts as String.Empty, so a caller reading it gets an empty string until the
    ''' form assigns it.
    ''' </summary>
    Public retID As String = String.Empty
    Private vTransTypeID As Integer
    Private vTable As DataTable
    Private vTable1 As DataTable
    Private vTableName As String = String.Empty
    Private vVoucherType As Integer
    ''' <summary>
    ''' These initializers call the imported functions once per instance, when the object is created
    ''' and before InitializeComponent runs, so each string is captured at construction unless
    ''' reassigned later.
    ''' </summary>
    Private sTableTitle As String = fTableTitle()

    Private sSearch As String = fSearch()
    Private sSearchForAddCode As String = fSearchForAddCode()
    Private sAmount As String = fAmount()
    Private sSearchDate As String = fSearchDate()

    Private vTableSearchTitle As String = fTableSearchTitle()
    Private vTableAmountTitle As String = fTableAmountTitle()
    Private vTableSearchDateTitle As String = fTableSearchTitle()
    Private blnSearchForAddCode As Boolean = False
    Private blnAllCtrl As Boolean = False
    Private blnAllShift As Boolean = False

    ''' <summary>
    ''' Both default to the month and year of mDateWorking at the moment the form is created; only
    ''' the four-argument constructor replaces them.
    ''' </summary>
    Private intMonth As Integer = mDateWorking.Month
    Private intYear As Integer = mDateWorking.Year
    Private blnIsLoad As Boolean = False
    Private blnIsCellClick As Boolean = False
    Private RowColor As Color

    Private ItemNo As String = String.Empty
#End Region
#Region "Constructors"
    ''' <summary>
    ''' Leaves vTransTypeID and vVoucherType at 0 and vTableName empty, with month and year from
    ''' mDateWorking.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Called after InitializeComponent in every constructor, so it acts on a form whose
        ' controls already exist.
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Sets only the transaction type; the table name stays empty and the voucher type stays 0.
    ''' </summary>
    Public Sub New(ByVal TransTypeID As Integer)
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call only.
        vTransTypeID = TransTypeID
    End Sub
    ''' <summary>
    ''' Sets the table name and voucher type while vTransTypeID stays 0 and month and year keep
    ''' their mDateWorking defaults.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer)
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call only.
        vTableName = table
        vVoucherType = voucherType
    End Sub
    ''' <summary>
    ''' Same as the two-value constructor but also overrides the period, for example passing _month
    ''' 3 gives intMonth 3 whatever month mDateWorking holds.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer, ByVal _month As Integer, ByVal _year As Integer)
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call only.
        vTableName = table
        vVoucherType = voucherType
        intMonth = _month
        intYear = _year
    End Sub
#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is checked because it can be Nothing, and it is disposed only on an explicit
        ' Dispose (disposing True); when disposing is False only the base cleanup below runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, whatever the branch above did, so the base form releases its own window
        ' and resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
