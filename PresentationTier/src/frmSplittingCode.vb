' Splits one product line into several coded rows in a grid, and accepts the split only when the
' rows add back up to the original quantity and amount. The caller passes the product, quantity,
' unit price and amount to the four-argument constructor. Load then shows those values and binds
' an editable detail table. Each edit recalculates the row and refreshes the running totals.
' Accepting checks those totals and, on success, sets strFlag to "SUCCESS", leaving the rows in
' tbReturn for the caller to read once the form closes.
Imports DataAccessTier
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Public Class frmSplittingCode
    Dim strProductID As String
    Dim dblQuantity As Double
    Dim dblUnitPrice As Double
    Dim dblAmount As Double
    ''' <summary>
    ''' The grid's data source, so rows typed in the grid are the rows the caller gets back.
    ''' </summary>
    Public tbReturn As DataTable
    ''' <summary>
    ''' Stays empty unless the sums match, so closing by Exit, Escape or the window leaves it empty.
    ''' </summary>
    Public strFlag As String = String.Empty
    ''' <summary>
    ''' Never assigned in this form; it is only passed on to the code-choice dialog.
    ''' </summary>
    Public datDate As DateTime
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' dblUnitPrice is never displayed, but it prices every row whose quantity is edited.
    ''' </summary>
    Public Sub New(ByVal _productID As String, ByVal _quantity As Double, ByVal _unitPrice As Double, ByVal _amount As Double)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call SMmodule.mCloseOnEscape(Me)
        strProductID = _productID
        dblQuantity = _quantity
        dblUnitPrice = _unitPrice
        dblAmount = _amount
    End Sub

    Private Sub frmSplittingCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProductID.Text = strProductID
        txtQuantity.Text = SMmodule.mFormatNumber(dblQuantity, SMmodule.mIntDigit_Quantity)
        txtAmount.Text = SMmodule.mFormatNumber(dblAmount, SMmodule.mIntDigit_Amount)
        tbReturn = ExportDetailBus.ListByExportID(String.Empty)
        ' Starts the grid with one editable row.
        tbReturn.Rows.Add(tbReturn.NewRow)
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = tbReturn
        dgDetail.Focus()
    End Sub

    Private Sub dgDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        Dim curRow As DataGridViewRow = dgDetail.CurrentRow
        ' When editing begins on the last row, a new row is appended so a blank row always stays
        ' at the bottom for the next split.
        If curRow.Index = dgDetail.RowCount - 1 Then
            tbReturn.Rows.Add(tbReturn.NewRow)
        End If
    End Sub

    Private Sub dgDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit
        Dim curRow As DataGridViewRow = dgDetail.CurrentRow
        Dim columnName As String = dgDetail.Columns(e.ColumnIndex).Name
        Select Case columnName.ToLower
            Case colQuantityForAmount.Name.ToLower
                Dim quantity As Double = SMmodule.mGetNumberDouble(curRow.Cells(colQuantityForAmount.Name).Value)
                ' Amount comes from the original unit price, e.g. price 2.5 and quantity 4 give
                ' 10, and the totals are refreshed right after.
                Dim amount As Double = quantity * dblUnitPrice
                curRow.Cells(colUnitPrice.Name).Value = SMmodule.mFormatNumber(dblUnitPrice, SMmodule.mIntDigit_Price)
                curRow.Cells(colAmount.Name).Value = SMmodule.mFormatNumber(amount, SMmodule.mIntDigit_Amount)
                Call btnAccept_Click()
            Case colAmount.Name.ToLower
                ' An amount typed directly is kept as entered, and only the totals are refreshed.
                Call btnAccept_Click()
            Case colCode.Name.ToLower
                ' Appending String.Empty turns a Nothing cell into text before it is upper-cased.
                curRow.Cells(colCode.Name).Value = (curRow.Cells(colCode.Name).Value & String.Empty).ToString.ToUpper
                Dim code As String = curRow.Cells(colCode.Name).Value & String.Empty
                If Not code.Trim = String.Empty Then
                    ' A blank code is left alone; a code unknown for this product is replaced by
                    ' whatever the choice dialog returns in retCode.
                    If Not GlobalBus.IsExistCode(strProductID, code) Then
                        Dim frm As New frmCodeChoice("SP_ExportDesc_GoodsCodeChoice", strProductID, code, datDate)
                        SMmodule.mShowFromDialog(frm)
                        code = frm.retCode
                        curRow.Cells(colCode.Name).Value = code
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' This parameterless overload only recomputes the totals; it sums every grid row, including
    ''' the trailing blank row.
    ''' </summary>
    Private Sub btnAccept_Click()
        Dim sumAmount As Double
        Dim sumQuantity As Double
        For Each row As DataGridViewRow In dgDetail.Rows
            sumQuantity += SMmodule.mGetNumberDouble(row.Cells(colQuantityForAmount.Name).Value)
            sumAmount += SMmodule.mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        txtSumQty.Text = SMmodule.mFormatNumber(sumQuantity, SMmodule.mIntDigit_Quantity)
        txtSumAmount.Text = SMmodule.mFormatNumber(sumAmount, SMmodule.mIntDigit_Amount)
    End Sub
    Private Function CheckSum() As Boolean
        ' The quantity check runs first, so a mismatch there is reported alone, e.g. original 10
        ' against rows of 4 and 5.
        If SMmodule.mGetNumberDouble(txtQuantity.Text) <> SMmodule.mGetNumberDouble(txtSumQty.Text) Then
            SMmodule.mShowMessage(String.Empty, String.Empty, "Sơ lượng của code gốc và code tách ra khác nhau", SMmodule.mStrCaptionMessage)
            Return False
        End If
        If SMmodule.mGetNumberDouble(txtAmount.Text) <> SMmodule.mGetNumberDouble(txtSumAmount.Text) Then
            SMmodule.mShowMessage(String.Empty, String.Empty, "Thành tiền của code gốc và tách ra khác nhau", SMmodule.mStrCaptionMessage)
            Return False
        End If
        Return True
    End Function

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If Not CheckSum() Then Exit Sub
        strFlag = "SUCCESS"
        Me.Close()
    End Sub

    Private Sub AcceptToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AcceptToolStripMenuItem.Click
        ' The menu item runs the same sum check as the Accept button.
        btnAccept_Click(sender, e)
    End Sub
End Class
