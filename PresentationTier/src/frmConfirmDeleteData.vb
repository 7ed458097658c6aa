' Confirms a delete of data between two dates, running it only after the trimmed password matches
' mPass. A waiting form shared through mFrmWaiting shows while the check runs.
Imports SMmodule
Imports BussinessTier

Public Class frmConfirmDeleteData
    Private mItemId As String
    ''' <summary>
    ''' Field initializers take the month and year from mDateWorking when the form is constructed.
    ''' </summary>
    Dim mMonth As Integer = mDateWorking.Month
    Dim mYear As Integer = mDateWorking.Year
    Dim mFromDate As DateTime
    Dim mToDate As DateTime
    Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    Sub New(ByVal _itemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        mItemId = _itemID
    End Sub
    ''' <summary>
    ''' Only this constructor sets the date range that btnAccept_Click passes to DeleteData.
    ''' </summary>
    Sub New(ByVal _fromDate As DateTime, ByVal _toDate As DateTime)
        InitializeComponent()
        mCloseOnEscape(Me)
        mFromDate = _fromDate
        mToDate = _toDate
    End Sub
    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' The waiting form is created once, then reused on later clicks.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the check and delete run.
            Application.DoEvents()
            If txtPass.Text.Trim <> mPass Then
                MsgBox("Key in mistake, Please check again.", MsgBoxStyle.Exclamation, Application.CompanyName)
                ' A wrong password keeps the dialog open for another try.
                txtPass.Focus()
            Else
                Call GlobalBus.DeleteData(mFromDate, mToDate)
                Me.Close()
                Application.DoEvents()
            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            ' Hides the waiting form after success, failure or a wrong password.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmConfirmDeleteData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
    End Sub
End Class
