' Holds one processing-type record, filled from an ID, name and note alone or from a DataRow or
' DataRowView. Both row constructors read the Pr_ columns, plus the ID from a column named Ph_ID,
' and map DBNull to Nothing. The properties pass values through unchanged.
Option Strict Off
Imports System
Imports System.Data


Public Class ProcessingTypeEntity
    Private _ID As String
    Private _Name As String
    Private _Note As String
    ''' <summary>
    ''' Rate and both sale prices are untyped Object fields, so they keep the column's own type, or
    ''' Nothing.
    ''' </summary>
    Private _Rate
    Private _SalePrice
    Private _SalePrice2
    Private _Formula As String

    ''' <summary>
    ''' Leaves every field at Nothing.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The parameters shadow the fields, so Me. is required. Rate, SalePrice, SalePrice2 and
    ''' Formula stay Nothing.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _Name As String, ByVal _Note As String)
        Me._ID = _ID
        Me._Name = _Name
        Me._Note = _Note
    End Sub

    ''' <summary>
    ''' Each named column must exist in the row's table. IIf evaluates both branches, so each column
    ''' is read twice before the DBNull check picks a result.
    ''' </summary>
    Public Sub New(ByVal dr As Data.DataRow)
        Me._ID = IIf(IsDBNull(dr("Ph_ID")), Nothing, dr("Ph_ID"))
        Me._Name = IIf(IsDBNull(dr("Pr_Name")), Nothing, dr("Pr_Name"))
        Me._Note = IIf(IsDBNull(dr("Pr_Note")), Nothing, dr("Pr_Note"))
        Me._Rate = IIf(IsDBNull(dr("Pr_Rate")), Nothing, dr("Pr_Rate"))
        Me._SalePrice = IIf(IsDBNull(dr("Pr_SalePrice")), Nothing, dr("Pr_SalePrice"))
        Me._SalePrice2 = IIf(IsDBNull(dr("Pr_SalePrice2")), Nothing, dr("Pr_SalePrice2"))
        Me._Formula = IIf(IsDBNull(dr("Pr_Formula")), Nothing, dr("Pr_Formula"))
    End Sub

    ''' <summary>
    ''' Same mapping as the DataRow constructor, so both must be kept in step.
    ''' </summary>
    Public Sub New(ByVal dr As Data.DataRowView)
        Me._ID = IIf(IsDBNull(dr("Ph_ID")), Nothing, dr("Ph_ID"))
        Me._Name = IIf(IsDBNull(dr("Pr_Name")), Nothing, dr("Pr_Name"))
        Me._Note = IIf(IsDBNull(dr("Pr_Note")), Nothing, dr("Pr_Note"))
        Me._Rate = IIf(IsDBNull(dr("Pr_Rate")), Nothing, dr("Pr_Rate"))
        Me._SalePrice = IIf(IsDBNull(dr("Pr_SalePrice")), Nothing, dr("Pr_SalePrice"))
        Me._SalePrice2 = IIf(IsDBNull(dr("Pr_SalePrice2")), Nothing, dr("Pr_SalePrice2"))
        Me._Formula = IIf(IsDBNull(dr("Pr_Formula")), Nothing, dr("Pr_Formula"))
    End Sub


    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As String)
            Me._ID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal Value As String)
            Me._Name = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return Me._Note
        End Get
        Set(ByVal Value As String)
            Me._Note = Value
        End Set
    End Property

    Public Property Rate()
        Get
            Return Me._Rate
        End Get
        Set(ByVal Value)
            Me._Rate = Value
        End Set
    End Property

    Public Property SalePrice()
        Get
            Return Me._SalePrice
        End Get
        Set(ByVal Value)
            Me._SalePrice = Value
        End Set
    End Property

    Public Property SalePrice2()
        Get
            Return Me._SalePrice2
        End Get
        Set(ByVal Value)
            Me._SalePrice2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is untyped while its field is String, so with Option Strict Off a value that is
    ''' set is converted to String implicitly, and the getter hands it back as Object.
    ''' </summary>
    Public Property Formula()
        Get
            Return Me._Formula
        End Get
        Set(ByVal Value)
            Me._Formula = Value
        End Set
    End Property
End Class
