' Bundles an identifier with two icons so they can travel together. System.Drawing supplies the
' Icon type that the fields and properties use, and these only store and return what they are
' given.
Imports System.Drawing

Public Class ImageIconEntity

#Region "Fields"
    ''' <summary>
    ''' Starts as an empty string, not Nothing, so a record built with the parameterless constructor
    ''' has a non-null ID.
    ''' </summary>
    Private _id As String = String.Empty
    Private _icon1 As Icon = Nothing
    Private _icon2 As Icon = Nothing

#End Region 'Fields

#Region "Constructors"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Keeps references to the given icons rather than copies, so disposing an icon elsewhere also
    ''' affects this entity.
    ''' </summary>
    Public Sub New(ByVal ID As String, ByVal icon1 As Icon, ByVal icon2 As Icon)
        Me._id = ID
        Me._icon1 = icon1
        Me._icon2 = icon2
    End Sub

#End Region 'Constructors

#Region "Properties"

    Property ID() As String
        Get
            Return Me._id
        End Get
        Set(ByVal Value As String)
            Me._id = Value
        End Set
    End Property

    Property Icon1() As Icon
        Get
            Return Me._icon1
        End Get
        Set(ByVal Value As Icon)
            Me._icon1 = Value
        End Set
    End Property

    Property Icon2() As Icon
        Get
            Return Me._icon2
        End Get
        Set(ByVal Value As Icon)
            Me._icon2 = Value
        End Set
    End Property
#End Region 'Properties

End Class
