' Holds one vendor order record as plain fields behind read/write properties. The fields are
' filled from positional arguments, from a DataRow, or from a DataRowView, and the two row
' constructors take their column names from SQLField.OrderVendor and SQLField.Base. In the row
' constructors a DBNull column becomes Nothing, which the language turns into the field type's
' default. The properties pass values straight through with no checks, so the object keeps
' whatever the caller or the row supplied.
Imports System.Data.SqlClient

Public Class OrderVendorEntity

#Region "PrivateVariables"
    Private _ID As String
    Private _QuotationID As String
    Private _Sign As String
    Private _number As String
    ''' <summary>
    ''' Set from a row, a DBNull date arrives as Nothing and is stored as DateTime.MinValue. Readers
    ''' cannot tell a missing date from that minimum value.
    ''' </summary>
    Private _date As DateTime
    Private _VendorID As String
    Private _VendorName As String
    Private _VendorAddress As String
    Private _paymentTerm As String
    Private _BeginDateOfPayment As DateTime
    ''' <summary>
    ''' Integer field, so a DBNull column or an omitted value leaves 0 here.
    ''' </summary>
    Private _NumberDateOfPayment As Integer
    ''' <summary>
    ''' Typed Object, so it keeps the row value in its original boxed type with no conversion, or
    ''' Nothing when the column is DBNull.
    ''' </summary>
    Private _Deposit As Object
    Private _Receiver As String
    Private _ReceivedDate As DateTime
    ''' <summary>
    ''' Loaded from the OrderVendor STATUS column. It is kept apart from _Status, which comes from
    ''' the Base STATUS column.
    ''' </summary>
    Private _OrderVendorStatus As Integer
    Private _DeliveryStatus As Integer

    Private _Tel As String
    Private _Fax As String
    Private _Note As String

    Private _UpdateTime As DateTime
    Private _UserID As String
    ''' <summary>
    ''' Loaded from the Base STATUS column, which is not the same column as the one behind
    ''' _OrderVendorStatus.
    ''' </summary>
    Private _Status As Integer
    Private _RootID As String
    ''' <summary>
    ''' Object, like _Deposit: it holds the raw column value unchanged, or Nothing.
    ''' </summary>
    Private _Extras As Object

    '========
    Private _DeliveryDate As DateTime
    Private _StoreID As String
    Private _DeliveryAddress As String
    Private _DeliveryTime As String
    Private _ReceiverIDAddress As String
    ''' <summary>
    ''' Stored as text, unlike _DeliveryDate, so no date conversion happens when it is loaded from a
    ''' row.
    ''' </summary>
    Private _ReceiverIDDate As String
    Private _ReceiverIDNumber As String
    Private _ReceiverTel As String

    Private _NoteOther As String
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves every field at its default: strings and Object fields Nothing, Date fields
    ''' DateTime.MinValue, and Integer fields 0.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets fifteen fields, and every other field (Sign, VendorAddress, the delivery and receiver
    ''' fields, and others) keeps its default. Several parameters are looser than their fields: two
    ''' are String, and _Receiver and _status are Object. Each is converted by late binding when it
    ''' is assigned.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _QuotationID As String, ByVal _number As String, ByVal _date As Date, ByVal _VendorID As String, ByVal _VendorName As String, ByVal _paymentTerm As String, ByVal _NumberDateOfPayment As String, ByVal _OrderVendorStatus As String, ByVal _Deposit As Object, ByVal _Receiver As Object, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        ' The parameters share the field names, so Me. is what makes each assignment write the
        ' field rather than assign the parameter to itself.
        Me._ID = _ID
        Me._QuotationID = _QuotationID
        Me._number = _number
        Me._date = _date
        Me._VendorID = _VendorID
        Me._VendorName = _VendorName
        Me._paymentTerm = _paymentTerm
        ' Runtime String-to-Integer conversion: "30" is stored as 30, while text that is not
        ' numeric throws InvalidCastException at this point.
        Me._NumberDateOfPayment = _NumberDateOfPayment
        ' Same conversion as the payment-days value: the status text must be numeric, for example
        ' "2" becomes 2.
        Me._OrderVendorStatus = _OrderVendorStatus
        Me._Deposit = _Deposit
        ' An Object argument converted to String: a number 5 is stored as "5", and Nothing stays
        ' Nothing.
        Me._Receiver = _Receiver
        Me._UpdateTime = _updateTime
        Me._UserID = _userID
        ' Object-to-Integer conversion: a boxed 1 or "1" gives 1, and Nothing gives 0.
        Me._Status = _status
        Me._RootID = _rootID
    End Sub

    ''' <summary>
    ''' Each line evaluates both IIf branches, so the column is read twice, even when it is DBNull.
    ''' The Object result is then converted to the field type. Every column named here must exist in
    ''' the row's table, or the lookup throws before the object is complete.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me._ID = IIf(IsDBNull(dr(SQLField.OrderVendor.ID)), Nothing, dr(SQLField.OrderVendor.ID))
        Me._Sign = IIf(IsDBNull(dr(SQLField.OrderVendor.Sign)), Nothing, dr(SQLField.OrderVendor.Sign))
        Me._number = IIf(IsDBNull(dr(SQLField.OrderVendor.Number)), Nothing, dr(SQLField.OrderVendor.Number))
        ' Example: a DBNull date gives Nothing from IIf, which is stored as DateTime.MinValue. A
        ' real date value is copied as is.
        Me._date = IIf(IsDBNull(dr(SQLField.OrderVendor.Date)), Nothing, dr(SQLField.OrderVendor.Date))
        ' The vendor ID is read from the CUSTOMER column, not from a column named after the
        ' vendor.
        Me._VendorID = IIf(IsDBNull(dr(SQLField.OrderVendor.CUSTOMER)), Nothing, dr(SQLField.OrderVendor.CUSTOMER))
        Me._VendorName = IIf(IsDBNull(dr(SQLField.OrderVendor.VendorName)), Nothing, dr(SQLField.OrderVendor.VendorName))
        Me._VendorAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.VendorAddress)), Nothing, dr(SQLField.OrderVendor.VendorAddress))

        Me._QuotationID = IIf(IsDBNull(dr(SQLField.OrderVendor.QuotationID)), Nothing, dr(SQLField.OrderVendor.QuotationID))
        Me._paymentTerm = IIf(IsDBNull(dr(SQLField.OrderVendor.PAYMENTTERM)), Nothing, dr(SQLField.OrderVendor.PAYMENTTERM))
        Me._BeginDateOfPayment = IIf(IsDBNull(dr(SQLField.OrderVendor.BeginDateOfPayment)), Nothing, dr(SQLField.OrderVendor.BeginDateOfPayment))
        ' Converted to Integer: DBNull gives 0, and a decimal such as 30.6 is rounded to 31 by the
        ' Integer conversion.
        Me._NumberDateOfPayment = IIf(IsDBNull(dr(SQLField.OrderVendor.NumberDateOfPayment)), Nothing, dr(SQLField.OrderVendor.NumberDateOfPayment))
        ' No conversion is applied, so Deposit returns the column's own type, for example Decimal
        ' for a money column.
        Me._Deposit = IIf(IsDBNull(dr(SQLField.OrderVendor.Deposit)), Nothing, dr(SQLField.OrderVendor.Deposit))
        Me._Receiver = IIf(IsDBNull(dr(SQLField.OrderVendor.Receiver)), Nothing, dr(SQLField.OrderVendor.Receiver))
        Me._ReceivedDate = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceivedDate)), Nothing, dr(SQLField.OrderVendor.ReceivedDate))
        ' This is the order-specific status column. The shared Base STATUS column goes to _Status
        ' further down.
        Me._OrderVendorStatus = IIf(IsDBNull(dr(SQLField.OrderVendor.STATUS)), Nothing, dr(SQLField.OrderVendor.STATUS))
        Me._DeliveryStatus = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryStatus)), Nothing, dr(SQLField.OrderVendor.DeliveryStatus))

        Me._Tel = IIf(IsDBNull(dr(SQLField.OrderVendor.Tel)), Nothing, dr(SQLField.OrderVendor.Tel))
        Me._Fax = IIf(IsDBNull(dr(SQLField.OrderVendor.Fax)), Nothing, dr(SQLField.OrderVendor.Fax))
        Me._Note = IIf(IsDBNull(dr(SQLField.OrderVendor.Note)), Nothing, dr(SQLField.OrderVendor.Note))

        ' The Base columns (update time, user, status, root and extras) are common row columns
        ' read from SQLField.Base rather than SQLField.OrderVendor.
        Me._UpdateTime = IIf(IsDBNull(dr(SQLField.Base.UPDATETIME)), Nothing, dr(SQLField.Base.UPDATETIME))
        Me._UserID = IIf(IsDBNull(dr(SQLField.Base.USERID)), Nothing, dr(SQLField.Base.USERID))
        Me._Status = IIf(IsDBNull(dr(SQLField.Base.STATUS)), Nothing, dr(SQLField.Base.STATUS))
        Me._RootID = IIf(IsDBNull(dr(SQLField.Base.ROOTID)), Nothing, dr(SQLField.Base.ROOTID))
        Me._Extras = IIf(IsDBNull(dr(SQLField.Base.Extras)), Nothing, dr(SQLField.Base.Extras))
        '========
        Me._DeliveryDate = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryDate)), Nothing, dr(SQLField.OrderVendor.DeliveryDate))

        ' String field: a non-string column value is converted to text, and DBNull leaves Nothing.
        Me._StoreID = IIf(IsDBNull(dr(SQLField.OrderVendor.StoreID)), Nothing, dr(SQLField.OrderVendor.StoreID))

        Me._DeliveryAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryAddress)), Nothing, dr(SQLField.OrderVendor.DeliveryAddress))
        Me._DeliveryTime = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryTime)), Nothing, dr(SQLField.OrderVendor.DeliveryTime))
        Me._ReceiverIDAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDAddress)), Nothing, dr(SQLField.OrderVendor.ReceiverIDAddress))
        ' Kept as text, so a date-typed column here is turned into its string form by the String
        ' conversion.
        Me._ReceiverIDDate = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDDate)), Nothing, dr(SQLField.OrderVendor.ReceiverIDDate))
        Me._ReceiverIDNumber = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDNumber)), Nothing, dr(SQLField.OrderVendor.ReceiverIDNumber))
        Me._ReceiverTel = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverTel)), Nothing, dr(SQLField.OrderVendor.ReceiverTel))

        ' Last column read. A column added to the entity needs the same IIf line here and in the
        ' DataRowView constructor.
        Me._NoteOther = IIf(IsDBNull(dr(SQLField.OrderVendor.NoteOther)), Nothing, dr(SQLField.OrderVendor.NoteOther))
    End Sub
    ''' <summary>
    ''' Mirrors the DataRow constructor column for column and in the same order. Values come from
    ''' the row version the view currently exposes, so a row under edit gives its proposed values.
    ''' Keep both constructors in step when columns change.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr(SQLField.OrderVendor.ID)), Nothing, dr(SQLField.OrderVendor.ID))
        Me._Sign = IIf(IsDBNull(dr(SQLField.OrderVendor.Sign)), Nothing, dr(SQLField.OrderVendor.Sign))
        Me._number = IIf(IsDBNull(dr(SQLField.OrderVendor.Number)), Nothing, dr(SQLField.OrderVendor.Number))
        Me._date = IIf(IsDBNull(dr(SQLField.OrderVendor.Date)), Nothing, dr(SQLField.OrderVendor.Date))
        ' Like the DataRow constructor, the vendor ID is taken from the CUSTOMER column.
        Me._VendorID = IIf(IsDBNull(dr(SQLField.OrderVendor.CUSTOMER)), Nothing, dr(SQLField.OrderVendor.CUSTOMER))
        Me._VendorName = IIf(IsDBNull(dr(SQLField.OrderVendor.VendorName)), Nothing, dr(SQLField.OrderVendor.VendorName))
        Me._VendorAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.VendorAddress)), Nothing, dr(SQLField.OrderVendor.VendorAddress))

        Me._QuotationID = IIf(IsDBNull(dr(SQLField.OrderVendor.QuotationID)), Nothing, dr(SQLField.OrderVendor.QuotationID))
        Me._paymentTerm = IIf(IsDBNull(dr(SQLField.OrderVendor.PAYMENTTERM)), Nothing, dr(SQLField.OrderVendor.PAYMENTTERM))
        Me._BeginDateOfPayment = IIf(IsDBNull(dr(SQLField.OrderVendor.BeginDateOfPayment)), Nothing, dr(SQLField.OrderVendor.BeginDateOfPayment))
        Me._NumberDateOfPayment = IIf(IsDBNull(dr(SQLField.OrderVendor.NumberDateOfPayment)), Nothing, dr(SQLField.OrderVendor.NumberDateOfPayment))
        Me._Deposit = IIf(IsDBNull(dr(SQLField.OrderVendor.Deposit)), Nothing, dr(SQLField.OrderVendor.Deposit))
        Me._Receiver = IIf(IsDBNull(dr(SQLField.OrderVendor.Receiver)), Nothing, dr(SQLField.OrderVendor.Receiver))
        Me._ReceivedDate = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceivedDate)), Nothing, dr(SQLField.OrderVendor.ReceivedDate))
        ' The order status comes from OrderVendor STATUS, and the Base STATUS column goes to
        ' _Status below.
        Me._OrderVendorStatus = IIf(IsDBNull(dr(SQLField.OrderVendor.STATUS)), Nothing, dr(SQLField.OrderVendor.STATUS))
        Me._DeliveryStatus = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryStatus)), Nothing, dr(SQLField.OrderVendor.DeliveryStatus))

        Me._Tel = IIf(IsDBNull(dr(SQLField.OrderVendor.Tel)), Nothing, dr(SQLField.OrderVendor.Tel))
        Me._Fax = IIf(IsDBNull(dr(SQLField.OrderVendor.Fax)), Nothing, dr(SQLField.OrderVendor.Fax))
        Me._Note = IIf(IsDBNull(dr(SQLField.OrderVendor.Note)), Nothing, dr(SQLField.OrderVendor.Note))

        Me._UpdateTime = IIf(IsDBNull(dr(SQLField.Base.UPDATETIME)), Nothing, dr(SQLField.Base.UPDATETIME))
        Me._UserID = IIf(IsDBNull(dr(SQLField.Base.USERID)), Nothing, dr(SQLField.Base.USERID))
        Me._Status = IIf(IsDBNull(dr(SQLField.Base.STATUS)), Nothing, dr(SQLField.Base.STATUS))
        Me._RootID = IIf(IsDBNull(dr(SQLField.Base.ROOTID)), Nothing, dr(SQLField.Base.ROOTID))
        ' Extras keeps the raw column object, or Nothing for DBNull.
        Me._Extras = IIf(IsDBNull(dr(SQLField.Base.Extras)), Nothing, dr(SQLField.Base.Extras))

        '========
        Me._DeliveryDate = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryDate)), Nothing, dr(SQLField.OrderVendor.DeliveryDate))

        Me._StoreID = IIf(IsDBNull(dr(SQLField.OrderVendor.StoreID)), Nothing, dr(SQLField.OrderVendor.StoreID))

        Me._DeliveryAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryAddress)), Nothing, dr(SQLField.OrderVendor.DeliveryAddress))
        Me._DeliveryTime = IIf(IsDBNull(dr(SQLField.OrderVendor.DeliveryTime)), Nothing, dr(SQLField.OrderVendor.DeliveryTime))
        Me._ReceiverIDAddress = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDAddress)), Nothing, dr(SQLField.OrderVendor.ReceiverIDAddress))
        Me._ReceiverIDDate = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDDate)), Nothing, dr(SQLField.OrderVendor.ReceiverIDDate))
        Me._ReceiverIDNumber = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverIDNumber)), Nothing, dr(SQLField.OrderVendor.ReceiverIDNumber))
        Me._ReceiverTel = IIf(IsDBNull(dr(SQLField.OrderVendor.ReceiverTel)), Nothing, dr(SQLField.OrderVendor.ReceiverTel))
        ' Final field mapping for the view-based load. It matches the DataRow constructor's last
        ' line.
        Me._NoteOther = IIf(IsDBNull(dr(SQLField.OrderVendor.NoteOther)), Nothing, dr(SQLField.OrderVendor.NoteOther))
    End Sub
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' All properties below are pass-through accessors over the fields above: no validation, no
    ''' change tracking and no conversion beyond the declared types.
    ''' </summary>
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
    ''' Brackets are needed because Date is a Visual Basic keyword. Without them the property name
    ''' would not compile.
    ''' </summary>
    Public Property [Date]() As DateTime
        Get
            Return _date
        End Get
        Set(ByVal value As DateTime)
            _date = value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return _VendorID
        End Get
        Set(ByVal value As String)
            _VendorID = value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return _VendorName
        End Get
        Set(ByVal value As String)
            _VendorName = value
        End Set
    End Property

    Public Property VendorAddress() As String
        Get
            Return _VendorAddress
        End Get
        Set(ByVal value As String)
            _VendorAddress = value
        End Set
    End Property
    '=============================================
    Public Property QuotationID() As String
        Get
            Return _QuotationID
        End Get
        Set(ByVal value As String)
            _QuotationID = value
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

    ''' <summary>
    ''' Returns DateTime.MinValue when the row had no value or the positional constructor was used.
    ''' </summary>
    Public Property BeginDateOfPayment() As DateTime
        Get
            Return _BeginDateOfPayment
        End Get
        Set(ByVal value As DateTime)
            _BeginDateOfPayment = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 both for a stored zero and for a missing value.
    ''' </summary>
    Public Property NumberDateOfPayment() As Integer
        Get
            Return _NumberDateOfPayment
        End Get
        Set(ByVal value As Integer)
            _NumberDateOfPayment = value
        End Set
    End Property
    ''' <summary>
    ''' Callers must test for Nothing and cast the value themselves, since its type follows the
    ''' source column.
    ''' </summary>
    Public Property Deposit() As Object
        Get
            Return _Deposit
        End Get
        Set(ByVal value As Object)
            _Deposit = value
        End Set
    End Property
    ''' <summary>
    ''' The field is a String even though the positional constructor accepts an Object for it, so
    ''' the value is already converted here.
    ''' </summary>
    Public Property Receiver() As String
        Get
            Return _Receiver
        End Get
        Set(ByVal value As String)
            _Receiver = value
        End Set
    End Property

    Public Property ReceivedDate() As Date
        Get
            Return _ReceivedDate
        End Get
        Set(ByVal value As Date)
            _ReceivedDate = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the OrderVendor STATUS column, and separate from Status.
    ''' </summary>
    Public Property OrderVendorStatus() As Integer
        Get
            Return _OrderVendorStatus
        End Get
        Set(ByVal value As Integer)
            _OrderVendorStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 when the DeliveryStatus column is DBNull.
    ''' </summary>
    Public Property DeliveryStatus() As Integer
        Get
            Return _DeliveryStatus
        End Get
        Set(ByVal value As Integer)
            _DeliveryStatus = value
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

    Public Property UpdateTime() As Date
        Get
            Return _UpdateTime
        End Get
        Set(ByVal value As Date)
            _UpdateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal value As String)
            _UserID = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the Base STATUS column, and 0 when it is DBNull or omitted.
    ''' </summary>
    Public Property Status() As Integer
        Get
            Return _Status
        End Get
        Set(ByVal value As Integer)
            _Status = value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return _RootID
        End Get
        Set(ByVal value As String)
            _RootID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever the Extras column held, untyped.
    ''' </summary>
    Public Property Extras() As Object
        Get
            Return _Extras
        End Get
        Set(ByVal value As Object)
            _Extras = value
        End Set
    End Property

    '================================

    Public Property DeliveryDate() As Date
        Get
            Return _DeliveryDate
        End Get
        Set(ByVal value As Date)
            _DeliveryDate = value
        End Set
    End Property
    ''' <summary>
    ''' Only the row constructors set this. The positional constructor leaves it Nothing.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal value As String)
            _StoreID = value
        End Set
    End Property

    Public Property DeliveryAddress() As String
        Get
            Return _DeliveryAddress
        End Get
        Set(ByVal value As String)
            _DeliveryAddress = value
        End Set
    End Property
    Public Property DeliveryTime() As String
        Get
            Return _DeliveryTime
        End Get
        Set(ByVal value As String)
            _DeliveryTime = value
        End Set
    End Property
    Public Property ReceiverIDAddress() As String
        Get
            Return _ReceiverIDAddress
        End Get
        Set(ByVal value As String)
            _ReceiverIDAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Text, not Date, so callers parse it themselves if they need a date.
    ''' </summary>
    Public Property ReceiverIDDate() As String
        Get
            Return _ReceiverIDDate
        End Get
        Set(ByVal value As String)
            _ReceiverIDDate = value
        End Set
    End Property
    Public Property ReceiverIDNumber() As String
        Get
            Return _ReceiverIDNumber
        End Get
        Set(ByVal value As String)
            _ReceiverIDNumber = value
        End Set
    End Property
    Public Property ReceiverTel() As String
        Get
            Return _ReceiverTel
        End Get
        Set(ByVal value As String)
            _ReceiverTel = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other delivery and receiver fields, it is filled only by the row constructors or by
    ''' this setter.
    ''' </summary>
    Public Property NoteOther() As String
        Get
            Return _NoteOther
        End Get
        Set(ByVal value As String)
            _NoteOther = value
        End Set
    End Property

#End Region

End Class
