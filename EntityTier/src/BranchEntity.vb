' Holds a branch record as BaseEntity's ID and Name plus a sign string, filled from arguments or
' from the matching columns of a DataRow or DataRowView.
Imports Config
Public Class BranchEntity
    Inherits BaseEntity

    Private _sign As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The parameters reuse the underscore names, so Me._sign is needed to reach the field; the
    ''' bare name refers to the parameter.
    ''' </summary>
    Public Sub New(ByVal _id As String, ByVal _name As String, ByVal _sign As String)
        Me.ID = _id
        Me.Name = _name
        Me._sign = _sign
    End Sub

    Public Sub New(ByVal dr As DataRow)
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._sign = IIf(IsDBNull(dr(field_Single.KYHIEU)), Nothing, dr(field_Single.KYHIEU))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._sign = IIf(IsDBNull(dr(field_Single.KYHIEU)), Nothing, dr(field_Single.KYHIEU))
    End Sub

    Property Sign() As String
        Get
            Return Me._sign
        End Get
        Set(ByVal value As String)
            Me._sign = value
        End Set
    End Property
End Class
