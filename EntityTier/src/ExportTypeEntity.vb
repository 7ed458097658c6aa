''' <summary>
''' Carries one export-type record (an identifier, a name and a note). It can be built empty, from
''' explicit values, or from a DataRow or DataRowView whose cells are found by their ColName system
''' names. Its properties get and set the three fields directly.
''' </summary>
Public Class ExportTypeEntity
#Region "khai bao var"
    Private _ID As Object
    Private _name As String
    Private _note As String


#End Region

#Region "constructors"
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The parameters share the field names, so the Me. prefix is what makes each line write the
    ''' field instead of the parameter.
    ''' </summary>
    Public Sub New(ByVal _ID As Object, ByVal _name As String, ByVal _note As String)
        Me._ID = _ID
        Me._name = _name
        Me._note = _note
    End Sub

    ''' <summary>
    ''' Each cell is read by its column name (ColName), as the sibling entities read theirs.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf evaluates both branches, so the cell is indexed twice and a missing column throws
        ' even for a null cell. A DBNull becomes Nothing, and _ID keeps the cell's own type
        ' because it is Object.
        Me._ID = IIf(IsDBNull(dr(ColName.ExType_ID.SYSName)) = True, Nothing, dr(ColName.ExType_ID.SYSName))
        Me._name = IIf(IsDBNull(dr(ColName.ExType_Name.SYSName)) = True, Nothing, dr(ColName.ExType_Name.SYSName))
        Me._note = IIf(IsDBNull(dr(ColName.ExType_Note.SYSName)) = True, Nothing, dr(ColName.ExType_Note.SYSName))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr(ColName.ExType_ID.SYSName)) = True, Nothing, dr(ColName.ExType_ID.SYSName))
        Me._name = IIf(IsDBNull(dr(ColName.ExType_Name.SYSName)) = True, Nothing, dr(ColName.ExType_Name.SYSName))
        Me._note = IIf(IsDBNull(dr(ColName.ExType_Note.SYSName)) = True, Nothing, dr(ColName.ExType_Note.SYSName))
    End Sub
#End Region

#Region "properties"
    Public Property ID() As Object
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Object)
            Me._ID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return Me._note
        End Get
        Set(ByVal value As String)
            Me._note = value
        End Set
    End Property
#End Region

End Class
