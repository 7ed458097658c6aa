' Applies the same pattern to OrderDetail2 records: most shared functions pass an action name to
' OrderDetail2DataAccess, with an OrderDetail2Entity or a parameter list. Results come back as
' entities, as an ID-keyed Hashtable or as the first DataTable. The shared fields objE and
' sqlAction are overwritten on every call that uses them, and the write methods return 1 without
' inspecting the result.
Imports EntityTier
Imports DataAccessTier

Public Class OrderDetail2Bus
    Shared objE As OrderDetail2Entity
    Shared sqlAction As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderDetail2Entity
        Dim arrReturn As New ArrayList
        sqlAction = "SelectAll"
        dt = OrderDetail2DataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderDetail2Entity(rData)
                arrReturn.Add(obj)
            Next
        End If
        Return arrReturn
    End Function

    ''' <summary>
    ''' Returns the first SelectAll table renamed to OrderDetail2, or an empty DataTable when there
    ''' is no result.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As DataSet
        Dim dtReturn As New DataTable
        sqlAction = "SelectAll"
        dt = OrderDetail2DataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                dtReturn = dt.Tables(0)
                dtReturn.TableName = "OrderDetail2"
                Return dtReturn
            End If
        End If
        Return dtReturn
    End Function

    ''' <summary>
    ''' Hashtable.Add throws on a duplicate ID, so isExist fails instead of answering if the
    ''' SelectAll result repeats an ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hash As New Hashtable
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderDetail2Entity
        sqlAction = "SelectAll"
        dt = OrderDetail2DataAccess.GetAction("SelectAll", Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderDetail2Entity(rData)
                hash.Add(obj.ID, obj)
            Next
        End If
        Return hash
    End Function

    ''' <summary>
    ''' Sends an entity carrying only OrderDetailID. Unlike the other table methods, it returns
    ''' Nothing rather than an empty DataTable when the DataSet is Nothing or has no tables, so
    ''' callers must check for Nothing.
    ''' </summary>
    Public Shared Function ListByOrderDetailID(ByVal OrderDetailID As String) As DataTable
        Dim arrReturn As New ArrayList
        sqlAction = "ListByOrderDetailID"
        objE = New OrderDetail2Entity
        objE.OrderDetailID = OrderDetailID
        Dim dt As DataSet = OrderDetail2DataAccess.GetAction(sqlAction, objE)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns the first matching row as an entity, or Nothing when no row matches. Tables(0) is
    ''' read without a count check, so a non-null DataSet must contain a table.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As OrderDetail2Entity
        objE = New OrderDetail2Entity
        objE.ID = ID
        Dim dt As DataSet = OrderDetail2DataAccess.GetAction("GetItemByKey", objE)
        If Not dt Is Nothing Then
            If dt.Tables(0).Rows.Count > 0 Then
                Dim rData As DataRow = dt.Tables(0).Rows(0)
                Dim obj As New OrderDetail2Entity(rData)
                Return obj
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the constant 1, so errors appear only as exceptions from OrderDetail2DataAccess.
    ''' Update, Save and Delete behave the same way.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As OrderDetail2Entity) As Integer
        Dim strReturn As Integer
        sqlAction = "AddNew"
        OrderDetail2DataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Update(ByVal obj As OrderDetail2Entity) As Integer
        Dim strReturn As Integer
        sqlAction = "Update"
        OrderDetail2DataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Save(ByVal obj As OrderDetail2Entity) As Integer
        Dim strReturn As Integer
        sqlAction = "Save"
        OrderDetail2DataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Delete(ByVal obj As OrderDetail2Entity) As Integer
        Dim strReturn As Integer
        sqlAction = "Delete"
        OrderDetail2DataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    ''' <summary>
    ''' Loads every detail row through GetListHash for a single key lookup, so each call costs a
    ''' full SelectAll.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim hash As Hashtable = GetListHash()
        If hash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dtReturn As New DataTable
        sqlAction = "ListInTimePeriod"
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arr.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim dt As DataSet = OrderDetail2DataAccess.GetActionByAr(sqlAction, arr)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                dtReturn = dt.Tables(0)
                dtReturn.TableName = "OrderDetail2"
                Return dtReturn
            End If
        End If
        Return dtReturn
    End Function

End Class
