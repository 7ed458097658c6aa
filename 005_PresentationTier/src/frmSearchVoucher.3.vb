Imports BussinessTier
Imports BussinessTier.ExportBus
Imports SMmodule.SMmodule
Imports SMcommon
Imports SMcommon.SMFileManagerSystem

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The grid's data source. Unfiltered searches replace it. Filtered searches clear it and
    ''' import the matching rows, so its columns decide which values those rows keep.
    ''' </summary>
    Dim mTable As DataTable
    ''' <summary>
    ''' Holds the full result before the saved filter is applied to it.
    ''' </summary>
    Dim mTableTemp As DataTable
    Dim mMenuID As Integer
    ''' <summary>
    ''' These are matched against cboSearchBy.SelectedValue. FORMCODE and FORMGENARALDESCRIPTION are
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
    Dim mFormType As Integer
    Dim mSearchType As Integer

    ''' <summary>
    ''' Fills the grid from the search inputs. A blank visible input lists every voucher. Otherwise
    ''' the search runs by the field picked in cboSearchBy. The saved query chosen in cboQuery, if
    ''' any, then narrows the rows.
    ''' </summary>
    Private Sub GetData()

        Dim drV As DataRow
        Dim drArr() As DataRow
        Dim mFind As String = String.Empty
        ' Index 0 means no saved query, so no extra filter.
        If cboQuery.SelectedIndex = 0 Then
            mFind = String.Empty
        Else
            ' Concatenating with an empty string turns a Nothing value into an empty string
            ' instead of failing.
            mFind = CStr(cboQuery.SelectedValue & String.Empty)
        End If
        Try
            Dim mSearchBy As String = CStr(cboSearchBy.SelectedValue & String.Empty)

            ' A blank visible input shows everything and returns early, so the Select Case below
            ' never sees empty search text. cboCode is checked first, then txtCode, then
            ' txtSearchID.
            If cboCode.Visible = True And cboCode.Text.Trim = String.Empty Then
                If mFind = String.Empty Then
                    mTable = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                Else
                    mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    ' The saved query is used as a DataTable.Select expression, so it must use
                    ' DataColumn expression syntax and existing column names.
                    drArr = mTableTemp.Select("" & mFind & "")

                    ' Clearing and importing reuse mTable, so it must already hold a table with
                    ' the result's columns.
                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                End If

                Return
            End If
            If txtCode.Visible = True And txtCode.Text.Trim = String.Empty Then
                If mFind = String.Empty Then
                    mTable = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                Else
                    mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    drArr = mTableTemp.Select("" & mFind & "")

                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                End If

                Return
            End If
            If txtSearchID.Visible = True And txtSearchID.Text.Trim = String.Empty Then
                If mFind = String.Empty Then
                    mTable = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                Else
                    mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                    drArr = mTableTemp.Select("" & mFind & "")

                    mTable.Clear()
                    For Each drV In drArr
                        mTable.ImportRow(drV)
                    Next
                    grdSearch.AutoGenerateColumns = False
                    grdSearch.DataSource = mTable
                End If

                Return
            End If

            ' Each case compares against a variable, so the first variable equal to mSearchBy
            ' wins. A value matching none leaves the grid as it was.
            Select Case mSearchBy
                Case FORMCODE
                    If mFind = String.Empty Then
                        mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                        mTable.Clear()
                        ' Doubling apostrophes keeps the text inside the string literal. For
                        ' example, AB'1 becomes 'AB''1'. The match is exact equality, not a
                        ' partial match.
                        drArr = mTableTemp.Select("" & FORMCODE & "='" & cboCode.Text.Trim.Replace("'", "''") & "'")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                        mTable.Clear()
                        ' The saved query is appended without brackets. AND binds tighter than OR,
                        ' so a query "a OR b" gives (code AND a) OR b.
                        drArr = mTableTemp.Select("" & FORMCODE & "='" & cboCode.Text.Trim.Replace("'", "''") & "' AND " & mFind & "")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If


                Case FORMDATE
                    ' Text that is not a date leaves the grid unchanged, with no message.
                    If IsDate(txtSearchID.Text) Then
                        If mFind = String.Empty Then
                            mTable = SearchByDate(mMenuID, mFormType, mSearchType, CDate(mGetDateSQL(txtSearchID.Text)), mUserID)
                            grdSearch.AutoGenerateColumns = False
                            grdSearch.DataSource = mTable
                        Else
                            mTableTemp = SearchByDate(mMenuID, mFormType, mSearchType, CDate(mGetDateSQL(txtSearchID.Text)), mUserID)
                            drArr = mTableTemp.Select("" & mFind & "")

                            mTable.Clear()
                            For Each drV In drArr
                                mTable.ImportRow(drV)
                            Next
                            grdSearch.AutoGenerateColumns = False
                            grdSearch.DataSource = mTable
                        End If


                    End If
                Case FORMOBJECTNAME
                    If mFind = String.Empty Then
                        mTable = SearchByObjectName(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchByObjectName(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If

                ' The general description is matched exactly in memory against the full result.
                ' The description cases below pass the text to their own search calls instead.
                Case FORMGENARALDESCRIPTION
                    If mFind = String.Empty Then
                        mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                        mTable.Clear()
                        drArr = mTableTemp.Select("" & FORMGENARALDESCRIPTION & "='" & cboCode.Text.Trim.Replace("'", "''") & "'")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchAll(mMenuID, mFormType, mSearchType, mUserID)
                        mTable.Clear()
                        drArr = mTableTemp.Select("" & FORMGENARALDESCRIPTION & "='" & cboCode.Text.Trim.Replace("'", "''") & "' AND " & mFind & "")

                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If
                Case FORMTOTALAMOUNT
                    If mFind = String.Empty Then
                        ' Amount searches read txtCode. Code, name and description searches read
                        ' cboCode.
                        mTable = SearchByTotalAmount(mMenuID, mFormType, mSearchType, mGetNumBerSQL(txtCode.Text.Trim), mUserID)
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchByTotalAmount(mMenuID, mFormType, mSearchType, mGetNumBerSQL(txtCode.Text.Trim), mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If
                Case FORMDETAILAMOUNT
                    If mFind = String.Empty Then
                        mTable = SearchByDetailAmount(mMenuID, mFormType, mSearchType, mGetNumBerSQL(txtCode.Text.Trim), mUserID)
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchByDetailAmount(mMenuID, mFormType, mSearchType, mGetNumBerSQL(txtCode.Text.Trim), mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If
                Case FORMDESCRIPTION
                    If mFind = String.Empty Then
                        mTable = SearchByDescription(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchByDescription(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If
                Case FORMDETAILDESCRIPTION
                    If mFind = String.Empty Then
                        mTable = SearchByDetailDescription(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    Else
                        mTableTemp = SearchByDetailDescription(mMenuID, mFormType, mSearchType, cboCode.Text.Trim, mUserID)
                        drArr = mTableTemp.Select("" & mFind & "")

                        mTable.Clear()
                        For Each drV In drArr
                            mTable.ImportRow(drV)
                        Next
                        grdSearch.AutoGenerateColumns = False
                        grdSearch.DataSource = mTable
                    End If
            End Select
        Catch ex As Exception
            ' Any failure is only reported. If it happens after mTable.Clear, the bound grid stays
            ' empty.
            mShowException(ex)
        End Try
    End Sub
End Class
