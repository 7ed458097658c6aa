' A Windows form for choosing a year and marking each of its months as closed or open. On load it
' applies form rights and captions, fills the year combo, then fills the month grid for the
' selected year. The bolCbo flag keeps the grid from loading while the combo is still being
' filled. A year with no stored rows is first seeded with twelve open months. The close and open
' buttons save every ticked row with the matching status and then reload the grid.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Public Class frmCloseBook
#Region "Page load"
    Dim bolCbo As Boolean = False
    ''' <summary>
    ''' Starts as the year of mDateWorking and is the year selected once the combo is filled. The
    ''' string constructor stores its argument in _itemName, not here.
    ''' </summary>
    Dim _itemID As Integer = mDateWorking.Year
    Dim _itemName As String

    Public Sub New()
        MyBase.New()

        ' Required by the Windows Form Designer
        InitializeComponent()

        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mCloseOnEscape(Me)

        ' The parameter shadows the field _itemID, so the text lands in _itemName and is later
        ' passed to mSetRightForm.
        Me._itemName = _itemID
    End Sub

    Private Sub Load_InitForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mSetRightForm(Me, _itemName)

            mFillTitleControl(Me, mStrLang)
            LoadComboYear()
            LoadDataGridView()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Load command"
    Private Sub LoadComboYear()
        Dim listYear As ArrayList
        Dim entObj As ObjectForComboBox
        Dim I As Integer = 2009

        Try
            ' While this is False, LoadDataGridView exits at once, so selection changes raised
            ' during filling do not query the data.
            bolCbo = False
            listYear = New ArrayList()
            For I = mIntStartYearReport To mIntEndYearReport
                entObj = New ObjectForComboBox(I.ToString(), I.ToString(), I.ToString())
                listYear.Add(entObj)
            Next
            mLoadComboBox(Me.cboYear, listYear, "ValueMember", "TextVN", "TextEN")

            ' The flag is set before choosing the default year, so the change that selection
            ' raises can load the grid.
            bolCbo = True
            Me.cboYear.SelectedValue = _itemID.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub LoadDataGridView()
        Dim _item As Integer
        Dim dtb As DataTable

        Try
            If Not bolCbo Then
                Exit Sub
            End If
            ' With no year selected there is nothing to list, so the grid is left as it is.
            If Me.cboYear.SelectedValue Is Nothing Then
                Exit Sub
            End If
            _item = CInt(Me.cboYear.SelectedValue)

            dtb = CloseBookBus.ListByYear(_item)
            ' When a year has no rows, months 1 to 12 are saved with Status False and the list is
            ' read again. After that, any viewed year has twelve rows.
            If dtb.Rows.Count > 0 Then
                Me.dgDetail.AutoGenerateColumns = False
                Me.dgDetail.DataSource = dtb
            Else
                For i As Integer = 1 To 12
                    Dim ent As New CloseBookEntity()
                    ent.Month = i
                    ent.Year = _item
                    ent.Status = False
                    CloseBookBus.Save(ent)
                Next
                dtb = CloseBookBus.ListByYear(_item)
                Me.dgDetail.AutoGenerateColumns = False
                Me.dgDetail.DataSource = dtb
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

#End Region

#Region " Delete interface"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Insert command"

    Private Sub btnCloseBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseBook.Click
        ' Saving first and reloading afterwards makes the grid show the statuses just written.
        btnCloseBook_Click()
        LoadDataGridView()
    End Sub

    Private Sub btnCloseBook_Click()
        Dim itemYear As Integer
        Dim _row As DataGridViewRow

        Try
            itemYear = CInt(Me.cboYear.SelectedValue)
            For Each _row In dgDetail.Rows
                ' Only rows whose select cell is True are saved. The year comes from the combo,
                ' not from the row.
                If _row.Cells(colSelect.Name).Value = True Then
                    Dim entCont As New CloseBookEntity()
                    entCont.Month = _row.Cells(colMonth.Name).Value
                    entCont.Year = itemYear
                    entCont.Status = True
                    CloseBookBus.Save(entCont)
                End If

            Next
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region "Update command"

    Private Sub btnOpenBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenBook.Click
        btnOpenBook_Click()
        LoadDataGridView()
    End Sub

    Private Sub btnOpenBook_Click()
        Dim itemYear As Integer
        Dim _row As DataGridViewRow
        Dim entCont As CloseBookEntity

        Try
            itemYear = CInt(Me.cboYear.SelectedValue)
            For Each _row In dgDetail.Rows
                If _row.Cells(colSelect.Name).Value = True Then
                    entCont = New CloseBookEntity()
                    entCont.Month = _row.Cells(colMonth.Name).Value
                    entCont.Year = itemYear
                    ' False is the open status, the reverse of the True saved by the close button.
                    entCont.Status = False
                    CloseBookBus.Save(entCont)
                End If

            Next
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

    Private Sub cboYear_Temp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        ' Changing the year reloads the grid for that year. A year that has no rows yet gets its
        ' twelve months seeded on the way.
        LoadDataGridView()
    End Sub
End Class
