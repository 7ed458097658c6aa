Imports BussinessTier

''' <summary>Store picker (see frmPickList); the flag callers pass is kept as given.</summary>
Public Class frmStoreChoice
    Inherits frmPickList
    Public Shared mStrDialogFlag As String = String.Empty
    Public flag As String

    Public Sub New(ByVal _flag As String)
        flag = _flag
        Fill(StoreBus.GetListArr(), "ID", "Name")
    End Sub

    Public ReadOnly Property retStoreID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
