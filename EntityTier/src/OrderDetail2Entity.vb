''' <summary>
''' Holds a record tied to an order detail line: its own ID, the OrderDetailID it carries, a note,
''' three quantities and a description. It is filled either from a DataRow or DataRowView with all
''' seven columns present, or from a long argument list. Quantities and description are kept as
''' Object holding the raw column value, so callers must check for Nothing and convert them
''' themselves.
''' </summary>
Public Class OrderDetail2Entity

    Private _ID As String
    Private _OrderDetailID As String
    Private _note As String
    Private _Qty1 As Object
    Private _Qty2 As Object
    Private _Qty3 As Object
    Private _descriptionText As Object

	Public Sub New()
		
	End Sub
    
    ''' <summary>
    ''' Of all these arguments only the ID, OrderDetailID, note and first two quantities are stored;
    ''' Qty3 and Description stay Nothing, and no field keeps the others.
    ''' </summary>
    Public Sub New(ByVal _ID As String, _
                ByVal _OrderDetailID As String, _
                ByVal _storeID As String, _
                ByVal _productID As String, _
                ByVal _description As String, _
                ByVal _note As String, _
                ByVal _unitID As String, _
                ByVal _unitID2 As String, _
                ByVal _Qty1 As Object, _
                ByVal _Qty2 As Object, _
                ByVal _unitPrice As Object, _
                ByVal _unitPrice2 As Object, _
                ByVal _amount As Object, _
                ByVal _amount2 As Object, _
                ByVal _taxRate As Object, _
                ByVal _taxAmount As Object, _
                ByVal _taxAmount2 As Object, _
                ByVal _unitCostPrice As Object, _
                ByVal _costAmount As Object, _
                ByVal _unitCostPrice2 As Object, _
                ByVal _costAmount2 As Object, _
                ByVal _updateTime As Date, _
                ByVal _userID As String)

        ' Parameters share the fields' names, so Me. is needed to write the field instead of the
        ' parameter.
        Me._ID = _ID
        Me._OrderDetailID = _OrderDetailID
        Me._note = _note
        Me._Qty1 = _Qty1
        Me._Qty2 = _Qty2

    End Sub

    Public Sub New(ByVal dr As Data.DataRow)
        ' Each named column must exist in the row; a DBNull string column becomes Nothing through
        ' CStr.
        Me._ID = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
        Me._OrderDetailID = CStr(IIf(IsDBNull(dr("OrderDetailID")), Nothing, dr("OrderDetailID")))
        Me._note = CStr(IIf(IsDBNull(dr("Note")), Nothing, dr("Note")))
        ' Quantities are stored as the raw boxed value with no numeric conversion, so a null
        ' quantity becomes Nothing rather than 0.
        Me._Qty1 = IIf(IsDBNull(dr("Qty1")), Nothing, dr("Qty1"))
        Me._Qty2 = IIf(IsDBNull(dr("Qty2")), Nothing, dr("Qty2"))
        Me._Qty3 = IIf(IsDBNull(dr("Qty3")), Nothing, dr("Qty3"))
        ' The Description column feeds the field behind the Description property, and Object
        ' typing keeps its original type.
        Me._descriptionText = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
    End Sub

    Public Sub New(ByVal dr As Data.DataRowView)
        ' This is the same mapping as the DataRow constructor, reading values through the row
        ' version the view exposes.
        Me._ID = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
        Me._OrderDetailID = CStr(IIf(IsDBNull(dr("OrderDetailID")), Nothing, dr("OrderDetailID")))
        Me._note = CStr(IIf(IsDBNull(dr("Note")), Nothing, dr("Note")))
        Me._Qty1 = IIf(IsDBNull(dr("Qty1")), Nothing, dr("Qty1"))
        Me._Qty2 = IIf(IsDBNull(dr("Qty2")), Nothing, dr("Qty2"))
        Me._Qty3 = IIf(IsDBNull(dr("Qty3")), Nothing, dr("Qty3"))
        Me._descriptionText = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
    End Sub

    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As String)
            Me._ID = Value
        End Set
    End Property

    Public Property OrderDetailID() As String
        Get
            Return Me._OrderDetailID
        End Get
        Set(ByVal Value As String)
            Me._OrderDetailID = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return Me._note
        End Get
        Set(ByVal Value As String)
            Me._note = Value
        End Set
    End Property

    Public Property Qty1() As Object
        Get
            Return Me._Qty1
        End Get
        Set(ByVal Value As Object)
            Me._Qty1 = Value
        End Set
    End Property

    Public Property Qty2() As Object
        Get
            Return Me._Qty2
        End Get
        Set(ByVal Value As Object)
            Me._Qty2 = Value
        End Set
    End Property

    Public Property Qty3() As Object
        Get
            Return Me._Qty3
        End Get
        Set(ByVal Value As Object)
            Me._Qty3 = Value
        End Set
    End Property

    Public Property Description() As Object
        Get
            Return Me._descriptionText
        End Get
        Set(ByVal Value As Object)
            Me._descriptionText = Value
        End Set
    End Property
End Class
