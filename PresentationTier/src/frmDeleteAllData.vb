' Asks for a password and, only when it matches the stored one, deletes all data through
' GlobalBus.DeleteAllData while a shared waiting form is shown. Both constructors take the month
' and year from mDateWorking before building the controls, and the second also keeps an item ID.
Imports System.Windows.Forms
Imports SMmodule
Imports BussinessTier

Public Class frmDeleteAllData

    Dim m_EntityID As String
    Dim m_Month As Integer
    Dim m_Year As Integer

    Public Sub New()
        Me.m_Month = mDateWorking.Month
        Me.m_Year = mDateWorking.Year
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _itemID As String)
        Me.m_Month = mDateWorking.Month
        Me.m_Year = mDateWorking.Year
        InitializeComponent()
        mCloseOnEscape(Me)
        m_EntityID = _itemID
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' The waiting form is shared and created on first use; the Finally block hides it on
            ' every exit, including the wrong-password return.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the blocking delete starts.
            Application.DoEvents()
            ' The typed password is trimmed before comparison, so leading or trailing spaces never
            ' cause a mismatch.
            If Me.txtPass.Text.Trim() <> mPass Then
                MsgBox(My.Resources.MsgBox_PassInvalid, MsgBoxStyle.Exclamation, Application.CompanyName)
                Me.txtPass.Focus()
                Return
            End If
            ' The dialog closes only after the delete returns; if it throws, the dialog stays
            ' open.
            GlobalBus.DeleteAllData()
            Me.Close()
            Application.DoEvents()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmDeleteAllData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call mFillTitleControl(Me, mStrLang)
    End Sub

End Class
