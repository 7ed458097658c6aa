''' <summary>
''' Holds one sale-price record for a product and a customer: a date, product and customer keys, and
''' three price values. The two row constructors copy the same six named columns from a DataRow or a
''' DataRowView, turning database nulls into Nothing. The properties then read and write those
''' fields directly, with no checks. Prices are typed Object, so a missing price stays Nothing
''' instead of becoming zero.
''' </summary>
Public Class ProductSalePriceEntity

#Region "Declarations"

    ''' <summary>
    ''' A null Date column assigns Nothing here, which for a Date field becomes its default,
    ''' Date.MinValue, so an empty date cannot be told apart from that value.
    ''' </summary>
    Private mDate As Date
    Private mProductID As String
    Private mCustomerID As String
    Private mSalePrice As Object
    Private mSalePrice2 As Object
    Private mSalePrice3 As Object

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub New(ByVal dr As DataRow)
        ' IIf evaluates both branches before choosing, so dr("Date") is read even when it is
        ' DBNull, and the indexer throws if the column is absent. The Object result is converted
        ' implicitly to each field's type.
        mDate = IIf(IsDBNull(dr("Date")) = True, Nothing, dr("Date"))
        mProductID = IIf(IsDBNull(dr("ProductID")) = True, Nothing, dr("ProductID"))
        mCustomerID = IIf(IsDBNull(dr("CustomerID")) = True, Nothing, dr("CustomerID"))
        mSalePrice = IIf(IsDBNull(dr("SalePrice")) = True, Nothing, dr("SalePrice"))
        mSalePrice2 = IIf(IsDBNull(dr("SalePrice2")) = True, Nothing, dr("SalePrice2"))
        mSalePrice3 = IIf(IsDBNull(dr("SalePrice3")) = True, Nothing, dr("SalePrice3"))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, so a change to one mapping must be made
    ''' in both.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        mDate = IIf(IsDBNull(dr("Date")) = True, Nothing, dr("Date"))
        mProductID = IIf(IsDBNull(dr("ProductID")) = True, Nothing, dr("ProductID"))
        mCustomerID = IIf(IsDBNull(dr("CustomerID")) = True, Nothing, dr("CustomerID"))
        mSalePrice = IIf(IsDBNull(dr("SalePrice")) = True, Nothing, dr("SalePrice"))
        mSalePrice2 = IIf(IsDBNull(dr("SalePrice2")) = True, Nothing, dr("SalePrice2"))
        mSalePrice3 = IIf(IsDBNull(dr("SalePrice3")) = True, Nothing, dr("SalePrice3"))
    End Sub

#End Region

#Region "Properties"

    Public Property [Date]() As Date
        Get
            Return mDate
        End Get
        Set(ByVal Value As Date)
            mDate = Value
        End Set
    End Property

    Public Property ProductID() As String
        Get
            Return mProductID
        End Get
        Set(ByVal Value As String)
            mProductID = Value
        End Set
    End Property
    Public Property CustomerID() As String
        Get
            Return mCustomerID
        End Get
        Set(ByVal Value As String)
            mCustomerID = Value
        End Set
    End Property
    Public Property SalePrice() As Object
        Get
            Return mSalePrice
        End Get
        Set(ByVal Value As Object)
            mSalePrice = Value
        End Set
    End Property
    Public Property SalePrice2() As Object
        Get
            Return mSalePrice2
        End Get
        Set(ByVal Value As Object)
            mSalePrice2 = Value
        End Set
    End Property
    Public Property SalePrice3() As Object
        Get
            Return mSalePrice3
        End Get
        Set(ByVal Value As Object)
            mSalePrice3 = Value
        End Set
    End Property
#End Region

End Class
