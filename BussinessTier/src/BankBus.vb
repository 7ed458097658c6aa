' Serves bank records through BankDataAccess. Each search copies one criterion (ID, name, address,
' phone or tax code) into a fresh BankEntity, runs the matching SELECTBY procedure, and returns
' the rows as BankEntity objects or a raw DataTable. Whole-list reads come back as an ArrayList, a
' Hashtable keyed by ID, or a DataTable renamed BANK. There are two existence tests: isExist scans
' the full list in memory, while IsExistData asks a dedicated procedure. Write methods pass the
' caller's entity straight through and return 1.
Imports DataAccessTier
Imports EntityTier
Imports System.Data
Imports System.Data.SqlClient

Public Class BankBus
    ''' <summary>
    ''' Scratch entity set by GetItemByKey, SearchTableByID, SearchTableByName and IsExistData. The
    ''' ArrayList-returning methods declare a local of the same name that hides it.
    ''' </summary>
    Private Shared BankEntity As BankEntity
    ''' <summary>
    ''' Procedure name of the latest call, assigned before each use.
    ''' </summary>
    Private Shared action As String = String.Empty

    'Lấy ra danh sách ngân hàng
    Public Shared Function GetListArr() As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_GETLIST"
        ds = BankDataAccess.GetAction(action, Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    'Lấy ra danh sach ngân hàng
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        action = "SP_BANK_GETLIST"
        Dim ds As DataSet = BankDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' The returned table is the DataSet's own, renamed BANK. With no DataSet or no table,
            ' an empty unnamed table comes back instead.
            dt = ds.Tables(0)
            dt.TableName = "BANK"
            Return dt
        End If
        Return dt
    End Function

    'Lấy ra danh sách ngân hàng
    Public Shared Function GetListHash() As Hashtable
        Dim hashlist As New Hashtable
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_GETLIST"
        ds = BankDataAccess.GetAction("SP_BANK_GETLIST", Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                ' Add throws ArgumentException on a repeated ID, so the list procedure must return
                ' unique IDs.
                hashlist.Add(BankEntity.ID, BankEntity)
            Next
        End If
        Return hashlist
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As BankEntity
        BankEntity = New BankEntity()
        BankEntity.ID = ID

        Dim ds As DataSet = BankDataAccess.GetAction("SP_BANK_GETITEMBYKEY", BankEntity)
        ' A non-null DataSet is assumed to hold a table; if several rows match, the first one is
        ' used.
        If (Not ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New BankEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Pulls every bank into a Hashtable for a single key test; IsExistData asks a procedure
        ' instead.
        If GetListHash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns 1 regardless of rows affected; the DataSet from GetAction is discarded.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As BankEntity) As Integer
        action = "SP_BANK_ADDNEW"
        BankDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As BankEntity) As Integer
        action = "SP_BANK_UPDATE"
        BankDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As BankEntity) As Integer
        action = "SP_BANK_SAVE"
        BankDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As BankEntity) As Integer
        action = "SP_BANK_DELETE"
        BankDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_SELECTBYID"
        BankEntity = New BankEntity()
        BankEntity.ID = ID
        ' Any number of rows may match, each becoming its own entity; none gives an empty list.
        ds = BankDataAccess.GetAction(action, BankEntity)
        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        Dim ds As DataSet

        action = "SP_BANK_SELECTBYID"
        BankEntity = New BankEntity()
        BankEntity.ID = ID
        ds = BankDataAccess.GetAction(action, BankEntity)
        ' Returns the first table as is, without renaming it, or a new empty table when nothing
        ' comes back.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return dt
        End If
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_SELECTBYNAME"
        BankEntity = New BankEntity()
        BankEntity.Name = name
        ' Only Name is filled on the probe entity before the procedure runs.
        ds = BankDataAccess.GetAction(action, BankEntity)

        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dt As New DataTable
        Dim ds As DataSet

        action = "SP_BANK_SELECTBYNAME"
        BankEntity = New BankEntity()
        BankEntity.Name = name
        ds = BankDataAccess.GetAction(action, BankEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return dt
        End If
    End Function

    Public Shared Function SearchByAddress(ByVal address As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        ' The Address, Tel and TaxCode searches share this pattern and differ only in the field
        ' set and the procedure named.
        action = "SP_BANK_SELECTBYADDRESS"
        BankEntity = New BankEntity()
        BankEntity.Address = address
        ds = BankDataAccess.GetAction(action, BankEntity)

        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function SearchByTel(ByVal tel As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_SELECTBYTEL"
        BankEntity = New BankEntity()
        BankEntity.Tel = tel
        ds = BankDataAccess.GetAction(action, BankEntity)
        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function SearchByTaxCode(ByVal taxCode As String) As ArrayList
        Dim listEntity As New ArrayList
        Dim BankEntity As BankEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_BANK_SELECTBYTAXCODE"
        BankEntity = New BankEntity()
        BankEntity.TaxCode = taxCode
        ds = BankDataAccess.GetAction(action, BankEntity)
        If Not ds Is Nothing Then
            For Each dr In ds.Tables(0).Rows
                BankEntity = New BankEntity(dr)
                listEntity.Add(BankEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function IsExistData(ByVal ID As String) As Boolean
        Dim listEntity As New ArrayList
        Dim ds As DataSet

        action = "SP_BANK_ISEXISTDATA"
        BankEntity = New BankEntity()
        BankEntity.ID = ID
        ds = BankDataAccess.GetAction(action, BankEntity)
        ' When no DataSet comes back the If is skipped and the function ends without a Return, so
        ' Visual Basic yields the Boolean default, False.
        If Not ds Is Nothing Then
            ' Reads the first cell of the first row: 1 gives True, and any other number, such as
            ' 0, gives False. A row must exist, or Rows(0) throws.
            If CInt(ds.Tables(0).Rows(0).Item(0)) = 1 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
