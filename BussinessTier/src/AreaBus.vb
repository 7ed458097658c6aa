' Maps Area records to and from stored procedures through AreaDataAccess. List calls turn the
' first result table into AreaEntity objects, a Hashtable keyed by ID, or a DataTable renamed
' AREA. Lookups and writes put key or field values into a fresh AreaEntity, which carries them as
' procedure parameters. Existence checks are answered by loading the whole list into the hash.
Imports DataAccessTier
Imports EntityTier
Imports System.Data
Imports System.Data.SqlClient

Public Class AreaBus
    ''' <summary>
    ''' Scratch entity used only by GetItemByKey; the other readers declare locals of the same name
    ''' that hide it.
    ''' </summary>
    Private Shared areaEntity As AreaEntity
    Private Shared action As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim listEntity As New ArrayList
        Dim areaEntity As AreaEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_AREA_GETLIST"
        ds = AreaDataAccess.GetAction(action, Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                areaEntity = New AreaEntity(dr)
                listEntity.Add(areaEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        action = "SP_AREA_GETLIST"
        Dim ds As DataSet = AreaDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "AREA"
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim hashlist As New Hashtable
        Dim areaEntity As AreaEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_AREA_GETLIST"
        ds = AreaDataAccess.GetAction("SP_AREA_GETLIST", Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                areaEntity = New AreaEntity(dr)
                ' Hashtable.Add throws ArgumentException if the procedure returns the same ID
                ' twice, so IDs in the result must be unique.
                hashlist.Add(areaEntity.ID, areaEntity)
            Next
        End If
        Return hashlist
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As AreaEntity
        areaEntity = New AreaEntity()
        areaEntity.ID = ID

        Dim ds As DataSet = AreaDataAccess.GetAction("SP_AREA_GETITEMBYKEY", areaEntity)
        ' Assumes a non-null DataSet holds at least one table. Only the first matching row becomes
        ' the result.
        If (Not ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AreaEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As AreaEntity) As Integer
        action = "SP_AREA_ADDNEW"
        AreaDataAccess.GetAction(action, obj)
        ' Returns 1 whether or not a row was written; the DataSet from GetAction is discarded.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As AreaEntity) As Integer
        action = "SP_AREA_UPDATE"
        AreaDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As AreaEntity) As Integer
        action = "SP_AREA_SAVE"
        AreaDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As AreaEntity) As Integer
        action = "SP_AREA_DELETE"
        AreaDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Loads every area to answer one key test, so the cost grows with the table. A duplicate
        ' ID in the data makes this throw through GetListHash.
        If GetListHash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim areaEntity As AreaEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_AREA_SELECTBYID"
        areaEntity = New AreaEntity()
        areaEntity.ID = ID
        ' Only the ID field is set on the probe entity. The result may hold several rows, and each
        ' is added as its own entity.
        ds = AreaDataAccess.GetAction(action, areaEntity)
        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                areaEntity = New AreaEntity(dr)
                listEntity.Add(areaEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim areaEntity As AreaEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_AREA_SELECTBYNAME"
        areaEntity = New AreaEntity()
        ' Same flow as SearchByID but filtered on Name; no matching rows gives an empty list.
        areaEntity.Name = name
        ds = AreaDataAccess.GetAction(action, areaEntity)
        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                areaEntity = New AreaEntity(dr)
                listEntity.Add(areaEntity)
            Next
        End If
        Return listEntity
    End Function

End Class
