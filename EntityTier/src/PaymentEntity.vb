' Holds one payment record as a plain data carrier, filled property by property, from thirteen
' explicit values, or straight from a DataRow or DataRowView. The two row constructors read the
' same columns in the same order and turn each DBNull into Nothing, which becomes the type's
' default for value-typed fields. The properties only get and set their backing fields, with no
' checks or change tracking. Option Strict Off lets the untyped row values narrow implicitly into
' the String, Date, Boolean and Integer fields.
Option Strict Off
Imports System
Imports System.Data


Public Class PaymentEntity
    Private _ID As String
    Private _Number As String
    Private _Date As Date
    Private _VendorID As String
    Private _ObjectName As String
    Private _ObjectAddress As String
    Private _Description As String
    ''' <summary>
    ''' Declared without a type, so it is Object: Amount keeps whatever type the Foryo_Amount column
    ''' delivers, or Nothing on DBNull, and callers must convert it themselves.
    ''' </summary>
    Private _Amount
    Private _Doccument As String
    Private _IsExpense As Boolean
    Private _ExpenseID As String
    Private _UpdateTime As Date
    Private _UserID As String
    ''' <summary>
    ''' Also Object, so Status holds the raw column value unchanged, or Nothing.
    ''' </summary>
    Private _Status
    Private _RootID As String
    Private _PaymentType As Integer
    Private _StoreID As String
    Private _addCol As String

    ''' <summary>
    ''' Leaves every field at its default, for callers that fill the properties one by one.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The parameters share the field names, so each assignment needs Me. to reach the field;
    ''' without it the parameter would be assigned to itself. IsExpense, ExpenseID, PaymentType,
    ''' StoreID and addCol are not taken here and keep their defaults of False, Nothing, 0, Nothing
    ''' and Nothing.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _Number As String, ByVal _Date As Date, ByVal _VendorID As String, ByVal _ObjectName As String, ByVal _ObjectAddress As String, ByVal _Description As String, ByVal _Amount As Object, ByVal _Doccument As String, ByVal _UpdateTime As Date, ByVal _UserID As String, ByVal _Status As Object, ByVal _RootID As String)
        Me._ID = _ID
        Me._Number = _Number
        Me._Date = _Date
        Me._VendorID = _VendorID
        Me._ObjectName = _ObjectName
        Me._ObjectAddress = _ObjectAddress
        Me._Description = _Description
        Me._Amount = _Amount
        Me._Doccument = _Doccument
        Me._UpdateTime = _UpdateTime
        Me._UserID = _UserID
        Me._Status = _Status
        Me._RootID = _RootID
    End Sub

    ''' <summary>
    ''' Every listed column must exist in the row's table or the indexer throws. IIf evaluates both
    ''' branches before choosing, so each column is read twice, and on DBNull the result is Nothing,
    ''' which leaves a String field as a null reference.
    ''' </summary>
    Public Sub New(ByVal dr As Data.DataRow)
        Me._ID = IIf(IsDBNull(dr("Ph_ID")), Nothing, dr("Ph_ID"))
        Me._Number = IIf(IsDBNull(dr("Ph_Number")), Nothing, dr("Ph_Number"))
        ' Nothing converts to the default Date value here rather than to a null, so a DBNull date
        ' later reads the same as Date.MinValue.
        Me._Date = IIf(IsDBNull(dr("Ph_Date")), Nothing, dr("Ph_Date"))
        Me._VendorID = IIf(IsDBNull(dr("Ph_VendorID")), Nothing, dr("Ph_VendorID"))
        Me._ObjectName = IIf(IsDBNull(dr("Den_tieger")), Nothing, dr("Den_tieger"))
        Me._ObjectAddress = IIf(IsDBNull(dr("Ph_ObjectAddress")), Nothing, dr("Ph_ObjectAddress"))
        Me._Description = IIf(IsDBNull(dr("Ph_Description")), Nothing, dr("Ph_Description"))
        Me._Amount = IIf(IsDBNull(dr("Foryo_Amount")), Nothing, dr("Foryo_Amount"))
        Me._Doccument = IIf(IsDBNull(dr("Ph_Doccument")), Nothing, dr("Ph_Doccument"))
        ' A DBNull flag becomes Nothing, which narrows to False, so a null reads the same as an
        ' explicit false.
        Me._IsExpense = IIf(IsDBNull(dr("Ph_IsExpense")), Nothing, dr("Ph_IsExpense"))
        Me._ExpenseID = IIf(IsDBNull(dr("Ph_ExpenseID")), Nothing, dr("Ph_ExpenseID"))
        Me._UpdateTime = IIf(IsDBNull(dr("Ph_Date_Update")), Nothing, dr("Ph_Date_Update"))
        Me._UserID = IIf(IsDBNull(dr("User_ID")), Nothing, dr("User_ID"))
        Me._Status = IIf(IsDBNull(dr("Ph_Status")), Nothing, dr("Ph_Status"))
        Me._RootID = IIf(IsDBNull(dr("MainID")), Nothing, dr("MainID"))
        ' A DBNull Ph_Pay_ID likewise ends up as 0. Any other value is narrowed to Integer at run
        ' time and throws if it cannot be converted.
        Me._PaymentType = IIf(IsDBNull(dr("Ph_Pay_ID")), Nothing, dr("Ph_Pay_ID"))
        Me._StoreID = IIf(IsDBNull(dr("Ph_Store_ID")), Nothing, dr("Ph_Store_ID"))
        Me._addCol = IIf(IsDBNull(dr("AddName")), Nothing, dr("AddName"))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, for rows reached through a DataView, so
    ''' any change to the column mapping has to be made in both.
    ''' </summary>
    Public Sub New(ByVal dr As Data.DataRowView)
        Me._ID = IIf(IsDBNull(dr("Ph_ID")), Nothing, dr("Ph_ID"))
        Me._Number = IIf(IsDBNull(dr("Ph_Number")), Nothing, dr("Ph_Number"))
        Me._Date = IIf(IsDBNull(dr("Ph_Date")), Nothing, dr("Ph_Date"))
        Me._VendorID = IIf(IsDBNull(dr("Ph_VendorID")), Nothing, dr("Ph_VendorID"))
        Me._ObjectName = IIf(IsDBNull(dr("Den_tieger")), Nothing, dr("Den_tieger"))
        Me._ObjectAddress = IIf(IsDBNull(dr("Ph_ObjectAddress")), Nothing, dr("Ph_ObjectAddress"))
        Me._Description = IIf(IsDBNull(dr("Ph_Description")), Nothing, dr("Ph_Description"))
        Me._Amount = IIf(IsDBNull(dr("Foryo_Amount")), Nothing, dr("Foryo_Amount"))
        Me._Doccument = IIf(IsDBNull(dr("Ph_Doccument")), Nothing, dr("Ph_Doccument"))
        Me._IsExpense = IIf(IsDBNull(dr("Ph_IsExpense")), Nothing, dr("Ph_IsExpense"))
        Me._ExpenseID = IIf(IsDBNull(dr("Ph_ExpenseID")), Nothing, dr("Ph_ExpenseID"))
        Me._UpdateTime = IIf(IsDBNull(dr("Ph_Date_Update")), Nothing, dr("Ph_Date_Update"))
        Me._UserID = IIf(IsDBNull(dr("User_ID")), Nothing, dr("User_ID"))
        Me._Status = IIf(IsDBNull(dr("Ph_Status")), Nothing, dr("Ph_Status"))
        Me._RootID = IIf(IsDBNull(dr("MainID")), Nothing, dr("MainID"))
        Me._PaymentType = IIf(IsDBNull(dr("Ph_Pay_ID")), Nothing, dr("Ph_Pay_ID"))
        Me._StoreID = IIf(IsDBNull(dr("Ph_Store_ID")), Nothing, dr("Ph_Store_ID"))
        Me._addCol = IIf(IsDBNull(dr("AddName")), Nothing, dr("AddName"))
    End Sub

    
    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As String)
            Me._ID = Value
        End Set
    End Property

    
    Public Property Number() As String
        Get
            Return Me._Number
        End Get
        Set(ByVal Value As String)
            Me._Number = Value
        End Set
    End Property

    
    ''' <summary>
    ''' The brackets are needed because Date is a Visual Basic keyword. The value is the default
    ''' Date when the source column was DBNull.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return Me._Date
        End Get
        Set(ByVal Value As Date)
            Me._Date = Value
        End Set
    End Property

    
    Public Property VendorID() As String
        Get
            Return Me._VendorID
        End Get
        Set(ByVal Value As String)
            Me._VendorID = Value
        End Set
    End Property

    
    Public Property ObjectName() As String
        Get
            Return Me._ObjectName
        End Get
        Set(ByVal Value As String)
            Me._ObjectName = Value
        End Set
    End Property

    
    Public Property ObjectAddress() As String
        Get
            Return Me._ObjectAddress
        End Get
        Set(ByVal Value As String)
            Me._ObjectAddress = Value
        End Set
    End Property

    
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal Value As String)
            Me._Description = Value
        End Set
    End Property

    
    ''' <summary>
    ''' Untyped, so it returns and accepts Object and stores the value without conversion.
    ''' </summary>
    Public Property Amount()
        Get
            Return Me._Amount
        End Get
        Set(ByVal Value)
            Me._Amount = Value
        End Set
    End Property

    
    Public Property Doccument() As String
        Get
            Return Me._Doccument
        End Get
        Set(ByVal Value As String)
            Me._Doccument = Value
        End Set
    End Property

    Public Property IsExpense() As Boolean
        Get
            Return Me._IsExpense
        End Get
        Set(ByVal Value As Boolean)
            Me._IsExpense = Value
        End Set
    End Property

    Public Property ExpenseID() As String
        Get
            Return Me._ExpenseID
        End Get
        Set(ByVal Value As String)
            Me._ExpenseID = Value
        End Set
    End Property

    Public Property UpdateTime() As Date
        Get
            Return Me._UpdateTime
        End Get
        Set(ByVal Value As Date)
            Me._UpdateTime = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return Me._UserID
        End Get
        Set(ByVal Value As String)
            Me._UserID = Value
        End Set
    End Property

    
    ''' <summary>
    ''' Untyped like Amount, so any Object is passed through unchanged.
    ''' </summary>
    Public Property [Status]()
        Get
            Return Me._Status
        End Get
        Set(ByVal Value)
            Me._Status = Value
        End Set
    End Property

    
    Public Property RootID() As String
        Get
            Return Me._RootID
        End Get
        Set(ByVal Value As String)
            Me._RootID = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads 0 both when the column was DBNull and when the thirteen-argument constructor was used,
    ''' so 0 alone does not show which case applied.
    ''' </summary>
    Public Property PaymentType() As Integer
        Get
            Return Me._PaymentType
        End Get
        Set(ByVal Value As Integer)
            Me._PaymentType = Value
        End Set
    End Property

    Public Property StoreID() As String
        Get
            Return Me._StoreID
        End Get
        Set(ByVal Value As String)
            Me._StoreID = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the row constructors fill this, from the AddName column.
    ''' </summary>
    Public Property addCol() As String
        Get
            Return Me._addCol
        End Get
        Set(ByVal Value As String)
            Me._addCol = Value
        End Set
    End Property
End Class
