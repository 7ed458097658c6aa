' Reads and writes receivable balances, each identified by customer, year and store, through
' ReceivableBalanceDataAccess. Every shared method sets a CommandText value, sends either a
' ReceivableBalanceEntity or an ArrayList of SqlParamValueEntity parameters, and turns the DataSet
' into an ArrayList, a composite-keyed Hashtable, a DataTable or a single entity. The year-based
' list and search methods return the first result table or a new empty DataTable, never Nothing.
' Writes return 1 without looking at the outcome, and the shared SQLCommand and obj fields are
' overwritten per call, so no call order is needed.
Imports EntityTier
Imports DataAccessTier
Public Class ReceivableBalanceBus
    
  ''' <summary>
  ''' Scratch entity that GetItemByKey fills with customer, year and store before the lookup. Loop
  ''' locals and write parameters named obj shadow it.
  ''' </summary>
  Private Shared obj As ReceivableBalanceEntity

  ''' <summary>
  ''' The command chosen by the latest call. It is always set before the data access is called.
  ''' </summary>
  Private Shared SQLCommand As String = String.Empty

  ''' <summary>
  ''' Wraps each row of the first GetAll table in a ReceivableBalanceEntity. Tables(0) is read
  ''' without a count check.
  ''' </summary>
  Public Overloads Shared Function GetListArr() As ArrayList
    Dim list As ArrayList = New ArrayList()
    SQLCommand = CommandText.GetAll
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetAction(SQLCommand, Nothing)
    If Not ds Is Nothing Then
      For Each dr As DataRow In ds.Tables(0).Rows
        Dim obj As ReceivableBalanceEntity = New ReceivableBalanceEntity(dr)
        list.Add(obj)
      Next
    End If

    Return list
  End Function

  ''' <summary>
  ''' The key is the upper-cased customer ID, the year and the store, joined by "|". For example,
  ''' customer "c01" in year 2023 and store "CH01" gives the key "C01|2023|CH01". Lookups must build
  ''' the key the same way.
  ''' </summary>
  Public Overloads Shared Function GetListHash() As Hashtable
    Dim ht As Hashtable = New Hashtable()
    SQLCommand = CommandText.GetAll
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetAction(CommandText.GetAll, Nothing)
    If Not ds Is Nothing Then
      For Each dr As DataRow In ds.Tables(0).Rows
        ' CustomerID is upper-cased in the key, so a row whose CustomerID is Nothing would throw
        ' there. StoreID is not upper-cased, so its case must match at lookup.
        Dim obj As ReceivableBalanceEntity = New ReceivableBalanceEntity(dr)
        ' The store is part of the key, so the same customer and year in two stores keep a row
        ' each.
        Dim key As String = obj.CustomerID.ToUpper & "|" & obj.Year & "|" & obj.StoreID
        ' Later rows with a key already present are skipped, so the first row returned for a key
        ' wins and duplicates never throw.
        If Not ht.ContainsKey(key) Then
          ht.Add(key, obj)
        End If
      Next
    End If

    Return ht
  End Function
  ''' <summary>
  ''' Returns the GetAll table itself, named from GetRes(5436), or a new empty DataTable when there
  ''' is no DataSet or no table.
  ''' </summary>
  Public Overloads Shared Function GetListTable() As DataTable
        Dim table As DataTable = New DataTable
    SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceivableBalanceDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
      If ds.Tables.Count > 0 Then
                table = ds.Tables(0)
                table.TableName = GetRes(5436)
                Return table
            End If

        End If
        Return table
    End Function
  ''' <summary>
  ''' All three parts of the key are set on the probe entity used by GetItemByList. Only the first
  ''' returned row is used, and Nothing means none matched.
  ''' </summary>
  Public Overloads Shared Function GetItemByKey(ByVal CustomerID As String, ByVal year As Integer, ByVal storeID As String) As ReceivableBalanceEntity
    obj = New ReceivableBalanceEntity()
    obj.CustomerID = CustomerID
    obj.Year = year
    obj.StoreID = storeID
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetAction(CommandText.GetItemByList, obj)
    If Not ds Is Nothing Then
      If ds.Tables(0).Rows.Count > 0 Then
        Return New ReceivableBalanceEntity(ds.Tables(0).Rows(0))
      End If
    End If

    Return Nothing
  End Function
  ''' <summary>
  ''' Writes return 1 whatever happened, and the DataSet from GetAction is ignored. Exceptions from
  ''' the data access propagate.
  ''' </summary>
  Public Overloads Shared Function AddNew(ByVal obj As ReceivableBalanceEntity) As Integer
    SQLCommand = CommandText.AddNew
    ReceivableBalanceDataAccess.GetAction(SQLCommand, obj)
    Return 1
  End Function
  Public Overloads Shared Function Update(ByVal obj As ReceivableBalanceEntity) As Integer
    SQLCommand = CommandText.Update
    ReceivableBalanceDataAccess.GetAction(SQLCommand, obj)
    Return 1
  End Function
  Public Overloads Shared Function Delete(ByVal obj As ReceivableBalanceEntity) As Integer
    SQLCommand = CommandText.Delete
    ReceivableBalanceDataAccess.GetAction(SQLCommand, obj)
    Return 1
  End Function
  ''' <summary>
  ''' The Save command decides whether the row is inserted or updated.
  ''' </summary>
  Public Overloads Shared Function Save(ByVal obj As ReceivableBalanceEntity) As Integer
    SQLCommand = CommandText.Save
    ReceivableBalanceDataAccess.GetAction(SQLCommand, obj)
    Return 1
  End Function
  ''' <summary>
  ''' Filters by year and user only, with no store parameter.
  ''' </summary>
  Public Overloads Shared Function ListByYear(ByVal year As Integer, ByVal userID As String) As DataTable
    SQLCommand = CommandText.ListByYear
    Dim arrParValue As ArrayList = New ArrayList()
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetActionByAr(SQLCommand, arrParValue)
    If Not ds Is Nothing Then
      If ds.Tables.Count > 0 Then
        Return ds.Tables(0)
      End If
    End If
    Return New DataTable

  End Function

  ''' <summary>
  ''' The search text goes to the command as a parameter, and the matching rule lives in SearchByID.
  ''' The store narrows it, as in ListByYear_StoreID.
  ''' </summary>
  Public Overloads Shared Function SearchByID(ByVal year As Integer, ByVal userID As String, ByVal strSearch As String, ByVal storeID As String) As DataTable
    SQLCommand = CommandText.SearchByID
    Dim arrParValue As ArrayList = New ArrayList()
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
    ' The search text is passed exactly as given, with no trimming or wildcards added here, so an
    ' empty string reaches the command unchanged.
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.StrSearch, strSearch))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetActionByAr(SQLCommand, arrParValue)
    If Not ds Is Nothing Then
      If ds.Tables.Count > 0 Then
        Return ds.Tables(0)
      End If
    End If
    Return New DataTable
  End Function
 
  ''' <summary>
  ''' Sends the same four parameters in the same order as SearchByID and differs only in the
  ''' command, so the name-matching rule lives in SearchByName.
  ''' </summary>
  Public Overloads Shared Function SearchByName(ByVal year As Integer, ByVal userID As String, ByVal strSearch As String, ByVal storeID As String) As DataTable
    SQLCommand = CommandText.SearchByName
    Dim arrParValue As ArrayList = New ArrayList()
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.StrSearch, strSearch))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetActionByAr(SQLCommand, arrParValue)
    If Not ds Is Nothing Then
      If ds.Tables.Count > 0 Then
        Return ds.Tables(0)
      End If
    End If
    Return New DataTable
  End Function
  ''' <summary>
  ''' Adds the store to ListByYear's year and user parameters and returns the first table, or a new
  ''' empty DataTable.
  ''' </summary>
  Public Overloads Shared Function ListByYear_StoreID(ByVal year As Integer, ByVal userID As String, ByVal storeID As String) As DataTable
    SQLCommand = CommandText.listByYear_StoreID
    Dim arrParValue As ArrayList = New ArrayList()
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
    arrParValue.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
    Dim ds As DataSet = ReceivableBalanceDataAccess.GetActionByAr(SQLCommand, arrParValue)
    If Not ds Is Nothing Then
      If ds.Tables.Count > 0 Then
        Return ds.Tables(0)
      End If
    End If
    Return New DataTable

  End Function
End Class
