Imports BussinessTier

''' <summary>Processing-type picker (see frmPickList); the customer callers pass is kept as
''' given.</summary>
Public Class frmProcessingTypeChoice
    Inherits frmPickList
    Public customerID As String

    Public Sub New(ByVal _customerID As String)
        customerID = _customerID
        Fill(ProcessingTypeBus.GetListArr(), "ID", "Name")
    End Sub

    Public ReadOnly Property retProcessingTypeID As String
        Get
            Return Picked(0)
        End Get
    End Property
End Class
