' Serves the link rows between import details and payments, each identified by an ImportDetailID
' and PaymentID pair. The whole list comes back as an ArrayList, a DataTable or a Hashtable whose
' keys LinkKey builds, and isExist searches that hashtable after reloading it. The per-payment and
' per-import lists, the deletes and the existence checks send one named parameter through
' GetActionByAr. GetProgressiveAmountByImportDetailID and the IsExist functions read only the
' first cell of the first row. Each write and delete returns 1 once the data-layer call completes.
Imports System
Imports System.Data
Imports System.Collections
Imports System.Collections.Generic
Imports EntityTier
Imports DataAccessTier
Public Class Payment_impdtBus

    ''' <summary>
    ''' Shared across all methods and calls; only GetItemByKey assigns it.
    ''' </summary>
    Shared objItem As Payment_impdtEntity
    Shared spName As String = String.Empty

#Region " GetList "

    Public Shared Function GetListArr() As ArrayList

        Dim result As New ArrayList

        spName = "Payment_impdt_List"

        Dim ds As DataSet = Payment_impdtDataAccess.GetAction(spName, Nothing)

        If Not ds Is Nothing Then
            ' Only a Nothing DataSet is guarded; one with no tables makes Tables(0) throw.
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New Payment_impdtEntity(row)
                result.Add(objItem)
            Next
        End If

        Return result
    End Function

    ' Get List Table
    Public Shared Function GetListTable() As DataTable
        ' Declare variables.
        Dim resultTable As New DataTable
        Dim ds As DataSet
        spName = "Payment_impdt_List"
        ds = Payment_impdtDataAccess.GetAction(spName, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' The DataSet's own table is renamed and returned; otherwise the empty table made
            ' above is returned.
            resultTable = ds.Tables(0)
            resultTable.TableName = "Payment_impdt"
            Return resultTable
        End If
        Return resultTable
    End Function

    'ListInTimePeriod
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim resultTable As New DataTable
        spName = "Payment_impdt_ListInTimePeriod"
        Dim sqlList As ArrayList
        sqlList = New ArrayList()
        ' The dates go as named parameters; the procedure decides how the two bounds are compared.
        sqlList.Add(New SqlParamValueEntity("@FromDate", fromDate))
        sqlList.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            resultTable = ds.Tables(0)
            resultTable.TableName = "Payment_impdt"
            Return resultTable
        End If
        Return resultTable
    End Function

    Public Shared Function GetListHash() As Hashtable

        Dim result As New Hashtable

        spName = "Payment_impdt_List"

        Dim ds As DataSet = Payment_impdtDataAccess.GetAction("Payment_impdt_List", Nothing)

        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New Payment_impdtEntity(row)
                ' The key is the length of ImportDetailID, a colon, then ImportDetailID followed
                ' by PaymentID, both upper-cased. For example, "d1" and "p7" give "2:D1P7".
                ' isExist builds its key the same way through LinkKey. A duplicate pair makes
                ' Hashtable.Add throw ArgumentException.
                result.Add(LinkKey(objItem.ImportDetailID, objItem.PaymentID), objItem)
            Next
        End If

        Return result
    End Function

#End Region

    Public Shared Function GetItemByKey(ByVal importDetailID As String, ByVal PaymentID As String) As Payment_impdtEntity
        objItem = New Payment_impdtEntity
        ' Both halves of the key are set before the call; the first row of the reply becomes the
        ' entity, and Nothing comes back when the table has no rows.
        objItem.ImportDetailID = importDetailID
        objItem.PaymentID = PaymentID

        Dim ds As DataSet = Payment_impdtDataAccess.GetAction("Payment_impdt_ItemByKey", objItem)

        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New Payment_impdtEntity(ds.Tables(0).Rows(0))
        End If

        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As Payment_impdtEntity) As Integer
        spName = "Payment_impdt_AddNew"
        Payment_impdtDataAccess.GetAction(spName, obj)
        ' Always 1, as with Update, Save and Delete; the returned DataSet is discarded.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As Payment_impdtEntity) As Integer
        spName = "Payment_impdt_Update"
        Payment_impdtDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As Payment_impdtEntity) As Integer
        spName = "Payment_impdt_Save"
        Payment_impdtDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As Payment_impdtEntity) As Integer
        spName = "Payment_impdt_Delete"
        Payment_impdtDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal importDetailID As String, ByVal PaymentID As String) As Boolean
        ' Reloads every link row through GetListHash on each call, then looks up the key LinkKey
        ' builds from the arguments. Both sides are upper-cased, so the match ignores letter case.
        If (Not GetListHash().ContainsKey(LinkKey(importDetailID, PaymentID))) Then
            Return False
        End If
        Return True
    End Function

    Private Shared Function LinkKey(ByVal importDetailID As String, ByVal paymentID As String) As String
        ' The length prefix keeps split points apart: "AB" with "C" gives "2:ABC" while "A" with
        ' "BC" gives "1:ABC", so distinct upper-cased pairs cannot collide. ToUpper follows the
        ' current culture, and a Nothing argument throws NullReferenceException.
        Dim importPart As String = importDetailID.ToUpper
        Return importPart.Length.ToString() & ":" & importPart & paymentID.ToUpper
    End Function

    Public Shared Function ListImportByPaymentID(ByVal PaymentID As String) As DataTable
        Dim resultTable As New DataTable
        Dim ds As DataSet
        ' Returns the rows found for one payment under the table name Payment_impdt, or an empty
        ' table when none come back.
        spName = "Payment_imp_ListByPaymentID"

        Dim sqlList As ArrayList
        sqlList = New ArrayList()
        sqlList.Add(New SqlParamValueEntity("@PaymentID", PaymentID))

        ds = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            resultTable = ds.Tables(0)
            resultTable.TableName = "Payment_impdt"
            Return resultTable
        End If
        Return resultTable
    End Function

    Public Shared Function ListDetailByPaymentID(ByVal PaymentID As String) As DataTable
        Dim resultTable As New DataTable
        Dim ds As DataSet
        ' Same parameter and result shape as ListImportByPaymentID; only the procedure differs.
        spName = "Payment_imp_ListDetailByPaymentID"

        Dim sqlList As ArrayList
        sqlList = New ArrayList()
        sqlList.Add(New SqlParamValueEntity("@PaymentID", PaymentID))

        ds = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            resultTable = ds.Tables(0)
            resultTable.TableName = "Payment_impdt"
            Return resultTable
        End If
        Return resultTable
    End Function

    Public Shared Function GetProgressiveAmountByImportDetailID(ByVal importDetailID As String) As Double
        spName = "Payment_impdt_GetProgressiveAmountByImportDetailID"
        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@ImportDetailID", importDetailID))

        Dim ds As DataSet = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)

        ' The amount is the first column of the first row; no DataSet, no table or no row gives 0,
        ' and a DBNull in that cell makes CDbl throw InvalidCastException.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return CDbl(ds.Tables(0).Rows(0)(0))
        End If

        Return 0
    End Function

    Public Shared Function DeleteByPaymentID(ByVal PaymentID As String) As Integer
        ' The Catch passes any exception on to the caller, so 1 is returned only when the
        ' procedure call completes.
        Try
            spName = "Payment_imp_DeleteByPaymentID"

            Dim sqlList As ArrayList
            sqlList = New ArrayList()
            sqlList.Add(New SqlParamValueEntity("@PaymentID", PaymentID))
            Payment_impdtDataAccess.GetActionByAr(spName, sqlList)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function DeleteByImportID(ByVal importID As String) As Integer
        ' Removes by ImportID in the same way that DeleteByPaymentID removes by PaymentID.
        Try
            spName = "Payment_imp_DeleteByImportID"

            Dim sqlList As ArrayList
            sqlList = New ArrayList()
            sqlList.Add(New SqlParamValueEntity("@ImportID", importID))
            Payment_impdtDataAccess.GetActionByAr(spName, sqlList)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function IsExistPayment(ByVal PaymentID As String) As Boolean
        spName = "Payment_imp_IsExistPayment"

        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@PaymentID", PaymentID))

        Dim ds As DataSet = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' True only when the first cell converts to exactly 1, so 0 or 2 give False; a table
            ' with no rows makes Rows(0) throw rather than return False.
            If CInt(ds.Tables(0).Rows(0)(0)) = 1 Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function

    Public Shared Function IsExistImport(ByVal importID As String) As Boolean
        spName = "Payment_imp_IsExistImport"

        Dim sqlList As New ArrayList
        sqlList.Add(New SqlParamValueEntity("@ImportID", importID))

        Dim ds As DataSet = Payment_impdtDataAccess.GetActionByAr(spName, sqlList)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' Same check as IsExistPayment, made on ImportID.
            If CInt(ds.Tables(0).Rows(0)(0)) = 1 Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function
End Class
