Imports BussinessTier

''' <summary>Bank picker (see frmPickList); banks belong to no store, so the store callers pass
''' is kept as given.</summary>
Public Class frmBankChoice
    Inherits frmPickList
    Public flag As String
    Public storeID As String

    Public Sub New(ByVal _flag As String, ByVal _storeID As String)
        flag = _flag
        storeID = _storeID
        Fill(BankBus.GetListArr(), "ID", "Name")
    End Sub

    Public ReadOnly Property retBankID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
