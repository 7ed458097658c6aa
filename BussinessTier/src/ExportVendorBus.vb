''' <summary>
''' Business-layer gateway to export vendor records through DataAccessTier.ExportVendorDataAccess.
''' Simple reads and writes hand GetAction an action name plus an ExportVendorEntity carrying the
''' inputs. Period, search and numbering queries instead build SqlParamValueEntity name/value pairs
''' for GetActionByAr, mostly scoped by month, year and a user or store ID. Results are reshaped
''' from the DataSet's first table into entity lists, a Hashtable, DataTables or single values.
''' _func and _objExportVendorEntity are Shared, and each method sets them before reading them;
''' GetNewNumberExportVendor derives the next four-digit number from a query result.
''' </summary>
Public Class ExportVendorBus
    Private Shared _objExportVendorEntity As EntityTier.ExportVendorEntity
    Private Shared _func As String = String.Empty
#Region "Member Functions"

    ''' <summary>
    ''' One ExportVendorEntity per row of table 0; GetAction returning Nothing yields an empty list.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        _func = "Export_Vendor_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New EntityTier.ExportVendorEntity(row)
                list.Add(obj)
            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' Never returns Nothing: a missing DataSet or one without tables gives a new empty DataTable.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _func = "Export_Vendor_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                dt.TableName = "Export_Vendor_Entity"
                Return dt
            Else
                Return dt
            End If
        End If
        Return dt
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim list As New DataTable
        _func = "Exp_Ven_ListInTimePeriod"
        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@fromDate", fromDate))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@toDate", toDate))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                list = ds.Tables(0)
                list.TableName = "Export_Vendor_Entity"
                Return list
            Else
                Return list
            End If
        End If
        Return list
    End Function

    ''' <summary>
    ''' Keyed by entity ID for isExist; Hashtable.Add throws ArgumentException if two rows carry the
    ''' same ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable
        _func = "Export_Vendor_ListAll"

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction("Export_Vendor_ListAll", Nothing)

        If Not ds Is Nothing Then

            For Each row As DataRow In ds.Tables(0).Rows

                Dim obj As New EntityTier.ExportVendorEntity(row)

                list.Add(obj.ID, obj)

            Next
        End If
        Return list
    End Function
    ''' <summary>
    ''' Same shape as GetListArr but runs the Export_Vendor_Active action; GetTableListActive
    ''' returns those rows as a DataTable instead.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim list As New ArrayList
        _func = "Export_Vendor_Active"
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New EntityTier.ExportVendorEntity(row)
                list.Add(obj)
            Next
        End If
        Return list
    End Function
    ''' <summary>
    ''' Filters by month, year and user through three named parameters and returns entities rather
    ''' than a table; an empty list also results when no DataSet came back.
    ''' </summary>
    Public Shared Function ListBy_Month_Year(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim list As New ArrayList
        _func = "Export_Vendor_ListBy_Month_Year"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        ' Tables(0) is read without a count check, so a non-null DataSet with no tables throws
        ' here.
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New EntityTier.ExportVendorEntity(row)
                list.Add(obj)
            Next
        End If

        Return list
    End Function
    ''' <summary>
    ''' Returns a new empty DataTable, not Nothing, when the action gives no DataSet or no tables.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_Active"
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' The probe entity carries only the ID; the first returned row becomes the result, and an
    ''' empty table gives Nothing.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.ExportVendorEntity
        _objExportVendorEntity = New EntityTier.ExportVendorEntity()
        _objExportVendorEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction("Export_Vendor_GetByKey", _objExportVendorEntity)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New EntityTier.ExportVendorEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing

    End Function
    ''' <summary>
    ''' True as soon as the query returns any row for this Number within the given month, year and
    ''' store; row contents are not examined.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        _func = "Export_Vendor_IsExistNumber"
        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@Number", Number))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@storeID", storeID))
        ' Scoped by @storeID, whereas the list and search methods scope by @userID.
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' GetAction's DataSet is ignored and 1 is returned whenever the call does not throw; Update,
    ''' Save and Delete behave the same.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.ExportVendorEntity) As Integer

        _func = "Export_Vendor_Add"
        DataAccessTier.ExportVendorDataAccess.GetAction(_func, obj)
        Return 1


    End Function
    Public Shared Function Update(ByVal obj As EntityTier.ExportVendorEntity) As Integer

        _func = "Export_Vendor_Update"
        DataAccessTier.ExportVendorDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Save(ByVal obj As EntityTier.ExportVendorEntity) As Integer

        _func = "Export_Vendor_Save"
        DataAccessTier.ExportVendorDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Delete(ByVal obj As EntityTier.ExportVendorEntity) As Integer

        _func = "Export_Vendor_Delete"
        DataAccessTier.ExportVendorDataAccess.GetAction(_func, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Builds a fresh entity carrying just ID and Status and runs the status action with it. The
    ''' literal action name passed below equals the value just placed in _func.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer

        _func = "Export_Vendor_UpdateStatus"
        _objExportVendorEntity = New EntityTier.ExportVendorEntity
        _objExportVendorEntity.ID = ID
        _objExportVendorEntity.Status = Status
        DataAccessTier.ExportVendorDataAccess.GetAction("Export_Vendor_UpdateStatus", _objExportVendorEntity)
        Return 1
    End Function
    ''' <summary>
    ''' Each call pulls the full vendor list via GetListHash. ContainsKey compares with Equals, so
    ''' ID must match the stored key type.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim list As Hashtable = GetListHash()
        If list.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Derives the next four-digit number for a month, year and store from the first cell of the
    ''' first result table. It returns String.Empty on every failure path.
    ''' </summary>
    Public Shared Function GetNewNumberExportVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim strNumber As String
            Dim strResult As String = String.Empty
            _func = "Export_Vendor_GetNewNumber"
            Dim arrParam As New ArrayList
            arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
            arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
            arrParam.Add(New EntityTier.SqlParamValueEntity("@storeID", storeID))
            Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)

            If ds Is Nothing Then
                Return String.Empty
            Else
                ' DBNull.ToString gives an empty string, which falls to the "0001" branch. An
                ' empty table makes Rows(0) throw, which the Catch turns into String.Empty.
                strNumber = ds.Tables(0).Rows(0)(0).ToString
                ' Worked case: a cell of 0041 gives 41 + 1 = 42, then 00042, and Right keeps 0042.
                ' 0999 becomes 1000 and stays 1000, while 9999 becomes 10000 and Right keeps 0000.
                ' Only the first four characters are read, so 0041X counts as 0041.
                If strNumber.Length >= 4 Then
                    strNumber = strNumber.Substring(0, 4)
                    ' A non-numeric prefix makes CInt throw into the Catch. The 000 prefix before
                    ' Right pads results under 1000 back to four digits.
                    strNumber = "000" & CStr(CInt(strNumber) + 1)
                    strNumber = Right(strNumber, 4)
                    strResult = strNumber
                    Return strResult
                Else
                    ' A cell shorter than four characters, including an empty one, restarts
                    ' numbering at 0001.
                    Return "0001"
                End If
            End If
        Catch ex As Exception
            ' Shows the exception text in a message box and returns String.Empty, the same value
            ' as the no-DataSet path, so callers treat an empty result as failure.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' The Search methods below share one shape. Month, year, the search value and userID go as
    ''' named parameters, and the first result table comes back, or a new empty DataTable when there
    ''' is none.
    ''' </summary>
    Public Shared Function SearchByNumber(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByNumber"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByDate"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByObjectName"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByTotalAmount"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByDetailAmount"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByDescription"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchByDetailDescription"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@strSearch", strSearch))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Like the Search methods but without a search value: only month, year and userID are sent.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Vendor_SearchAll"

        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@month", month))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@year", year))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Returns the first cell of the first row converted with CStr, or Nothing when no DataSet or
    ''' no rows come back.
    ''' </summary>
    Public Shared Function GetAmountByKey(ByVal ID As String) As String
        _func = "Export_Vendor_GetAmountByKey"
        _objExportVendorEntity = New EntityTier.ExportVendorEntity()
        _objExportVendorEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetAction(_func, _objExportVendorEntity)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return CStr(ds.Tables(0).Rows(0)(0))
            End If
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Passes importID and newImportID as two named parameters. The returned DataSet is not read,
    ''' and 1 is returned when no exception occurs.
    ''' </summary>
    Public Shared Function UpdateImportID(ByVal importID As String, ByVal newImportID As String) As Integer

        _func = "Export_Vendor_UpdateImportID"
        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@importID", importID))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@newImportID", newImportID))
        Dim ds As DataSet = DataAccessTier.ExportVendorDataAccess.GetActionByAr(_func, arrParam)
        Return 1


    End Function
#End Region

End Class
