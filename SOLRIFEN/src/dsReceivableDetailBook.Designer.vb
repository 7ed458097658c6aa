Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReceivableDetailBook"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsReceivableDetailBook
    Inherits Global.System.Data.DataSet
    
    Private tablespRpt_CompanyInfo As spRpt_CompanyInfoDataTable
    
    Private tablespRpt_ReceivableDetailBook As spRpt_ReceivableDetailBookDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("spRpt_CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_CompanyInfoDataTable(ds.Tables("spRpt_CompanyInfo")))
            End If
            If (Not (ds.Tables("spRpt_ReceivableDetailBook")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ReceivableDetailBookDataTable(ds.Tables("spRpt_ReceivableDetailBook")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spRpt_CompanyInfo() As spRpt_CompanyInfoDataTable
        Get
            Return Me.tablespRpt_CompanyInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spRpt_ReceivableDetailBook() As spRpt_ReceivableDetailBookDataTable
        Get
            Return Me.tablespRpt_ReceivableDetailBook
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsReceivableDetailBook = CType(MyBase.Clone,dsReceivableDetailBook)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("spRpt_CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_CompanyInfoDataTable(ds.Tables("spRpt_CompanyInfo")))
            End If
            If (Not (ds.Tables("spRpt_ReceivableDetailBook")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ReceivableDetailBookDataTable(ds.Tables("spRpt_ReceivableDetailBook")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablespRpt_CompanyInfo = CType(MyBase.Tables("spRpt_CompanyInfo"),spRpt_CompanyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespRpt_CompanyInfo) Is Nothing) Then
                Me.tablespRpt_CompanyInfo.InitVars
            End If
        End If
        Me.tablespRpt_ReceivableDetailBook = CType(MyBase.Tables("spRpt_ReceivableDetailBook"),spRpt_ReceivableDetailBookDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespRpt_ReceivableDetailBook) Is Nothing) Then
                Me.tablespRpt_ReceivableDetailBook.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReceivableDetailBook"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReceivableDetailBook.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablespRpt_CompanyInfo = New spRpt_CompanyInfoDataTable()
        MyBase.Tables.Add(Me.tablespRpt_CompanyInfo)
        Me.tablespRpt_ReceivableDetailBook = New spRpt_ReceivableDetailBookDataTable()
        MyBase.Tables.Add(Me.tablespRpt_ReceivableDetailBook)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_CompanyInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_ReceivableDetailBook() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsReceivableDetailBook = New dsReceivableDetailBook()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub spRpt_CompanyInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As spRpt_CompanyInfoRowChangeEvent)
    
    Public Delegate Sub spRpt_ReceivableDetailBookRowChangeEventHandler(ByVal sender As Object, ByVal e As spRpt_ReceivableDetailBookRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_CompanyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTen_cong_ty As Global.System.Data.DataColumn
        
        Private columnTen_don_vi_chu_quan As Global.System.Data.DataColumn
        
        Private columnTen_giam_doc As Global.System.Data.DataColumn
        
        Private columnTen_ke_toan_truong As Global.System.Data.DataColumn
        
        Private columnTen_lap_bieu As Global.System.Data.DataColumn
        
        Private columnQuan_huyen As Global.System.Data.DataColumn
        
        Private columnTinh_thanh As Global.System.Data.DataColumn
        
        Private columnTen_co_quan_thue As Global.System.Data.DataColumn
        
        Private columnDia_chi As Global.System.Data.DataColumn
        
        Private columnDien_thoai As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnWebSite As Global.System.Data.DataColumn
        
        Private columnTen_thu_quy As Global.System.Data.DataColumn
        
        Private columnTen_thu_kho As Global.System.Data.DataColumn
        
        Private columnLogo As Global.System.Data.DataColumn
        
        Private columnMa_so_thue As Global.System.Data.DataColumn
        
        Private columnNgay_in As Global.System.Data.DataColumn
        
        Private columnTu_ngay As Global.System.Data.DataColumn
        
        Private columnDen_ngay As Global.System.Data.DataColumn
        
        Private columnLogo_image As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spRpt_CompanyInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_cong_tyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_cong_ty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_don_vi_chu_quanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_don_vi_chu_quan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_giam_docColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_giam_doc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_ke_toan_truongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_ke_toan_truong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_lap_bieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_lap_bieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quan_huyenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuan_huyen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tinh_thanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTinh_thanh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_co_quan_thueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_co_quan_thue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDia_chi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDien_thoai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WebSiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebSite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_thu_quyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_thu_quy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_thu_khoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_thu_kho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_so_thueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMa_so_thue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ngay_inColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNgay_in
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tu_ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTu_ngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Den_ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDen_ngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo_imageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo_image
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As spRpt_CompanyInfoRow
            Get
                Return CType(Me.Rows(index),spRpt_CompanyInfoRow)
            End Get
        End Property
        
        Public Event spRpt_CompanyInfoRowChanging As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowChanged As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowDeleting As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowDeleted As spRpt_CompanyInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspRpt_CompanyInfoRow(ByVal row As spRpt_CompanyInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddspRpt_CompanyInfoRow( _
                    ByVal Ten_cong_ty As String,  _
                    ByVal Ten_don_vi_chu_quan As String,  _
                    ByVal Ten_giam_doc As String,  _
                    ByVal Ten_ke_toan_truong As String,  _
                    ByVal Ten_lap_bieu As String,  _
                    ByVal Quan_huyen As String,  _
                    ByVal Tinh_thanh As String,  _
                    ByVal Ten_co_quan_thue As String,  _
                    ByVal Dia_chi As String,  _
                    ByVal Dien_thoai As String,  _
                    ByVal Email As String,  _
                    ByVal Fax As String,  _
                    ByVal WebSite As String,  _
                    ByVal Ten_thu_quy As String,  _
                    ByVal Ten_thu_kho As String,  _
                    ByVal Logo As String,  _
                    ByVal Ma_so_thue As String,  _
                    ByVal Ngay_in As Date,  _
                    ByVal Tu_ngay As Date,  _
                    ByVal Den_ngay As Date,  _
                    ByVal Logo_image() As Byte) As spRpt_CompanyInfoRow
            Dim rowspRpt_CompanyInfoRow As spRpt_CompanyInfoRow = CType(Me.NewRow,spRpt_CompanyInfoRow)
            Dim columnValuesArray() As Object = New Object() {Ten_cong_ty, Ten_don_vi_chu_quan, Ten_giam_doc, Ten_ke_toan_truong, Ten_lap_bieu, Quan_huyen, Tinh_thanh, Ten_co_quan_thue, Dia_chi, Dien_thoai, Email, Fax, WebSite, Ten_thu_quy, Ten_thu_kho, Logo, Ma_so_thue, Ngay_in, Tu_ngay, Den_ngay, Logo_image}
            rowspRpt_CompanyInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowspRpt_CompanyInfoRow)
            Return rowspRpt_CompanyInfoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As spRpt_CompanyInfoDataTable = CType(MyBase.Clone,spRpt_CompanyInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New spRpt_CompanyInfoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTen_cong_ty = MyBase.Columns("Ten_cong_ty")
            Me.columnTen_don_vi_chu_quan = MyBase.Columns("Ten_don_vi_chu_quan")
            Me.columnTen_giam_doc = MyBase.Columns("Ten_giam_doc")
            Me.columnTen_ke_toan_truong = MyBase.Columns("Ten_ke_toan_truong")
            Me.columnTen_lap_bieu = MyBase.Columns("Ten_lap_bieu")
            Me.columnQuan_huyen = MyBase.Columns("Quan_huyen")
            Me.columnTinh_thanh = MyBase.Columns("Tinh_thanh")
            Me.columnTen_co_quan_thue = MyBase.Columns("Ten_co_quan_thue")
            Me.columnDia_chi = MyBase.Columns("Dia_chi")
            Me.columnDien_thoai = MyBase.Columns("Dien_thoai")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnWebSite = MyBase.Columns("WebSite")
            Me.columnTen_thu_quy = MyBase.Columns("Ten_thu_quy")
            Me.columnTen_thu_kho = MyBase.Columns("Ten_thu_kho")
            Me.columnLogo = MyBase.Columns("Logo")
            Me.columnMa_so_thue = MyBase.Columns("Ma_so_thue")
            Me.columnNgay_in = MyBase.Columns("Ngay_in")
            Me.columnTu_ngay = MyBase.Columns("Tu_ngay")
            Me.columnDen_ngay = MyBase.Columns("Den_ngay")
            Me.columnLogo_image = MyBase.Columns("Logo_image")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTen_cong_ty = New Global.System.Data.DataColumn("Ten_cong_ty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_cong_ty)
            Me.columnTen_don_vi_chu_quan = New Global.System.Data.DataColumn("Ten_don_vi_chu_quan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_don_vi_chu_quan)
            Me.columnTen_giam_doc = New Global.System.Data.DataColumn("Ten_giam_doc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_giam_doc)
            Me.columnTen_ke_toan_truong = New Global.System.Data.DataColumn("Ten_ke_toan_truong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_ke_toan_truong)
            Me.columnTen_lap_bieu = New Global.System.Data.DataColumn("Ten_lap_bieu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_lap_bieu)
            Me.columnQuan_huyen = New Global.System.Data.DataColumn("Quan_huyen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuan_huyen)
            Me.columnTinh_thanh = New Global.System.Data.DataColumn("Tinh_thanh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTinh_thanh)
            Me.columnTen_co_quan_thue = New Global.System.Data.DataColumn("Ten_co_quan_thue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_co_quan_thue)
            Me.columnDia_chi = New Global.System.Data.DataColumn("Dia_chi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi)
            Me.columnDien_thoai = New Global.System.Data.DataColumn("Dien_thoai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnWebSite = New Global.System.Data.DataColumn("WebSite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebSite)
            Me.columnTen_thu_quy = New Global.System.Data.DataColumn("Ten_thu_quy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_thu_quy)
            Me.columnTen_thu_kho = New Global.System.Data.DataColumn("Ten_thu_kho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_thu_kho)
            Me.columnLogo = New Global.System.Data.DataColumn("Logo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo)
            Me.columnMa_so_thue = New Global.System.Data.DataColumn("Ma_so_thue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_so_thue)
            Me.columnNgay_in = New Global.System.Data.DataColumn("Ngay_in", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNgay_in)
            Me.columnTu_ngay = New Global.System.Data.DataColumn("Tu_ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTu_ngay)
            Me.columnDen_ngay = New Global.System.Data.DataColumn("Den_ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDen_ngay)
            Me.columnLogo_image = New Global.System.Data.DataColumn("Logo_image", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo_image)
            Me.columnTen_cong_ty.ReadOnly = true
            Me.columnTen_cong_ty.MaxLength = 100
            Me.columnTen_don_vi_chu_quan.ReadOnly = true
            Me.columnTen_don_vi_chu_quan.MaxLength = 100
            Me.columnTen_giam_doc.ReadOnly = true
            Me.columnTen_giam_doc.MaxLength = 100
            Me.columnTen_ke_toan_truong.ReadOnly = true
            Me.columnTen_ke_toan_truong.MaxLength = 100
            Me.columnTen_lap_bieu.ReadOnly = true
            Me.columnTen_lap_bieu.MaxLength = 100
            Me.columnQuan_huyen.ReadOnly = true
            Me.columnQuan_huyen.MaxLength = 100
            Me.columnTinh_thanh.ReadOnly = true
            Me.columnTinh_thanh.MaxLength = 100
            Me.columnTen_co_quan_thue.ReadOnly = true
            Me.columnTen_co_quan_thue.MaxLength = 100
            Me.columnDia_chi.ReadOnly = true
            Me.columnDia_chi.MaxLength = 100
            Me.columnDien_thoai.ReadOnly = true
            Me.columnDien_thoai.MaxLength = 100
            Me.columnEmail.ReadOnly = true
            Me.columnEmail.MaxLength = 100
            Me.columnFax.ReadOnly = true
            Me.columnFax.MaxLength = 100
            Me.columnWebSite.ReadOnly = true
            Me.columnWebSite.MaxLength = 100
            Me.columnTen_thu_quy.ReadOnly = true
            Me.columnTen_thu_quy.MaxLength = 100
            Me.columnTen_thu_kho.ReadOnly = true
            Me.columnTen_thu_kho.MaxLength = 100
            Me.columnLogo.ReadOnly = true
            Me.columnLogo.MaxLength = 1
            Me.columnMa_so_thue.ReadOnly = true
            Me.columnMa_so_thue.MaxLength = 100
            Me.columnNgay_in.ReadOnly = true
            Me.columnTu_ngay.ReadOnly = true
            Me.columnDen_ngay.ReadOnly = true
            Me.columnLogo_image.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspRpt_CompanyInfoRow() As spRpt_CompanyInfoRow
            Return CType(Me.NewRow,spRpt_CompanyInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New spRpt_CompanyInfoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(spRpt_CompanyInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spRpt_CompanyInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowChanged(Me, New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spRpt_CompanyInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowChanging(Me, New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spRpt_CompanyInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowDeleted(Me, New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spRpt_CompanyInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowDeleting(Me, New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespRpt_CompanyInfoRow(ByVal row As spRpt_CompanyInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReceivableDetailBook = New dsReceivableDetailBook()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "spRpt_CompanyInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ReceivableDetailBookDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnso_chung_tu As Global.System.Data.DataColumn
        
        Private columnngay_chung_tu As Global.System.Data.DataColumn
        
        Private columnnoi_dung As Global.System.Data.DataColumn
        
        Private columndon_vi_tinh As Global.System.Data.DataColumn
        
        Private columnso_luong As Global.System.Data.DataColumn
        
        Private columndon_gia As Global.System.Data.DataColumn
        
        Private columnma_doi_tuong As Global.System.Data.DataColumn
        
        Private columnten_doi_tuong As Global.System.Data.DataColumn
        
        Private columndien_thoai As Global.System.Data.DataColumn
        
        Private columndia_chi As Global.System.Data.DataColumn
        
        Private columnnhom As Global.System.Data.DataColumn
        
        Private columnno_dau_ky As Global.System.Data.DataColumn
        
        Private columnco_dau_ky As Global.System.Data.DataColumn
        
        Private columnno_phat_sinh As Global.System.Data.DataColumn
        
        Private columnco_phat_sinh As Global.System.Data.DataColumn
        
        Private columnno_cuoi_ky As Global.System.Data.DataColumn
        
        Private columnco_cuoi_ky As Global.System.Data.DataColumn
        
        Private columncon_lai As Global.System.Data.DataColumn
        
        Private columnsap_xep As Global.System.Data.DataColumn
        
        Private columnngay As Global.System.Data.DataColumn
        
        Private columnchung_tu As Global.System.Data.DataColumn
        
        Private columnkieu_in As Global.System.Data.DataColumn
        
        Private columnloc As Global.System.Data.DataColumn
        
        Private columntien_phieu As Global.System.Data.DataColumn
        
        Private columncon_lai_khac As Global.System.Data.DataColumn
        
        Private columntien_tra As Global.System.Data.DataColumn
        
        Private columnloai_phieu As Global.System.Data.DataColumn
        
        Private columnstoreID As Global.System.Data.DataColumn
        
        Private columnma_kho As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spRpt_ReceivableDetailBook"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property so_chung_tuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnso_chung_tu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ngay_chung_tuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngay_chung_tu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noi_dungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoi_dung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property don_vi_tinhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndon_vi_tinh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property so_luongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnso_luong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property don_giaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndon_gia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ma_doi_tuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnma_doi_tuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ten_doi_tuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten_doi_tuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dien_thoaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndien_thoai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dia_chiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndia_chi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nhomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnhom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property no_dau_kyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno_dau_ky
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property co_dau_kyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnco_dau_ky
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property no_phat_sinhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno_phat_sinh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property co_phat_sinhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnco_phat_sinh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property no_cuoi_kyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnno_cuoi_ky
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property co_cuoi_kyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnco_cuoi_ky
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property con_laiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncon_lai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sap_xepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsap_xep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property chung_tuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchung_tu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kieu_inColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkieu_in
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property locColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tien_phieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntien_phieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property con_lai_khacColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncon_lai_khac
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tien_traColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntien_tra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property loai_phieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloai_phieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property storeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstoreID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ma_khoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnma_kho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As spRpt_ReceivableDetailBookRow
            Get
                Return CType(Me.Rows(index),spRpt_ReceivableDetailBookRow)
            End Get
        End Property
        
        Public Event spRpt_ReceivableDetailBookRowChanging As spRpt_ReceivableDetailBookRowChangeEventHandler
        
        Public Event spRpt_ReceivableDetailBookRowChanged As spRpt_ReceivableDetailBookRowChangeEventHandler
        
        Public Event spRpt_ReceivableDetailBookRowDeleting As spRpt_ReceivableDetailBookRowChangeEventHandler
        
        Public Event spRpt_ReceivableDetailBookRowDeleted As spRpt_ReceivableDetailBookRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspRpt_ReceivableDetailBookRow(ByVal row As spRpt_ReceivableDetailBookRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddspRpt_ReceivableDetailBookRow( _
                    ByVal ID As Integer,  _
                    ByVal so_chung_tu As String,  _
                    ByVal ngay_chung_tu As Date,  _
                    ByVal noi_dung As String,  _
                    ByVal don_vi_tinh As String,  _
                    ByVal so_luong As Decimal,  _
                    ByVal don_gia As Decimal,  _
                    ByVal ma_doi_tuong As String,  _
                    ByVal ten_doi_tuong As String,  _
                    ByVal dien_thoai As String,  _
                    ByVal dia_chi As String,  _
                    ByVal nhom As String,  _
                    ByVal no_dau_ky As Decimal,  _
                    ByVal co_dau_ky As Decimal,  _
                    ByVal no_phat_sinh As Decimal,  _
                    ByVal co_phat_sinh As Decimal,  _
                    ByVal no_cuoi_ky As Decimal,  _
                    ByVal co_cuoi_ky As Decimal,  _
                    ByVal con_lai As Decimal,  _
                    ByVal sap_xep As String,  _
                    ByVal ngay As Date,  _
                    ByVal chung_tu As String,  _
                    ByVal kieu_in As Short,  _
                    ByVal loc As Boolean,  _
                    ByVal tien_phieu As Decimal,  _
                    ByVal con_lai_khac As Decimal,  _
                    ByVal tien_tra As Decimal,  _
                    ByVal loai_phieu As String,  _
                    ByVal storeID As String,  _
                    ByVal ma_kho As String) As spRpt_ReceivableDetailBookRow
            Dim rowspRpt_ReceivableDetailBookRow As spRpt_ReceivableDetailBookRow = CType(Me.NewRow,spRpt_ReceivableDetailBookRow)
            Dim columnValuesArray() As Object = New Object() {ID, so_chung_tu, ngay_chung_tu, noi_dung, don_vi_tinh, so_luong, don_gia, ma_doi_tuong, ten_doi_tuong, dien_thoai, dia_chi, nhom, no_dau_ky, co_dau_ky, no_phat_sinh, co_phat_sinh, no_cuoi_ky, co_cuoi_ky, con_lai, sap_xep, ngay, chung_tu, kieu_in, loc, tien_phieu, con_lai_khac, tien_tra, loai_phieu, storeID, ma_kho}
            rowspRpt_ReceivableDetailBookRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowspRpt_ReceivableDetailBookRow)
            Return rowspRpt_ReceivableDetailBookRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As spRpt_ReceivableDetailBookDataTable = CType(MyBase.Clone,spRpt_ReceivableDetailBookDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New spRpt_ReceivableDetailBookDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnso_chung_tu = MyBase.Columns("so_chung_tu")
            Me.columnngay_chung_tu = MyBase.Columns("ngay_chung_tu")
            Me.columnnoi_dung = MyBase.Columns("noi_dung")
            Me.columndon_vi_tinh = MyBase.Columns("don_vi_tinh")
            Me.columnso_luong = MyBase.Columns("so_luong")
            Me.columndon_gia = MyBase.Columns("don_gia")
            Me.columnma_doi_tuong = MyBase.Columns("ma_doi_tuong")
            Me.columnten_doi_tuong = MyBase.Columns("ten_doi_tuong")
            Me.columndien_thoai = MyBase.Columns("dien_thoai")
            Me.columndia_chi = MyBase.Columns("dia_chi")
            Me.columnnhom = MyBase.Columns("nhom")
            Me.columnno_dau_ky = MyBase.Columns("no_dau_ky")
            Me.columnco_dau_ky = MyBase.Columns("co_dau_ky")
            Me.columnno_phat_sinh = MyBase.Columns("no_phat_sinh")
            Me.columnco_phat_sinh = MyBase.Columns("co_phat_sinh")
            Me.columnno_cuoi_ky = MyBase.Columns("no_cuoi_ky")
            Me.columnco_cuoi_ky = MyBase.Columns("co_cuoi_ky")
            Me.columncon_lai = MyBase.Columns("con_lai")
            Me.columnsap_xep = MyBase.Columns("sap_xep")
            Me.columnngay = MyBase.Columns("ngay")
            Me.columnchung_tu = MyBase.Columns("chung_tu")
            Me.columnkieu_in = MyBase.Columns("kieu_in")
            Me.columnloc = MyBase.Columns("loc")
            Me.columntien_phieu = MyBase.Columns("tien_phieu")
            Me.columncon_lai_khac = MyBase.Columns("con_lai_khac")
            Me.columntien_tra = MyBase.Columns("tien_tra")
            Me.columnloai_phieu = MyBase.Columns("loai_phieu")
            Me.columnstoreID = MyBase.Columns("storeID")
            Me.columnma_kho = MyBase.Columns("ma_kho")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnso_chung_tu = New Global.System.Data.DataColumn("so_chung_tu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnso_chung_tu)
            Me.columnngay_chung_tu = New Global.System.Data.DataColumn("ngay_chung_tu", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngay_chung_tu)
            Me.columnnoi_dung = New Global.System.Data.DataColumn("noi_dung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoi_dung)
            Me.columndon_vi_tinh = New Global.System.Data.DataColumn("don_vi_tinh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndon_vi_tinh)
            Me.columnso_luong = New Global.System.Data.DataColumn("so_luong", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnso_luong)
            Me.columndon_gia = New Global.System.Data.DataColumn("don_gia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndon_gia)
            Me.columnma_doi_tuong = New Global.System.Data.DataColumn("ma_doi_tuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma_doi_tuong)
            Me.columnten_doi_tuong = New Global.System.Data.DataColumn("ten_doi_tuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnten_doi_tuong)
            Me.columndien_thoai = New Global.System.Data.DataColumn("dien_thoai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndien_thoai)
            Me.columndia_chi = New Global.System.Data.DataColumn("dia_chi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndia_chi)
            Me.columnnhom = New Global.System.Data.DataColumn("nhom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnhom)
            Me.columnno_dau_ky = New Global.System.Data.DataColumn("no_dau_ky", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnno_dau_ky)
            Me.columnco_dau_ky = New Global.System.Data.DataColumn("co_dau_ky", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnco_dau_ky)
            Me.columnno_phat_sinh = New Global.System.Data.DataColumn("no_phat_sinh", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnno_phat_sinh)
            Me.columnco_phat_sinh = New Global.System.Data.DataColumn("co_phat_sinh", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnco_phat_sinh)
            Me.columnno_cuoi_ky = New Global.System.Data.DataColumn("no_cuoi_ky", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnno_cuoi_ky)
            Me.columnco_cuoi_ky = New Global.System.Data.DataColumn("co_cuoi_ky", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnco_cuoi_ky)
            Me.columncon_lai = New Global.System.Data.DataColumn("con_lai", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncon_lai)
            Me.columnsap_xep = New Global.System.Data.DataColumn("sap_xep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsap_xep)
            Me.columnngay = New Global.System.Data.DataColumn("ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngay)
            Me.columnchung_tu = New Global.System.Data.DataColumn("chung_tu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchung_tu)
            Me.columnkieu_in = New Global.System.Data.DataColumn("kieu_in", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkieu_in)
            Me.columnloc = New Global.System.Data.DataColumn("loc", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloc)
            Me.columntien_phieu = New Global.System.Data.DataColumn("tien_phieu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntien_phieu)
            Me.columncon_lai_khac = New Global.System.Data.DataColumn("con_lai_khac", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncon_lai_khac)
            Me.columntien_tra = New Global.System.Data.DataColumn("tien_tra", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntien_tra)
            Me.columnloai_phieu = New Global.System.Data.DataColumn("loai_phieu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnloai_phieu)
            Me.columnstoreID = New Global.System.Data.DataColumn("storeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstoreID)
            Me.columnma_kho = New Global.System.Data.DataColumn("ma_kho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma_kho)
            Me.columnso_chung_tu.MaxLength = 20
            Me.columnnoi_dung.MaxLength = 400
            Me.columndon_vi_tinh.MaxLength = 15
            Me.columnma_doi_tuong.MaxLength = 20
            Me.columnten_doi_tuong.MaxLength = 400
            Me.columndien_thoai.MaxLength = 100
            Me.columndia_chi.MaxLength = 200
            Me.columnnhom.MaxLength = 200
            Me.columnsap_xep.MaxLength = 5
            Me.columnchung_tu.MaxLength = 20
            Me.columnloai_phieu.MaxLength = 10
            Me.columnstoreID.ReadOnly = true
            Me.columnstoreID.MaxLength = 30
            Me.columnma_kho.ReadOnly = true
            Me.columnma_kho.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspRpt_ReceivableDetailBookRow() As spRpt_ReceivableDetailBookRow
            Return CType(Me.NewRow,spRpt_ReceivableDetailBookRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New spRpt_ReceivableDetailBookRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(spRpt_ReceivableDetailBookRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spRpt_ReceivableDetailBookRowChangedEvent) Is Nothing) Then
                RaiseEvent spRpt_ReceivableDetailBookRowChanged(Me, New spRpt_ReceivableDetailBookRowChangeEvent(CType(e.Row,spRpt_ReceivableDetailBookRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spRpt_ReceivableDetailBookRowChangingEvent) Is Nothing) Then
                RaiseEvent spRpt_ReceivableDetailBookRowChanging(Me, New spRpt_ReceivableDetailBookRowChangeEvent(CType(e.Row,spRpt_ReceivableDetailBookRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spRpt_ReceivableDetailBookRowDeletedEvent) Is Nothing) Then
                RaiseEvent spRpt_ReceivableDetailBookRowDeleted(Me, New spRpt_ReceivableDetailBookRowChangeEvent(CType(e.Row,spRpt_ReceivableDetailBookRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spRpt_ReceivableDetailBookRowDeletingEvent) Is Nothing) Then
                RaiseEvent spRpt_ReceivableDetailBookRowDeleting(Me, New spRpt_ReceivableDetailBookRowChangeEvent(CType(e.Row,spRpt_ReceivableDetailBookRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespRpt_ReceivableDetailBookRow(ByVal row As spRpt_ReceivableDetailBookRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReceivableDetailBook = New dsReceivableDetailBook()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "spRpt_ReceivableDetailBookDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_CompanyInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tablespRpt_CompanyInfo As spRpt_CompanyInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespRpt_CompanyInfo = CType(Me.Table,spRpt_CompanyInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_cong_ty() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_cong_ty' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_don_vi_chu_quan() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_don_vi_chu_quan' in table 'spRpt_CompanyInfo' is DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_giam_doc() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_giam_doc' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_ke_toan_truong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_ke_toan_truong' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_lap_bieu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_lap_bieu' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quan_huyen() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quan_huyen' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tinh_thanh() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tinh_thanh' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_co_quan_thue() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_co_quan_thue' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dia_chi' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dien_thoai' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WebSite() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.WebSiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WebSite' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.WebSiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_thu_quy() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_thu_quy' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_thu_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_thu_kho' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.LogoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.LogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_so_thue() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ma_so_thue' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ngay_in() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ngay_in' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tu_ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tu_ngay' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Den_ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Den_ngay' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo_image() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo_image' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_cong_tyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_cong_tyNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_don_vi_chu_quanNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_don_vi_chu_quanNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_giam_docNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_giam_docNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_ke_toan_truongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_ke_toan_truongNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_lap_bieuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_lap_bieuNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuan_huyenNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Quan_huyenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuan_huyenNull()
            Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTinh_thanhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTinh_thanhNull()
            Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_co_quan_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_co_quan_thueNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Dia_chiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chiNull()
            Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoaiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoaiNull()
            Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablespRpt_CompanyInfo.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNull()
            Me(Me.tablespRpt_CompanyInfo.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebSiteNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.WebSiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebSiteNull()
            Me(Me.tablespRpt_CompanyInfo.WebSiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_thu_quyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_thu_quyNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_thu_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_thu_khoNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.LogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogoNull()
            Me(Me.tablespRpt_CompanyInfo.LogoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_so_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_so_thueNull()
            Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNgay_inNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ngay_inColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNgay_inNull()
            Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTu_ngayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Tu_ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTu_ngayNull()
            Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDen_ngayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Den_ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDen_ngayNull()
            Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogo_imageNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Logo_imageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogo_imageNull()
            Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ReceivableDetailBookRow
        Inherits Global.System.Data.DataRow
        
        Private tablespRpt_ReceivableDetailBook As spRpt_ReceivableDetailBookDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespRpt_ReceivableDetailBook = CType(Me.Table,spRpt_ReceivableDetailBookDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property so_chung_tu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.so_chung_tuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'so_chung_tu' in table 'spRpt_ReceivableDetailBook' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.so_chung_tuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ngay_chung_tu() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.ngay_chung_tuColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay_chung_tu' in table 'spRpt_ReceivableDetailBook' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.ngay_chung_tuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noi_dung() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.noi_dungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noi_dung' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.noi_dungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property don_vi_tinh() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.don_vi_tinhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'don_vi_tinh' in table 'spRpt_ReceivableDetailBook' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.don_vi_tinhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property so_luong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.so_luongColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'so_luong' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.so_luongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property don_gia() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.don_giaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'don_gia' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.don_giaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ma_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.ma_doi_tuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ma_doi_tuong' in table 'spRpt_ReceivableDetailBook' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.ma_doi_tuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ten_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.ten_doi_tuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ten_doi_tuong' in table 'spRpt_ReceivableDetailBook' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.ten_doi_tuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dien_thoai() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.dien_thoaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dien_thoai' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.dien_thoaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dia_chi() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.dia_chiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dia_chi' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.dia_chiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nhom() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.nhomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nhom' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.nhomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property no_dau_ky() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.no_dau_kyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no_dau_ky' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.no_dau_kyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property co_dau_ky() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.co_dau_kyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'co_dau_ky' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.co_dau_kyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property no_phat_sinh() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.no_phat_sinhColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no_phat_sinh' in table 'spRpt_ReceivableDetailBook' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.no_phat_sinhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property co_phat_sinh() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.co_phat_sinhColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'co_phat_sinh' in table 'spRpt_ReceivableDetailBook' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.co_phat_sinhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property no_cuoi_ky() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.no_cuoi_kyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'no_cuoi_ky' in table 'spRpt_ReceivableDetailBook' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.no_cuoi_kyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property co_cuoi_ky() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.co_cuoi_kyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'co_cuoi_ky' in table 'spRpt_ReceivableDetailBook' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.co_cuoi_kyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property con_lai() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.con_laiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'con_lai' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.con_laiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sap_xep() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.sap_xepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sap_xep' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.sap_xepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property chung_tu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.chung_tuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chung_tu' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.chung_tuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kieu_in() As Short
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.kieu_inColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kieu_in' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.kieu_inColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property loc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.locColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loc' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.locColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tien_phieu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.tien_phieuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tien_phieu' in table 'spRpt_ReceivableDetailBook' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.tien_phieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property con_lai_khac() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.con_lai_khacColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'con_lai_khac' in table 'spRpt_ReceivableDetailBook' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.con_lai_khacColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tien_tra() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.tien_traColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tien_tra' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.tien_traColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property loai_phieu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.loai_phieuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loai_phieu' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.loai_phieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property storeID() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.storeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'storeID' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.storeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ma_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_ReceivableDetailBook.ma_khoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ma_kho' in table 'spRpt_ReceivableDetailBook' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_ReceivableDetailBook.ma_khoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tablespRpt_ReceivableDetailBook.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isso_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.so_chung_tuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setso_chung_tuNull()
            Me(Me.tablespRpt_ReceivableDetailBook.so_chung_tuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isngay_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.ngay_chung_tuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setngay_chung_tuNull()
            Me(Me.tablespRpt_ReceivableDetailBook.ngay_chung_tuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnoi_dungNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.noi_dungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnoi_dungNull()
            Me(Me.tablespRpt_ReceivableDetailBook.noi_dungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdon_vi_tinhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.don_vi_tinhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdon_vi_tinhNull()
            Me(Me.tablespRpt_ReceivableDetailBook.don_vi_tinhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isso_luongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.so_luongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setso_luongNull()
            Me(Me.tablespRpt_ReceivableDetailBook.so_luongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdon_giaNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.don_giaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdon_giaNull()
            Me(Me.tablespRpt_ReceivableDetailBook.don_giaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isma_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.ma_doi_tuongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setma_doi_tuongNull()
            Me(Me.tablespRpt_ReceivableDetailBook.ma_doi_tuongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isten_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.ten_doi_tuongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setten_doi_tuongNull()
            Me(Me.tablespRpt_ReceivableDetailBook.ten_doi_tuongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdien_thoaiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.dien_thoaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdien_thoaiNull()
            Me(Me.tablespRpt_ReceivableDetailBook.dien_thoaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdia_chiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.dia_chiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdia_chiNull()
            Me(Me.tablespRpt_ReceivableDetailBook.dia_chiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnhomNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.nhomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnhomNull()
            Me(Me.tablespRpt_ReceivableDetailBook.nhomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isno_dau_kyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.no_dau_kyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setno_dau_kyNull()
            Me(Me.tablespRpt_ReceivableDetailBook.no_dau_kyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isco_dau_kyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.co_dau_kyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setco_dau_kyNull()
            Me(Me.tablespRpt_ReceivableDetailBook.co_dau_kyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isno_phat_sinhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.no_phat_sinhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setno_phat_sinhNull()
            Me(Me.tablespRpt_ReceivableDetailBook.no_phat_sinhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isco_phat_sinhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.co_phat_sinhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setco_phat_sinhNull()
            Me(Me.tablespRpt_ReceivableDetailBook.co_phat_sinhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isno_cuoi_kyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.no_cuoi_kyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setno_cuoi_kyNull()
            Me(Me.tablespRpt_ReceivableDetailBook.no_cuoi_kyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isco_cuoi_kyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.co_cuoi_kyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setco_cuoi_kyNull()
            Me(Me.tablespRpt_ReceivableDetailBook.co_cuoi_kyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscon_laiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.con_laiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcon_laiNull()
            Me(Me.tablespRpt_ReceivableDetailBook.con_laiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issap_xepNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.sap_xepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsap_xepNull()
            Me(Me.tablespRpt_ReceivableDetailBook.sap_xepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsngayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetngayNull()
            Me(Me.tablespRpt_ReceivableDetailBook.ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.chung_tuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchung_tuNull()
            Me(Me.tablespRpt_ReceivableDetailBook.chung_tuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskieu_inNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.kieu_inColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkieu_inNull()
            Me(Me.tablespRpt_ReceivableDetailBook.kieu_inColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.locColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocNull()
            Me(Me.tablespRpt_ReceivableDetailBook.locColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istien_phieuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.tien_phieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settien_phieuNull()
            Me(Me.tablespRpt_ReceivableDetailBook.tien_phieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscon_lai_khacNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.con_lai_khacColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcon_lai_khacNull()
            Me(Me.tablespRpt_ReceivableDetailBook.con_lai_khacColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istien_traNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.tien_traColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settien_traNull()
            Me(Me.tablespRpt_ReceivableDetailBook.tien_traColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isloai_phieuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.loai_phieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setloai_phieuNull()
            Me(Me.tablespRpt_ReceivableDetailBook.loai_phieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstoreIDNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.storeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstoreIDNull()
            Me(Me.tablespRpt_ReceivableDetailBook.storeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isma_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_ReceivableDetailBook.ma_khoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setma_khoNull()
            Me(Me.tablespRpt_ReceivableDetailBook.ma_khoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_CompanyInfoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As spRpt_CompanyInfoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spRpt_CompanyInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spRpt_CompanyInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ReceivableDetailBookRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As spRpt_ReceivableDetailBookRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spRpt_ReceivableDetailBookRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spRpt_ReceivableDetailBookRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
