' Holds one record's values as a plain data object, with a customer reference and two further text
' values beside the number, date, amount and audit fields. An instance is filled either through
' the parameterised constructor or straight from a DataRow or DataRowView, where each named column
' is read and a database null becomes Nothing. The properties then store and return the backing
' fields unchanged, with no validation or conversion.
Imports System.Data
Imports System.Data.SqlClient
Public Class AddDebitCustomerEntity
    Private _ID As String
    Private _Number As String
    ''' <summary>
    ''' Date is a value type, so a null column or an unset instance leaves this at Date.MinValue
    ''' rather than Nothing.
    ''' </summary>
    Private _Date As Date
    Private _CustomerID As String
    Private _ObjectName As String
    Private _ObjectAddress As String
    Private _Description As String
    ''' <summary>
    ''' Typed Object so it keeps whatever type the data column delivers, with no conversion, or
    ''' Nothing when the column is null.
    ''' </summary>
    Private _Amount As Object
    Private _Doccument As String
    Private _UpdateTime As Date
    Private _UserID As String
    ''' <summary>
    ''' Also an untyped Object, passed through exactly as read or set.
    ''' </summary>
    Private _Status As Object
    Private _RootID As String
    Private _StoreID As String
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets thirteen of the fourteen fields; StoreID stays Nothing until set through its property.
    ''' Visual Basic names are case-insensitive, so each parameter hides the field of the same name.
    ''' The Me. qualifier makes these lines assign the field instead of assigning the parameter to
    ''' itself.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _number As String, ByVal _date As Date, ByVal _customerID As String, ByVal _objectName As String, ByVal _objectAddress As String, ByVal _description As String, ByVal _amount As Object, ByVal _doccument As String, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        Me._ID = _ID
        Me._Number = _number
        Me._Date = _date
        Me._CustomerID = _customerID
        Me._ObjectName = _objectName
        Me._ObjectAddress = _objectAddress
        Me._Description = _description
        Me._Amount = _amount
        Me._Doccument = _doccument
        Me._UpdateTime = _updateTime
        Me._UserID = _userID
        Me._Status = _status
        Me._RootID = _rootID
    End Sub

    ''' <summary>
    ''' Reads fourteen columns by name, and the row must contain every one, since Item throws for a
    ''' missing column. IIf evaluates both branches, so each column is read even when null. Its
    ''' Object result is converted implicitly to the field's type: a numeric CustomerID column
    ''' holding 12 becomes "12", and a null Date or UpdateTime becomes Date.MinValue.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me._ID = IIf(IsDBNull(dr.Item("ID")) = True, Nothing, dr.Item("ID"))
        Me._Number = IIf(IsDBNull(dr.Item("Number")) = True, Nothing, dr.Item("Number"))
        Me._Date = IIf(IsDBNull(dr.Item("Date")) = True, Nothing, dr.Item("Date"))
        Me._CustomerID = IIf(IsDBNull(dr.Item("CustomerID")) = True, Nothing, dr.Item("CustomerID"))
        Me._ObjectName = IIf(IsDBNull(dr.Item("ObjectName")) = True, Nothing, dr.Item("ObjectName"))
        Me._ObjectAddress = IIf(IsDBNull(dr.Item("ObjectAddress")) = True, Nothing, dr.Item("ObjectAddress"))
        Me._Description = IIf(IsDBNull(dr.Item("Description")) = True, Nothing, dr.Item("Description"))
        Me._Amount = IIf(IsDBNull(dr.Item("Amount")) = True, Nothing, dr.Item("Amount"))
        Me._Doccument = IIf(IsDBNull(dr.Item("Doccument")) = True, Nothing, dr.Item("Doccument"))
        Me._UpdateTime = IIf(IsDBNull(dr.Item("UpdateTime")) = True, Nothing, dr.Item("UpdateTime"))
        Me._UserID = IIf(IsDBNull(dr.Item("UserID")) = True, Nothing, dr.Item("UserID"))
        Me._Status = IIf(IsDBNull(dr.Item("Status")) = True, Nothing, dr.Item("Status"))
        Me._RootID = IIf(IsDBNull(dr.Item("RootID")) = True, Nothing, dr.Item("RootID"))
        Me._StoreID = IIf(IsDBNull(dr.Item("StoreID")) = True, Nothing, dr.Item("StoreID"))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, so any change to the column list has to
    ''' be made in both.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr.Item("ID")) = True, Nothing, dr.Item("ID"))
        Me._Number = IIf(IsDBNull(dr.Item("Number")) = True, Nothing, dr.Item("Number"))
        Me._Date = IIf(IsDBNull(dr.Item("Date")) = True, Nothing, dr.Item("Date"))
        Me._CustomerID = IIf(IsDBNull(dr.Item("CustomerID")) = True, Nothing, dr.Item("CustomerID"))
        Me._ObjectName = IIf(IsDBNull(dr.Item("ObjectName")) = True, Nothing, dr.Item("ObjectName"))
        Me._ObjectAddress = IIf(IsDBNull(dr.Item("ObjectAddress")) = True, Nothing, dr.Item("ObjectAddress"))
        Me._Description = IIf(IsDBNull(dr.Item("Description")) = True, Nothing, dr.Item("Description"))
        Me._Amount = IIf(IsDBNull(dr.Item("Amount")) = True, Nothing, dr.Item("Amount"))
        Me._Doccument = IIf(IsDBNull(dr.Item("Doccument")) = True, Nothing, dr.Item("Doccument"))
        Me._UpdateTime = IIf(IsDBNull(dr.Item("UpdateTime")) = True, Nothing, dr.Item("UpdateTime"))
        Me._UserID = IIf(IsDBNull(dr.Item("UserID")) = True, Nothing, dr.Item("UserID"))
        Me._Status = IIf(IsDBNull(dr.Item("Status")) = True, Nothing, dr.Item("Status"))
        Me._RootID = IIf(IsDBNull(dr.Item("RootID")) = True, Nothing, dr.Item("RootID"))
        Me._StoreID = IIf(IsDBNull(dr.Item("StoreID")) = True, Nothing, dr.Item("StoreID"))
    End Sub

    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal value As String)
            Me._ID = value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return Me._Number
        End Get
        Set(ByVal value As String)
            Me._Number = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Date is a Visual Basic keyword. A caller checking for a missing date has
    ''' to compare against Date.MinValue, because a null column never yields Nothing here.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return Me._Date
        End Get
        Set(ByVal value As Date)
            Me._Date = value
        End Set
    End Property

    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As String)
            Me._CustomerID = value
        End Set
    End Property

    Public Property ObjectName() As String
        Get
            Return Me._ObjectName
        End Get
        Set(ByVal value As String)
            Me._ObjectName = value
        End Set
    End Property

    Public Property ObjectAddress() As String
        Get
            Return Me._ObjectAddress
        End Get
        Set(ByVal value As String)
            Me._ObjectAddress = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me._Description = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the raw stored value, which may be Nothing or any column type, so callers convert it
    ''' before doing arithmetic.
    ''' </summary>
    Public Property Amount() As Object
        Get
            Return Me._Amount
        End Get
        Set(ByVal value As Object)
            Me._Amount = value
        End Set
    End Property

    Public Property Doccument() As String
        Get
            Return Me._Doccument
        End Get
        Set(ByVal value As String)
            Me._Doccument = value
        End Set
    End Property

    ''' <summary>
    ''' Also a value type, so a null column reads back as Date.MinValue.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return Me._UpdateTime
        End Get
        Set(ByVal value As Date)
            Me._UpdateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As String)
            Me._UserID = value
        End Set
    End Property

    Public Property Status() As Object
        Get
            Return Me._Status
        End Get
        Set(ByVal value As Object)
            Me._Status = value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return Me._RootID
        End Get
        Set(ByVal value As String)
            Me._RootID = value
        End Set
    End Property
    ''' <summary>
    ''' Only the DataRow and DataRowView constructors or this setter fill StoreID.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return Me._StoreID
        End Get
        Set(ByVal value As String)
            Me._StoreID = value
        End Set
    End Property

End Class
