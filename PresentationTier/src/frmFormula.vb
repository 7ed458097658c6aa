' A small calculator dialog. Digits typed into txtFormula are chained by operator keys into a
' running total, while lblFormula shows the expression typed so far. Enter or Accept applies the
' pending operation, and Accept then stores the box value in dblResult and closes the form.
' mKeyPress hands operators to mCalculateRun and Enter to mCalculateFinish. State between keys
' lives in mOperand (running total), mOperator (pending operator) and mNumberPressed (an operator
' was the last key). Evaluation runs strictly left to right with no precedence, so 2+3*4 gives 20.
Imports SMmodule.SMmodule
Public Class frmFormula
    Dim mitemID As String
    ''' <summary>
    ''' Set only when Accept succeeds; it stays 0 if the form closes any other way.
    ''' </summary>
    Public dblResult As Double
    Dim mOperand As Double = 0
    Dim mOperator As String = String.Empty
    ''' <summary>
    ''' True right after an operator key, while the box still shows the running total.
    ''' </summary>
    Dim mNumberPressed As Boolean = False

    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        mitemID = _itemID
    End Sub

    Private Sub mKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula.KeyPress
        Try
            ' The first digit after an operator clears the box, so the shown total is replaced by
            ' the new operand rather than extended.
            If IsNumeric(e.KeyChar.ToString) Then
                If mNumberPressed Then
                    txtFormula.Text = String.Empty
                    mNumberPressed = False
                End If
                e.Handled = False
            ElseIf e.KeyChar = Chr(Keys.Back) Or e.KeyChar = mChrDecimal Then
                If mNumberPressed Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            ElseIf e.KeyChar = "*" Or e.KeyChar = "/" Or e.KeyChar = "+" Or e.KeyChar = "-" Then
                ' Marking the key handled keeps the operator character out of the box.
                Call mCalculateRun(txtFormula.Text, e.KeyChar)
                mNumberPressed = True
                e.Handled = True
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                ' Enter straight after an operator has no second operand yet, so it is ignored.
                If Not mNumberPressed Then
                    Call mCalculateFinish(txtFormula.Text)
                End If
                e.Handled = True
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub mTextChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormula.TextChanged
    End Sub
    ''' <summary>
    ''' The return value is always empty; the result goes to txtFormula and mOperand.
    ''' </summary>
    Private Function mCalculateFinish(ByVal sNum2 As String) As String
        ' With nothing pending or an empty box, the display is left untouched.
        If mOperator = String.Empty Or sNum2 = String.Empty Then
            Return String.Empty
        Else
            Select Case mOperator
                Case "+"
                    mOperand += CDbl(sNum2)
                    txtFormula.Text = mOperand
                    txtFormula.SelectionStart = txtFormula.Text.Length

                    lblFormula.Text = String.Empty
                Case "-"
                    mOperand = mOperand - CDbl(sNum2)
                    txtFormula.Text = mOperand
                    txtFormula.SelectionStart = txtFormula.Text.Length
                    lblFormula.Text = String.Empty
                Case "*"
                    mOperand = mOperand * CDbl(sNum2)
                    txtFormula.Text = mOperand
                    txtFormula.SelectionStart = txtFormula.Text.Length
                    lblFormula.Text = String.Empty
                Case "/"
                    ' Returns before clearing mOperator, which mClick uses to keep the form open.
                    If CDbl(sNum2) = 0 Then
                        mShowMessage(String.Empty, String.Empty, "Number cannot be divided by zero.", mStrCaptionMessage)
                        Return String.Empty
                    End If
                    mOperand = mOperand / CDbl(sNum2)
                    txtFormula.Text = mOperand
                    txtFormula.SelectionStart = txtFormula.Text.Length
                    lblFormula.Text = String.Empty
            End Select
        End If
        ' Cleared so a second Enter does not apply the operation again.
        mOperator = String.Empty
        Return String.Empty

    End Function
    Private Function mCalculateRun(ByVal strVal As String, ByVal key As String) As String
        Dim result As String = "Not Implement"

        Dim strNum1 As String = strVal
        ' An operator pressed on an empty box, such as a leading "+", is ignored.
        If strNum1 = String.Empty Then
            Return String.Empty
        End If
        ' First operator: the box value becomes the total and is added to the label, e.g. "12+".
        If mOperator = String.Empty Then
            mOperator = key
            mOperand = CDbl(strNum1)
            lblFormula.Text = lblFormula.Text & strVal & key
        Else
            ' A second operator in a row only swaps the last label character, e.g. "12+" then "*"
            ' gives "12*", and the total is unchanged.
            If mNumberPressed = True Then
                mOperator = key
                lblFormula.Text = lblFormula.Text.Substring(0, lblFormula.Text.Length - 1) & key
            Else


                ' Otherwise the pending operator is applied first, e.g. total 12, pending "-", box
                ' 5, key "*" gives total 7, box "7" and label "12-5*".
                Select Case mOperator
                    Case "+"
                        mOperand += CDbl(strNum1)
                        mOperator = key

                        txtFormula.Text = mOperand
                        txtFormula.SelectionStart = txtFormula.Text.Length
                        lblFormula.Text = lblFormula.Text & strVal & key

                    Case "-"
                        mOperand -= CDbl(strNum1)
                        mOperator = key
                        txtFormula.Text = mOperand
                        txtFormula.SelectionStart = txtFormula.Text.Length
                        lblFormula.Text = lblFormula.Text & strVal & key

                    Case "*"

                        mOperand *= CDbl(strNum1)
                        mOperator = key
                        txtFormula.Text = mOperand
                        txtFormula.SelectionStart = txtFormula.Text.Length
                        lblFormula.Text = lblFormula.Text & strVal & key

                    Case "/"
                        If CDbl(strNum1) = 0 Then
                            mShowMessage(String.Empty, String.Empty, "Number cannot be divided by zero.", mStrCaptionMessage)
                            Return String.Empty
                        End If
                        mOperand /= CDbl(strNum1)
                        mOperator = key
                        txtFormula.Text = mOperand
                        txtFormula.SelectionStart = txtFormula.Text.Length
                        lblFormula.Text = lblFormula.Text & strVal & key
                End Select
            End If

        End If
        Return result

    End Function

    Private Sub mClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            If txtFormula.Text.Trim = String.Empty Then
                Call mShowMessage(String.Empty, String.Empty, "Invalid Formula Input !!!", mStrCaptionMessage)
                txtFormula.Focus()
                Exit Sub
            End If
            ' Computed totals count too, so a result such as 1/3 shown with many digits fails this
            ' check.
            If txtFormula.Text.Trim.Length > 10 Then
                Call mShowMessage(String.Empty, String.Empty, "You have exceeded the max amount to input", mStrCaptionMessage)
                txtFormula.Focus()
                Exit Sub
            End If

            ' If the last key was an operator, the shown total is accepted and the pending
            ' operator is dropped.
            If Not mNumberPressed Then
                Call mCalculateFinish(txtFormula.Text)
                If mOperator <> String.Empty Then
                    txtFormula.Focus()
                    Exit Sub
                End If
            End If
            ' Text converts implicitly to Double; a failed conversion is reported by the Catch
            ' below.
            dblResult = txtFormula.Text
            Me.Close()
        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub

    Private Sub mClickExit(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Resets both displays and all three state fields; double-clicking the label triggers it.
    ''' </summary>
    Private Sub mClear()
        lblFormula.Text = String.Empty
        txtFormula.Text = String.Empty
        mOperand = 0
        mOperator = String.Empty
        mNumberPressed = False
    End Sub

    Private Sub mDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFormula.DoubleClick
        mClear()
    End Sub

    Private Sub mLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the control captions for the current language before focusing the input box.
        Call mFillTitleControl(Me, mStrLang)
        txtFormula.Focus()
    End Sub
End Class
