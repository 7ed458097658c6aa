Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the compiled parts of frmQuotation call and do not declare; frmQuotation.RowTools, left out
''' of the build (see the README), held some of them.
''' </summary>
Partial Public Class frmQuotation
    ''' <summary>The form's states as frmQuotation.Loading and frmQuotation.Commands spell them.</summary>
    Private Class ENUM_STATE
        Public Const INSERT As String = "INSERT"
        Public Const EDIT As String = "EDIT"
        Public Const VIEW As String = "VIEW"
    End Class
    ''' <summary>Goes between a quotation's sign and number.</summary>
    Private Const TagDash As String = "-"

    ''' <summary>A date box frmQuotation.Loading clears for a new quotation (created hidden).</summary>
    Friend WithEvents dateCreated As UserCtr.DateTextBox

    Private Sub InitializeAddedControls()
        dateCreated = New UserCtr.DateTextBox With {.Visible = False}
        panMaster.Controls.Add(dateCreated)
    End Sub

    ''' <summary>The quotations of the month picked (dtpMonth); the last one is shown.</summary>
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        intMonth = dtpMonth.Value.Month
        intYear = dtpMonth.Value.Year
        mState = ENUM_STATE.VIEW
        arrQuotation = GetAllTotalMonthYear()
        indexItem = arrQuotation.Count - 1
        If indexItem >= 0 Then
            LoadInfo(CType(arrQuotation(indexItem), QuotationEntity).ID)
        Else
            tblData = QuotationDetailBus.ListByQuotationID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = tblData
        End If
        mDisablePanel(mState)
        mMovingButtonEnableChanged()
    End Sub

    ''' <summary>Fields read-only as in the view state (the list is empty or an entry was dropped).</summary>
    Private Sub SetDisableControl()
        mDisablePanel("DELETE")
    End Sub

    ''' <summary>Fields open for editing.</summary>
    Private Sub EnableEditControl()
        mDisablePanel(ENUM_STATE.EDIT)
    End Sub

    ''' <summary>An empty line at the end of the lines.</summary>
    Private Sub InitNewRow()
        tblData.Rows.Add(tblData.NewRow)
    End Sub

    ''' <summary>Removes the current line (not the last, empty one).</summary>
    Private Sub RemoveCurrentLine()
        If dgDetail.CurrentCell Is Nothing OrElse dgDetail.CurrentCell.RowIndex >= tblData.Rows.Count Then Exit Sub
        tblData.Rows.RemoveAt(dgDetail.CurrentCell.RowIndex)
        CalculateTotal()
    End Sub
End Class
