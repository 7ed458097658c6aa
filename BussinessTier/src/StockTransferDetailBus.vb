Imports DataAccessTier
Imports EntityTier

''' <summary>
''' Lines of a stock transfer voucher (GetActionStockTransferDetail), written like
''' ExportDetailBus.
''' </summary>
Public Class StockTransferDetailBus
    Private Shared _func As String = String.Empty

    ''' <summary>
    ''' The voucher's lines as a table, or Nothing when no table comes back. An empty ID gives
    ''' the empty table a new voucher starts from.
    ''' </summary>
    Public Shared Function ListByStockTransferID(ByVal stockTransferID As String) As DataTable
        Dim obj As New StockTransferDetailEntity
        obj.StockTransferID = stockTransferID
        _func = "SP_STOCKTRANSFERDETAIL_LISTBYSTOCKTRANSFERID"
        Dim ds As DataSet = StockTransferDetailDataAccess.GetAction(_func, obj)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As StockTransferDetailEntity
        Dim obj As New StockTransferDetailEntity
        obj.ID = ID
        _func = "SP_STOCKTRANSFERDETAIL_GETITEMBYKEY"
        Dim ds As DataSet = StockTransferDetailDataAccess.GetAction(_func, obj)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New StockTransferDetailEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As StockTransferDetailEntity) As Integer
        _func = "SP_STOCKTRANSFERDETAIL_ADDNEW"
        StockTransferDetailDataAccess.GetAction(_func, obj)
        Return 1
    End Function
End Class
