Imports SMmodule

Partial Public Class frmSearchVoucher
    Inherits Form

    ''' <summary>
    ''' Table bound to the grid. The type-filtered branches clear it and refill it, so it must
    ''' already exist with the result's columns before those branches run.
    ''' </summary>
    Dim dtbGetData As DataTable
    ''' <summary>
    ''' Unfiltered result of the last search, used only as the source for the in-memory
    ''' VoucherTypeID filter.
    ''' </summary>
    Dim dtbGetDataUse As DataTable

    ''' <summary>
    ''' Passed unchanged as the range bounds to every search call in TabIn.
    ''' </summary>

    'tim kiem theo so chung tu
    Private strVoucherNo As String
    'tim kiem theo ngay lap
    Private strVoucherDate As String
    'tim kiem theo nha cung cap
    Private strobjectname As String
    'tim kiem theo tong tien
    Private strtotamt As String
    'tim kiem theo tong tien detail
    Private strdtlamt As String
    'tim kiem theo noi dung
    Private strdescription As String
    'tim kiem theo ghi chu chi tiet
    Private strdtldescription As String

    ''' <summary>
    ''' Runs the search chosen in cboSearch within intMonth and intYear, optionally
    ''' narrows it to one voucher type, and binds the result to dgResult.
    ''' </summary>
    Private Sub TabIn()
        Dim dataRowList As DataRow()
        Dim dr As DataRow
        Dim strSearchVoucherTypeID As String
        Dim strSearchType As String
        Try
            strSearchVoucherTypeID = String.Empty
            ' Index 0 of the type combo means no type filter. Any other index filters on its
            ' SelectedValue.
            If cboDeliveryStatus.SelectedIndex = 0 Then
                strSearchVoucherTypeID = String.Empty
            Else
                ' Concatenating with String.Empty turns a Nothing SelectedValue into an empty
                ' string, which then behaves like no type filter.
                strSearchVoucherTypeID = cboDeliveryStatus.SelectedValue & String.Empty
            End If

            ' Same conversion here: a Nothing SelectedValue gives an empty search type.
            strSearchType = cboSearch.SelectedValue & String.Empty

            ' The three input boxes are checked in this order. The first one that is visible with
            ' blank text lists every voucher in the date range, whatever search type is chosen.
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                If strSearchVoucherTypeID = String.Empty Then
                    'sua chuan SQLINJECTION

                    dtbGetData = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)

                    ' Set before DataSource so the grid does not add a column for every field in
                    ' the table and shows only its designed columns.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                Else
                    dtbGetDataUse = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)
                    ' The type filter is applied in memory after fetching every voucher in the
                    ' range, so the server call is the same with or without a type.
                    dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")
                    '1.Clear gia tri cua dtb can su dung
                    dtbGetData.Clear()

                    '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                    For Each dr In dataRowList
                        ' ImportRow copies values by column name, and columns missing from
                        ' dtbGetData are dropped. The grid stays bound to the same table instance.
                        dtbGetData.ImportRow(dr)
                    Next

                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                End If
            ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                If strSearchVoucherTypeID = String.Empty Then
                    'sua chuan SQLINJECTION

                    dtbGetData = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)

                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                Else
                    dtbGetDataUse = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)
                    dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")
                    '1.Clear gia tri cua dtb can su dung
                    dtbGetData.Clear()

                    '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                    For Each dr In dataRowList
                        dtbGetData.ImportRow(dr)
                    Next

                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                End If
            ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                If strSearchVoucherTypeID = String.Empty Then
                    'sua chuan SQLINJECTION

                    dtbGetData = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)

                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                Else
                    dtbGetDataUse = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)
                    dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")
                    '1.Clear gia tri cua dtb can su dung
                    dtbGetData.Clear()

                    '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                    For Each dr In dataRowList
                        dtbGetData.ImportRow(dr)
                    Next

                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbGetData
                End If
            Else
                ' Each Case compares strSearchType with the current value of a field, not with a
                ' constant. The first field holding an equal value wins, and if no field matches,
                ' no search runs and the grid keeps its previous rows.
                Select Case strSearchType
                    Case strVoucherNo
                        If strSearchVoucherTypeID = String.Empty Then
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)
                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            ' Doubling single quotes keeps a typed quote inside the filter
                            ' literal, so AB'C becomes 'AB''C'. Without * or % at the start or
                            ' end, LIKE is an exact match here; PN* matches every voucher number
                            ' starting with PN.
                            dataRowList = dtbGetDataUse.Select("VoucherNo like '" & txtSearch.Text.Trim.Replace("'", "''") & "'")

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchAll(intMonth, intYear, mUserID)
                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            dataRowList = dtbGetDataUse.Select("VoucherNo like '" & txtSearch.Text.Trim.Replace("'", "''") & "' and VoucherTypeID ='" & strSearchVoucherTypeID & "'")

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If
                    ' Text that IsDate rejects runs no search, so the grid keeps its previous
                    ' rows.
                    Case strVoucherDate
                        'Them moi neu ngay la dung thi se xu li tim kiem
                        If IsDate(txtSearchDate.Text) Then
                            If strSearchVoucherTypeID = String.Empty Then
                                'sua chuan SQLINJECTION

                                dtbGetData = BussinessTier.OrderVendorBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), mUserID)

                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtbGetData
                            Else
                                'su chuan SQLINJECTION

                                dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), mUserID)
                                dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")

                                '1.Clear gia tri cua dtb can su dung
                                dtbGetData.Clear()

                                '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                                For Each dr In dataRowList
                                    dtbGetData.ImportRow(dr)
                                Next

                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtbGetData
                            End If
                        End If
                    Case strobjectname
                        If strSearchVoucherTypeID = String.Empty Then
                            'sua chuan SQLINJECTION

                            dtbGetData = BussinessTier.OrderVendorBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            'chuan sqlinjection

                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)

                            dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")

                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If
                    ' Amount searches read txtSearchAmount, the date search reads
                    ' txtSearchDate, and the text searches read txtSearch. Keep these
                    ' pairings in step with which box is shown for each search type.
                    Case strtotamt
                        If strSearchVoucherTypeID = String.Empty Then
                            'sua chuan SQLINJECTION

                            dtbGetData = BussinessTier.OrderVendorBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)

                            dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")

                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If
                    Case strdtlamt
                        If strSearchVoucherTypeID = String.Empty Then
                            'sua chuan SQLINJECTION

                            dtbGetData = BussinessTier.OrderVendorBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)

                            dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")

                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If

                    Case strdescription
                        If strSearchVoucherTypeID = String.Empty Then
                            'sua chuan SQLINJECTION

                            dtbGetData = BussinessTier.OrderVendorBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")
                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If
                    Case strdtldescription
                        If strSearchVoucherTypeID = String.Empty Then
                            'sua chuan SQLINJECTION

                            dtbGetData = BussinessTier.OrderVendorBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        Else
                            dtbGetDataUse = BussinessTier.OrderVendorBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dataRowList = dtbGetDataUse.Select("VoucherTypeID ='" & strSearchVoucherTypeID & "'")
                            '1.Clear gia tri cua dtb can su dung
                            dtbGetData.Clear()

                            '2. Duyet cac thanh phan tim kiem, dua gia tri kiem tra vao
                            For Each dr In dataRowList
                                dtbGetData.ImportRow(dr)
                            Next

                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbGetData
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Any failure stops the search at the failing step. Rows already cleared from
            ' dtbGetData are not restored.
            mShowException(ex)
        End Try
    End Sub

End Class
