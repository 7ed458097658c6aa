Imports DataAccessTier
Imports EntityTier

''' <summary>
''' Wrapper over GetActionUnit, written like AreaBus: each method sets the SP_UNIT_ action and
''' calls UnitDataAccess.
''' </summary>
Public Class UnitBus
    Private Shared action As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        action = "SP_UNIT_GETLIST"
        Return ToList(UnitDataAccess.GetAction(action, Nothing))
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        action = "SP_UNIT_GETLIST"
        Dim ds As DataSet = UnitDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "UNIT"
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches the ID.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As UnitEntity
        Dim obj As New UnitEntity()
        obj.ID = ID
        action = "SP_UNIT_GETITEMBYKEY"
        Return FirstItem(UnitDataAccess.GetAction(action, obj))
    End Function

    ''' <summary>
    ''' The units a product is counted in.
    ''' </summary>
    Public Shared Function ListByProductID(ByVal productID As String) As ArrayList
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("@ProductID", productID))
        action = "SP_UNIT_LISTBYPRODUCTID"
        Return ToList(UnitDataAccess.GetActionByAr(action, listParam))
    End Function

    Public Shared Function AddNew(ByVal obj As UnitEntity) As Integer
        action = "SP_UNIT_ADDNEW"
        UnitDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As UnitEntity) As Integer
        action = "SP_UNIT_UPDATE"
        UnitDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As UnitEntity) As Integer
        action = "SP_UNIT_SAVE"
        UnitDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As UnitEntity) As Integer
        action = "SP_UNIT_DELETE"
        UnitDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        Return GetItemByKey(ID) IsNot Nothing
    End Function

    Private Shared Function ToList(ByVal ds As DataSet) As ArrayList
        Dim listEntity As New ArrayList
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                listEntity.Add(New UnitEntity(dr))
            Next
        End If
        Return listEntity
    End Function

    Private Shared Function FirstItem(ByVal ds As DataSet) As UnitEntity
        Dim listEntity As ArrayList = ToList(ds)
        If listEntity.Count > 0 Then Return listEntity(0)
        Return Nothing
    End Function
End Class
