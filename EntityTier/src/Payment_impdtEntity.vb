''' <summary>
''' Holds one record keyed by a payment ID and an import-detail ID, with two amounts, an apportion
''' type and a payment type kept as Object, plus the user and time of the last update. Values come
''' from explicit arguments or from a DataRow or DataRowView read through the keys in
''' t_Payment_impdt, where DBNull becomes Nothing. The default constructor stamps today's date into
''' the update time, while the value constructor takes the time as given and never sets the payment
''' type.
''' </summary>
Public Class Payment_impdtEntity
   Private _PaymentID As String
   Private _importDetailID As String
   ''' <summary>
   ''' Kept as Object so provider types pass through unchanged and DBNull can become Nothing;
   ''' convert before doing arithmetic with them.
   ''' </summary>
   Private _amount, _amount2, _apportionType As Object
   Private _updateTime As Date
   Private _userID As String
   Private _paymentType As Object

   Public Sub New()
      ' Now.Date drops the time of day, so a record created at 15:40 gets today at 00:00 as its
      ' update time.
      _updateTime = Now.Date
   End Sub

   ''' <summary>
   ''' Me. separates fields from same-named parameters; _paymentType is not among the arguments and
   ''' stays Nothing.
   ''' </summary>
   Public Sub New(ByVal _PaymentID As String, ByVal _importDetailID As String, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _apportionType As Object, ByVal _updateTime As Date, ByVal _userID As String)
      Me._PaymentID = _PaymentID
      Me._importDetailID = _importDetailID
      Me._amount = _amount
      Me._amount2 = _amount2
      Me._apportionType = _apportionType
      Me._updateTime = _updateTime
      Me._userID = _userID
   End Sub

   ''' <summary>
   ''' Reads all eight columns; a DBNull updateTime becomes Date.MinValue, because Date cannot hold
   ''' Nothing, and unlike the default constructor no current date is put in its place.
   ''' </summary>
   Public Sub New(ByVal dr As DataRow)
      Me._PaymentID = IIf(IsDBNull(dr(t_Payment_impdt.PaymentID)), Nothing, dr(t_Payment_impdt.PaymentID))
      Me._importDetailID = IIf(IsDBNull(dr(t_Payment_impdt.importDetailID)), Nothing, dr(t_Payment_impdt.importDetailID))
      Me._amount = IIf(IsDBNull(dr(t_Payment_impdt.amount)), Nothing, dr(t_Payment_impdt.amount))
      Me._amount2 = IIf(IsDBNull(dr(t_Payment_impdt.amount2)), Nothing, dr(t_Payment_impdt.amount2))
      Me._apportionType = IIf(IsDBNull(dr(t_Payment_impdt.apportionType)), Nothing, dr(t_Payment_impdt.apportionType))
      Me._updateTime = IIf(IsDBNull(dr(t_Payment_impdt.updateTime)), Nothing, dr(t_Payment_impdt.updateTime))
      Me._userID = IIf(IsDBNull(dr(t_Payment_impdt.userID)), Nothing, dr(t_Payment_impdt.userID))
      Me._paymentType = IIf(IsDBNull(dr(t_Payment_impdt.PaymentType)), Nothing, dr(t_Payment_impdt.PaymentType))
   End Sub

   ''' <summary>
   ''' Mirrors the DataRow constructor column for column; keep the two in step when columns change.
   ''' </summary>
   Public Sub New(ByVal dr As DataRowView)
      Me._PaymentID = IIf(IsDBNull(dr(t_Payment_impdt.PaymentID)), Nothing, dr(t_Payment_impdt.PaymentID))
      Me._importDetailID = IIf(IsDBNull(dr(t_Payment_impdt.importDetailID)), Nothing, dr(t_Payment_impdt.importDetailID))
      Me._amount = IIf(IsDBNull(dr(t_Payment_impdt.amount)), Nothing, dr(t_Payment_impdt.amount))
      Me._amount2 = IIf(IsDBNull(dr(t_Payment_impdt.amount2)), Nothing, dr(t_Payment_impdt.amount2))
      Me._apportionType = IIf(IsDBNull(dr(t_Payment_impdt.apportionType)), Nothing, dr(t_Payment_impdt.apportionType))
      Me._updateTime = IIf(IsDBNull(dr(t_Payment_impdt.updateTime)), Nothing, dr(t_Payment_impdt.updateTime))
      Me._userID = IIf(IsDBNull(dr(t_Payment_impdt.userID)), Nothing, dr(t_Payment_impdt.userID))
      Me._paymentType = IIf(IsDBNull(dr(t_Payment_impdt.PaymentType)), Nothing, dr(t_Payment_impdt.PaymentType))
   End Sub

   Public Property PaymentID() As String
      Get
         Return _PaymentID
      End Get
      Set(ByVal value As String)
         _PaymentID = value
      End Set
   End Property
   Public Property ImportDetailID() As String
      Get
         Return _importDetailID
      End Get
      Set(ByVal value As String)
         _importDetailID = value
      End Set
   End Property
   Public Property Amount() As Object
      Get
         Return _amount
      End Get
      Set(ByVal value As Object)
         _amount = value
      End Set
   End Property
   Public Property Amount2() As Object
      Get
         Return _amount2
      End Get
      Set(ByVal value As Object)
         _amount2 = value
      End Set
   End Property
   ''' <summary>
   ''' VB names are case-insensitive, so _ApportionType here is the same field as _apportionType
   ''' declared above.
   ''' </summary>
   Public Property ApportionType() As Object
      Get
         Return _ApportionType
      End Get
      Set(ByVal value As Object)
         _ApportionType = value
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
   Public Property PaymentType() As Object
      Get
         Return _paymentType
      End Get
      Set(ByVal value As Object)
         _paymentType = value
      End Set
   End Property
End Class
