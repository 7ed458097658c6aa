''' <summary>
''' Holds one bank receipt record as plain settable properties, which are filled in one of three
''' ways: left at their defaults, set from thirteen passed values, or copied from a DataRow or
''' DataRowView whose columns are indexed by f.ao keys. The two row constructors read the same
''' nineteen columns with the same keys and turn DBNull into Nothing, so any change to a column must
''' be made in both. No member checks or derives a value; callers read and write the properties
''' directly.
''' </summary>
Public Class ReceiptBankEntity
    Public Property ID As String
    Public Property Number As String
    Public Property [Date] As Date
    Public Property StoreID As String
    Public Property BankID As String
    Public Property BankName As String
    Public Property ObjectID As String
    Public Property ObjectName As String
    Public Property ObjectAddress As String
    Public Property Description As String
    ''' <summary>
    ''' Declared with no As clause, Amount is Object and keeps whatever type the caller or the row
    ''' supplies; a DBNull column leaves it Nothing rather than zero.
    ''' </summary>
    Public Property Amount
    Public Property Doccument As String
    Public Property UpdateTime As Date
    Public Property UserID As String
    ''' <summary>
    ''' Status is likewise Object, so its type follows the source value.
    ''' </summary>
    Public Property Status
    Public Property RootID As String
    Public Property ReceiptBankType As Integer
    Public Property IncomeID As String
    Public Property ExportID As String
    ''' <summary>
    ''' Leaves every property at its default so callers can fill the object one property at a time.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets thirteen of the nineteen properties; StoreID, BankID, BankName, IncomeID and ExportID
    ''' stay Nothing and ReceiptBankType stays 0.
    ''' </summary>
    Public Sub New(ByVal _ID As String,
                   ByVal _number As String,
                   ByVal _date As Date,
                   ByVal _ObjectID As String,
                   ByVal _objectName As String,
                   ByVal _objectAddress As String,
                   ByVal _description As String,
                   ByVal _amount As Object,
                   ByVal _doccument As String,
                   ByVal _updateTime As Date,
                   ByVal _userID As String,
                   ByVal _status As Object,
                   ByVal _rootID As String)
        ID = _ID
        Number = _number
        [Date] = _date
        ObjectID = _ObjectID
        ObjectName = _objectName
        ObjectAddress = _objectAddress
        Description = _description
        Amount = _amount
        Doccument = _doccument
        UpdateTime = _updateTime
        UserID = _userID
        Status = _status
        RootID = _rootID
    End Sub

    Public Sub New(ByVal dr As DataRow)
        ' IIf evaluates both of its branches, so each column is read twice even when it holds
        ' DBNull; the null case only picks which result is kept.
        ID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        Number = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        ' A DBNull date becomes Nothing, which a Date property stores as its default value, so a
        ' missing date cannot be told apart from a real default date afterwards.
        [Date] = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        BankID = IIf(IsDBNull(dr(f.ao(1006963264))), Nothing, dr(f.ao(1006963264)))
        BankName = IIf(IsDBNull(dr(f.ao(1006963325))), Nothing, dr(f.ao(1006963325)))
        ObjectID = IIf(IsDBNull(dr(f.ao(1006961378))), Nothing, dr(f.ao(1006961378)))
        ObjectName = IIf(IsDBNull(dr(f.ao(1006963229))), Nothing, dr(f.ao(1006963229)))
        ObjectAddress = IIf(IsDBNull(dr(f.ao(1006963202))), Nothing, dr(f.ao(1006963202)))
        Description = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        Amount = IIf(IsDBNull(dr(f.ao(1006963437))), Nothing, dr(f.ao(1006963437)))
        Doccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        UpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        UserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        Status = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        RootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
        ' For this Integer property a DBNull column yields 0, so callers cannot tell a missing
        ' type from an actual 0.
        ReceiptBankType = IIf(IsDBNull(dr(f.ao(1006967568))), Nothing, dr(f.ao(1006967568)))
        IncomeID = IIf(IsDBNull(dr(f.ao(1006961309))), Nothing, dr(f.ao(1006961309)))
        ExportID = IIf(IsDBNull(dr(f.ao(1006964463))), Nothing, dr(f.ao(1006964463)))
    End Sub
    ''' <summary>
    ''' Mirrors the DataRow constructor column for column, reading through the view's indexer so
    ''' that items taken from a DataView load the same way.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        ID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        Number = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        [Date] = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        BankID = IIf(IsDBNull(dr(f.ao(1006963264))), Nothing, dr(f.ao(1006963264)))
        BankName = IIf(IsDBNull(dr(f.ao(1006963325))), Nothing, dr(f.ao(1006963325)))
        ObjectID = IIf(IsDBNull(dr(f.ao(1006961378))), Nothing, dr(f.ao(1006961378)))
        ObjectName = IIf(IsDBNull(dr(f.ao(1006963229))), Nothing, dr(f.ao(1006963229)))
        ObjectAddress = IIf(IsDBNull(dr(f.ao(1006963202))), Nothing, dr(f.ao(1006963202)))
        Description = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        Amount = IIf(IsDBNull(dr(f.ao(1006963437))), Nothing, dr(f.ao(1006963437)))
        Doccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        ' As in the DataRow constructor, a DBNull UpdateTime ends up as the Date default rather
        ' than staying empty.
        UpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        UserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        Status = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        RootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
        ' The same Integer conversion applies here: a DBNull column gives 0.
        ReceiptBankType = IIf(IsDBNull(dr(f.ao(1006967568))), Nothing, dr(f.ao(1006967568)))
        IncomeID = IIf(IsDBNull(dr(f.ao(1006961309))), Nothing, dr(f.ao(1006961309)))
        ExportID = IIf(IsDBNull(dr(f.ao(1006964463))), Nothing, dr(f.ao(1006964463)))
    End Sub
End Class
