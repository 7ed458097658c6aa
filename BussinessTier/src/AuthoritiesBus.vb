' Forwards authority records between callers and AuthoritiesDataAccess. Write calls pass an
' AuthoritiesEntity. Reads go through ListData, ListDataByKey and ListDataByUserID, which pick a
' GetAction overload taking a procedure name plus zero, one or two string keys. The higher-level
' methods turn the first table of the returned DataSet into an ArrayList, a List(Of
' AuthoritiesEntity), a renamed DataTable or one entity. Deleting by user is reachable both
' through an entity and through the raw user ID.
Imports DataAccessTier
Imports EntityTier
Imports System.Data
Imports System.Data.SqlClient

Public Class AuthoritiesBus

    Private Shared AuthoritiesEntity As AuthoritiesEntity
    ''' <summary>
    ''' Holds the procedure name of the latest call; every method assigns it right before passing it
    ''' on.
    ''' </summary>
    Private Shared sqlAction As String = String.Empty

    Public Shared Sub AddNew(ByVal entity As AuthoritiesEntity)
        ' Throw ex rethrows the same exception object to the caller, but its stack trace starts
        ' again from this method.
        Try
            sqlAction = "SP_AUTHORITIES_ADDNEW"
            AuthoritiesDataAccess.GetAction(sqlAction, entity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub Update(ByVal entity As AuthoritiesEntity)
        Try
            sqlAction = "SP_AUTHORITIES_UPDATE"
            AuthoritiesDataAccess.GetAction(sqlAction, entity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub Save(ByVal entity As AuthoritiesEntity)
        Try
            sqlAction = "SP_AUTHORITIES_SAVE"
            AuthoritiesDataAccess.GetAction(sqlAction, entity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub Delete(ByVal entity As AuthoritiesEntity)
        Try
            sqlAction = "SP_AUTHORITIES_DELETE"
            AuthoritiesDataAccess.GetAction(sqlAction, entity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Function getList() As ArrayList
        Dim arr As New ArrayList
        Dim dr As DataRow
        Dim ds As DataSet
        Dim entity As AuthoritiesEntity

        Try
            entity = New AuthoritiesEntity
            ds = ListData()
            If Not ds Is Nothing Then
                ' Rows become entities in procedure order; a null DataSet yields an empty list.
                For Each dr In ds.Tables(0).Rows
                    entity = New AuthoritiesEntity(dr)
                    arr.Add(entity)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return arr
    End Function

    Public Shared Function getListTable() As DataTable
        Dim dt As New DataTable

        Try
            Dim ds As DataSet
            Dim entity As AuthoritiesEntity

            entity = New AuthoritiesEntity
            ds = ListData()
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                ' Renamed to Authorities so name-based lookups find it. The table returned is the
                ' one held by the DataSet from ListData.
                dt.TableName = "Authorities"
                Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

    Public Shared Function getItemByKey(ByVal userID As String, ByVal itemID As String) As AuthoritiesEntity
        Dim entity As New AuthoritiesEntity
        Try
            Dim ds As DataSet = ListDataByKey(userID, itemID)
            ' Nothing means no row for this user and item pair. When rows match, only the first is
            ' returned.
            If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
                entity = New AuthoritiesEntity(ds.Tables(0).Rows(0))
                Return entity
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return Nothing
    End Function

    Public Shared Function getListByUserID(ByVal userID As String) As ArrayList
        Dim arr As New ArrayList
        Dim ds As DataSet
        Dim dr As DataRow
        Dim entity As AuthoritiesEntity

        Try
            ds = ListDataByUserID(userID)
            If Not ds Is Nothing Then
                For Each dr In ds.Tables(0).Rows
                    entity = New AuthoritiesEntity(dr)
                    arr.Add(entity)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return arr
    End Function

    Public Shared Sub DeleteListByUserID(ByVal userID As String)

        Try
            sqlAction = "SP_AUTHORITIES_DELETELISTBYUSERID"
            ' Only userID is filled on the shared entity, so the entity carries just the user key.
            AuthoritiesEntity = New AuthoritiesEntity
            AuthoritiesEntity.userID = userID
            AuthoritiesDataAccess.GetAction(sqlAction, AuthoritiesEntity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Function ListData() As DataSet
        sqlAction = "SP_AUTHORITIES_GETLIST"
        Return AuthoritiesDataAccess.GetAction(sqlAction)
    End Function

    Public Shared Function ListDataByKey(ByVal userID As String, ByVal itemID As String) As DataSet
        sqlAction = "SP_AUTHORITIES_GETITEMBYKEY"
        Return AuthoritiesDataAccess.GetAction(sqlAction, userID, itemID)
    End Function


    Public Shared Function ListDataByUserID(ByVal puserID As String) As DataSet
        sqlAction = "SP_AUTHORITIES_LISTBYUSERID"
        Return AuthoritiesDataAccess.GetAction(sqlAction, puserID)
    End Function

    ''' <summary>
    ''' Runs the same procedure as DeleteListByUserID, but through the two-string overload with
    ''' String.Empty in the item slot.
    ''' </summary>
    Public Shared Sub DeleteByUserID(ByVal puserID As String)
        sqlAction = "SP_AUTHORITIES_DELETELISTBYUSERID"
        AuthoritiesDataAccess.GetAction(sqlAction, puserID, String.Empty)
    End Sub

    Public Shared Function ListOfAuthoritiesEntity() As List(Of AuthoritiesEntity)
        Dim listOfResult As New List(Of AuthoritiesEntity)
        Dim table As DataTable

        ' Unlike getList there is no Nothing check, so a missing DataSet raises
        ' NullReferenceException here instead of giving an empty list.
        table = ListData().Tables(0)
        For Each dr As DataRow In table.Rows
            listOfResult.Add(New AuthoritiesEntity(dr))
        Next
        Return listOfResult
    End Function
End Class
