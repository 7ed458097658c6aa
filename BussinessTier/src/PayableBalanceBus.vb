' Maps payable-balance rows, identified by vendor, year and store, between stored procedures and
' callers. The whole list comes back as an ArrayList, a DataTable or a Hashtable keyed by a
' composite string, and GetItemByKey fetches one row by the same three values. The year-based and
' search lists send named parameters, including a user ID, through GetActionByAr. They return an
' empty DataTable rather than Nothing when no table arrives. The write methods pass the entity on
' and return 1.
Imports System
Imports System.Data
Imports System.Collections
Imports System.Collections.Generic
Imports EntityTier
Imports DataAccessTier
Public Class PayableBalanceBus

    ''' <summary>
    ''' Shared by all methods; only GetItemByKey assigns it, and the loops in GetListArr and
    ''' GetListHash use a local of the same name.
    ''' </summary>
    Shared objItem As PayableBalanceEntity
    Shared spName As String = String.Empty

#Region " GetList "

    Public Shared Function GetListArr() As ArrayList

        Dim result As New ArrayList

        spName = "PayableBalance_List"

        Dim ds As DataSet = PayableBalanceDataAccess.GetAction(spName, Nothing)

        If Not ds Is Nothing Then
            ' Only a Nothing DataSet is guarded; one with no tables makes Tables(0) throw.
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New PayableBalanceEntity(row)
                result.Add(objItem)
            Next
        End If

        Return result
    End Function

    ''' <summary>
    ''' Keys are the upper-cased VendorID, Year and StoreID, joined by "|". For example, vendor
    ''' "abc", year 2023 and store "CH01" give "ABC|2023|CH01", so the same vendor and year in two
    ''' stores keep a row each. A Nothing VendorID makes ToUpper throw.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable

        Dim result As New Hashtable

        spName = "PayableBalance_List"

        Dim ds As DataSet = PayableBalanceDataAccess.GetAction("PayableBalance_List", Nothing)

        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New PayableBalanceEntity(row)
                ' Only VendorID is upper-cased; StoreID enters as it is, so "ch01" and "CH01" give
                ' different keys. Year becomes text through string concatenation.
                Dim key As String = objItem.VendorID.ToUpper & "|" & objItem.Year & "|" & objItem.StoreID
                ' When two rows build the same key, the first one read is kept and later ones are
                ' dropped, whereas OrderVendorDetailBus.GetListHash throws on a repeat.
                If Not result.ContainsKey(key) Then
                    result.Add(key, objItem)
                End If
            Next
        End If

        Return result
    End Function

    ' Get List Table
    Public Shared Function GetListTable() As DataTable
        ' Declare variables.
        Dim resultTable As New DataTable
        Dim ds As DataSet
        spName = "PayableBalance_List"
        ds = PayableBalanceDataAccess.GetAction(spName, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' The DataSet's own table is renamed and returned; with no DataSet or no table the
            ' empty table made above is returned.
            resultTable = ds.Tables(0)
            resultTable.TableName = "PayableBalance"
            Return resultTable
        End If
        Return resultTable
    End Function

#End Region

    Public Shared Function GetItemByKey(ByVal VendorID As String, ByVal year As Integer, ByVal storeID As String) As PayableBalanceEntity
        ' All three key parts go on one entity sent to the procedure; only the first matching row
        ' becomes an entity, and Nothing comes back when there is none.
        objItem = New PayableBalanceEntity
        objItem.VendorID = VendorID
        objItem.Year = year
        objItem.StoreID = storeID
        Dim ds As DataSet = PayableBalanceDataAccess.GetAction("PayableBalance_ItemByKey", objItem)

        ' Tables(0) is read without a table-count check, so a DataSet with no tables throws
        ' instead of returning Nothing.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New PayableBalanceEntity(ds.Tables(0).Rows(0))
        End If

        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As PayableBalanceEntity) As Integer
        spName = "PayableBalance_AddNew"
        PayableBalanceDataAccess.GetAction(spName, obj)
        ' Always 1, as with Update, Delete and Save; the returned DataSet is discarded, so a
        ' failure shows only if the data layer throws.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As PayableBalanceEntity) As Integer
        spName = "PayableBalance_Update"
        PayableBalanceDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As PayableBalanceEntity) As Integer
        spName = "PayableBalance_Delete"
        PayableBalanceDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As PayableBalanceEntity) As Integer
        spName = "PayableBalance_Save"
        PayableBalanceDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function ListByYear(ByVal year As Integer, ByVal userID As String) As DataTable
        spName = "PayableBalance_ListByYear"

        ' The names must match the procedure's parameters; year goes in as an Integer and userID
        ' as given.
        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@Year", year))
        sqlList.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = PayableBalanceDataAccess.GetActionByAr(spName, sqlList)

        ' Never returns Nothing: with no DataSet or no table, a new empty DataTable comes back, so
        ' callers can bind it without a null check.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    ''' <summary>
    ''' strSearch is passed through unchanged, so how it matches is decided inside the
    ''' procedure. The store narrows the list, as in ListByYear_StoreID.
    ''' </summary>
    Public Shared Function SearchByID(ByVal year As Integer, ByVal userID As String, ByVal strSearch As String, ByVal storeID As String) As DataTable
        spName = "PayableBalance_SearchByID"

        Dim sqlList As New ArrayList
        ' SearchByID and SearchByName build the same four parameters in the same order; only the
        ' procedure name differs.
        sqlList.Add(New SqlParamValueEntity("@Year", year))
        sqlList.Add(New SqlParamValueEntity("@UserID", userID))
        sqlList.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        sqlList.Add(New SqlParamValueEntity("@StoreID", storeID))

        Dim ds As DataSet = PayableBalanceDataAccess.GetActionByAr(spName, sqlList)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    Public Shared Function SearchByName(ByVal year As Integer, ByVal userID As String, ByVal strSearch As String, ByVal storeID As String) As DataTable
        spName = "PayableBalance_SearchByName"

        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@Year", year))
        sqlList.Add(New SqlParamValueEntity("@UserID", userID))
        sqlList.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        sqlList.Add(New SqlParamValueEntity("@StoreID", storeID))

        Dim ds As DataSet = PayableBalanceDataAccess.GetActionByAr(spName, sqlList)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    Public Shared Function ListByYear_StoreID(ByVal year As Integer, ByVal userID As String, ByVal storeID As String) As DataTable
        ' Same as ListByYear, with @StoreID added as a third parameter.
        spName = "PayableBalance_ListByYear_StoreID"

        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@Year", year))
        sqlList.Add(New SqlParamValueEntity("@UserID", userID))
        sqlList.Add(New SqlParamValueEntity("@StoreID", storeID))

        Dim ds As DataSet = PayableBalanceDataAccess.GetActionByAr(spName, sqlList)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
End Class
