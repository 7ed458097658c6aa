Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmReceipt: its constructor (Command opens it with the menu item) and Dispose, the
''' declarations of the controls its designer part builds, the names the code reads (modes, receipt
''' types, the export type of a sale, the setting that puts the store's sign in the number), and
''' the two steps its load calls: the working month and the month's receipts with the form made
''' ready for a new one.
''' </summary>
Partial Public Class frmReceipt
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1, Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1, Label2, Label4, Label5, Label6, Label7, Label8, Label9, Label11, Label13, Label14, Label15, lblCloseAmount,
        lblHistoryAmount, Panel3, Panel4, Panel5, Panel6, txtProject As System.Windows.Forms.Label
    Friend WithEvents GroupBox1, GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMonthYear, dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCustomerID As SMControl.MaskTextBox
    Friend WithEvents txtAmount As SMControl.NumberTextBox
    Friend WithEvents txtNumber, txtObjectName, txtObjectAddress, txtDescription, txtDoccument As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd, btnSave, btnDelete, btnPrint, btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstInformation As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1, ColumnHeader2, ColumnHeader3, ColumnHeader4, ColumnHeader7, ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewToolStripMenuItem, SaveCIQToolStripMenuItem, DeleteToolStripMenuItem, PrintToolStripMenuItem,
        HistoryOfMobileToolStripMenuItem, HistoryOfFEeToolStripMenuItem, FindToolStripMenuItem, ReourmeToolStripMenuItem,
        PrintQRCodeToolStripMenuItem, SaveToolStripMenuItem, UnDoToolStripMenuItem, PrintPreviewToolStripMenuItem,
        DeleteMobiToolStripMenuItem, F4ToolStripMenuItem, F8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public strHistory As String = String.Empty
    Private mFirstLoad As Boolean
    ' The menu item the form was opened with, whose rights mSetButtonContainerEnableChanged reads.
    Private mblnEnable As String

    Private Enum DatabaseMode
        Browse
        Update
        Insert
    End Enum

    ' ReceiptType: 1 customer, 2 employee, 3 vendor, 4 other income, 5 capital.
    Private Enum InputType
        Type1 = 1
        Type2
        Type3
        Type4
        Type5
    End Enum

    ' The export type of a sale (ExportTypeBus), the one receipts are taken against.
    Private Enum ExportType
        IkeaExport = 1
    End Enum

    ' Config key whose value SelectStore puts the store's sign in the receipt number.
    Private Class SystemConfig
        Public Const TextBeforeCode As String = "ReceiptSign"
    End Class

    Private Enum TextBeforeCode
        SelectStore
    End Enum

    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        mblnEnable = _itemID
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>The working month (mDateWorking), as the other voucher forms take it.</summary>
    Private Sub mLoadMonthYear()
        month = mDateWorking.Month
        year = mDateWorking.Year
    End Sub

    ''' <summary>The month's receipts in the list, then the form ready for a new receipt.</summary>
    Private Sub LoadInfoToControl()
        LoadDataToList(month, year, String.Empty)
        frmReceipt_Load(Me, EventArgs.Empty)
    End Sub
End Class
