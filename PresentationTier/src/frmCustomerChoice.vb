Imports BussinessTier

''' <summary>Customer picker (see frmPickList): all customers, or a store's.</summary>
Public Class frmCustomerChoice
    Inherits frmPickList
    Public flag As String

    Public Sub New(ByVal _flag As String, Optional ByVal _storeID As String = "")
        flag = _flag
        Fill(If(_storeID = String.Empty, CustomerBus.GetListArr(), CustomerBus.ListByStoreID(_storeID)), "ID", "Name")
    End Sub

    Public ReadOnly Property retCustomerID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
