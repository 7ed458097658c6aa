Imports BussinessTier

''' <summary>Picker of the vendor and product pairs imported between two dates (see frmPickList),
''' as frmCustomer_ProductChoice is for customers.</summary>
Public Class frmVendor_ProductChoice
    Inherits frmPickList
    Public flag As String

    Public Sub New(ByVal _flag As String, ByVal _fromDate As Date, ByVal _toDate As Date)
        flag = _flag
        Dim dt As DataTable = GlobalBus.TableVendor_Product(_fromDate, _toDate)
        Fill(If(dt Is Nothing, Nothing, dt.Rows), "VendorID", "VendorName", "ProductID", "ProductName")
    End Sub

    Public ReadOnly Property retVendorID As String
        Get
            Return Picked(0)
        End Get
    End Property

    Public ReadOnly Property retProductID As String
        Get
            Return Picked(2)
        End Get
    End Property
End Class
