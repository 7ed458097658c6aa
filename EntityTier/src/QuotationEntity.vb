''' <summary>
''' Holds one quotation record as a flat set of backing fields, each exposed through a read/write
''' property. It is filled in one of three ways: field by field through the long constructor, or
''' column by column from a DataRow or a DataRowView. The two row constructors read the same 29
''' columns and turn each DBNull into Nothing. So a null column ends up as Nothing for strings and
''' Object fields, as the default Date for dates, and as 0 for Status. No property validates or
''' derives anything; each getter returns its field and each setter only stores the value.
''' </summary>
Public Class QuotationEntity


#Region "Constructor"
    ''' <summary>
    ''' Leaves every field at its type default: Nothing for strings and Object fields, the default
    ''' Date for the date fields and 0 for Status.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets fifteen fields from the arguments. EndDate, PriceEffect, Tel, Fax, Note, Sign, Email,
    ''' Chat, Tolerance, contactMobile, offered, offeredMobile, offeredEmail and StoreID stay at
    ''' their defaults until assigned through their properties.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _CustomerAddress As String, ByVal _number As String, ByVal _date As Date, ByVal _CustomerID As String, ByVal _CustomerName As String, ByVal _paymentTerm As String, ByVal _deliveryTerm As String, ByVal _Contact As String, ByVal _discount As Object, ByVal _ProfitRate As Object, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        MyBase.New()
        Me._ID = _ID
        Me._CustomerAddress = _CustomerAddress
        Me._number = _number
        Me._date = _date
        Me._CustomerID = _CustomerID
        Me._CustomerName = _CustomerName
        Me._paymentTerm = _paymentTerm
        Me._deliveryTerm = _deliveryTerm
        Me._Contact = _Contact
        ' Discount and ProfitRate are Object, so whatever boxed type the caller passes is stored
        ' unchanged and read back as that same type.
        Me._discount = _discount
        Me._ProfitRate = _ProfitRate
        Me._updateTime = _updateTime
        Me._userID = _userID
        ' _status is an Integer but the argument is Object, so the value is converted at run time.
        ' Nothing becomes 0 and a numeric string such as "3" becomes 3. A value that cannot be
        ' converted throws InvalidCastException here, before the object is returned.
        Me._status = _status
        Me._rootID = _rootID
    End Sub

#End Region

#Region "Member Variables"
    Dim _ID As String
    Dim _number As String
    Dim _date As Date
    Dim _endDate As Date
    Dim _CustomerID As String
    Dim _CustomerName As String
    Dim _CustomerAddress As String
    Dim _paymentTerm As String
    Dim _deliveryTerm As String
    ''' <summary>
    ''' Discount, ProfitRate and PriceEffect are the only Object fields; every other field has a
    ''' fixed String, Date or Integer type.
    ''' </summary>
    Dim _discount As Object
    Dim _ProfitRate As Object
    Dim _PriceEffect As Object
    Dim _Contact As String
    Dim _Tel As String
    Dim _Fax As String
    Dim _Note As String
    Dim _updateTime As Date
    Dim _userID As String
    ''' <summary>
    ''' Integer, so a missing status cannot be told apart from a stored 0.
    ''' </summary>
    Dim _status As Integer
    Dim _rootID As String
    Dim _Email As String
    Dim _Chat As String
    Dim _Tolerance As String
    Dim _contactMobile As String
    Dim _Sign As String
    Dim _offered As String
    Dim _offeredMobile As String
    Dim _offeredEmail As String
    Dim _StoreID As String

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Maps one quotation row by column name. All 29 columns must exist in the row's table, or the
    ''' indexer throws even for values the caller never uses. IIf is an ordinary function, so both
    ''' value arguments are evaluated: dr(column) is read even when it is DBNull, and the choice
    ''' between it and Nothing is made afterwards.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' QuoteID is the column behind ID; every other column name matches its field or property
        ' name.
        Me.ID = IIf(IsDBNull(dr("QuoteID")), Nothing, dr("QuoteID"))
        ' Sign here and updateTime further down are written to their fields directly. Their
        ' setters only store the value, so the result is the same as assigning through the
        ' property.
        Me._Sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        Me.Number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        ' A DBNull date gives Nothing, which as a Date becomes the default value, midnight on 1
        ' January of year 1. A null Date or EndDate therefore reads back as that value, not as an
        ' empty one.
        Me.Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        Me.EndDate = IIf(IsDBNull(dr("EndDate")), Nothing, dr("EndDate"))
        Me.CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        Me.CustomerName = IIf(IsDBNull(dr("CustomerName")), Nothing, dr("CustomerName"))
        Me.CustomerAddress = IIf(IsDBNull(dr("CustomerAddress")), Nothing, dr("CustomerAddress"))
        Me.paymentTerm = IIf(IsDBNull(dr("paymentTerm")), Nothing, dr("paymentTerm"))
        Me.DeliveryTerm = IIf(IsDBNull(dr("DeliveryTerm")), Nothing, dr("DeliveryTerm"))
        ' Discount, ProfitRate and PriceEffect keep the column's own boxed type, for example a
        ' Decimal from a decimal column, or Nothing when null. Readers convert them themselves.
        Me.Discount = IIf(IsDBNull(dr("Discount")), Nothing, dr("Discount"))
        Me.ProfitRate = IIf(IsDBNull(dr("ProfitRate")), Nothing, dr("ProfitRate"))
        Me.PriceEffect = IIf(IsDBNull(dr("PriceEffect")), Nothing, dr("PriceEffect"))
        Me.Contact = IIf(IsDBNull(dr("Contact")), Nothing, dr("Contact"))
        Me.Tel = IIf(IsDBNull(dr("Tel")), Nothing, dr("Tel"))
        Me.Fax = IIf(IsDBNull(dr("Fax")), Nothing, dr("Fax"))
        Me.Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        Me.UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        ' A DBNull Status becomes 0 via Nothing. A non-null value is converted to Integer at run
        ' time, so a Decimal 2.5 would give 2, because that conversion rounds halves to the even
        ' number.
        Me.Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        Me.RootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        Me.Email = IIf(IsDBNull(dr("Email")), Nothing, dr("Email"))
        Me.Chat = IIf(IsDBNull(dr("Chat")), Nothing, dr("Chat"))
        Me.Tolerance = IIf(IsDBNull(dr("Tolerance")), Nothing, dr("Tolerance"))
        Me.contactMobile = IIf(IsDBNull(dr("contactMobile")), Nothing, dr("contactMobile"))
        Me.offered = IIf(IsDBNull(dr("offered")), Nothing, dr("offered"))
        Me.offeredMobile = IIf(IsDBNull(dr("offeredMobile")), Nothing, dr("offeredMobile"))
        Me.offeredEmail = IIf(IsDBNull(dr("offeredEmail")), Nothing, dr("offeredEmail"))
        ' StoreID is filled only here and in the DataRowView constructor; the long constructor
        ' never sets it.
        Me.StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
    End Sub

    ''' <summary>
    ''' Same mapping as the DataRow constructor, but read through the view's indexer. That returns
    ''' the row version the view exposes, such as the proposed value while the row is being edited.
    ''' The same 29 columns must be present.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me.ID = IIf(IsDBNull(dr("QuoteID")), Nothing, dr("QuoteID"))
        Me._Sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        Me.Number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        Me.Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        Me.EndDate = IIf(IsDBNull(dr("EndDate")), Nothing, dr("EndDate"))
        Me.CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        Me.CustomerName = IIf(IsDBNull(dr("CustomerName")), Nothing, dr("CustomerName"))
        Me.CustomerAddress = IIf(IsDBNull(dr("CustomerAddress")), Nothing, dr("CustomerAddress"))
        Me.paymentTerm = IIf(IsDBNull(dr("paymentTerm")), Nothing, dr("paymentTerm"))
        Me.DeliveryTerm = IIf(IsDBNull(dr("DeliveryTerm")), Nothing, dr("DeliveryTerm"))
        Me.Discount = IIf(IsDBNull(dr("Discount")), Nothing, dr("Discount"))
        Me.ProfitRate = IIf(IsDBNull(dr("ProfitRate")), Nothing, dr("ProfitRate"))
        Me.PriceEffect = IIf(IsDBNull(dr("PriceEffect")), Nothing, dr("PriceEffect"))
        Me.Contact = IIf(IsDBNull(dr("Contact")), Nothing, dr("Contact"))
        Me.Tel = IIf(IsDBNull(dr("Tel")), Nothing, dr("Tel"))
        Me.Fax = IIf(IsDBNull(dr("Fax")), Nothing, dr("Fax"))
        Me.Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        Me.UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        ' As with the DataRow constructor, a null Status ends up as 0 and an unconvertible value
        ' throws here.
        Me.Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        Me.RootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        Me.Email = IIf(IsDBNull(dr("Email")), Nothing, dr("Email"))
        Me.Chat = IIf(IsDBNull(dr("Chat")), Nothing, dr("Chat"))
        Me.Tolerance = IIf(IsDBNull(dr("Tolerance")), Nothing, dr("Tolerance"))
        Me.contactMobile = IIf(IsDBNull(dr("contactMobile")), Nothing, dr("contactMobile"))
        Me.offered = IIf(IsDBNull(dr("offered")), Nothing, dr("offered"))
        Me.offeredMobile = IIf(IsDBNull(dr("offeredMobile")), Nothing, dr("offeredMobile"))
        Me.offeredEmail = IIf(IsDBNull(dr("offeredEmail")), Nothing, dr("offeredEmail"))
        Me.StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
    End Sub

    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Public Property Sign() As String
        Get
            Return _Sign
        End Get
        Set(ByVal value As String)
            _Sign = value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return _number
        End Get
        Set(ByVal value As String)
            _number = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Date is a Visual Basic keyword; callers still write obj.Date.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return _date
        End Get
        Set(ByVal value As Date)
            _date = value
        End Set
    End Property

    ''' <summary>
    ''' Only the row constructors fill EndDate. After the long constructor it holds the default Date
    ''' until set here.
    ''' </summary>
    Public Property EndDate() As Date
        Get
            Return _endDate
        End Get
        Set(ByVal value As Date)
            _endDate = value
        End Set
    End Property

    Public Property CustomerID() As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As String)
            _CustomerID = value
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal value As String)
            _CustomerName = value
        End Set
    End Property


    Public Property CustomerAddress() As String
        Get
            Return _CustomerAddress
        End Get
        Set(ByVal value As String)
            _CustomerAddress = value
        End Set
    End Property

    Public Property paymentTerm() As String
        Get
            Return _paymentTerm
        End Get
        Set(ByVal value As String)
            _paymentTerm = value
        End Set
    End Property

    Public Property DeliveryTerm() As String
        Get
            Return _deliveryTerm
        End Get
        Set(ByVal value As String)
            _deliveryTerm = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any value, including Nothing, with no conversion or range check.
    ''' </summary>
    Public Property Discount() As Object
        Get
            Return _discount
        End Get
        Set(ByVal value As Object)
            _discount = value
        End Set
    End Property

    Public Property ProfitRate() As Object
        Get
            Return _ProfitRate
        End Get
        Set(ByVal value As Object)
            _ProfitRate = value
        End Set
    End Property

    ''' <summary>
    ''' Like Discount and ProfitRate, PriceEffect stays Object. It is filled only by the row
    ''' constructors.
    ''' </summary>
    Public Property PriceEffect() As Object
        Get
            Return _PriceEffect
        End Get
        Set(ByVal value As Object)
            _PriceEffect = value
        End Set
    End Property
    Public Property Contact() As String
        Get
            Return _Contact
        End Get
        Set(ByVal value As String)
            _Contact = value
        End Set
    End Property

    Public Property Tel() As String
        Get
            Return _Tel
        End Get
        Set(ByVal value As String)
            _Tel = value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal value As String)
            _Fax = value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal value As String)
            _Note = value
        End Set
    End Property
    ''' <summary>
    ''' A null updateTime column leaves this at the default Date, the same value a fresh object has.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return _updateTime
        End Get
        Set(ByVal value As Date)
            _updateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _userID
        End Get
        Set(ByVal value As String)
            _userID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes an Integer, so any conversion happens in the caller's assignment rather
    ''' than in this class.
    ''' </summary>
    Public Property Status() As Integer
        Get
            Return _status
        End Get
        Set(ByVal value As Integer)
            _status = value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return _rootID
        End Get
        Set(ByVal value As String)
            _rootID = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

    Public Property Chat() As String
        Get
            Return _Chat
        End Get
        Set(ByVal value As String)
            _Chat = value
        End Set
    End Property

    Public Property Tolerance() As String
        Get
            Return _Tolerance
        End Get
        Set(ByVal value As String)
            _Tolerance = value
        End Set
    End Property

    Public Property contactMobile() As String
        Get
            Return _contactMobile
        End Get
        Set(ByVal value As String)
            _contactMobile = value
        End Set
    End Property


    ''' <summary>
    ''' offered, offeredMobile and offeredEmail are held apart from Contact, contactMobile and
    ''' Email. Only the row constructors fill them.
    ''' </summary>
    Public Property offered() As String
        Get
            Return _offered
        End Get
        Set(ByVal value As String)
            _offered = value
        End Set
    End Property

    Public Property offeredMobile() As String
        Get
            Return _offeredMobile
        End Get
        Set(ByVal value As String)
            _offeredMobile = value
        End Set
    End Property

    Public Property offeredEmail() As String
        Get
            Return _offeredEmail
        End Get
        Set(ByVal value As String)
            _offeredEmail = value
        End Set
    End Property


    ''' <summary>
    ''' Nothing after the parameterless or long constructor; the row constructors copy it from the
    ''' StoreID column.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal value As String)
            _StoreID = value
        End Set
    End Property
#End Region

End Class
