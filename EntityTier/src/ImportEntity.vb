' Holds one import record as plain fields behind read/write properties, filled either argument by
' argument or from a DataRow or DataRowView returned by a query. The two row constructors read the
' same twenty-three columns and turn each DBNull into Nothing. A NULL string column therefore
' becomes Nothing, a NULL date becomes the default Date, and a NULL in any field declared without
' a type becomes Nothing. The properties only store and return values; no setter checks or
' converts anything beyond Visual Basic's implicit conversion on assignment.
Imports System

Public Class ImportEntity

#Region "Private Fields"

    Private pID As String

    Private pImportTypeID As String

    Private pNumber As String

    Private pDate As Date

    Private pDueDate As Date

    ''' <summary>
    ''' Declared with no As clause, so this field is Object and keeps whatever boxed value the row
    ''' supplied, or Nothing. The same holds for pPurchaseCost, pApportionTypeID and pStatus and for
    ''' their properties.
    ''' </summary>
    Private pDueDayQuantity

    ''' <summary>
    ''' Filled from the ObjectID column by the row constructors, not from a column named VendorID.
    ''' </summary>
    Private pVendorID As String

    Private pDeliverer As String

    Private pDescription As String

    Private pDoccument As String

    Private pExportID As String

    Private pPurchaseCost

    Private pApportionTypeID

    Private pUpdateTime As Date

    Private pUserID As String

    Private pStatus

    Private pRootID As String

    Private pStoreID As String


    Private pSign As String


    Private pOrderVendorID As String

    ''' <summary>
    ''' These three are filled only by the row constructors, from the VendorName, Address and
    ''' TaxCode columns; the argument constructor leaves them as Nothing.
    ''' </summary>
    Private pobjectName As String
    Private pobjectAddress As String
    Private pobjectTaxCode As String

#End Region


#Region "Constructor Method"
    ''' <summary>
    ''' Leaves every field at its default: String and Object fields are Nothing, and Date fields
    ''' hold the default Date.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Sets fifteen of the twenty-three fields. DueDate, DueDayQuantity, StoreID, Sign,
    ''' OrderVendorID and the three object fields keep their defaults and have to be assigned
    ''' through the properties afterwards when they matter.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _importTypeID As String, ByVal _number As String, ByVal _date As Date, ByVal _vendorID As String, ByVal _deliverer As String, ByVal _description As String, ByVal _doccument As String, ByVal _exportID As String, ByVal _purchaseCost As Object, ByVal _apportionTypeID As Object, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        pID = _ID
        pImportTypeID = _importTypeID
        pNumber = _number
        pDate = _date
        pVendorID = _vendorID
        pDeliverer = _deliverer
        pDescription = _description
        pDoccument = _doccument
        pExportID = _exportID
        pPurchaseCost = _purchaseCost
        pApportionTypeID = _apportionTypeID
        pUpdateTime = _updateTime
        pUserID = _userID
        pStatus = _status
        pRootID = _rootID
    End Sub
    ''' <summary>
    ''' DataRow.Item throws ArgumentException when a named column is missing, so the row's table
    ''' must contain every column read here, including OrderVendorID, VendorName, Address and
    ''' TaxCode. IIf evaluates both branches, so each column is read twice. The Object it returns is
    ''' converted to the field's declared type on assignment.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        pID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        pImportTypeID = IIf(IsDBNull(dr.Item("ImportTypeID")), Nothing, dr.Item("ImportTypeID"))
        ' The Num column feeds the Number property.
        pNumber = IIf(IsDBNull(dr.Item("Num")), Nothing, dr.Item("Num"))
        ' For a NULL date the Nothing converts to the default Date, midnight on 1 January of year
        ' 1, so a caller cannot tell a NULL from that value. DueDate and UpdateTime behave the
        ' same way.
        pDate = IIf(IsDBNull(dr.Item("[Date]")), Nothing, dr.Item("[Date]"))
        pDueDate = IIf(IsDBNull(dr.Item("DueDate")), Nothing, dr.Item("DueDate"))
        pDueDayQuantity = IIf(IsDBNull(dr.Item("DueDayQuantity")), Nothing, dr.Item("DueDayQuantity"))
        pVendorID = IIf(IsDBNull(dr.Item("ObjectID")), Nothing, dr.Item("ObjectID"))
        pDeliverer = IIf(IsDBNull(dr.Item("Deliverer")), Nothing, dr.Item("Deliverer"))
        pDescription = IIf(IsDBNull(dr.Item("Description")), Nothing, dr.Item("Description"))
        pDoccument = IIf(IsDBNull(dr.Item("Doccument")), Nothing, dr.Item("Doccument"))
        pExportID = IIf(IsDBNull(dr.Item("ExportID")), Nothing, dr.Item("ExportID"))
        ' Stored as the boxed value from the row with no numeric conversion, because pPurchaseCost
        ' is Object.
        pPurchaseCost = IIf(IsDBNull(dr.Item("PurchaseCost")), Nothing, dr.Item("PurchaseCost"))
        pApportionTypeID = IIf(IsDBNull(dr.Item("ApportionTypeID")), Nothing, dr.Item("ApportionTypeID"))
        pUpdateTime = IIf(IsDBNull(dr.Item("UpdateTime")), Nothing, dr.Item("UpdateTime"))
        pUserID = IIf(IsDBNull(dr.Item("UserID")), Nothing, dr.Item("UserID"))
        pStatus = IIf(IsDBNull(dr.Item("Status")), Nothing, dr.Item("Status"))
        pRootID = IIf(IsDBNull(dr.Item("RootID")), Nothing, dr.Item("RootID"))
        pStoreID = IIf(IsDBNull(dr.Item("StoreID")), Nothing, dr.Item("StoreID"))
        pSign = IIf(IsDBNull(dr.Item("Sign")), Nothing, dr.Item("Sign"))
        pOrderVendorID = IIf(IsDBNull(dr.Item("OrderVendorID")), Nothing, dr.Item("OrderVendorID"))
        ' VendorName feeds objectName, while Address and TaxCode feed objectAddress and
        ' objectTaxCode.
        pobjectName = IIf(IsDBNull(dr.Item("VendorName")), Nothing, dr.Item("VendorName"))
        pobjectAddress = IIf(IsDBNull(dr.Item("Address")), Nothing, dr.Item("Address"))
        pobjectTaxCode = IIf(IsDBNull(dr.Item("TaxCode")), Nothing, dr.Item("TaxCode"))
    End Sub


    ''' <summary>
    ''' Same column-to-field mapping as the DataRow constructor, read through a DataRowView. A
    ''' column added or renamed in one of the two constructors must be changed in the other as well,
    ''' or the two ways of loading will disagree.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        pID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        pImportTypeID = IIf(IsDBNull(dr.Item("ImportTypeID")), Nothing, dr.Item("ImportTypeID"))
        pNumber = IIf(IsDBNull(dr.Item("Num")), Nothing, dr.Item("Num"))
        pDate = IIf(IsDBNull(dr.Item("[Date]")), Nothing, dr.Item("[Date]"))

        pDueDate = IIf(IsDBNull(dr.Item("DueDate")), Nothing, dr.Item("DueDate"))
        pDueDayQuantity = IIf(IsDBNull(dr.Item("DueDayQuantity")), Nothing, dr.Item("DueDayQuantity"))
        pVendorID = IIf(IsDBNull(dr.Item("ObjectID")), Nothing, dr.Item("ObjectID"))
        pDeliverer = IIf(IsDBNull(dr.Item("Deliverer")), Nothing, dr.Item("Deliverer"))
        pDescription = IIf(IsDBNull(dr.Item("Description")), Nothing, dr.Item("Description"))
        pDoccument = IIf(IsDBNull(dr.Item("Doccument")), Nothing, dr.Item("Doccument"))
        pExportID = IIf(IsDBNull(dr.Item("ExportID")), Nothing, dr.Item("ExportID"))
        pPurchaseCost = IIf(IsDBNull(dr.Item("PurchaseCost")), Nothing, dr.Item("PurchaseCost"))
        pApportionTypeID = IIf(IsDBNull(dr.Item("ApportionTypeID")), Nothing, dr.Item("ApportionTypeID"))
        pUpdateTime = IIf(IsDBNull(dr.Item("UpdateTime")), Nothing, dr.Item("UpdateTime"))
        pUserID = IIf(IsDBNull(dr.Item("UserID")), Nothing, dr.Item("UserID"))
        pStatus = IIf(IsDBNull(dr.Item("Status")), Nothing, dr.Item("Status"))
        pRootID = IIf(IsDBNull(dr.Item("RootID")), Nothing, dr.Item("RootID"))
        pStoreID = IIf(IsDBNull(dr.Item("StoreID")), Nothing, dr.Item("StoreID"))
        pSign = IIf(IsDBNull(dr.Item("Sign")), Nothing, dr.Item("Sign"))
        pOrderVendorID = IIf(IsDBNull(dr.Item("OrderVendorID")), Nothing, dr.Item("OrderVendorID"))
        pobjectName = IIf(IsDBNull(dr.Item("VendorName")), Nothing, dr.Item("VendorName"))
        pobjectAddress = IIf(IsDBNull(dr.Item("Address")), Nothing, dr.Item("Address"))
        pobjectTaxCode = IIf(IsDBNull(dr.Item("TaxCode")), Nothing, dr.Item("TaxCode"))
    End Sub
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Each property below only stores and returns its field, with no validation. A value set here
    ''' is not checked against anything the row constructors read.
    ''' </summary>
    Public Property ID() As String
        Get
            Return pID
        End Get
        Set(ByVal value As String)
            pID = value
        End Set
    End Property

    Public Property ImportTypeID() As String
        Get
            Return pImportTypeID
        End Get
        Set(ByVal value As String)
            pImportTypeID = value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return pNumber
        End Get
        Set(ByVal value As String)
            pNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Date is a Visual Basic keyword; callers can still write entity.Date after
    ''' the dot.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return pDate
        End Get
        Set(ByVal value As Date)
            pDate = value
        End Set
    End Property


    ''' <summary>
    ''' Holds the default Date when the source column was NULL or when the argument constructor was
    ''' used.
    ''' </summary>
    Public Property DueDate() As Date
        Get
            Return pDueDate
        End Get
        Set(ByVal value As Date)
            pDueDate = value
        End Set
    End Property


    ''' <summary>
    ''' Object-typed like its field, so callers must convert the value themselves and handle
    ''' Nothing.
    ''' </summary>
    Public Property DueDayQuantity()
        Get
            Return pDueDayQuantity
        End Get
        Set(ByVal value)
            pDueDayQuantity = value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return pVendorID
        End Get
        Set(ByVal value As String)
            pVendorID = value
        End Set
    End Property

    Public Property Deliverer() As String
        Get
            Return pDeliverer
        End Get
        Set(ByVal value As String)
            pDeliverer = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return pDescription
        End Get
        Set(ByVal value As String)
            pDescription = value
        End Set
    End Property

    Public Property Doccument() As String
        Get
            Return pDoccument
        End Get
        Set(ByVal value As String)
            pDoccument = value
        End Set
    End Property

    Public Property ExportID() As String
        Get
            Return pExportID
        End Get
        Set(ByVal value As String)
            pExportID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the boxed value from the row, or Nothing for a NULL or when no value was set.
    ''' Arithmetic on it relies on late-bound conversion.
    ''' </summary>
    Public Property PurchaseCost()
        Get
            Return pPurchaseCost
        End Get
        Set(ByVal value)
            pPurchaseCost = value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed; holds whatever value type the ApportionTypeID column delivered.
    ''' </summary>
    Public Property ApportionTypeID()
        Get
            Return pApportionTypeID
        End Get
        Set(ByVal value)
            pApportionTypeID = value
        End Set
    End Property

    Public Property UpdateTime() As Date
        Get
            Return pUpdateTime
        End Get
        Set(ByVal value As Date)
            pUpdateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return pUserID
        End Get
        Set(ByVal value As String)
            pUserID = value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed; a caller comparing it must allow for Nothing when the column was NULL.
    ''' </summary>
    Public Property Status()
        Get
            Return pStatus
        End Get
        Set(ByVal value)
            pStatus = value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return pRootID
        End Get
        Set(ByVal value As String)
            pRootID = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by a row constructor or by this setter; the argument constructor leaves it as
    ''' Nothing.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return pStoreID
        End Get
        Set(ByVal value As String)
            pStoreID = value
        End Set
    End Property

    Public Property Sign() As String
        Get
            Return pSign
        End Get
        Set(ByVal value As String)
            pSign = value
        End Set
    End Property


    Public Property OrderVendorID() As String
        Get
            Return pOrderVendorID
        End Get
        Set(ByVal value As String)
            pOrderVendorID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the VendorName column's value when loaded from a row.
    ''' </summary>
    Public Property objectName() As String
        Get
            Return pobjectName
        End Get
        Set(ByVal value As String)
            pobjectName = value
        End Set
    End Property

    Public Property objectAddress() As String
        Get
            Return pobjectAddress
        End Get
        Set(ByVal value As String)
            pobjectAddress = value
        End Set
    End Property
    Public Property objectTaxCode() As String
        Get
            Return pobjectTaxCode
        End Get
        Set(ByVal value As String)
            pobjectTaxCode = value
        End Set
    End Property
#End Region

End Class
