''' <summary>
''' Holds one export-detail line in memory: an ID, a parent export-detail ID, a note, three
''' quantities and a description. Values come in through the positional constructor or from a
''' DataRow or DataRowView, where database nulls become Nothing. After that they are read and
''' changed through plain properties with no validation. Quantities and description are typed
''' Object, so they keep whatever the row or caller supplied, including Nothing.
''' </summary>
Public Class ExportDetail2Entity

    Sub New()
    End Sub
    ''' <summary>
    ''' Stores six of the arguments (ID, export-detail ID, note, Qty1, Qty2 and description) into
    ''' fields.
    ''' </summary>
    Sub New(ByVal _ID As String, _
            ByVal _exportDetailID As String, _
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

        m_ID = _ID
        m_exportDetailID = _exportDetailID
        m_note = _note
        m_qty1 = _Qty1
        m_qty2 = _Qty2
        m_description = _description
    End Sub
    Sub New(ByVal dr As DataRow)
        ' Each column is read twice because IIf evaluates both branches. A missing column
        ' therefore throws even when its value would be DBNull, and a DBNull value is turned into
        ' Nothing rather than stored.
        m_ID = IIf(IsDBNull(dr.Item(f.ao(1006963422))), Nothing, dr.Item(f.ao(1006963422)))
        m_exportDetailID = IIf(IsDBNull(dr.Item(f.ao(1006962981))), Nothing, dr.Item(f.ao(1006962981)))
        m_note = IIf(IsDBNull(dr.Item(f.ao(1006963582))), Nothing, dr.Item(f.ao(1006963582)))
        m_qty1 = IIf(IsDBNull(dr.Item(f.ao(1006964430))), Nothing, dr.Item(f.ao(1006964430)))
        m_qty2 = IIf(IsDBNull(dr.Item(f.ao(1006964421))), Nothing, dr.Item(f.ao(1006964421)))
        m_qty3 = IIf(IsDBNull(dr.Item(f.ao(1006964464))), Nothing, dr.Item(f.ao(1006964464)))
        m_description = IIf(IsDBNull(dr.Item(f.ao(1006963552))), Nothing, dr.Item(f.ao(1006963552)))
    End Sub
    ''' <summary>
    ''' Uses the same mapping as the DataRow constructor, applied to a view's row. The column keys
    ''' in the two constructors must stay identical, or entities built from a table and from a view
    ''' will differ.
    ''' </summary>
    Sub New(ByVal dr As DataRowView)
        m_ID = IIf(IsDBNull(dr.Item(f.ao(1006963422))), Nothing, dr.Item(f.ao(1006963422)))
        m_exportDetailID = IIf(IsDBNull(dr.Item(f.ao(1006962981))), Nothing, dr.Item(f.ao(1006962981)))
        m_note = IIf(IsDBNull(dr.Item(f.ao(1006963582))), Nothing, dr.Item(f.ao(1006963582)))
        m_qty1 = IIf(IsDBNull(dr.Item(f.ao(1006964430))), Nothing, dr.Item(f.ao(1006964430)))
        m_qty2 = IIf(IsDBNull(dr.Item(f.ao(1006964421))), Nothing, dr.Item(f.ao(1006964421)))
        m_qty3 = IIf(IsDBNull(dr.Item(f.ao(1006964464))), Nothing, dr.Item(f.ao(1006964464)))
        m_description = IIf(IsDBNull(dr.Item(f.ao(1006963552))), Nothing, dr.Item(f.ao(1006963552)))
    End Sub


    ''' <summary>
    ''' String fields take the Object result of IIf by implicit conversion, so a non-string column
    ''' value, such as the number 5, is loaded as the text "5".
    ''' </summary>
    Private m_ID As String
    Private m_exportDetailID As String
    Private m_note As String
    ''' <summary>
    ''' Object fields keep the column's own type, or Nothing for a database null, so callers must
    ''' check for Nothing before doing arithmetic.
    ''' </summary>
    Private m_qty1 As Object
    Private m_qty2 As Object
    Private m_qty3 As Object
    Private m_description As Object
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property
    Public Property exportDetailID() As String
        Get
            Return m_exportDetailID
        End Get
        Set(ByVal Value As String)
            m_exportDetailID = Value
        End Set
    End Property
    Public Property Note() As String
        Get
            Return m_note
        End Get
        Set(ByVal Value As String)
            m_note = Value
        End Set
    End Property
    Public Property Qty1() As Object
        Get
            Return m_qty1
        End Get
        Set(ByVal Value As Object)
            m_qty1 = Value
        End Set
    End Property
    Public Property Qty2() As Object
        Get
            Return m_qty2
        End Get
        Set(ByVal Value As Object)
            m_qty2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Qty3 is filled only by the row constructors and this setter; the positional constructor
    ''' leaves it Nothing.
    ''' </summary>
    Public Property Qty3() As Object
        Get
            Return m_qty3
        End Get
        Set(ByVal Value As Object)
            m_qty3 = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike Note, Description is Object, so it returns whatever the row held without converting
    ''' it to text.
    ''' </summary>
    Public Property Description() As Object
        Get
            Return m_description
        End Get
        Set(ByVal Value As Object)
            m_description = Value
        End Set
    End Property
End Class
