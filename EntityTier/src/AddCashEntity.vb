''' <summary>
''' Holds one cash-addition record as plain fields, each mirroring a column of a data row. It can be
''' built empty, from explicit values, or from a DataRow or DataRowView, where database nulls are
''' turned into Nothing. The properties read and write the fields directly with no checks, so any
''' rules about values are left to the code that uses the class.
''' </summary>
Public Class AddCashEntity
    Private _ID As String
    Private _number As String
    Private _date As DateTime
    Private _description As String
    ''' <summary>
    ''' Amount and Status are typed as Object, so they keep whatever boxed value the row or caller
    ''' supplied, with no numeric or status type enforced.
    ''' </summary>
    Private _amount As Object
    Private _doccument As String
    Private _updateTime As DateTime
    Private _userID As String
    Private _status As Object
    Private _rootID As String
    Private _storeID As String

    ''' <summary>
    ''' Leaves every field at its default: the strings and the two Object fields are Nothing, and
    ''' both DateTime fields are DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' StoreID is not among the parameters, so it stays Nothing here until the StoreID property is
    ''' set.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _number As String, ByVal _date As DateTime, ByVal _description As String, ByVal _amount As Object, ByVal _doccument As String, ByVal _updateTime As DateTime, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        Me._ID = _ID
        Me._number = _number
        Me._date = _date
        Me._description = _description
        Me._amount = _amount
        Me._doccument = _doccument
        Me._updateTime = _updateTime
        Me._userID = _userID
        Me._status = _status
        Me._rootID = _rootID
    End Sub

    ''' <summary>
    ''' Each column is read by name, so the row must contain all eleven columns or the indexer
    ''' throws. IIf evaluates both branches, so every column is read even when it holds DBNull. A
    ''' DBNull becomes Nothing, which becomes DateTime.MinValue for the two DateTime fields rather
    ''' than a null. The Object result of IIf is narrowed implicitly to each field's type.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me._ID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        Me._number = IIf(IsDBNull(dr("Number")) = True, Nothing, dr("Number"))
        Me._date = IIf(IsDBNull(dr("Date")) = True, Nothing, dr("Date"))
        Me._description = IIf(IsDBNull(dr("Description")) = True, Nothing, dr("Description"))
        Me._amount = IIf(IsDBNull(dr("Amount")) = True, Nothing, dr("Amount"))
        Me._doccument = IIf(IsDBNull(dr("Doccument")) = True, Nothing, dr("Doccument"))
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")) = True, Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")) = True, Nothing, dr("UserID"))
        Me._status = IIf(IsDBNull(dr("Status")) = True, Nothing, dr("Status"))
        Me._rootID = IIf(IsDBNull(dr("RootID")) = True, Nothing, dr("RootID"))
        Me._storeID = IIf(IsDBNull(dr("StoreID")) = True, Nothing, dr("StoreID"))
    End Sub

    ''' <summary>
    ''' Uses the same column mapping and null handling as the DataRow constructor. The values come
    ''' from the row version that the view exposes.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        Me._number = IIf(IsDBNull(dr("Number")) = True, Nothing, dr("Number"))
        Me._date = IIf(IsDBNull(dr("Date")) = True, Nothing, dr("Date"))
        Me._description = IIf(IsDBNull(dr("Description")) = True, Nothing, dr("Description"))
        Me._amount = IIf(IsDBNull(dr("Amount")) = True, Nothing, dr("Amount"))
        Me._doccument = IIf(IsDBNull(dr("Doccument")) = True, Nothing, dr("Doccument"))
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")) = True, Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")) = True, Nothing, dr("UserID"))
        Me._status = IIf(IsDBNull(dr("Status")) = True, Nothing, dr("Status"))
        Me._rootID = IIf(IsDBNull(dr("RootID")) = True, Nothing, dr("RootID"))
        Me._storeID = IIf(IsDBNull(dr("StoreID")) = True, Nothing, dr("StoreID"))
    End Sub

    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(value As String)
            Me._ID = value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return Me._number
        End Get
        Set(value As String)
            Me._number = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the keyword Date serve as the property name.
    ''' </summary>
    Public Property [Date]() As DateTime
        Get
            Return Me._date
        End Get
        Set(value As DateTime)
            Me._date = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me._description
        End Get
        Set(value As String)
            Me._description = value
        End Set
    End Property

    Public Property Amount() As Object
        Get
            ' A null Amount column arrives here as Nothing, not DBNull.Value, so checks for DBNull
            ' will not see it.
            Return Me._amount
        End Get
        Set(value As Object)
            Me._amount = value
        End Set
    End Property

    Public Property Doccument() As String
        Get
            Return Me._doccument
        End Get
        Set(value As String)
            Me._doccument = value
        End Set
    End Property

    Public Property UpdateTime() As DateTime
        Get
            Return Me._updateTime
        End Get
        Set(value As DateTime)
            Me._updateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return Me._userID
        End Get
        Set(value As String)
            Me._userID = value
        End Set
    End Property

    Public Property Status() As Object
        Get
            Return Me._status
        End Get
        Set(value As Object)
            Me._status = value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return Me._rootID
        End Get
        Set(value As String)
            Me._rootID = value
        End Set
    End Property

    ''' <summary>
    ''' Only the DataRow and DataRowView constructors and this setter fill the store field.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return Me._storeID
        End Get
        Set(value As String)
            Me._storeID = value
        End Set
    End Property

End Class
