Imports BussinessTier

''' <summary>Employee picker (see frmPickList); employees belong to no store, so the store
''' callers pass is kept as given.</summary>
Public Class frmEmployeeChoice
    Inherits frmPickList
    Public flag As String
    Public storeID As String

    Public Sub New(ByVal _flag As String, Optional ByVal _storeID As String = "")
        flag = _flag
        storeID = _storeID
        Fill(EmployeeBus.GetListArr(), "ID", "Name")
    End Sub

    Public ReadOnly Property retEmployeeID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
