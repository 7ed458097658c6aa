' Holds one import type as an ID, a name and a note, filled argument by argument or from a DataRow
' or DataRowView that must contain ID, Name and Note columns. In the row case each DBNull becomes
' Nothing.
Imports System

Public Class ImportTypeEntity

#Region "Private Fields"

    ''' <summary>
    ''' Declared with no As clause, so the ID is Object and keeps the row's boxed value, unlike
    ''' ImportEntity.ID, which is a String.
    ''' </summary>
    Private pID

    Private pName As String

    Private pNote As String
#End Region

#Region "Constructor Method"
    Public Sub New()

    End Sub
    Public Sub New(ByVal _ID As Object, ByVal _name As String, ByVal _note As String)
        pID = _ID
        pName = _name
        pNote = _note
    End Sub

    Public Sub New(ByVal dr As DataRow)
        pID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        pName = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        pNote = IIf(IsDBNull(dr.Item("Note")), Nothing, dr.Item("Note"))
    End Sub
    ''' <summary>
    ''' Mirrors the DataRow constructor; the two column lists must be kept in step.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        pID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        pName = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        pNote = IIf(IsDBNull(dr.Item("Note")), Nothing, dr.Item("Note"))
    End Sub
#End Region

#Region "Public Properties"
    Public Property ID()
        Get
            Return pID
        End Get
        Set(ByVal value)
            pID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return pName
        End Get
        Set(ByVal value As String)
            pName = value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return pNote
        End Get
        Set(ByVal value As String)
            pNote = value
        End Set
    End Property

#End Region
End Class
