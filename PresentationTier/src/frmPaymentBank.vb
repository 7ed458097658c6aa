' Declares the fields and constructors of a Windows Forms screen for entering bank payments. The
' screen has a date, a number, a document and a description. It picks a counterparty by radio
' buttons and shows its ID, name and address, along with a bank and an amount. A list view shows
' entries with ID, number, date, name, description, amount and apportion-status columns, and
' buttons and context-menu items are declared for add, edit, delete, print and navigation. Label
' texts come from language resources, and year and month are copied from mDateWorking once for
' each instance. Both constructors build the controls before handing the form to mCloseOnEscape.
Imports SMmodule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPaymentBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the non-control components that the designer creates, so that Dispose can release them
    ''' together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False when the call comes from finalization, and then managed components
        ' must not be touched, so they are released only on an explicit Dispose.
        If disposing Then
            ' The container stays Nothing when the designer added no components that need it, so
            ' the check prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own window resources are released even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls, and assigning a new
    ''' instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents lblPaymentBank As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtDoccument As System.Windows.Forms.TextBox
    Friend WithEvents lblDoccument As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtObjectAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblFullName As System.Windows.Forms.Label
    Friend WithEvents txtAmount As UserCtr.NumBerTextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblList As System.Windows.Forms.Label
    Friend WithEvents lsv As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpThang As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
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
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents cboExpense As System.Windows.Forms.ComboBox
    Friend WithEvents lblExpenseItem As System.Windows.Forms.Label
    Friend WithEvents radExpense As System.Windows.Forms.RadioButton
    Friend WithEvents radVendor As System.Windows.Forms.RadioButton
    Friend WithEvents lblSum_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents radOther As System.Windows.Forms.RadioButton
    Friend WithEvents radEmployee As System.Windows.Forms.RadioButton
    Friend WithEvents radCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents txtBankID As UserCtr.ListTextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents radBankToCash As System.Windows.Forms.RadioButton
    Friend WithEvents btnApportion As System.Windows.Forms.Button
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents colApportionStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents radContractor As System.Windows.Forms.RadioButton

#Region "Khai bao bien"
    ''' <summary>
    ''' Index
    ''' </summary>
    ''' <remarks></remarks>
    Private strIndex As String = My.Resources.ResourceLanguage.c_SymbolPayMentBank

    ''' <summary>
    ''' Public and empty by default, so other code can read or set it before or after the form is
    ''' shown.
    ''' </summary>
    Public strID As String = String.Empty

    ''' <summary>
    ''' Starts at zero because no initializer is given.
    ''' </summary>
    Private intCount As Integer

    ''' <summary>
    ''' Takes the same resource value as strIndex, but it is a separate field, so reassigning one
    ''' leaves the other unchanged.
    ''' </summary>
    Private strHisID As String = My.Resources.ResourceLanguage.c_SymbolPayMentBank

    ''' <summary>
    ''' Starts empty, unlike strHisID, which starts from a resource value.
    ''' </summary>
    Private strHistoryID As String = String.Empty

    Private strSmodule As String = My.Resources.ResourceLanguage.c_ModulePayMent

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private fields around it.
    ''' </summary>
    Dim strDocument As String = My.Resources.ResourceLanguage.c_Document
    Dim strDate As String = My.Resources.ResourceLanguage.c_Date

    ''' <summary>
    ''' These strings are read from the resource language file once, when the instance is created,
    ''' so they keep the language that was active at that moment.
    ''' </summary>
    Private strNumber As String = My.Resources.ResourceLanguage.c_Number
    Private strAdress As String = My.Resources.ResourceLanguage.c_Address
    Private strFullname As String = My.Resources.ResourceLanguage.c_FullName
    Private strAmount As String = My.Resources.ResourceLanguage.c_Amount
    Private strDescription As String = My.Resources.ResourceLanguage.c_Description

    ''' <summary>
    ''' Public and empty by default, readable by code outside the form.
    ''' </summary>
    Public strHistory As String = String.Empty

    Private status As Boolean = False
    ''' <summary>
    ''' Field initializers run once when each instance is built, so year and month keep that
    ''' moment's value of mDateWorking even if it changes later.
    ''' </summary>
    Public year As Integer = mDateWorking.Year
    Public month As Integer = mDateWorking.Month
    Private strFilePath As String = My.Resources.ResourceLanguage.PathE004
    ''' <summary>
    ''' WhiteSmoke and White are two close shades kept as a pair, one marked as the chosen color and
    ''' one as the not-chosen color.
    ''' </summary>
    Private colorChoice As Color = Color.WhiteSmoke
    Private colorNoChoice As Color = Color.White
    ''' <summary>
    ''' Set only by the overloaded constructor, so it stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private _ItemType As String ''Mã loai không sử dụng index cũ nữa
    ''' <summary>
    ''' Starts as False for every new instance.
    ''' </summary>
    Dim _isShowForm As Boolean = False
#End Region
#Region "New"
    ''' <remarks>New</remarks>
    Public Sub New()

        'Goi InitializeComponent() ket ket thuc
        InitializeComponent()

        'Cac khoi tao dat sau ham nay
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Follows the same steps as the parameterless constructor: InitializeComponent runs first so
    ''' the controls exist before mCloseOnEscape receives the form.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)

        'Goi InitializeComponent() ket ket thuc
        InitializeComponent()

        'Cac khoi tao dat sau ham nay
        mCloseOnEscape(Me)
        ' Assigned last, after the form is built, so the value is stored only once setup has
        ' finished.
        _ItemType = _itemID
    End Sub

#End Region
End Class
