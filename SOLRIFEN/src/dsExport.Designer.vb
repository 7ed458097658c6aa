<Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("dsExport"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsExport
    Inherits System.Data.DataSet
    
    Private tablespRpt_CompanyInfo As spRpt_CompanyInfoDataTable
    
    Private tablespRpt_Export As spRpt_ExportDataTable
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("spRpt_CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_CompanyInfoDataTable(ds.Tables("spRpt_CompanyInfo")))
            End If
            If (Not (ds.Tables("spRpt_Export")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ExportDataTable(ds.Tables("spRpt_Export")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spRpt_CompanyInfo() As spRpt_CompanyInfoDataTable
        Get
            Return Me.tablespRpt_CompanyInfo
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spRpt_Export() As spRpt_ExportDataTable
        Get
            Return Me.tablespRpt_Export
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsExport = CType(MyBase.Clone,dsExport)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("spRpt_CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_CompanyInfoDataTable(ds.Tables("spRpt_CompanyInfo")))
            End If
            If (Not (ds.Tables("spRpt_Export")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ExportDataTable(ds.Tables("spRpt_Export")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablespRpt_CompanyInfo = CType(MyBase.Tables("spRpt_CompanyInfo"),spRpt_CompanyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespRpt_CompanyInfo) Is Nothing) Then
                Me.tablespRpt_CompanyInfo.InitVars
            End If
        End If
        Me.tablespRpt_Export = CType(MyBase.Tables("spRpt_Export"),spRpt_ExportDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespRpt_Export) Is Nothing) Then
                Me.tablespRpt_Export.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsExport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsExport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablespRpt_CompanyInfo = New spRpt_CompanyInfoDataTable()
        MyBase.Tables.Add(Me.tablespRpt_CompanyInfo)
        Me.tablespRpt_Export = New spRpt_ExportDataTable()
        MyBase.Tables.Add(Me.tablespRpt_Export)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_CompanyInfo() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_Export() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsExport = New dsExport()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    
    Public Delegate Sub spRpt_ExportRowChangeEventHandler(ByVal sender As Object, ByVal e As spRpt_ExportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class spRpt_CompanyInfoDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnTen_cong_ty As System.Data.DataColumn
        
        Private columnTen_don_vi_chu_quan As System.Data.DataColumn
        
        Private columnTen_giam_doc As System.Data.DataColumn
        
        Private columnTen_ke_toan_truong As System.Data.DataColumn
        
        Private columnTen_lap_bieu As System.Data.DataColumn
        
        Private columnQuan_huyen As System.Data.DataColumn
        
        Private columnTinh_thanh As System.Data.DataColumn
        
        Private columnTen_co_quan_thue As System.Data.DataColumn
        
        Private columnDia_chi As System.Data.DataColumn
        
        Private columnDien_thoai As System.Data.DataColumn
        
        Private columnEmail As System.Data.DataColumn
        
        Private columnFax As System.Data.DataColumn
        
        Private columnWebSite As System.Data.DataColumn
        
        Private columnTen_thu_quy As System.Data.DataColumn
        
        Private columnTen_thu_kho As System.Data.DataColumn
        
        Private columnLogo As System.Data.DataColumn
        
        Private columnMa_so_thue As System.Data.DataColumn
        
        Private columnNgay_in As System.Data.DataColumn
        
        Private columnTu_ngay As System.Data.DataColumn
        
        Private columnDen_ngay As System.Data.DataColumn
        
        Private columnLogo_image As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spRpt_CompanyInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_cong_tyColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_cong_ty
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_don_vi_chu_quanColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_don_vi_chu_quan
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_giam_docColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_giam_doc
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_ke_toan_truongColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_ke_toan_truong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_lap_bieuColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_lap_bieu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quan_huyenColumn() As System.Data.DataColumn
            Get
                Return Me.columnQuan_huyen
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tinh_thanhColumn() As System.Data.DataColumn
            Get
                Return Me.columnTinh_thanh
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_co_quan_thueColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_co_quan_thue
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chiColumn() As System.Data.DataColumn
            Get
                Return Me.columnDia_chi
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoaiColumn() As System.Data.DataColumn
            Get
                Return Me.columnDien_thoai
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WebSiteColumn() As System.Data.DataColumn
            Get
                Return Me.columnWebSite
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_thu_quyColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_thu_quy
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_thu_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_thu_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogoColumn() As System.Data.DataColumn
            Get
                Return Me.columnLogo
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_so_thueColumn() As System.Data.DataColumn
            Get
                Return Me.columnMa_so_thue
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ngay_inColumn() As System.Data.DataColumn
            Get
                Return Me.columnNgay_in
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tu_ngayColumn() As System.Data.DataColumn
            Get
                Return Me.columnTu_ngay
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Den_ngayColumn() As System.Data.DataColumn
            Get
                Return Me.columnDen_ngay
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Logo_imageColumn() As System.Data.DataColumn
            Get
                Return Me.columnLogo_image
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As spRpt_CompanyInfoRow
            Get
                Return CType(Me.Rows(index),spRpt_CompanyInfoRow)
            End Get
        End Property
        
        Public Event spRpt_CompanyInfoRowChanging As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowChanged As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowDeleting As spRpt_CompanyInfoRowChangeEventHandler
        
        Public Event spRpt_CompanyInfoRowDeleted As spRpt_CompanyInfoRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspRpt_CompanyInfoRow(ByVal row As spRpt_CompanyInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As spRpt_CompanyInfoDataTable = CType(MyBase.Clone,spRpt_CompanyInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New spRpt_CompanyInfoDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTen_cong_ty = New System.Data.DataColumn("Ten_cong_ty", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_cong_ty)
            Me.columnTen_don_vi_chu_quan = New System.Data.DataColumn("Ten_don_vi_chu_quan", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_don_vi_chu_quan)
            Me.columnTen_giam_doc = New System.Data.DataColumn("Ten_giam_doc", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_giam_doc)
            Me.columnTen_ke_toan_truong = New System.Data.DataColumn("Ten_ke_toan_truong", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_ke_toan_truong)
            Me.columnTen_lap_bieu = New System.Data.DataColumn("Ten_lap_bieu", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_lap_bieu)
            Me.columnQuan_huyen = New System.Data.DataColumn("Quan_huyen", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuan_huyen)
            Me.columnTinh_thanh = New System.Data.DataColumn("Tinh_thanh", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTinh_thanh)
            Me.columnTen_co_quan_thue = New System.Data.DataColumn("Ten_co_quan_thue", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_co_quan_thue)
            Me.columnDia_chi = New System.Data.DataColumn("Dia_chi", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi)
            Me.columnDien_thoai = New System.Data.DataColumn("Dien_thoai", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai)
            Me.columnEmail = New System.Data.DataColumn("Email", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnFax = New System.Data.DataColumn("Fax", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnWebSite = New System.Data.DataColumn("WebSite", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebSite)
            Me.columnTen_thu_quy = New System.Data.DataColumn("Ten_thu_quy", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_thu_quy)
            Me.columnTen_thu_kho = New System.Data.DataColumn("Ten_thu_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_thu_kho)
            Me.columnLogo = New System.Data.DataColumn("Logo", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo)
            Me.columnMa_so_thue = New System.Data.DataColumn("Ma_so_thue", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_so_thue)
            Me.columnNgay_in = New System.Data.DataColumn("Ngay_in", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNgay_in)
            Me.columnTu_ngay = New System.Data.DataColumn("Tu_ngay", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTu_ngay)
            Me.columnDen_ngay = New System.Data.DataColumn("Den_ngay", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDen_ngay)
            Me.columnLogo_image = New System.Data.DataColumn("Logo_image", GetType(Byte()), Nothing, System.Data.MappingType.Element)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspRpt_CompanyInfoRow() As spRpt_CompanyInfoRow
            Return CType(Me.NewRow,spRpt_CompanyInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New spRpt_CompanyInfoRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(spRpt_CompanyInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spRpt_CompanyInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowChanged(Me, _
                        New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spRpt_CompanyInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowChanging(Me, _
                        New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spRpt_CompanyInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowDeleted(Me, _
                        New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spRpt_CompanyInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent spRpt_CompanyInfoRowDeleting(Me, _
                        New spRpt_CompanyInfoRowChangeEvent(CType(e.Row,spRpt_CompanyInfoRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespRpt_CompanyInfoRow(ByVal row As spRpt_CompanyInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsExport = New dsExport()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "spRpt_CompanyInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class spRpt_ExportDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnNgay_chung_tu As System.Data.DataColumn
        
        Private columnSo_chung_tu As System.Data.DataColumn
        
        Private columnNguoi_giao_dich As System.Data.DataColumn
        
        Private columnMa_doi_tuong As System.Data.DataColumn
        
        Private columnTen_doi_tuong As System.Data.DataColumn
        
        Private columnDia_chi_doi_tuong As System.Data.DataColumn
        
        Private columnDien_thoai As System.Data.DataColumn
        
        Private columnNoi_dung As System.Data.DataColumn
        
        Private columnSo_tien As System.Data.DataColumn
        
        Private columnSo_tien_bang_chu As System.Data.DataColumn
        
        Private columnKem_theo As System.Data.DataColumn
        
        Private columnPhu_thu As System.Data.DataColumn
        
        Private columnCon_lai As System.Data.DataColumn
        
        Private columnNo_ky_truoc As System.Data.DataColumn
        
        Private columnTra_ky_nay As System.Data.DataColumn
        
        Private columnSo_du_no As System.Data.DataColumn
        
        Private columnMa_kho As System.Data.DataColumn
        
        Private columnTen_kho As System.Data.DataColumn
        
        Private columnMa_hang As System.Data.DataColumn
        
        Private columnTen_hang As System.Data.DataColumn
        
        Private columnQuy_cach As System.Data.DataColumn
        
        Private columnMa_DVT As System.Data.DataColumn
        
        Private columnTen_DVT As System.Data.DataColumn
        
        Private columnSo_luong As System.Data.DataColumn
        
        Private columnDon_gia As System.Data.DataColumn
        
        Private columnThanh_tien As System.Data.DataColumn
        
        Private columnGhi_chu As System.Data.DataColumn
        
        Private columnTong_cong As System.Data.DataColumn
        
        Private columnNhan_vien As System.Data.DataColumn
        
        Private columnSo_tien_ngoai_te As System.Data.DataColumn
        
        Private columnThue_suat As System.Data.DataColumn
        
        Private columnTien_thue As System.Data.DataColumn
        
        Private columnTien_thue_ngoai_te As System.Data.DataColumn
        
        Private columnTien_coc As System.Data.DataColumn
        
        Private columnKhong_in_no_cu As System.Data.DataColumn
        
        Private columnDia_chi_kho As System.Data.DataColumn
        
        Private columnDien_thoai_kho As System.Data.DataColumn
        
        Private columnFax_kho As System.Data.DataColumn
        
        Private columnEmail_kho As System.Data.DataColumn
        
        Private columnWebsite_kho As System.Data.DataColumn
        
        Private columnDia_chi_giao_hang As System.Data.DataColumn
        
        Private columnty_le_CK As System.Data.DataColumn
        
        Private columnTien_CK As System.Data.DataColumn
        
        Private columnChiet_khau As System.Data.DataColumn
        
        Private columnXe_VC As System.Data.DataColumn
        
        Private columnMa_DVT2 As System.Data.DataColumn
        
        Private columnTen_DVT2 As System.Data.DataColumn
        
        Private columnSo_luong2 As System.Data.DataColumn
        
        Private columnsoKG As System.Data.DataColumn
        
        Private columnDien_thoai_NV As System.Data.DataColumn
        
        Private columnSo_cuon As System.Data.DataColumn
        
        Private columntrong_luong As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spRpt_Export"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ngay_chung_tuColumn() As System.Data.DataColumn
            Get
                Return Me.columnNgay_chung_tu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_chung_tuColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_chung_tu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nguoi_giao_dichColumn() As System.Data.DataColumn
            Get
                Return Me.columnNguoi_giao_dich
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_doi_tuongColumn() As System.Data.DataColumn
            Get
                Return Me.columnMa_doi_tuong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_doi_tuongColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_doi_tuong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chi_doi_tuongColumn() As System.Data.DataColumn
            Get
                Return Me.columnDia_chi_doi_tuong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoaiColumn() As System.Data.DataColumn
            Get
                Return Me.columnDien_thoai
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Noi_dungColumn() As System.Data.DataColumn
            Get
                Return Me.columnNoi_dung
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tienColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_tien
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tien_bang_chuColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_tien_bang_chu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Kem_theoColumn() As System.Data.DataColumn
            Get
                Return Me.columnKem_theo
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Phu_thuColumn() As System.Data.DataColumn
            Get
                Return Me.columnPhu_thu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Con_laiColumn() As System.Data.DataColumn
            Get
                Return Me.columnCon_lai
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property No_ky_truocColumn() As System.Data.DataColumn
            Get
                Return Me.columnNo_ky_truoc
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tra_ky_nayColumn() As System.Data.DataColumn
            Get
                Return Me.columnTra_ky_nay
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_du_noColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_du_no
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnMa_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_hangColumn() As System.Data.DataColumn
            Get
                Return Me.columnMa_hang
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_hangColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_hang
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quy_cachColumn() As System.Data.DataColumn
            Get
                Return Me.columnQuy_cach
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_DVTColumn() As System.Data.DataColumn
            Get
                Return Me.columnMa_DVT
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_DVTColumn() As System.Data.DataColumn
            Get
                Return Me.columnTen_DVT
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_luongColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_luong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Don_giaColumn() As System.Data.DataColumn
            Get
                Return Me.columnDon_gia
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Thanh_tienColumn() As System.Data.DataColumn
            Get
                Return Me.columnThanh_tien
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ghi_chuColumn() As System.Data.DataColumn
            Get
                Return Me.columnGhi_chu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tong_congColumn() As System.Data.DataColumn
            Get
                Return Me.columnTong_cong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nhan_vienColumn() As System.Data.DataColumn
            Get
                Return Me.columnNhan_vien
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tien_ngoai_teColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_tien_ngoai_te
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Thue_suatColumn() As System.Data.DataColumn
            Get
                Return Me.columnThue_suat
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_thueColumn() As System.Data.DataColumn
            Get
                Return Me.columnTien_thue
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_thue_ngoai_teColumn() As System.Data.DataColumn
            Get
                Return Me.columnTien_thue_ngoai_te
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_cocColumn() As System.Data.DataColumn
            Get
                Return Me.columnTien_coc
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Khong_in_no_cuColumn() As System.Data.DataColumn
            Get
                Return Me.columnKhong_in_no_cu
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chi_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnDia_chi_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoai_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnDien_thoai_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnFax_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Email_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnEmail_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Website_khoColumn() As System.Data.DataColumn
            Get
                Return Me.columnWebsite_kho
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chi_giao_hangColumn() As System.Data.DataColumn
            Get
                Return Me.columnDia_chi_giao_hang
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ty_le_CKColumn() As System.Data.DataColumn
            Get
                Return Me.columnty_le_CK
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_CKColumn() As System.Data.DataColumn
            Get
                Return Me.columnTien_CK
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Chiet_khauColumn() As System.Data.DataColumn
            Get
                Return Me.columnChiet_khau
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Xe_VCColumn() As System.Data.DataColumn
            Get
                Return Me.columnXe_VC
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_DVT2Column() As System.Data.DataColumn
            Get
                Return Me.columnMa_DVT2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_DVT2Column() As System.Data.DataColumn
            Get
                Return Me.columnTen_DVT2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_luong2Column() As System.Data.DataColumn
            Get
                Return Me.columnSo_luong2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property soKGColumn() As System.Data.DataColumn
            Get
                Return Me.columnsoKG
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoai_NVColumn() As System.Data.DataColumn
            Get
                Return Me.columnDien_thoai_NV
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_cuonColumn() As System.Data.DataColumn
            Get
                Return Me.columnSo_cuon
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property trong_luongColumn() As System.Data.DataColumn
            Get
                Return Me.columntrong_luong
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As spRpt_ExportRow
            Get
                Return CType(Me.Rows(index),spRpt_ExportRow)
            End Get
        End Property
        
        Public Event spRpt_ExportRowChanging As spRpt_ExportRowChangeEventHandler
        
        Public Event spRpt_ExportRowChanged As spRpt_ExportRowChangeEventHandler
        
        Public Event spRpt_ExportRowDeleting As spRpt_ExportRowChangeEventHandler
        
        Public Event spRpt_ExportRowDeleted As spRpt_ExportRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspRpt_ExportRow(ByVal row As spRpt_ExportRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddspRpt_ExportRow( _
                    ByVal Ngay_chung_tu As Date,  _
                    ByVal So_chung_tu As String,  _
                    ByVal Nguoi_giao_dich As String,  _
                    ByVal Ma_doi_tuong As String,  _
                    ByVal Ten_doi_tuong As String,  _
                    ByVal Dia_chi_doi_tuong As String,  _
                    ByVal Dien_thoai As String,  _
                    ByVal Noi_dung As String,  _
                    ByVal So_tien As Decimal,  _
                    ByVal So_tien_bang_chu As String,  _
                    ByVal Kem_theo As String,  _
                    ByVal Phu_thu As Decimal,  _
                    ByVal Con_lai As Decimal,  _
                    ByVal No_ky_truoc As Decimal,  _
                    ByVal Tra_ky_nay As Decimal,  _
                    ByVal So_du_no As Decimal,  _
                    ByVal Ma_kho As String,  _
                    ByVal Ten_kho As String,  _
                    ByVal Ma_hang As String,  _
                    ByVal Ten_hang As String,  _
                    ByVal Quy_cach As String,  _
                    ByVal Ma_DVT As String,  _
                    ByVal Ten_DVT As String,  _
                    ByVal So_luong As Decimal,  _
                    ByVal Don_gia As Decimal,  _
                    ByVal Thanh_tien As Decimal,  _
                    ByVal Ghi_chu As String,  _
                    ByVal Tong_cong As Decimal,  _
                    ByVal Nhan_vien As String,  _
                    ByVal So_tien_ngoai_te As Integer,  _
                    ByVal Thue_suat As Integer,  _
                    ByVal Tien_thue As Integer,  _
                    ByVal Tien_thue_ngoai_te As Integer,  _
                    ByVal Tien_coc As Decimal,  _
                    ByVal Khong_in_no_cu As Boolean,  _
                    ByVal Dia_chi_kho As String,  _
                    ByVal Dien_thoai_kho As String,  _
                    ByVal Fax_kho As String,  _
                    ByVal Email_kho As String,  _
                    ByVal Website_kho As String,  _
                    ByVal Dia_chi_giao_hang As String,  _
                    ByVal ty_le_CK As Decimal,  _
                    ByVal Tien_CK As Decimal,  _
                    ByVal Chiet_khau As Decimal,  _
                    ByVal Xe_VC As String,  _
                    ByVal Ma_DVT2 As String,  _
                    ByVal Ten_DVT2 As String,  _
                    ByVal So_luong2 As Decimal,  _
                    ByVal soKG As Decimal,  _
                    ByVal Dien_thoai_NV As String,  _
                    ByVal So_cuon As String,  _
                    ByVal trong_luong As Decimal) As spRpt_ExportRow
            Dim rowspRpt_ExportRow As spRpt_ExportRow = CType(Me.NewRow,spRpt_ExportRow)
            Dim columnValuesArray() As Object = New Object() {Ngay_chung_tu, So_chung_tu, Nguoi_giao_dich, Ma_doi_tuong, Ten_doi_tuong, Dia_chi_doi_tuong, Dien_thoai, Noi_dung, So_tien, So_tien_bang_chu, Kem_theo, Phu_thu, Con_lai, No_ky_truoc, Tra_ky_nay, So_du_no, Ma_kho, Ten_kho, Ma_hang, Ten_hang, Quy_cach, Ma_DVT, Ten_DVT, So_luong, Don_gia, Thanh_tien, Ghi_chu, Tong_cong, Nhan_vien, So_tien_ngoai_te, Thue_suat, Tien_thue, Tien_thue_ngoai_te, Tien_coc, Khong_in_no_cu, Dia_chi_kho, Dien_thoai_kho, Fax_kho, Email_kho, Website_kho, Dia_chi_giao_hang, ty_le_CK, Tien_CK, Chiet_khau, Xe_VC, Ma_DVT2, Ten_DVT2, So_luong2, soKG, Dien_thoai_NV, So_cuon, trong_luong}
            rowspRpt_ExportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowspRpt_ExportRow)
            Return rowspRpt_ExportRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As spRpt_ExportDataTable = CType(MyBase.Clone,spRpt_ExportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New spRpt_ExportDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNgay_chung_tu = MyBase.Columns("Ngay_chung_tu")
            Me.columnSo_chung_tu = MyBase.Columns("So_chung_tu")
            Me.columnNguoi_giao_dich = MyBase.Columns("Nguoi_giao_dich")
            Me.columnMa_doi_tuong = MyBase.Columns("Ma_doi_tuong")
            Me.columnTen_doi_tuong = MyBase.Columns("Ten_doi_tuong")
            Me.columnDia_chi_doi_tuong = MyBase.Columns("Dia_chi_doi_tuong")
            Me.columnDien_thoai = MyBase.Columns("Dien_thoai")
            Me.columnNoi_dung = MyBase.Columns("Noi_dung")
            Me.columnSo_tien = MyBase.Columns("So_tien")
            Me.columnSo_tien_bang_chu = MyBase.Columns("So_tien_bang_chu")
            Me.columnKem_theo = MyBase.Columns("Kem_theo")
            Me.columnPhu_thu = MyBase.Columns("Phu_thu")
            Me.columnCon_lai = MyBase.Columns("Con_lai")
            Me.columnNo_ky_truoc = MyBase.Columns("No_ky_truoc")
            Me.columnTra_ky_nay = MyBase.Columns("Tra_ky_nay")
            Me.columnSo_du_no = MyBase.Columns("So_du_no")
            Me.columnMa_kho = MyBase.Columns("Ma_kho")
            Me.columnTen_kho = MyBase.Columns("Ten_kho")
            Me.columnMa_hang = MyBase.Columns("Ma_hang")
            Me.columnTen_hang = MyBase.Columns("Ten_hang")
            Me.columnQuy_cach = MyBase.Columns("Quy_cach")
            Me.columnMa_DVT = MyBase.Columns("Ma_DVT")
            Me.columnTen_DVT = MyBase.Columns("Ten_DVT")
            Me.columnSo_luong = MyBase.Columns("So_luong")
            Me.columnDon_gia = MyBase.Columns("Don_gia")
            Me.columnThanh_tien = MyBase.Columns("Thanh_tien")
            Me.columnGhi_chu = MyBase.Columns("Ghi_chu")
            Me.columnTong_cong = MyBase.Columns("Tong_cong")
            Me.columnNhan_vien = MyBase.Columns("Nhan_vien")
            Me.columnSo_tien_ngoai_te = MyBase.Columns("So_tien_ngoai_te")
            Me.columnThue_suat = MyBase.Columns("Thue_suat")
            Me.columnTien_thue = MyBase.Columns("Tien_thue")
            Me.columnTien_thue_ngoai_te = MyBase.Columns("Tien_thue_ngoai_te")
            Me.columnTien_coc = MyBase.Columns("Tien_coc")
            Me.columnKhong_in_no_cu = MyBase.Columns("Khong_in_no_cu")
            Me.columnDia_chi_kho = MyBase.Columns("Dia_chi_kho")
            Me.columnDien_thoai_kho = MyBase.Columns("Dien_thoai_kho")
            Me.columnFax_kho = MyBase.Columns("Fax_kho")
            Me.columnEmail_kho = MyBase.Columns("Email_kho")
            Me.columnWebsite_kho = MyBase.Columns("Website_kho")
            Me.columnDia_chi_giao_hang = MyBase.Columns("Dia_chi_giao_hang")
            Me.columnty_le_CK = MyBase.Columns("ty_le_CK")
            Me.columnTien_CK = MyBase.Columns("Tien_CK")
            Me.columnChiet_khau = MyBase.Columns("Chiet_khau")
            Me.columnXe_VC = MyBase.Columns("Xe_VC")
            Me.columnMa_DVT2 = MyBase.Columns("Ma_DVT2")
            Me.columnTen_DVT2 = MyBase.Columns("Ten_DVT2")
            Me.columnSo_luong2 = MyBase.Columns("So_luong2")
            Me.columnsoKG = MyBase.Columns("soKG")
            Me.columnDien_thoai_NV = MyBase.Columns("Dien_thoai_NV")
            Me.columnSo_cuon = MyBase.Columns("So_cuon")
            Me.columntrong_luong = MyBase.Columns("trong_luong")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNgay_chung_tu = New System.Data.DataColumn("Ngay_chung_tu", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNgay_chung_tu)
            Me.columnSo_chung_tu = New System.Data.DataColumn("So_chung_tu", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_chung_tu)
            Me.columnNguoi_giao_dich = New System.Data.DataColumn("Nguoi_giao_dich", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNguoi_giao_dich)
            Me.columnMa_doi_tuong = New System.Data.DataColumn("Ma_doi_tuong", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_doi_tuong)
            Me.columnTen_doi_tuong = New System.Data.DataColumn("Ten_doi_tuong", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_doi_tuong)
            Me.columnDia_chi_doi_tuong = New System.Data.DataColumn("Dia_chi_doi_tuong", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi_doi_tuong)
            Me.columnDien_thoai = New System.Data.DataColumn("Dien_thoai", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai)
            Me.columnNoi_dung = New System.Data.DataColumn("Noi_dung", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoi_dung)
            Me.columnSo_tien = New System.Data.DataColumn("So_tien", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien)
            Me.columnSo_tien_bang_chu = New System.Data.DataColumn("So_tien_bang_chu", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien_bang_chu)
            Me.columnKem_theo = New System.Data.DataColumn("Kem_theo", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKem_theo)
            Me.columnPhu_thu = New System.Data.DataColumn("Phu_thu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhu_thu)
            Me.columnCon_lai = New System.Data.DataColumn("Con_lai", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCon_lai)
            Me.columnNo_ky_truoc = New System.Data.DataColumn("No_ky_truoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNo_ky_truoc)
            Me.columnTra_ky_nay = New System.Data.DataColumn("Tra_ky_nay", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTra_ky_nay)
            Me.columnSo_du_no = New System.Data.DataColumn("So_du_no", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_du_no)
            Me.columnMa_kho = New System.Data.DataColumn("Ma_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_kho)
            Me.columnTen_kho = New System.Data.DataColumn("Ten_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_kho)
            Me.columnMa_hang = New System.Data.DataColumn("Ma_hang", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_hang)
            Me.columnTen_hang = New System.Data.DataColumn("Ten_hang", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_hang)
            Me.columnQuy_cach = New System.Data.DataColumn("Quy_cach", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuy_cach)
            Me.columnMa_DVT = New System.Data.DataColumn("Ma_DVT", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_DVT)
            Me.columnTen_DVT = New System.Data.DataColumn("Ten_DVT", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_DVT)
            Me.columnSo_luong = New System.Data.DataColumn("So_luong", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_luong)
            Me.columnDon_gia = New System.Data.DataColumn("Don_gia", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDon_gia)
            Me.columnThanh_tien = New System.Data.DataColumn("Thanh_tien", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThanh_tien)
            Me.columnGhi_chu = New System.Data.DataColumn("Ghi_chu", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGhi_chu)
            Me.columnTong_cong = New System.Data.DataColumn("Tong_cong", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTong_cong)
            Me.columnNhan_vien = New System.Data.DataColumn("Nhan_vien", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNhan_vien)
            Me.columnSo_tien_ngoai_te = New System.Data.DataColumn("So_tien_ngoai_te", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien_ngoai_te)
            Me.columnThue_suat = New System.Data.DataColumn("Thue_suat", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThue_suat)
            Me.columnTien_thue = New System.Data.DataColumn("Tien_thue", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_thue)
            Me.columnTien_thue_ngoai_te = New System.Data.DataColumn("Tien_thue_ngoai_te", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_thue_ngoai_te)
            Me.columnTien_coc = New System.Data.DataColumn("Tien_coc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_coc)
            Me.columnKhong_in_no_cu = New System.Data.DataColumn("Khong_in_no_cu", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKhong_in_no_cu)
            Me.columnDia_chi_kho = New System.Data.DataColumn("Dia_chi_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi_kho)
            Me.columnDien_thoai_kho = New System.Data.DataColumn("Dien_thoai_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai_kho)
            Me.columnFax_kho = New System.Data.DataColumn("Fax_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax_kho)
            Me.columnEmail_kho = New System.Data.DataColumn("Email_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail_kho)
            Me.columnWebsite_kho = New System.Data.DataColumn("Website_kho", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite_kho)
            Me.columnDia_chi_giao_hang = New System.Data.DataColumn("Dia_chi_giao_hang", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi_giao_hang)
            Me.columnty_le_CK = New System.Data.DataColumn("ty_le_CK", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnty_le_CK)
            Me.columnTien_CK = New System.Data.DataColumn("Tien_CK", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_CK)
            Me.columnChiet_khau = New System.Data.DataColumn("Chiet_khau", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChiet_khau)
            Me.columnXe_VC = New System.Data.DataColumn("Xe_VC", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXe_VC)
            Me.columnMa_DVT2 = New System.Data.DataColumn("Ma_DVT2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_DVT2)
            Me.columnTen_DVT2 = New System.Data.DataColumn("Ten_DVT2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_DVT2)
            Me.columnSo_luong2 = New System.Data.DataColumn("So_luong2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_luong2)
            Me.columnsoKG = New System.Data.DataColumn("soKG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoKG)
            Me.columnDien_thoai_NV = New System.Data.DataColumn("Dien_thoai_NV", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai_NV)
            Me.columnSo_cuon = New System.Data.DataColumn("So_cuon", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_cuon)
            Me.columntrong_luong = New System.Data.DataColumn("trong_luong", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntrong_luong)
            Me.columnSo_chung_tu.ReadOnly = true
            Me.columnSo_chung_tu.MaxLength = 121
            Me.columnNguoi_giao_dich.MaxLength = 100
            Me.columnMa_doi_tuong.AllowDBNull = false
            Me.columnMa_doi_tuong.MaxLength = 15
            Me.columnTen_doi_tuong.MaxLength = 200
            Me.columnDia_chi_doi_tuong.MaxLength = 200
            Me.columnDien_thoai.MaxLength = 50
            Me.columnNoi_dung.MaxLength = 100
            Me.columnSo_tien.ReadOnly = true
            Me.columnSo_tien_bang_chu.ReadOnly = true
            Me.columnSo_tien_bang_chu.MaxLength = 4000
            Me.columnKem_theo.MaxLength = 100
            Me.columnCon_lai.ReadOnly = true
            Me.columnNo_ky_truoc.ReadOnly = true
            Me.columnTra_ky_nay.ReadOnly = true
            Me.columnSo_du_no.ReadOnly = true
            Me.columnMa_kho.MaxLength = 15
            Me.columnTen_kho.MaxLength = 100
            Me.columnMa_hang.MaxLength = 50
            Me.columnTen_hang.MaxLength = 100
            Me.columnQuy_cach.MaxLength = 100
            Me.columnMa_DVT.MaxLength = 15
            Me.columnTen_DVT.MaxLength = 50
            Me.columnGhi_chu.MaxLength = 50
            Me.columnTong_cong.ReadOnly = true
            Me.columnNhan_vien.MaxLength = 100
            Me.columnSo_tien_ngoai_te.ReadOnly = true
            Me.columnThue_suat.ReadOnly = true
            Me.columnTien_thue.ReadOnly = true
            Me.columnTien_thue_ngoai_te.ReadOnly = true
            Me.columnTien_coc.ReadOnly = true
            Me.columnDia_chi_kho.MaxLength = 100
            Me.columnDien_thoai_kho.MaxLength = 100
            Me.columnFax_kho.MaxLength = 100
            Me.columnEmail_kho.MaxLength = 100
            Me.columnWebsite_kho.MaxLength = 100
            Me.columnDia_chi_giao_hang.MaxLength = 100
            Me.columnXe_VC.MaxLength = 100
            Me.columnMa_DVT2.MaxLength = 15
            Me.columnTen_DVT2.ReadOnly = true
            Me.columnTen_DVT2.MaxLength = 50
            Me.columnsoKG.ReadOnly = true
            Me.columnDien_thoai_NV.MaxLength = 50
            Me.columnSo_cuon.MaxLength = 50
            Me.columntrong_luong.ReadOnly = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspRpt_ExportRow() As spRpt_ExportRow
            Return CType(Me.NewRow,spRpt_ExportRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New spRpt_ExportRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(spRpt_ExportRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spRpt_ExportRowChangedEvent) Is Nothing) Then
                RaiseEvent spRpt_ExportRowChanged(Me, New spRpt_ExportRowChangeEvent(CType(e.Row,spRpt_ExportRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spRpt_ExportRowChangingEvent) Is Nothing) Then
                RaiseEvent spRpt_ExportRowChanging(Me, New spRpt_ExportRowChangeEvent(CType(e.Row,spRpt_ExportRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spRpt_ExportRowDeletedEvent) Is Nothing) Then
                RaiseEvent spRpt_ExportRowDeleted(Me, New spRpt_ExportRowChangeEvent(CType(e.Row,spRpt_ExportRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spRpt_ExportRowDeletingEvent) Is Nothing) Then
                RaiseEvent spRpt_ExportRowDeleting(Me, New spRpt_ExportRowChangeEvent(CType(e.Row,spRpt_ExportRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespRpt_ExportRow(ByVal row As spRpt_ExportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsExport = New dsExport()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "spRpt_ExportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_CompanyInfoRow
        Inherits System.Data.DataRow
        
        Private tablespRpt_CompanyInfo As spRpt_CompanyInfoDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespRpt_CompanyInfo = CType(Me.Table,spRpt_CompanyInfoDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_cong_ty() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_cong_ty' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_don_vi_chu_quan() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_don_vi_chu_quan' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_giam_doc() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_giam_doc' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_ke_toan_truong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_ke_toan_truong' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_lap_bieu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_lap_bieu' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quan_huyen() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Quan_huyen' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tinh_thanh() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tinh_thanh' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_co_quan_thue() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_co_quan_thue' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dia_chi' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dien_thoai' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.EmailColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Email' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.EmailColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.FaxColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Fax' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.FaxColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WebSite() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.WebSiteColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'WebSite' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.WebSiteColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_thu_quy() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_thu_quy' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_thu_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_thu_kho' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.LogoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Logo' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.LogoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_so_thue() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ma_so_thue' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ngay_in() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ngay_in' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tu_ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tu_ngay' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Den_ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Den_ngay' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo_image() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn),Byte())
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Logo_image' in table 'spRpt_CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_cong_tyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_cong_tyNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_cong_tyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_don_vi_chu_quanNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_don_vi_chu_quanNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_don_vi_chu_quanColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_giam_docNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_giam_docNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_giam_docColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_ke_toan_truongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_ke_toan_truongNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_ke_toan_truongColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_lap_bieuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_lap_bieuNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_lap_bieuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuan_huyenNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Quan_huyenColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuan_huyenNull()
            Me(Me.tablespRpt_CompanyInfo.Quan_huyenColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTinh_thanhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTinh_thanhNull()
            Me(Me.tablespRpt_CompanyInfo.Tinh_thanhColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_co_quan_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_co_quan_thueNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_co_quan_thueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Dia_chiColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chiNull()
            Me(Me.tablespRpt_CompanyInfo.Dia_chiColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoaiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoaiNull()
            Me(Me.tablespRpt_CompanyInfo.Dien_thoaiColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.EmailColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablespRpt_CompanyInfo.EmailColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.FaxColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNull()
            Me(Me.tablespRpt_CompanyInfo.FaxColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebSiteNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.WebSiteColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebSiteNull()
            Me(Me.tablespRpt_CompanyInfo.WebSiteColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_thu_quyNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_thu_quyNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_thu_quyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_thu_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_thu_khoNull()
            Me(Me.tablespRpt_CompanyInfo.Ten_thu_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.LogoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogoNull()
            Me(Me.tablespRpt_CompanyInfo.LogoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_so_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_so_thueNull()
            Me(Me.tablespRpt_CompanyInfo.Ma_so_thueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNgay_inNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Ngay_inColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNgay_inNull()
            Me(Me.tablespRpt_CompanyInfo.Ngay_inColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTu_ngayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Tu_ngayColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTu_ngayNull()
            Me(Me.tablespRpt_CompanyInfo.Tu_ngayColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDen_ngayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Den_ngayColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDen_ngayNull()
            Me(Me.tablespRpt_CompanyInfo.Den_ngayColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogo_imageNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Logo_imageColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogo_imageNull()
            Me(Me.tablespRpt_CompanyInfo.Logo_imageColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ExportRow
        Inherits System.Data.DataRow
        
        Private tablespRpt_Export As spRpt_ExportDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespRpt_Export = CType(Me.Table,spRpt_ExportDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ngay_chung_tu() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ngay_chung_tuColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ngay_chung_tu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ngay_chung_tuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_chung_tu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_chung_tuColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_chung_tu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_chung_tuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nguoi_giao_dich() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Nguoi_giao_dichColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Nguoi_giao_dich' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Nguoi_giao_dichColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_doi_tuong() As String
            Get
                Return CType(Me(Me.tablespRpt_Export.Ma_doi_tuongColumn),String)
            End Get
            Set
                Me(Me.tablespRpt_Export.Ma_doi_tuongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ten_doi_tuongColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_doi_tuong' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ten_doi_tuongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dia_chi_doi_tuongColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dia_chi_doi_tuong' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dia_chi_doi_tuongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dien_thoaiColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dien_thoai' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dien_thoaiColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Noi_dung() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Noi_dungColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Noi_dung' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Noi_dungColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_tienColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_tien' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_tienColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien_bang_chu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_tien_bang_chuColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_tien_bang_chu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_tien_bang_chuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kem_theo() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Kem_theoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Kem_theo' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Kem_theoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Phu_thu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Phu_thuColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Phu_thu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Phu_thuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Con_lai() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Con_laiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Con_lai' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Con_laiColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property No_ky_truoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.No_ky_truocColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'No_ky_truoc' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.No_ky_truocColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tra_ky_nay() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tra_ky_nayColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tra_ky_nay' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tra_ky_nayColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_du_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_du_noColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_du_no' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_du_noColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ma_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ma_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ma_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ten_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ten_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_hang() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ma_hangColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ma_hang' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ma_hangColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_hang() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ten_hangColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_hang' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ten_hangColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quy_cach() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Quy_cachColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Quy_cach' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Quy_cachColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_DVT() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ma_DVTColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ma_DVT' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ma_DVTColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_DVT() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ten_DVTColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_DVT' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ten_DVTColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_luong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_luongColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_luong' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_luongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Don_gia() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Don_giaColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Don_gia' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Don_giaColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thanh_tien() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Thanh_tienColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Thanh_tien' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Thanh_tienColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ghi_chu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ghi_chuColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ghi_chu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ghi_chuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tong_cong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tong_congColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tong_cong' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tong_congColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nhan_vien() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Nhan_vienColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Nhan_vien' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Nhan_vienColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien_ngoai_te() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_tien_ngoai_teColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_tien_ngoai_te' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_tien_ngoai_teColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thue_suat() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Thue_suatColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Thue_suat' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Thue_suatColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_thue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tien_thueColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tien_thue' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tien_thueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_thue_ngoai_te() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tien_thue_ngoai_teColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tien_thue_ngoai_te' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tien_thue_ngoai_teColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_coc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tien_cocColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tien_coc' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tien_cocColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Khong_in_no_cu() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Khong_in_no_cuColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Khong_in_no_cu' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Khong_in_no_cuColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dia_chi_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dia_chi_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dia_chi_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dien_thoai_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dien_thoai_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dien_thoai_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Fax_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Fax_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Fax_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Email_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Email_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Email_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Website_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Website_khoColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Website_kho' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Website_khoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi_giao_hang() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dia_chi_giao_hangColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dia_chi_giao_hang' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dia_chi_giao_hangColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ty_le_CK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.ty_le_CKColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ty_le_CK' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.ty_le_CKColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_CK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Tien_CKColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tien_CK' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Tien_CKColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Chiet_khau() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Chiet_khauColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Chiet_khau' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Chiet_khauColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Xe_VC() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Xe_VCColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Xe_VC' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Xe_VCColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_DVT2() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ma_DVT2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ma_DVT2' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ma_DVT2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_DVT2() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Ten_DVT2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Ten_DVT2' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Ten_DVT2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_luong2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_luong2Column),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_luong2' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_luong2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soKG() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.soKGColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'soKG' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.soKGColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai_NV() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.Dien_thoai_NVColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Dien_thoai_NV' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.Dien_thoai_NVColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_cuon() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.So_cuonColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'So_cuon' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.So_cuonColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property trong_luong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Export.trong_luongColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'trong_luong' in table 'spRpt_Export' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Export.trong_luongColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNgay_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ngay_chung_tuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNgay_chung_tuNull()
            Me(Me.tablespRpt_Export.Ngay_chung_tuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_chung_tuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_chung_tuNull()
            Me(Me.tablespRpt_Export.So_chung_tuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNguoi_giao_dichNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Nguoi_giao_dichColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNguoi_giao_dichNull()
            Me(Me.tablespRpt_Export.Nguoi_giao_dichColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ten_doi_tuongColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_doi_tuongNull()
            Me(Me.tablespRpt_Export.Ten_doi_tuongColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chi_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dia_chi_doi_tuongColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chi_doi_tuongNull()
            Me(Me.tablespRpt_Export.Dia_chi_doi_tuongColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoaiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dien_thoaiColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoaiNull()
            Me(Me.tablespRpt_Export.Dien_thoaiColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoi_dungNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Noi_dungColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoi_dungNull()
            Me(Me.tablespRpt_Export.Noi_dungColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tienNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_tienColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tienNull()
            Me(Me.tablespRpt_Export.So_tienColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tien_bang_chuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_tien_bang_chuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tien_bang_chuNull()
            Me(Me.tablespRpt_Export.So_tien_bang_chuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKem_theoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Kem_theoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKem_theoNull()
            Me(Me.tablespRpt_Export.Kem_theoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhu_thuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Phu_thuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhu_thuNull()
            Me(Me.tablespRpt_Export.Phu_thuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCon_laiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Con_laiColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCon_laiNull()
            Me(Me.tablespRpt_Export.Con_laiColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNo_ky_truocNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.No_ky_truocColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNo_ky_truocNull()
            Me(Me.tablespRpt_Export.No_ky_truocColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTra_ky_nayNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tra_ky_nayColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTra_ky_nayNull()
            Me(Me.tablespRpt_Export.Tra_ky_nayColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_du_noNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_du_noColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_du_noNull()
            Me(Me.tablespRpt_Export.So_du_noColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ma_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_khoNull()
            Me(Me.tablespRpt_Export.Ma_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ten_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_khoNull()
            Me(Me.tablespRpt_Export.Ten_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_hangNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ma_hangColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_hangNull()
            Me(Me.tablespRpt_Export.Ma_hangColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_hangNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ten_hangColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_hangNull()
            Me(Me.tablespRpt_Export.Ten_hangColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuy_cachNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Quy_cachColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuy_cachNull()
            Me(Me.tablespRpt_Export.Quy_cachColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_DVTNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ma_DVTColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_DVTNull()
            Me(Me.tablespRpt_Export.Ma_DVTColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_DVTNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ten_DVTColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_DVTNull()
            Me(Me.tablespRpt_Export.Ten_DVTColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_luongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_luongColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_luongNull()
            Me(Me.tablespRpt_Export.So_luongColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDon_giaNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Don_giaColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDon_giaNull()
            Me(Me.tablespRpt_Export.Don_giaColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThanh_tienNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Thanh_tienColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThanh_tienNull()
            Me(Me.tablespRpt_Export.Thanh_tienColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGhi_chuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ghi_chuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGhi_chuNull()
            Me(Me.tablespRpt_Export.Ghi_chuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTong_congNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tong_congColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTong_congNull()
            Me(Me.tablespRpt_Export.Tong_congColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNhan_vienNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Nhan_vienColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNhan_vienNull()
            Me(Me.tablespRpt_Export.Nhan_vienColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tien_ngoai_teNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_tien_ngoai_teColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tien_ngoai_teNull()
            Me(Me.tablespRpt_Export.So_tien_ngoai_teColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThue_suatNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Thue_suatColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThue_suatNull()
            Me(Me.tablespRpt_Export.Thue_suatColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tien_thueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_thueNull()
            Me(Me.tablespRpt_Export.Tien_thueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_thue_ngoai_teNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tien_thue_ngoai_teColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_thue_ngoai_teNull()
            Me(Me.tablespRpt_Export.Tien_thue_ngoai_teColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_cocNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tien_cocColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_cocNull()
            Me(Me.tablespRpt_Export.Tien_cocColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKhong_in_no_cuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Khong_in_no_cuColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKhong_in_no_cuNull()
            Me(Me.tablespRpt_Export.Khong_in_no_cuColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chi_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dia_chi_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chi_khoNull()
            Me(Me.tablespRpt_Export.Dia_chi_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoai_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dien_thoai_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoai_khoNull()
            Me(Me.tablespRpt_Export.Dien_thoai_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Fax_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax_khoNull()
            Me(Me.tablespRpt_Export.Fax_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmail_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Email_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmail_khoNull()
            Me(Me.tablespRpt_Export.Email_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebsite_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Website_khoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebsite_khoNull()
            Me(Me.tablespRpt_Export.Website_khoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chi_giao_hangNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dia_chi_giao_hangColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chi_giao_hangNull()
            Me(Me.tablespRpt_Export.Dia_chi_giao_hangColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isty_le_CKNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.ty_le_CKColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setty_le_CKNull()
            Me(Me.tablespRpt_Export.ty_le_CKColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_CKNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Tien_CKColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_CKNull()
            Me(Me.tablespRpt_Export.Tien_CKColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChiet_khauNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Chiet_khauColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChiet_khauNull()
            Me(Me.tablespRpt_Export.Chiet_khauColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXe_VCNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Xe_VCColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXe_VCNull()
            Me(Me.tablespRpt_Export.Xe_VCColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_DVT2Null() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ma_DVT2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_DVT2Null()
            Me(Me.tablespRpt_Export.Ma_DVT2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_DVT2Null() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Ten_DVT2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_DVT2Null()
            Me(Me.tablespRpt_Export.Ten_DVT2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_luong2Null() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_luong2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_luong2Null()
            Me(Me.tablespRpt_Export.So_luong2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoKGNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.soKGColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoKGNull()
            Me(Me.tablespRpt_Export.soKGColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoai_NVNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.Dien_thoai_NVColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoai_NVNull()
            Me(Me.tablespRpt_Export.Dien_thoai_NVColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_cuonNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.So_cuonColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_cuonNull()
            Me(Me.tablespRpt_Export.So_cuonColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istrong_luongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Export.trong_luongColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settrong_luongNull()
            Me(Me.tablespRpt_Export.trong_luongColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_CompanyInfoRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As spRpt_CompanyInfoRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spRpt_CompanyInfoRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spRpt_CompanyInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ExportRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As spRpt_ExportRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spRpt_ExportRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spRpt_ExportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
