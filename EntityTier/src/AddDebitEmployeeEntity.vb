''' <summary>
''' Holds one record of fourteen values, each in a private field behind a get/set property with no
''' checks, filled either from caller arguments or from a database row. The DataRow and DataRowView
''' constructors read the same fourteen column names and turn DBNull into Nothing. The argument
''' constructor sets every field except the store identifier. Amount and Status are typed Object, so
''' they keep whatever value is supplied, while the other fields are converted on assignment. No
''' state is shared between instances and no call order is required beyond construction.
''' </summary>
Public Class AddDebitEmployeeEntity


    ''' <summary>
    ''' Leaves every field at its default: the strings and the two Object fields are Nothing, and
    ''' both Date fields are Date.MinValue until they are set through the properties.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Copies thirteen arguments straight into fields with no checks; m_storeID is not among them,
    ''' so it stays Nothing until StoreID is set.
    ''' </summary>
    Public Sub New(ByVal _ID As String,
 ByVal _number As String,
 ByVal _date As Date,
 ByVal _objectID As String,
 ByVal _objectName As String,
 ByVal _objectAddress As String,
 ByVal _description As String,
 ByVal _amount As Object,
 ByVal _doccument As String,
 ByVal _updateTime As Date,
 ByVal _userID As String,
 ByVal _status As Object,
 ByVal _rootID As String)

        m_ID = _ID
        m_number = _number
        m_date = _date
        m_objectID = _objectID
        m_objectName = _objectName
        m_objectAddress = _objectAddress
        m_description = _description
        m_amount = _amount
        m_doccument = _doccument
        m_updateTime = _updateTime
        m_userID = _userID
        m_status = _status
        m_rootID = _rootID
    End Sub


    ''' <summary>
    ''' Each of the fourteen column names must exist in the row's table; otherwise the indexer
    ''' throws, and construction stops at that column.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRow)
        ' IIf evaluates both arms and returns Object, so a non-null value is read twice and
        ' converted late to String; for example, an integer ID of 42 is stored as "42".
        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_number = IIf(IsDBNull(dr("number")), Nothing, dr("number"))
        ' For a DBNull date, Nothing converts to Date.MinValue rather than a null, so afterwards a
        ' missing date cannot be told apart from that value; a non-date value in the column throws
        ' on conversion.
        m_date = IIf(IsDBNull(dr("date")), Nothing, dr("date"))
        m_objectID = IIf(IsDBNull(dr("objectID")), Nothing, dr("objectID"))
        m_objectName = IIf(IsDBNull(dr("objectName")), Nothing, dr("objectName"))
        m_objectAddress = IIf(IsDBNull(dr("objectAddress")), Nothing, dr("objectAddress"))
        m_description = IIf(IsDBNull(dr("description")), Nothing, dr("description"))
        ' Amount is stored as Object, so DBNull becomes Nothing and a number keeps its boxed type
        ' from the row without conversion.
        m_amount = IIf(IsDBNull(dr("amount")), Nothing, dr("amount"))
        m_doccument = IIf(IsDBNull(dr("doccument")), Nothing, dr("doccument"))
        m_updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        m_userID = IIf(IsDBNull(dr("userID")), Nothing, dr("userID"))
        m_status = IIf(IsDBNull(dr("status")), Nothing, dr("status"))
        m_rootID = IIf(IsDBNull(dr("rootID")), Nothing, dr("rootID"))
        ' storeID is read only by the two row constructors, not by the thirteen-argument one.
        m_storeID = IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID"))
    End Sub

    ''' <summary>
    ''' Reads the same fourteen columns through the view's indexer, so the values come from the row
    ''' version the view exposes; the per-column rules match the DataRow constructor.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRowView)
        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_number = IIf(IsDBNull(dr("number")), Nothing, dr("number"))
        m_date = IIf(IsDBNull(dr("date")), Nothing, dr("date"))
        m_objectID = IIf(IsDBNull(dr("objectID")), Nothing, dr("objectID"))
        m_objectName = IIf(IsDBNull(dr("objectName")), Nothing, dr("objectName"))
        m_objectAddress = IIf(IsDBNull(dr("objectAddress")), Nothing, dr("objectAddress"))
        m_description = IIf(IsDBNull(dr("description")), Nothing, dr("description"))
        m_amount = IIf(IsDBNull(dr("amount")), Nothing, dr("amount"))
        m_doccument = IIf(IsDBNull(dr("doccument")), Nothing, dr("doccument"))
        m_updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        m_userID = IIf(IsDBNull(dr("userID")), Nothing, dr("userID"))
        m_status = IIf(IsDBNull(dr("status")), Nothing, dr("status"))
        m_rootID = IIf(IsDBNull(dr("rootID")), Nothing, dr("rootID"))
        m_storeID = IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID"))
    End Sub


    Private m_ID As String
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property
    Private m_number As String
    Public Property Number() As String
        Get
            Return m_number
        End Get
        Set(ByVal Value As String)
            m_number = Value
        End Set
    End Property
    ''' <summary>
    ''' The name is bracketed because Date is a keyword in Visual Basic.
    ''' </summary>
    Private m_date As Date
    Public Property [Date]() As Date
        Get
            Return m_date
        End Get
        Set(ByVal Value As Date)
            m_date = Value
        End Set
    End Property
    Private m_objectID As String
    Public Property ObjectID() As String
        Get
            Return m_objectID
        End Get
        Set(ByVal Value As String)
            m_objectID = Value
        End Set
    End Property
    Private m_objectName As String
    Public Property ObjectName() As String
        Get
            Return m_objectName
        End Get
        Set(ByVal Value As String)
            m_objectName = Value
        End Set
    End Property
    Private m_objectAddress As String
    Public Property ObjectAddress() As String
        Get
            Return m_objectAddress
        End Get
        Set(ByVal Value As String)
            m_objectAddress = Value
        End Set
    End Property
    Private m_description As String
    Public Property Description() As String
        Get
            Return m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property
    Private m_amount As Object
    Public Property Amount() As Object
        Get
            Return m_amount
        End Get
        Set(ByVal Value As Object)
            m_amount = Value
        End Set
    End Property
    Private m_doccument As String
    Public Property Doccument() As String
        Get
            Return m_doccument
        End Get
        Set(ByVal Value As String)
            m_doccument = Value
        End Set
    End Property
    Private m_updateTime As Date
    Public Property UpdateTime() As Date
        Get
            Return m_updateTime
        End Get
        Set(ByVal Value As Date)
            m_updateTime = Value
        End Set
    End Property
    Private m_userID As String
    Public Property UserID() As String
        Get
            Return m_userID
        End Get
        Set(ByVal Value As String)
            m_userID = Value
        End Set
    End Property
    ''' <summary>
    ''' Status is Object like Amount, so callers get Nothing for a DBNull status and must cast any
    ''' other value themselves.
    ''' </summary>
    Private m_status As Object
    Public Property Status() As Object
        Get
            Return m_status
        End Get
        Set(ByVal Value As Object)
            m_status = Value
        End Set
    End Property

    Private m_rootID As String
    Public Property RootID() As String
        Get
            Return m_rootID
        End Get
        Set(ByVal Value As String)
            m_rootID = Value
        End Set
    End Property
    Private m_storeID As String
    Public Property StoreID() As String
        Get
            Return m_storeID
        End Get
        Set(ByVal Value As String)
            m_storeID = Value
        End Set
    End Property

End Class
