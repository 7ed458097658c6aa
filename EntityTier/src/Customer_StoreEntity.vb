''' <summary>
''' Links a customer ID to a store ID, as one pairing from "CustomerID" and "StoreID" columns. It
''' can be built empty, from the two values, or from a DataRow or DataRowView. A database null in
''' either column becomes Nothing, so an incomplete row gives an entity with an ID of Nothing.
''' </summary>
Public Class Customer_StoreEntity
    Private _CustomerID As String
    Private _StoreID As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal _CustomerID As String, ByVal _StoreID As String)
        Me._CustomerID = _CustomerID
        Me._StoreID = _StoreID

    End Sub

    Public Sub New(ByVal dr As DataRow)
        _CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        _StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))


    End Sub

    Public Sub New(ByVal dr As DataRowView)
        _CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        _StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))

    End Sub

    Public Property CustomerID() As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As String)
            _CustomerID = value
        End Set
    End Property

    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal value As String)
            _StoreID = value
        End Set
    End Property

End Class
