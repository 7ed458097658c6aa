''' <summary>
''' Other-income receipt (IncomeVoucherBus, frmIncomeVoucher). Each property is read from the column
''' of the same name; a DBNull column leaves the property Nothing.
''' </summary>
Public Class IncomeVoucherEntity
    Public Property ID As String
    Public Property Number As String
    Public Property [Date] As Date
    Public Property ObjectID As String
    Public Property ObjectName As String
    Public Property ObjectAddress As String
    Public Property Description As String
    Public Property Amount As Object
    Public Property Doccument As String
    Public Property UpdateTime As Date
    Public Property UserID As String
    Public Property Status As Object
    Public Property RootID As String
    Public Property IncomeID As String
    Public Property IncomeName As String
    Public Property StoreID As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal dr As DataRow)
        ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        [Date] = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        ObjectID = IIf(IsDBNull(dr("ObjectID")), Nothing, dr("ObjectID"))
        ObjectName = IIf(IsDBNull(dr("ObjectName")), Nothing, dr("ObjectName"))
        ObjectAddress = IIf(IsDBNull(dr("ObjectAddress")), Nothing, dr("ObjectAddress"))
        Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        Doccument = IIf(IsDBNull(dr("Doccument")), Nothing, dr("Doccument"))
        UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        RootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        IncomeID = IIf(IsDBNull(dr("IncomeID")), Nothing, dr("IncomeID"))
        IncomeName = IIf(IsDBNull(dr("IncomeName")), Nothing, dr("IncomeName"))
        StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
    End Sub
End Class
