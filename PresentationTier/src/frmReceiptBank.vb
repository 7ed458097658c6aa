' Designer-side part of a Windows Forms class that declares the form's controls and its private
' state fields. Each field initializer runs first, then each constructor builds the controls with
' InitializeComponent and passes the form to mCloseOnEscape. Only the second constructor also
' stores the given ID in vReceiptID. The controls are declared WithEvents, so event handlers in
' the class can attach to them with Handles clauses. Dispose releases the designer's component
' container before handing off to the base form.
Imports System.Drawing
Imports EntityTier.BE
Imports SMmodule
Imports BussinessTier.BUSS
Imports VELRIVIA.Protect

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReceiptBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameterless constructor: vReceiptID has no initializer, so after this constructor it stays
    ''' Nothing.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' The string argument is stored only after the controls exist and mCloseOnEscape has run.
    ''' </summary>
    Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        ' Because this runs last, anything triggered during InitializeComponent or mCloseOnEscape
        ' still sees vReceiptID as Nothing.
        Me.vReceiptID = _itemID
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call, when owned managed resources may be
        ' released, and False on the finalizer path, where only the base cleanup below runs.
        If disposing Then
            ' The container can be Nothing when the designer created no components that need it,
            ' so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both branches, so its own handles are released whatever
        ' disposing is.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents lblReceiptBank As System.Windows.Forms.Label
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
    Friend WithEvents lblVoucherList As System.Windows.Forms.Label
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
    Friend WithEvents radOther As System.Windows.Forms.RadioButton
    Friend WithEvents radIncome As System.Windows.Forms.RadioButton
    Friend WithEvents radVendor As System.Windows.Forms.RadioButton
    Friend WithEvents radEmployee As System.Windows.Forms.RadioButton
    Friend WithEvents radCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents lblSum_value As System.Windows.Forms.Label
    Friend WithEvents txtBankID As UserCtr.ListTextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents radCashToBank As System.Windows.Forms.RadioButton
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblExportCbo As System.Windows.Forms.Label
    Friend WithEvents cboExport As System.Windows.Forms.ComboBox
    Friend WithEvents cboIncome As System.Windows.Forms.ComboBox

#Region " Properties "

    ''' <summary>
    ''' Holds the same text as strTitle below; the two are separate fields, so changing one does not
    ''' change the other.
    ''' </summary>
    Private vMenuName As String = "Giấy Đề Nghị Thanh Toán" 'Tên của Form
    Private vReceiptNumber As String = String.Empty
    ''' <summary>
    ''' No initializer, so it starts at 0, which is also a valid first row index.
    ''' </summary>
    Private vRowIndex As Integer

    Private vStoreID As String = String.Empty
    Private vObjectID As String = String.Empty

    ''' <summary>
    ''' All six object-type fields start as empty strings rather than Nothing.
    ''' </summary>
    Private vObjectType_Customer As String = String.Empty
    Private vObjectType_Employee As String = String.Empty
    Private vObjectType_Vendor As String = String.Empty
    Private vObjectType_Income As String = String.Empty
    Private vObjectType_Other As String = String.Empty
    Private vObjectType_CashToBank As String = String.Empty

    ''' <summary>
    ''' Both start as empty strings.
    ''' </summary>
    Private vCurrencyID As String = String.Empty
    Private vCollectTypeID As String = String.Empty

    ''' <summary>
    ''' Public, so code holding the form can read or overwrite it directly.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' year and month are copied from mDateWorking once, as the instance is created and before the
    ''' constructor body runs. As Int32 values, they do not follow later changes to mDateWorking.
    ''' For example, if mDateWorking is 15 March when the form opens, these become 2 and 3 only from
    ''' that date, and stay that way.
    ''' </summary>
    Public year As Int32 = mDateWorking.Year
    Public month As Int32 = mDateWorking.Month

    ''' <summary>
    ''' Same text as vMenuName.
    ''' </summary>
    Private strTitle As String = "Giấy Đề Nghị Thanh Toán"

    ''' <summary>
    ''' Two background colours: WhiteSmoke for colorActive and plain White for colorNoneActive.
    ''' </summary>
    Private colorActive As Drawing.Color = System.Drawing.Color.WhiteSmoke
    Private colorNoneActive As Drawing.Color = System.Drawing.Color.White

    ''' <summary>
    ''' Unlike the other string fields, this one defaults to Nothing. In VB, comparing it with =
    ''' String.Empty is True for both Nothing and "", while Is Nothing is True only for Nothing.
    ''' </summary>
    Private vReceiptID As String
    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Private isLoadCombox As Boolean = False
    Private isSearchVN As Boolean = False

#End Region
End Class
