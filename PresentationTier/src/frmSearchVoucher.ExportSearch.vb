' Loads vouchers into dgResult for the current vVoucherType, intMonth, intYear and mUserID, using
' whichever search box is visible and the field picked in cboSearch. GetData first reads an
' optional row filter from cboDeliveryStatus. It then either lists everything, when the visible
' input is blank, or runs the search that matches the picked field. Code and general-description
' searches fetch the full list and match it locally with DataTable.Select, while the other fields
' leave matching to their own business-tier search function. Whenever rows are filtered locally,
' they are copied into the shared mTable, which stays bound to the grid; otherwise mTable is
' replaced by the fetched table.
Imports BussinessTier
Imports BussinessTier.ExportBus
Imports SMmodule.SMmodule
Imports SMcommon
Imports SMcommon.SMFileManagerSystem

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Table bound to dgResult. Unfiltered searches replace it with the fetched table, but filtered
    ''' ones clear it and import the matching rows, so those paths need it to already hold a table
    ''' whose columns match the search results.
    ''' </summary>
    Dim mTable As DataTable
    ''' <summary>
    ''' Holds the fetched rows only long enough to run Select on them and is overwritten on every
    ''' filtered search.
    ''' </summary>
    Dim mTableTemp As DataTable
    ''' <summary>
    ''' These are matched against cboSearch.SelectedValue. FORMCODE and FORMGENARALDESCRIPTION are
    ''' also used as column names inside filter expressions.
    ''' </summary>
    Dim FORMCODE As String
    Dim FORMDATE As String
    Dim FORMOBJECTNAME As String
    Dim FORMGENARALDESCRIPTION As String
    Dim FORMTOTALAMOUNT As String
    Dim FORMDETAILAMOUNT As String
    Dim FORMDESCRIPTION As String
    Dim FORMDETAILDESCRIPTION As String

    ''' <summary>
    ''' Fills the grid from the search inputs. A blank visible input lists every voucher. Otherwise
    ''' the search runs by the field picked in cboSearch. The saved query chosen in cboDeliveryStatus, if
    ''' any, then narrows the rows.
    ''' </summary>
    Private Sub GetData()

        Dim drV As DataRow
        Dim drArr() As DataRow
        Dim mFind As String = String.Empty
        ' Index 0 means no delivery filter. Any other item's SelectedValue is used whole as a
        ' DataTable.Select filter expression.
        If cboDeliveryStatus.SelectedIndex = 0 Then
            mFind = String.Empty
        Else
            ' Appending String.Empty turns a Nothing value into an empty string, which then acts
            ' the same as choosing index 0.
            mFind = CStr(cboDeliveryStatus.SelectedValue & String.Empty)
        End If
        Try
            ' Compared against the FORM* field values in the Select Case below, so those fields
            ' must hold the same values the cboSearch items carry.
            Dim mSearchBy As String = CStr(cboSearch.SelectedValue & String.Empty)

            ' A blank visible input shows everything and returns early, so the Select Case below
            ' never sees empty search text. txtSearch is checked first, then txtSearchAmount, then
            ' txtSearchDate.
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                ' With no delivery filter, the fresh SearchAll table becomes mTable and the grid's
                ' source directly.
                If mFind = String.Empty Then
                    mTable = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    ' Column generation is switched off before binding so the grid keeps only its
                    ' designed columns, even when the fetched table carries more.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                Else
                    mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    ' Select runs before mTable.Clear here, so a malformed filter expression
                    ' throws while the grid still shows its old rows.
                    drArr = mTableTemp.Select("" & mFind & "")

                    ' Clearing mTable also empties the bound grid. ImportRow then copies each
                    ' matching row into it, so the same table object stays the DataSource.
                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                End If

                Return
            End If
            ' Reached only when txtSearch is hidden or holds text. The same blank-input rule is
            ' applied to the amount box.
            If txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                If mFind = String.Empty Then
                    mTable = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                Else
                    mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    drArr = mTableTemp.Select("" & mFind & "")

                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                End If

                Return
            End If
            ' The date box gets the same blank-input rule, checked last of the three.
            If txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                If mFind = String.Empty Then
                    mTable = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                Else
                    mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    drArr = mTableTemp.Select("" & mFind & "")

                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mTable
                End If

                Return
            End If

            ' Cases are tried in order and the first equal value wins. If none matches, nothing is
            ' rebound and the grid keeps its current rows.
            Select Case mSearchBy
                Case FORMCODE
                    If mFind = String.Empty Then
                        mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        ' Unlike the blank-input paths, mTable is cleared before Select, so an
                        ' invalid expression leaves the grid empty when the Catch runs.
                        mTable.Clear()
                        ' Exact match on the column named by FORMCODE's value, done locally on the
                        ' full list. Single quotes are doubled: text AB'1 becomes ='AB''1'.
                        ' Matching follows mTableTemp's CaseSensitive setting.
                        drArr = mTableTemp.Select("" & FORMCODE & "='" & txtSearch.Text.Trim.Replace("'", "''") & "'")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        mTable.Clear()
                        ' mFind follows AND without parentheses, so an OR inside it binds last.
                        ' With mFind A OR B, the rows kept are (code match AND A) OR B.
                        drArr = mTableTemp.Select("" & FORMCODE & "='" & txtSearch.Text.Trim.Replace("'", "''") & "' AND " & mFind & "")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If


                Case FORMDATE
                    ' Text that IsDate rejects skips the search entirely, leaving the grid
                    ' unchanged.
                    If IsDate(txtSearchDate.Text) Then
                        If mFind = String.Empty Then
                            ' The text passes through mGetDateSQL and then CDate before the search
                            ' runs within the same voucher type, month, year and user.
                            mTable = SearchByDate(vVoucherType, intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = mTable
                        Else
                            mTableTemp = SearchByDate(vVoucherType, intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                            drArr = mTableTemp.Select("" & mFind & "")

                            mTable.Clear()
                            For Each drV In drArr
                                mTable.ImportRow(drV)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = mTable
                        End If


                    End If
                Case FORMOBJECTNAME
                    If mFind = String.Empty Then
                        ' Matching is left to SearchByObjectName. The trimmed text is passed
                        ' without the quote doubling used by the local Select cases.
                        mTable = SearchByObjectName(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchByObjectName(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If

                Case FORMGENARALDESCRIPTION
                    If mFind = String.Empty Then
                        mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        mTable.Clear()
                        ' Same local exact match as the code case, on the column named by
                        ' FORMGENARALDESCRIPTION's value, with quotes doubled the same way.
                        drArr = mTableTemp.Select("" & FORMGENARALDESCRIPTION & "='" & txtSearch.Text.Trim.Replace("'", "''") & "'")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        mTable.Clear()
                        ' The delivery filter is again appended without parentheses, with the same
                        ' OR grouping as the code case.
                        drArr = mTableTemp.Select("" & FORMGENARALDESCRIPTION & "='" & txtSearch.Text.Trim.Replace("'", "''") & "' AND " & mFind & "")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If
                ' Both amount cases pass the trimmed amount text through mGetNumBerSQL. No
                ' validity check like the date case's IsDate is made here.
                Case FORMTOTALAMOUNT
                    If mFind = String.Empty Then
                        ' Amount searches read txtSearchAmount. Code, name and description searches read
                        ' txtSearch.
                        mTable = SearchByTotalAmount(vVoucherType, intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchByTotalAmount(vVoucherType, intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If
                ' Same flow as the total amount case, but matching is left to
                ' SearchByDetailAmount.
                Case FORMDETAILAMOUNT
                    If mFind = String.Empty Then
                        mTable = SearchByDetailAmount(vVoucherType, intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchByDetailAmount(vVoucherType, intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If
                Case FORMDESCRIPTION
                    If mFind = String.Empty Then
                        ' Description matching is left to SearchByDescription, which gets the
                        ' trimmed txtSearch text as typed.
                        mTable = SearchByDescription(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchByDescription(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If
                Case FORMDETAILDESCRIPTION
                    If mFind = String.Empty Then
                        ' Detail description matching is left to SearchByDetailDescription. The
                        ' delivery filter, if any, is then applied locally as in the other cases.
                        mTable = SearchByDetailDescription(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    Else
                        mTableTemp = SearchByDetailDescription(vVoucherType, intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mTable
                    End If
            End Select
        Catch ex As Exception
            ' Any failure in fetching, filtering or binding ends here, and the grid keeps whatever
            ' state it had reached.
            mShowException(ex)
        End Try
    End Sub
End Class
