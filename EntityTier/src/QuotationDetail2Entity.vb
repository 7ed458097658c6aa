''' <summary>
''' Carries part of a quotation detail line: its own ID, the ID of the detail it belongs to, a note
''' and two quantities. It can be filled from a long argument list or from a DataRow or DataRowView.
''' After that, the properties get and set the fields without validation. Quantities are typed
''' Object, so a null database value stays Nothing rather than turning into zero.
''' </summary>
Public Class QuotationDetail2Entity

#Region "Declarations"
    Private mID As String
    Private mQuotationDetailID As String
    Private mNote As String
    ''' <summary>
    ''' Qty1 and Qty2 hold whatever the source supplies, a boxed number or Nothing, so callers must
    ''' test for Nothing before doing arithmetic.
    ''' </summary>
    Private mQty1 As Object
    Private mQty2 As Object
#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Takes the full quotation detail argument list, but only _ID, _QuotationDetailID, _note,
    ''' _Qty1 and _Qty2 are copied into fields. The other arguments, such as prices, tax and cost
    ''' values, are not kept by this object.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _QuotationDetailID As String, ByVal _storeID As String, ByVal _productID As String _
                    , ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String _
                    , ByVal _Qty1 As Object, ByVal _Qty2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object _
                    , ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object _
                     , ByVal _taxAmount2 As Object, ByVal _unitCostPrice As Object, ByVal _costAmount As Object _
                     , ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        mID = _ID
        mQuotationDetailID = _QuotationDetailID
        mNote = _note
        mQty1 = _Qty1
        mQty2 = _Qty2

    End Sub

    Public Sub New(ByVal dr As DataRow)
        ' Each IIf reads the column twice, once for the DBNull test and once as the value. A null
        ' ID or note becomes Nothing, and a column missing from the table makes the indexer throw.
        mID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        mQuotationDetailID = IIf(IsDBNull(dr("QuotationDetailID")) = True, Nothing, dr("QuotationDetailID"))
        mNote = IIf(IsDBNull(dr("Note")) = True, Nothing, dr("Note"))
        mQty1 = IIf(IsDBNull(dr("Qty1")) = True, Nothing, dr("Qty1"))
        mQty2 = IIf(IsDBNull(dr("Qty2")) = True, Nothing, dr("Qty2"))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, so a change to one mapping must be made
    ''' in both.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        mID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        mQuotationDetailID = IIf(IsDBNull(dr("QuotationDetailID")) = True, Nothing, dr("QuotationDetailID"))
        mNote = IIf(IsDBNull(dr("Note")) = True, Nothing, dr("Note"))
        mQty1 = IIf(IsDBNull(dr("Qty1")) = True, Nothing, dr("Qty1"))
        mQty2 = IIf(IsDBNull(dr("Qty2")) = True, Nothing, dr("Qty2"))
    End Sub
#End Region

#Region "Properties"

    Public Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property

    Public Property QuotationDetailID() As String
        Get
            Return mQuotationDetailID
        End Get
        Set(ByVal Value As String)
            mQuotationDetailID = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return mNote
        End Get
        Set(ByVal Value As String)
            mNote = Value
        End Set
    End Property

    Public Property Qty1() As Object
        Get
            Return mQty1
        End Get
        Set(ByVal Value As Object)
            mQty1 = Value
        End Set
    End Property

    Public Property Qty2() As Object
        Get
            Return mQty2
        End Get
        Set(ByVal Value As Object)
            mQty2 = Value
        End Set
    End Property


#End Region


End Class
