Imports BussinessTier

''' <summary>Vendor picker (see frmPickList).</summary>
Public Class frmVendorChoice
    Inherits frmPickList
    Public flag As String

    Public Sub New(ByVal _flag As String)
        flag = _flag
        Fill(VendorBus.GetListArr(), "ID", "Name")
    End Sub

    Public ReadOnly Property retVendorID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
