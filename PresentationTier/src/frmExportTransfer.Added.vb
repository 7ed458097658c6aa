Imports SMmodule.SMmodule

''' <summary>
''' Names and helpers the compiled parts of frmExportTransfer call and do not declare: the names of
''' the form states, button icons and voucher statuses, two separators, the grid's column names, and
''' four small helpers of the detail grid and its info line.
''' </summary>
Partial Public Class frmExportTransfer
    ' The states mChangeStatusControl switches on are the states the buttons set (g.mcn*).
    Private Class ActionName
        Public Const CONS_STATE_VIEW_HISTORY As String = g.mcnView
        Public Const CONS_STATE_NEW As String = g.mcnAddNew
        Public Const CONS_STATE_UPDATE As String = g.mcnEdit
        Public Const CONS_STATE_OPEN_FORM As String = "OPEN_FORM"
    End Class

    ' Icon 1 or 2 of a button (mSetIconButton): 1 in view mode, 2 while a voucher is edited.
    Private Class CaptionIcons
        Public Const Delete As Integer = 1
        Public Const Escape As Integer = 1
        Public Const Cancel As Integer = 2
        Public Const Save As Integer = 2
    End Class

    ' Status of a voucher row: 1 current, 2 an earlier version, 0 deleted.
    Private Class TransactionStatus
        Public Const Deleted As Integer = 0
        Public Const Temp As Integer = 1
        Public Const Hidden As Integer = 2
    End Class

    Private Const ConGachCheo As String = "/"
    Private Const ConEnter As String = vbCrLf

    Private Const mStrColumnProductID As String = "colProductID"
    Private Const mStrColumnProductName As String = "colProductName"
    Private Const mStrColumnLocationFromID As String = "colFromStore"
    Private Const mStrColumnLocationToID As String = "colToStore"
    Private Const mStrColumnQuality As String = "colCode"
    Private Const mStrColumnQuantity As String = "colQuantity"
    Private Const mStrColProductID As String = "colproductid"
    Private Const mStrColProductName As String = "colproductname"
    Private Const mStrColLocationFrom As String = "colfromstore"

    ''' <summary>The sum of the lines' amounts, shown under the grid.</summary>
    Private Sub mSetTotalCell()
        Dim dblSum As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            dblSum += mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        lblSum_value.Text = mFormatNumber(dblSum, mIntDigit_Amount)
    End Sub

    Private Sub ShowInfo()
        lblInformation.Text = mStrDefaultInfo
    End Sub

    Private Sub LoadInfoIntoCurrentRow()
        If dgDetail.CurrentCell IsNot Nothing Then ShowProductInfo(dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name)
    End Sub

    Private Sub ResetCurrentRowIndexInGrid()
        dgDetail.CurrentCell = Nothing
    End Sub
End Class
