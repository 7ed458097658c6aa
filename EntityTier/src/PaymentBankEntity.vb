''' <summary>
''' Holds one bank payment record as plain fields behind read/write properties, filled from explicit
''' values or from a DataRow or DataRowView whose columns are looked up through the keys in
''' t_PaymentBank. The two row constructors read the same twenty columns in the same order and turn
''' each DBNull into Nothing. A null column therefore yields Nothing for strings and objects,
''' Date.MinValue for dates and False for the Boolean. The value constructor sets only thirteen
''' fields, leaving the store, bank, expense, type and addCol fields at their defaults. Properties
''' pass values through with no checks.
''' </summary>
Public Class PaymentBankEntity
   ''' <summary>
   ''' Each String field matches one t_PaymentBank column read in the row constructors; a DBNull
   ''' column leaves the field as Nothing, not as an empty string.
   ''' </summary>
   Private _ID, _number, _StoreID, _BankID, _bankName, _ObjectID, _objectName, _objectAddress, _description, _docCument, _ExpenseID, _RootID, _PaymentBankType As String
   ''' <summary>
   ''' A Date cannot hold Nothing, so assigning Nothing from a DBNull column stores Date.MinValue,
   ''' which callers must read as no value.
   ''' </summary>
   Private _date, _updateTime As Date
   ''' <summary>
   ''' Typed as Object so the value keeps whatever type the data provider returned, such as a
   ''' Decimal amount; after a DBNull column this holds Nothing, so check for Nothing before
   ''' converting.
   ''' </summary>
   Private _amount, _status As Object
   ''' <summary>
   ''' A DBNull IsExpense column converts Nothing to False, so a missing flag cannot be told apart
   ''' from an explicit False.
   ''' </summary>
   Private _isExpense As Boolean
   ''' <summary>
   ''' _addCol is filled only by the row constructors or its setter; the value constructor leaves it
   ''' Nothing.
   ''' </summary>
   Private _userID, _addCol As String

   ''' <summary>
   ''' Leaves every field at its default: Nothing for strings and objects, Date.MinValue for both
   ''' dates and False for _isExpense.
   ''' </summary>
   Public Sub New()
   End Sub

   ''' <summary>
   ''' Parameters share the fields' names, so Me. is needed on each left side; without it the
   ''' parameter would be assigned to itself and the field would stay unset.
   ''' </summary>
   Public Sub New(ByVal _ID As String, ByVal _number As String, ByVal _date As Date, ByVal _ObjectID As String,
                  ByVal _objectName As String, ByVal _objectAddress As String, ByVal _description As String,
                  ByVal _amount As Object,
                  ByVal _doccument As String, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
      Me._ID = _ID
      Me._number = _number
      Me._date = _date
      Me._ObjectID = _ObjectID
      Me._objectName = _objectName
      Me._objectAddress = _objectAddress
      Me._description = _description
      Me._amount = _amount
      Me._docCument = _doccument
      Me._updateTime = _updateTime
      Me._userID = _userID
      Me._status = _status
      Me._RootID = _rootID
   End Sub

   ''' <summary>
   ''' IIf evaluates both branches, so each column is read twice, and it returns Object, which the
   ''' assignment then converts implicitly to the field's type; a value that cannot convert, or a
   ''' key missing from the row's table, throws here.
   ''' </summary>
   Public Sub New(ByVal dr As DataRow)
      Me._ID = IIf(IsDBNull(dr(t_PaymentBank.ID)), Nothing, dr(t_PaymentBank.ID))
      Me._number = IIf(IsDBNull(dr(t_PaymentBank.Number)), Nothing, dr(t_PaymentBank.Number))
      ' Example: a DBNull Date column makes IIf return Nothing, which converts to Date.MinValue
      ' instead of failing.
      Me._date = IIf(IsDBNull(dr(t_PaymentBank.Date)), Nothing, dr(t_PaymentBank.Date))
      Me._StoreID = IIf(IsDBNull(dr(t_PaymentBank.StoreID)), Nothing, dr(t_PaymentBank.StoreID))
      Me._BankID = IIf(IsDBNull(dr(t_PaymentBank.BankID)), Nothing, dr(t_PaymentBank.BankID))
      Me._bankName = IIf(IsDBNull(dr(t_PaymentBank.BankName)), Nothing, dr(t_PaymentBank.BankName))
      Me._ObjectID = IIf(IsDBNull(dr(t_PaymentBank.ObjectID)), Nothing, dr(t_PaymentBank.ObjectID))
      Me._objectName = IIf(IsDBNull(dr(t_PaymentBank.ObjectName)), Nothing, dr(t_PaymentBank.ObjectName))
      Me._objectAddress = IIf(IsDBNull(dr(t_PaymentBank.ObjectAddress)), Nothing, dr(t_PaymentBank.ObjectAddress))
      Me._description = IIf(IsDBNull(dr(t_PaymentBank.Description)), Nothing, dr(t_PaymentBank.Description))
      Me._amount = IIf(IsDBNull(dr(t_PaymentBank.Amount)), Nothing, dr(t_PaymentBank.Amount))
      Me._docCument = IIf(IsDBNull(dr(t_PaymentBank.Doccument)), Nothing, dr(t_PaymentBank.Doccument))
      Me._isExpense = IIf(IsDBNull(dr(t_PaymentBank.IsExpense)), Nothing, dr(t_PaymentBank.IsExpense))
      Me._ExpenseID = IIf(IsDBNull(dr(t_PaymentBank.ExpenseID)), Nothing, dr(t_PaymentBank.ExpenseID))
      Me._updateTime = IIf(IsDBNull(dr(t_PaymentBank.UpdateTime)), Nothing, dr(t_PaymentBank.UpdateTime))
      Me._userID = IIf(IsDBNull(dr(t_PaymentBank.UserID)), Nothing, dr(t_PaymentBank.UserID))
      Me._status = IIf(IsDBNull(dr(t_PaymentBank.status)), Nothing, dr(t_PaymentBank.status))
      Me._RootID = IIf(IsDBNull(dr(t_PaymentBank.RootID)), Nothing, dr(t_PaymentBank.RootID))
      Me._PaymentBankType = IIf(IsDBNull(dr(t_PaymentBank.PaymentBankType)), Nothing, dr(t_PaymentBank.PaymentBankType))
      Me._addCol = IIf(IsDBNull(dr(t_PaymentBank.addCol)), Nothing, dr(t_PaymentBank.addCol))
   End Sub

   ''' <summary>
   ''' Same reads as the DataRow constructor, but through a DataRowView, so values come from the row
   ''' version the view exposes; a column added to one constructor must also be added to the other.
   ''' </summary>
   Public Sub New(ByVal dr As DataRowView)
      Me._ID = IIf(IsDBNull(dr(t_PaymentBank.ID)), Nothing, dr(t_PaymentBank.ID))
      Me._number = IIf(IsDBNull(dr(t_PaymentBank.Number)), Nothing, dr(t_PaymentBank.Number))
      Me._date = IIf(IsDBNull(dr(t_PaymentBank.Date)), Nothing, dr(t_PaymentBank.Date))
      Me._StoreID = IIf(IsDBNull(dr(t_PaymentBank.StoreID)), Nothing, dr(t_PaymentBank.StoreID))
      Me._BankID = IIf(IsDBNull(dr(t_PaymentBank.BankID)), Nothing, dr(t_PaymentBank.BankID))
      Me._bankName = IIf(IsDBNull(dr(t_PaymentBank.BankName)), Nothing, dr(t_PaymentBank.BankName))
      Me._ObjectID = IIf(IsDBNull(dr(t_PaymentBank.ObjectID)), Nothing, dr(t_PaymentBank.ObjectID))
      Me._objectName = IIf(IsDBNull(dr(t_PaymentBank.ObjectName)), Nothing, dr(t_PaymentBank.ObjectName))
      Me._objectAddress = IIf(IsDBNull(dr(t_PaymentBank.ObjectAddress)), Nothing, dr(t_PaymentBank.ObjectAddress))
      Me._description = IIf(IsDBNull(dr(t_PaymentBank.Description)), Nothing, dr(t_PaymentBank.Description))
      Me._amount = IIf(IsDBNull(dr(t_PaymentBank.Amount)), Nothing, dr(t_PaymentBank.Amount))
      Me._docCument = IIf(IsDBNull(dr(t_PaymentBank.Doccument)), Nothing, dr(t_PaymentBank.Doccument))
      Me._isExpense = IIf(IsDBNull(dr(t_PaymentBank.IsExpense)), Nothing, dr(t_PaymentBank.IsExpense))
      Me._ExpenseID = IIf(IsDBNull(dr(t_PaymentBank.ExpenseID)), Nothing, dr(t_PaymentBank.ExpenseID))
      Me._updateTime = IIf(IsDBNull(dr(t_PaymentBank.UpdateTime)), Nothing, dr(t_PaymentBank.UpdateTime))
      Me._userID = IIf(IsDBNull(dr(t_PaymentBank.UserID)), Nothing, dr(t_PaymentBank.UserID))
      Me._status = IIf(IsDBNull(dr(t_PaymentBank.status)), Nothing, dr(t_PaymentBank.status))
      Me._RootID = IIf(IsDBNull(dr(t_PaymentBank.RootID)), Nothing, dr(t_PaymentBank.RootID))
      Me._PaymentBankType = IIf(IsDBNull(dr(t_PaymentBank.PaymentBankType)), Nothing, dr(t_PaymentBank.PaymentBankType))
      Me._addCol = IIf(IsDBNull(dr(t_PaymentBank.addCol)), Nothing, dr(t_PaymentBank.addCol))
   End Sub

   Public Property ID() As String
      Get
         Return _ID
      End Get
      Set(ByVal value As String)
         _ID = value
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
   ''' Date is a VB keyword, so the brackets are what let the property keep that name.
   ''' </summary>
   Public Property [Date]() As Date
      Get
         Return _date
      End Get
      Set(ByVal value As Date)
         _date = value
      End Set
   End Property
   Public Property StoreID() As String
      Get
         Return _StoreID
      End Get
      Set(value As String)
         _StoreID = value
      End Set
   End Property
   Public Property BankID() As String
      Get
         Return _BankID
      End Get
      Set(value As String)
         _BankID = value
      End Set
   End Property
   Public Property BankName() As String
      Get
         Return _bankName
      End Get
      Set(value As String)
         _bankName = value
      End Set
   End Property
   Public Property ObjectID() As String
      Get
         Return _ObjectID
      End Get
      Set(value As String)
         _ObjectID = value
      End Set
   End Property
   Public Property ObjectName() As String
      Get
         Return _objectName
      End Get
      Set(ByVal value As String)
         _objectName = value
      End Set
   End Property
   Public Property ObjectAddress() As String
      Get
         Return _objectAddress
      End Get
      Set(ByVal value As String)
         _objectAddress = value
      End Set
   End Property
   Public Property Description() As String
      Get
         Return _description
      End Get
      Set(ByVal value As String)
         _description = value
      End Set
   End Property
   ''' <summary>
   ''' Callers convert Amount themselves; it is Nothing when the column was DBNull or the default
   ''' constructor was used.
   ''' </summary>
   Public Property Amount() As Object
      Get
         Return _amount
      End Get
      Set(ByVal value As Object)
         _amount = value
      End Set
   End Property
   Public Property IsExpense() As Boolean
      Get
         Return _isExpense
      End Get
      Set(ByVal value As Boolean)
         _isExpense = value
      End Set
   End Property
   Public Property ExpenseID() As String
      Get
         Return _ExpenseID
      End Get
      Set(ByVal value As String)
         _ExpenseID = value
      End Set
   End Property
   Public Property Doccument() As String
      Get
         Return _docCument
      End Get
      Set(ByVal value As String)
         _docCument = value
      End Set
   End Property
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
   ''' Status is passed through as Object without conversion, so its runtime type is whatever was
   ''' stored or read from the row.
   ''' </summary>
   Public Property Status() As Object
      Get
         Return _status
      End Get
      Set(ByVal value As Object)
         _status = value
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
   Public Property PaymentBankType() As String
      Get
         Return _PaymentBankType
      End Get
      Set(ByVal value As String)
         _PaymentBankType = value
      End Set
   End Property
   Public Property addCol() As String
      Get
         Return _addCol
      End Get
      Set(ByVal value As String)
         _addCol = value
      End Set
   End Property
End Class
