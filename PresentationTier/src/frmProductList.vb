' Declares a Windows Forms form: a list view with ID, name, category, unit, buy-price and two
' sale-price columns; search and filter controls; a group of detail text boxes; action buttons;
' and a context menu of shortcut items. When a form is constructed, the field initializers run
' first. They fill the private strings through GetString calls and capture the working year. Each
' constructor then runs InitializeComponent and mCloseOnEscape, and the second constructor also
' keeps an item ID. Dispose releases the component container before handing off to the base form.
Imports SMmodule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, which means an explicit Dispose
        ' call rather than finalization. The Nothing check is needed because components holds
        ' Nothing until something assigns it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not there is a container, so the base Form still disposes its handle and
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field re-wires any Handles clauses when a new control is assigned to it. The
    ''' fields stay Nothing until InitializeComponent sets them, so no code may touch them before
    ''' that call.
    ''' </summary>
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblProductList As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents grpDetailInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtOtherName As System.Windows.Forms.TextBox
    Friend WithEvents lblOtherName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lsvProductList As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyPrice As UserCtr.NumBerTextBox
    Friend WithEvents txtSalePrice As UserCtr.NumBerTextBox
    Friend WithEvents lblSalePrice1 As System.Windows.Forms.Label
    Friend WithEvents txtSpec As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyPrice As System.Windows.Forms.Label
    Friend WithEvents lblSpec As System.Windows.Forms.Label
    Friend WithEvents txtTaxRate As UserCtr.NumBerTextBox
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents txtMinQuantity As UserCtr.NumBerTextBox
    Friend WithEvents txtMaxQuantity As UserCtr.NumBerTextBox
    Friend WithEvents lblMinQuantity As System.Windows.Forms.Label
    Friend WithEvents lblMaxQuantity As System.Windows.Forms.Label
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cboCategoriesFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblProductList__ As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtUnit As UserCtr.ListTextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lblUnit1_value As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblEquals As System.Windows.Forms.Label
    Friend WithEvents lblUnit2_value As System.Windows.Forms.Label
    Friend WithEvents txtQuantityRate As UserCtr.NumBerTextBox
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
    Friend WithEvents txtProfitRate As UserCtr.NumBerTextBox
    Friend WithEvents lblProfitRate As System.Windows.Forms.Label
    Friend WithEvents chk As System.Windows.Forms.CheckBox
    Friend WithEvents txtSalePrice2 As UserCtr.NumBerTextBox
    Friend WithEvents lblSalePrice2 As System.Windows.Forms.Label
    Friend WithEvents lblUnit2 As System.Windows.Forms.Label
    Friend WithEvents lblUnit1 As System.Windows.Forms.Label
    Friend WithEvents btnExportExcel As System.Windows.Forms.Button
    Friend WithEvents btnImportExcel As System.Windows.Forms.Button
    Friend WithEvents colCate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnit As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBuyPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSalePrice1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSalePrice2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label

#Region "Khai bao bien"
    ' Danh sach tran thai cac nut:
    Private _idOK As String = GetString(736423642)
    ''' <summary>
    ''' Unlike its neighbours, this string is set directly to an empty string rather than being
    ''' fetched through GetString.
    ''' </summary>
    Private _idnothing As String = String.Empty
    ' Bien cuc bo - Chuoi Cu phap:
    Private _mName As String = GetString(736374332)
    ''' <summary>
    ''' Holds 0 until something assigns it, since no initializer is given.
    ''' </summary>
    Private _sID As Integer
    Private _idFlag As String = GetString(736423617)
    Private _idCateFlag As String = GetString(736423600)
    ' Bien cuc bo - Tu dung chung:
    Private _idID As String = GetString(736423596)
    Private _idName As String = GetString(736423579)
    ''' <summary>
    ''' Each of these strings is fetched once per form instance, at construction. Turning the
    ''' numeric key into text is left entirely to GetString.
    ''' </summary>
    Private _idAll As String = GetString(736423575)
    Private _idChange As String = GetString(736423556)
    Private _idDelete As String = GetString(736422256)
    Private _idAdd As String = GetString(736422245)
    ''' <summary>
    ''' _colorREF and _colorNON start as WhiteSmoke and White respectively for every new instance.
    ''' </summary>
    Private _colorREF As Color = Color.WhiteSmoke
    Private _colorNON As Color = Color.White
    ''' <summary>
    ''' A fresh, empty ArrayList is created for each form instance, so lists are never shared
    ''' between two open forms.
    ''' </summary>
    Private _list As New ArrayList
    ''' <summary>
    ''' _isSave and _isCancel both start False for every new instance.
    ''' </summary>
    Private _isSave As Boolean = False
    Private _isCancel As Boolean = False
    ''' <summary>
    ''' Read once while the form is being constructed. Because the Integer year is copied into this
    ''' field, it does not follow later changes to mDateWorking.
    ''' </summary>
    Private yearDateWorking As Integer = mDateWorking.Year
    ''' <summary>
    ''' Starts False on every construction, like the other flags above.
    ''' </summary>
    Private _isImportExcelClick As Boolean = False
#End Region

#Region "Khoi tao"
    ' Khoi tao Form: frmProductList
    Public Sub New()
        ' Phuong thuc khoi dong cua Form:
        InitializeComponent()
        ' Receives the form only after InitializeComponent has created its controls.
        mCloseOnEscape(Me)
    End Sub

    ' Khoi tao Form voi gia tri mac Dinh
    Private itemID As String
    ''' <summary>
    ''' Performs the same setup as the parameterless constructor and also keeps the given ID. The
    ''' field initializers have already run by the time this body starts.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' Khoi nhan du lieu:
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Assigned after setup, so itemID remains Nothing for forms built with the parameterless
        ' constructor.
        itemID = _itemID
    End Sub

#End Region

End Class
