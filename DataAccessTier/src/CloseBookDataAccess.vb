' Runs _CloseBook_GetAction on BaseData's shared connection with an @Action selector and returns
' its result sets as a DataSet. GetAction adds @Month, @Year and @Status from a CloseBookEntity.
' GetActionByAr adds caller-chosen SqlParamValueEntity pairs instead. Neither method throws: any
' error is shown in a message box and an empty DataSet comes back.
Imports System.Data.SqlClient

Imports EntityTier
Public Class CloseBookDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As CloseBookEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Month, year and status are passed as the entity holds them, with no range checks
            ' here.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@Month", .Month)
                    cmd.Parameters.AddWithValue("@Year", .Year)
                    cmd.Parameters.AddWithValue("@Status", .Status)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' 1000 seconds, so a long close-book action is not cut off at the 30-second default.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_CloseBook_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            ' OpenConnection may return Nothing after a failed open. The Fill below then throws
            ' and the Catch returns an empty DataSet.
            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' Items are cast to SqlParamValueEntity one by one. A wrong type stops the loop,
                ' and the procedure never runs.
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_CloseBook_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region
End Class
