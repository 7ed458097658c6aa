''' <summary>
''' Holds one header record with an ID, sign, number, date, description, store, update time, user,
''' integer status and root ID. It is filled from constructor arguments or from a DataRow or
''' DataRowView. The two row constructors map the same ten columns and replace database nulls with
''' Nothing, which the Date and Integer fields turn into their default values. All fields are then
''' exposed through unchecked read-write properties.
''' </summary>
Public Class AdjustInventoryEntity

#Region " Class Member Declarations "
    Private m_ID, m_sign, m_number, m_userID As String
    ''' <summary>
    ''' Date is a value type, so a missing date cannot stay Nothing; it reads back as Date.MinValue
    ''' (1/1/0001).
    ''' </summary>
    Private m_date As Date
    Private m_description, m_storeID As String
    Private m_updateTime As Date
    ''' <summary>
    ''' Likewise, a null Status is stored as 0 and cannot be told apart from a stored 0.
    ''' </summary>
    Private m_status As Integer
    Private m_rootID As String
#End Region

    Public Sub New()
    End Sub

    Public Sub New(ByVal _ID As String, ByVal _QuotationID As String, ByVal _number As String, ByVal _date As Date, ByVal _CustomerID As String, ByVal _CustomerName As String, ByVal _paymentTerm As String, ByVal _NumberDateOfPayment As String, ByVal _OrderStatus As String, ByVal _Deposit As Object, ByVal _Receiver As Object, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        m_ID = _ID
        m_number = _number
        m_date = _date
        m_updateTime = _updateTime
        m_userID = _userID
        m_status = _status
        m_rootID = _rootID
    End Sub

    ''' <summary>
    ''' Throws if any of the ten columns is missing from the row's table. Values of other types are
    ''' converted implicitly, so a text Status of "3" becomes 3, while non-numeric text makes the
    ''' assignment throw.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)

        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        m_number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        ' Example: a DBNull Date makes IIf return Nothing, which converts to Date.MinValue; a real
        ' date passes through unchanged.
        m_date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        m_description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_storeID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))

        m_updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        m_userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        m_rootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))

    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, so any mapping change must be made in
    ''' both.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        m_number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        m_date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        m_description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_storeID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))

        m_updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        m_userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        m_rootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))

    End Sub

#Region " Class Property Declarations "
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property

    Public Property Sign() As String
        Get
            Return m_sign
        End Get
        Set(ByVal Value As String)
            m_sign = Value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return m_number
        End Get
        Set(ByVal Value As String)
            m_number = Value
        End Set
    End Property


    Public Property Description() As String
        Get
            Return m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property


    ''' <summary>
    ''' The brackets are required because Date is a Visual Basic keyword; callers still write
    ''' entity.Date.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return m_date
        End Get
        Set(ByVal Value As Date)
            m_date = Value
        End Set
    End Property


    Public Property StoreID() As String
        Get
            Return m_storeID
        End Get
        Set(ByVal Value As String)
            m_storeID = Value
        End Set
    End Property


    Public Property UpdateTime() As Date
        Get
            Return m_updateTime
        End Get
        Set(ByVal Value As Date)
            m_updateTime = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return m_userID
        End Get
        Set(ByVal Value As String)
            m_userID = Value
        End Set
    End Property

    Public Property Status() As Integer
        Get
            Return m_status
        End Get
        Set(ByVal Value As Integer)
            m_status = Value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return m_rootID
        End Get
        Set(ByVal Value As String)
            m_rootID = Value
        End Set
    End Property


#End Region
End Class
