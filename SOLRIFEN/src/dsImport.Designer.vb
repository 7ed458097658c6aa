'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsImport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsImport
    Inherits Global.System.Data.DataSet
    
    Private tablespRpt_CompanyInfo As spRpt_CompanyInfoDataTable
    
    Private tablespRpt_Import As spRpt_ImportDataTable
    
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
            If (Not (ds.Tables("spRpt_Import")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ImportDataTable(ds.Tables("spRpt_Import")))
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
    Public ReadOnly Property spRpt_Import() As spRpt_ImportDataTable
        Get
            Return Me.tablespRpt_Import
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
        Dim cln As dsImport = CType(MyBase.Clone,dsImport)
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
            If (Not (ds.Tables("spRpt_Import")) Is Nothing) Then
                MyBase.Tables.Add(New spRpt_ImportDataTable(ds.Tables("spRpt_Import")))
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
        Me.tablespRpt_Import = CType(MyBase.Tables("spRpt_Import"),spRpt_ImportDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespRpt_Import) Is Nothing) Then
                Me.tablespRpt_Import.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsImport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsImport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablespRpt_CompanyInfo = New spRpt_CompanyInfoDataTable()
        MyBase.Tables.Add(Me.tablespRpt_CompanyInfo)
        Me.tablespRpt_Import = New spRpt_ImportDataTable()
        MyBase.Tables.Add(Me.tablespRpt_Import)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_CompanyInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializespRpt_Import() As Boolean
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
        Dim ds As dsImport = New dsImport()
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
    
    Public Delegate Sub spRpt_ImportRowChangeEventHandler(ByVal sender As Object, ByVal e As spRpt_ImportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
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
        
        Private columnNganh_Nghe_Kinh_Doanh As Global.System.Data.DataColumn
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nganh_Nghe_Kinh_DoanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNganh_Nghe_Kinh_Doanh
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
                    ByVal Logo_image() As Byte,  _
                    ByVal Nganh_Nghe_Kinh_Doanh As String) As spRpt_CompanyInfoRow
            Dim rowspRpt_CompanyInfoRow As spRpt_CompanyInfoRow = CType(Me.NewRow,spRpt_CompanyInfoRow)
            Dim columnValuesArray() As Object = New Object() {Ten_cong_ty, Ten_don_vi_chu_quan, Ten_giam_doc, Ten_ke_toan_truong, Ten_lap_bieu, Quan_huyen, Tinh_thanh, Ten_co_quan_thue, Dia_chi, Dien_thoai, Email, Fax, WebSite, Ten_thu_quy, Ten_thu_kho, Logo, Ma_so_thue, Ngay_in, Tu_ngay, Den_ngay, Logo_image, Nganh_Nghe_Kinh_Doanh}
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
            Me.columnNganh_Nghe_Kinh_Doanh = MyBase.Columns("Nganh_Nghe_Kinh_Doanh")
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
            Me.columnNganh_Nghe_Kinh_Doanh = New Global.System.Data.DataColumn("Nganh_Nghe_Kinh_Doanh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNganh_Nghe_Kinh_Doanh)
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
            Me.columnLogo.MaxLength = 100
            Me.columnMa_so_thue.ReadOnly = true
            Me.columnMa_so_thue.MaxLength = 100
            Me.columnNgay_in.ReadOnly = true
            Me.columnTu_ngay.ReadOnly = true
            Me.columnDen_ngay.ReadOnly = true
            Me.columnLogo_image.ReadOnly = true
            Me.columnNganh_Nghe_Kinh_Doanh.ReadOnly = true
            Me.columnNganh_Nghe_Kinh_Doanh.MaxLength = 500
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
            Dim ds As dsImport = New dsImport()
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class spRpt_ImportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnNgay_chung_tu As Global.System.Data.DataColumn
        
        Private columnSo_chung_tu As Global.System.Data.DataColumn
        
        Private columnNguoi_giao_dich As Global.System.Data.DataColumn
        
        Private columnMa_doi_tuong As Global.System.Data.DataColumn
        
        Private columnTen_doi_tuong As Global.System.Data.DataColumn
        
        Private columnDia_chi_doi_tuong As Global.System.Data.DataColumn
        
        Private columnNoi_dung As Global.System.Data.DataColumn
        
        Private columnSo_tien As Global.System.Data.DataColumn
        
        Private columnSo_tien_bang_chu As Global.System.Data.DataColumn
        
        Private columnKem_theo As Global.System.Data.DataColumn
        
        Private columnSo_tien_ngoai_te As Global.System.Data.DataColumn
        
        Private columnThue_suat As Global.System.Data.DataColumn
        
        Private columnTien_thue As Global.System.Data.DataColumn
        
        Private columnTien_thue_ngoai_te As Global.System.Data.DataColumn
        
        Private columnMa_kho As Global.System.Data.DataColumn
        
        Private columnTen_kho As Global.System.Data.DataColumn
        
        Private columnMa_hang As Global.System.Data.DataColumn
        
        Private columnTen_hang As Global.System.Data.DataColumn
        
        Private columnMa_DVT As Global.System.Data.DataColumn
        
        Private columnTen_DVT As Global.System.Data.DataColumn
        
        Private columnSo_luong As Global.System.Data.DataColumn
        
        Private columnDon_gia As Global.System.Data.DataColumn
        
        Private columnThanh_tien As Global.System.Data.DataColumn
        
        Private columnGhi_chu As Global.System.Data.DataColumn
        
        Private columnTong_cong As Global.System.Data.DataColumn
        
        Private columnNguoi_lap_phieu As Global.System.Data.DataColumn
        
        Private columnDien_thoai As Global.System.Data.DataColumn
        
        Private columnQuy_cach As Global.System.Data.DataColumn
        
        Private columntrong_luong As Global.System.Data.DataColumn
        
        Private columnty_trong As Global.System.Data.DataColumn
        
        Private columnSo_cuon As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "spRpt_Import"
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
        Public ReadOnly Property Ngay_chung_tuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNgay_chung_tu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_chung_tuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_chung_tu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nguoi_giao_dichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNguoi_giao_dich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_doi_tuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMa_doi_tuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_doi_tuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_doi_tuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dia_chi_doi_tuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDia_chi_doi_tuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Noi_dungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoi_dung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_tien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tien_bang_chuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_tien_bang_chu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Kem_theoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKem_theo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_tien_ngoai_teColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_tien_ngoai_te
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Thue_suatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThue_suat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_thueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTien_thue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tien_thue_ngoai_teColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTien_thue_ngoai_te
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_khoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMa_kho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_khoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_kho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_hangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMa_hang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_hangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_hang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ma_DVTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMa_DVT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ten_DVTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTen_DVT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_luongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_luong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Don_giaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDon_gia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Thanh_tienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThanh_tien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ghi_chuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGhi_chu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tong_congColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTong_cong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nguoi_lap_phieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNguoi_lap_phieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dien_thoaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDien_thoai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Quy_cachColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuy_cach
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property trong_luongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntrong_luong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ty_trongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnty_trong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property So_cuonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSo_cuon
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As spRpt_ImportRow
            Get
                Return CType(Me.Rows(index),spRpt_ImportRow)
            End Get
        End Property
        
        Public Event spRpt_ImportRowChanging As spRpt_ImportRowChangeEventHandler
        
        Public Event spRpt_ImportRowChanged As spRpt_ImportRowChangeEventHandler
        
        Public Event spRpt_ImportRowDeleting As spRpt_ImportRowChangeEventHandler
        
        Public Event spRpt_ImportRowDeleted As spRpt_ImportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddspRpt_ImportRow(ByVal row As spRpt_ImportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddspRpt_ImportRow( _
                    ByVal Ngay_chung_tu As Date,  _
                    ByVal So_chung_tu As String,  _
                    ByVal Nguoi_giao_dich As String,  _
                    ByVal Ma_doi_tuong As String,  _
                    ByVal Ten_doi_tuong As String,  _
                    ByVal Dia_chi_doi_tuong As String,  _
                    ByVal Noi_dung As String,  _
                    ByVal So_tien As Decimal,  _
                    ByVal So_tien_bang_chu As String,  _
                    ByVal Kem_theo As String,  _
                    ByVal So_tien_ngoai_te As Decimal,  _
                    ByVal Thue_suat As Short,  _
                    ByVal Tien_thue As Decimal,  _
                    ByVal Tien_thue_ngoai_te As Decimal,  _
                    ByVal Ma_kho As String,  _
                    ByVal Ten_kho As String,  _
                    ByVal Ma_hang As String,  _
                    ByVal Ten_hang As String,  _
                    ByVal Ma_DVT As String,  _
                    ByVal Ten_DVT As String,  _
                    ByVal So_luong As Decimal,  _
                    ByVal Don_gia As Decimal,  _
                    ByVal Thanh_tien As Decimal,  _
                    ByVal Ghi_chu As String,  _
                    ByVal Tong_cong As Decimal,  _
                    ByVal Nguoi_lap_phieu As String,  _
                    ByVal Dien_thoai As String,  _
                    ByVal Quy_cach As String,  _
                    ByVal trong_luong As Decimal,  _
                    ByVal ty_trong As Decimal,  _
                    ByVal So_cuon As String) As spRpt_ImportRow
            Dim rowspRpt_ImportRow As spRpt_ImportRow = CType(Me.NewRow,spRpt_ImportRow)
            Dim columnValuesArray() As Object = New Object() {Ngay_chung_tu, So_chung_tu, Nguoi_giao_dich, Ma_doi_tuong, Ten_doi_tuong, Dia_chi_doi_tuong, Noi_dung, So_tien, So_tien_bang_chu, Kem_theo, So_tien_ngoai_te, Thue_suat, Tien_thue, Tien_thue_ngoai_te, Ma_kho, Ten_kho, Ma_hang, Ten_hang, Ma_DVT, Ten_DVT, So_luong, Don_gia, Thanh_tien, Ghi_chu, Tong_cong, Nguoi_lap_phieu, Dien_thoai, Quy_cach, trong_luong, ty_trong, So_cuon}
            rowspRpt_ImportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowspRpt_ImportRow)
            Return rowspRpt_ImportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As spRpt_ImportDataTable = CType(MyBase.Clone,spRpt_ImportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New spRpt_ImportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNgay_chung_tu = MyBase.Columns("Ngay_chung_tu")
            Me.columnSo_chung_tu = MyBase.Columns("So_chung_tu")
            Me.columnNguoi_giao_dich = MyBase.Columns("Nguoi_giao_dich")
            Me.columnMa_doi_tuong = MyBase.Columns("Ma_doi_tuong")
            Me.columnTen_doi_tuong = MyBase.Columns("Ten_doi_tuong")
            Me.columnDia_chi_doi_tuong = MyBase.Columns("Dia_chi_doi_tuong")
            Me.columnNoi_dung = MyBase.Columns("Noi_dung")
            Me.columnSo_tien = MyBase.Columns("So_tien")
            Me.columnSo_tien_bang_chu = MyBase.Columns("So_tien_bang_chu")
            Me.columnKem_theo = MyBase.Columns("Kem_theo")
            Me.columnSo_tien_ngoai_te = MyBase.Columns("So_tien_ngoai_te")
            Me.columnThue_suat = MyBase.Columns("Thue_suat")
            Me.columnTien_thue = MyBase.Columns("Tien_thue")
            Me.columnTien_thue_ngoai_te = MyBase.Columns("Tien_thue_ngoai_te")
            Me.columnMa_kho = MyBase.Columns("Ma_kho")
            Me.columnTen_kho = MyBase.Columns("Ten_kho")
            Me.columnMa_hang = MyBase.Columns("Ma_hang")
            Me.columnTen_hang = MyBase.Columns("Ten_hang")
            Me.columnMa_DVT = MyBase.Columns("Ma_DVT")
            Me.columnTen_DVT = MyBase.Columns("Ten_DVT")
            Me.columnSo_luong = MyBase.Columns("So_luong")
            Me.columnDon_gia = MyBase.Columns("Don_gia")
            Me.columnThanh_tien = MyBase.Columns("Thanh_tien")
            Me.columnGhi_chu = MyBase.Columns("Ghi_chu")
            Me.columnTong_cong = MyBase.Columns("Tong_cong")
            Me.columnNguoi_lap_phieu = MyBase.Columns("Nguoi_lap_phieu")
            Me.columnDien_thoai = MyBase.Columns("Dien_thoai")
            Me.columnQuy_cach = MyBase.Columns("Quy_cach")
            Me.columntrong_luong = MyBase.Columns("trong_luong")
            Me.columnty_trong = MyBase.Columns("ty_trong")
            Me.columnSo_cuon = MyBase.Columns("So_cuon")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNgay_chung_tu = New Global.System.Data.DataColumn("Ngay_chung_tu", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNgay_chung_tu)
            Me.columnSo_chung_tu = New Global.System.Data.DataColumn("So_chung_tu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_chung_tu)
            Me.columnNguoi_giao_dich = New Global.System.Data.DataColumn("Nguoi_giao_dich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNguoi_giao_dich)
            Me.columnMa_doi_tuong = New Global.System.Data.DataColumn("Ma_doi_tuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_doi_tuong)
            Me.columnTen_doi_tuong = New Global.System.Data.DataColumn("Ten_doi_tuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_doi_tuong)
            Me.columnDia_chi_doi_tuong = New Global.System.Data.DataColumn("Dia_chi_doi_tuong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDia_chi_doi_tuong)
            Me.columnNoi_dung = New Global.System.Data.DataColumn("Noi_dung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoi_dung)
            Me.columnSo_tien = New Global.System.Data.DataColumn("So_tien", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien)
            Me.columnSo_tien_bang_chu = New Global.System.Data.DataColumn("So_tien_bang_chu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien_bang_chu)
            Me.columnKem_theo = New Global.System.Data.DataColumn("Kem_theo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKem_theo)
            Me.columnSo_tien_ngoai_te = New Global.System.Data.DataColumn("So_tien_ngoai_te", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_tien_ngoai_te)
            Me.columnThue_suat = New Global.System.Data.DataColumn("Thue_suat", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThue_suat)
            Me.columnTien_thue = New Global.System.Data.DataColumn("Tien_thue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_thue)
            Me.columnTien_thue_ngoai_te = New Global.System.Data.DataColumn("Tien_thue_ngoai_te", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTien_thue_ngoai_te)
            Me.columnMa_kho = New Global.System.Data.DataColumn("Ma_kho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_kho)
            Me.columnTen_kho = New Global.System.Data.DataColumn("Ten_kho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_kho)
            Me.columnMa_hang = New Global.System.Data.DataColumn("Ma_hang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_hang)
            Me.columnTen_hang = New Global.System.Data.DataColumn("Ten_hang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_hang)
            Me.columnMa_DVT = New Global.System.Data.DataColumn("Ma_DVT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMa_DVT)
            Me.columnTen_DVT = New Global.System.Data.DataColumn("Ten_DVT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTen_DVT)
            Me.columnSo_luong = New Global.System.Data.DataColumn("So_luong", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_luong)
            Me.columnDon_gia = New Global.System.Data.DataColumn("Don_gia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDon_gia)
            Me.columnThanh_tien = New Global.System.Data.DataColumn("Thanh_tien", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThanh_tien)
            Me.columnGhi_chu = New Global.System.Data.DataColumn("Ghi_chu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGhi_chu)
            Me.columnTong_cong = New Global.System.Data.DataColumn("Tong_cong", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTong_cong)
            Me.columnNguoi_lap_phieu = New Global.System.Data.DataColumn("Nguoi_lap_phieu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNguoi_lap_phieu)
            Me.columnDien_thoai = New Global.System.Data.DataColumn("Dien_thoai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDien_thoai)
            Me.columnQuy_cach = New Global.System.Data.DataColumn("Quy_cach", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuy_cach)
            Me.columntrong_luong = New Global.System.Data.DataColumn("trong_luong", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntrong_luong)
            Me.columnty_trong = New Global.System.Data.DataColumn("ty_trong", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnty_trong)
            Me.columnSo_cuon = New Global.System.Data.DataColumn("So_cuon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSo_cuon)
            Me.columnSo_chung_tu.ReadOnly = true
            Me.columnSo_chung_tu.MaxLength = 121
            Me.columnNguoi_giao_dich.MaxLength = 100
            Me.columnMa_doi_tuong.AllowDBNull = false
            Me.columnMa_doi_tuong.MaxLength = 15
            Me.columnTen_doi_tuong.MaxLength = 100
            Me.columnDia_chi_doi_tuong.MaxLength = 150
            Me.columnNoi_dung.MaxLength = 100
            Me.columnSo_tien.ReadOnly = true
            Me.columnSo_tien_bang_chu.ReadOnly = true
            Me.columnSo_tien_bang_chu.MaxLength = 4000
            Me.columnKem_theo.MaxLength = 100
            Me.columnSo_tien_ngoai_te.ReadOnly = true
            Me.columnTien_thue.ReadOnly = true
            Me.columnTien_thue_ngoai_te.ReadOnly = true
            Me.columnMa_kho.AllowDBNull = false
            Me.columnMa_kho.MaxLength = 15
            Me.columnTen_kho.MaxLength = 100
            Me.columnMa_hang.AllowDBNull = false
            Me.columnMa_hang.MaxLength = 50
            Me.columnTen_hang.MaxLength = 100
            Me.columnMa_DVT.MaxLength = 15
            Me.columnTen_DVT.MaxLength = 50
            Me.columnGhi_chu.ReadOnly = true
            Me.columnGhi_chu.MaxLength = 1
            Me.columnTong_cong.ReadOnly = true
            Me.columnNguoi_lap_phieu.ReadOnly = true
            Me.columnNguoi_lap_phieu.MaxLength = 100
            Me.columnDien_thoai.MaxLength = 50
            Me.columnQuy_cach.MaxLength = 100
            Me.columntrong_luong.ReadOnly = true
            Me.columnty_trong.ReadOnly = true
            Me.columnSo_cuon.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewspRpt_ImportRow() As spRpt_ImportRow
            Return CType(Me.NewRow,spRpt_ImportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New spRpt_ImportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(spRpt_ImportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.spRpt_ImportRowChangedEvent) Is Nothing) Then
                RaiseEvent spRpt_ImportRowChanged(Me, New spRpt_ImportRowChangeEvent(CType(e.Row,spRpt_ImportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.spRpt_ImportRowChangingEvent) Is Nothing) Then
                RaiseEvent spRpt_ImportRowChanging(Me, New spRpt_ImportRowChangeEvent(CType(e.Row,spRpt_ImportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.spRpt_ImportRowDeletedEvent) Is Nothing) Then
                RaiseEvent spRpt_ImportRowDeleted(Me, New spRpt_ImportRowChangeEvent(CType(e.Row,spRpt_ImportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.spRpt_ImportRowDeletingEvent) Is Nothing) Then
                RaiseEvent spRpt_ImportRowDeleting(Me, New spRpt_ImportRowChangeEvent(CType(e.Row,spRpt_ImportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovespRpt_ImportRow(ByVal row As spRpt_ImportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsImport = New dsImport()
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
            attribute2.FixedValue = "spRpt_ImportDataTable"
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_don_vi_chu_quan' in table 'spRpt_CompanyInfo' is DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_ke_toan_truong' in table 'spRpt_CompanyInfo' is DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_co_quan_thue' in table 'spRpt_CompanyInfo' is DBNull."& _ 
                            "", e)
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
        Public Property Nganh_Nghe_Kinh_Doanh() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_CompanyInfo.Nganh_Nghe_Kinh_DoanhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nganh_Nghe_Kinh_Doanh' in table 'spRpt_CompanyInfo' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_CompanyInfo.Nganh_Nghe_Kinh_DoanhColumn) = value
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNganh_Nghe_Kinh_DoanhNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_CompanyInfo.Nganh_Nghe_Kinh_DoanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNganh_Nghe_Kinh_DoanhNull()
            Me(Me.tablespRpt_CompanyInfo.Nganh_Nghe_Kinh_DoanhColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class spRpt_ImportRow
        Inherits Global.System.Data.DataRow
        
        Private tablespRpt_Import As spRpt_ImportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablespRpt_Import = CType(Me.Table,spRpt_ImportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ngay_chung_tu() As Date
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ngay_chung_tuColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ngay_chung_tu' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ngay_chung_tuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_chung_tu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_chung_tuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_chung_tu' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_chung_tuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nguoi_giao_dich() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Nguoi_giao_dichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nguoi_giao_dich' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Nguoi_giao_dichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_doi_tuong() As String
            Get
                Return CType(Me(Me.tablespRpt_Import.Ma_doi_tuongColumn),String)
            End Get
            Set
                Me(Me.tablespRpt_Import.Ma_doi_tuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ten_doi_tuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_doi_tuong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ten_doi_tuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dia_chi_doi_tuong() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Dia_chi_doi_tuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dia_chi_doi_tuong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Dia_chi_doi_tuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Noi_dung() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Noi_dungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Noi_dung' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Noi_dungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_tienColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_tien' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_tienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien_bang_chu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_tien_bang_chuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_tien_bang_chu' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_tien_bang_chuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kem_theo() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Kem_theoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kem_theo' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Kem_theoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_tien_ngoai_te() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_tien_ngoai_teColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_tien_ngoai_te' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_tien_ngoai_teColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thue_suat() As Short
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Thue_suatColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Thue_suat' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Thue_suatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_thue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Tien_thueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tien_thue' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Tien_thueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tien_thue_ngoai_te() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Tien_thue_ngoai_teColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tien_thue_ngoai_te' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Tien_thue_ngoai_teColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_kho() As String
            Get
                Return CType(Me(Me.tablespRpt_Import.Ma_khoColumn),String)
            End Get
            Set
                Me(Me.tablespRpt_Import.Ma_khoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_kho() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ten_khoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_kho' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ten_khoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_hang() As String
            Get
                Return CType(Me(Me.tablespRpt_Import.Ma_hangColumn),String)
            End Get
            Set
                Me(Me.tablespRpt_Import.Ma_hangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_hang() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ten_hangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_hang' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ten_hangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ma_DVT() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ma_DVTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ma_DVT' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ma_DVTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ten_DVT() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ten_DVTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ten_DVT' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ten_DVTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_luong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_luongColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_luong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_luongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Don_gia() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Don_giaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Don_gia' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Don_giaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thanh_tien() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Thanh_tienColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Thanh_tien' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Thanh_tienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ghi_chu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Ghi_chuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ghi_chu' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Ghi_chuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tong_cong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Tong_congColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tong_cong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Tong_congColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nguoi_lap_phieu() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Nguoi_lap_phieuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nguoi_lap_phieu' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Nguoi_lap_phieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dien_thoai() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Dien_thoaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dien_thoai' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Dien_thoaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quy_cach() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.Quy_cachColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quy_cach' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.Quy_cachColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property trong_luong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.trong_luongColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'trong_luong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.trong_luongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ty_trong() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.ty_trongColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ty_trong' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.ty_trongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property So_cuon() As String
            Get
                Try 
                    Return CType(Me(Me.tablespRpt_Import.So_cuonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'So_cuon' in table 'spRpt_Import' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablespRpt_Import.So_cuonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNgay_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ngay_chung_tuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNgay_chung_tuNull()
            Me(Me.tablespRpt_Import.Ngay_chung_tuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_chung_tuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_chung_tuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_chung_tuNull()
            Me(Me.tablespRpt_Import.So_chung_tuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNguoi_giao_dichNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Nguoi_giao_dichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNguoi_giao_dichNull()
            Me(Me.tablespRpt_Import.Nguoi_giao_dichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ten_doi_tuongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_doi_tuongNull()
            Me(Me.tablespRpt_Import.Ten_doi_tuongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDia_chi_doi_tuongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Dia_chi_doi_tuongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDia_chi_doi_tuongNull()
            Me(Me.tablespRpt_Import.Dia_chi_doi_tuongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoi_dungNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Noi_dungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoi_dungNull()
            Me(Me.tablespRpt_Import.Noi_dungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tienNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_tienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tienNull()
            Me(Me.tablespRpt_Import.So_tienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tien_bang_chuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_tien_bang_chuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tien_bang_chuNull()
            Me(Me.tablespRpt_Import.So_tien_bang_chuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKem_theoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Kem_theoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKem_theoNull()
            Me(Me.tablespRpt_Import.Kem_theoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_tien_ngoai_teNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_tien_ngoai_teColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_tien_ngoai_teNull()
            Me(Me.tablespRpt_Import.So_tien_ngoai_teColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThue_suatNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Thue_suatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThue_suatNull()
            Me(Me.tablespRpt_Import.Thue_suatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_thueNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Tien_thueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_thueNull()
            Me(Me.tablespRpt_Import.Tien_thueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTien_thue_ngoai_teNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Tien_thue_ngoai_teColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTien_thue_ngoai_teNull()
            Me(Me.tablespRpt_Import.Tien_thue_ngoai_teColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_khoNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ten_khoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_khoNull()
            Me(Me.tablespRpt_Import.Ten_khoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_hangNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ten_hangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_hangNull()
            Me(Me.tablespRpt_Import.Ten_hangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMa_DVTNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ma_DVTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMa_DVTNull()
            Me(Me.tablespRpt_Import.Ma_DVTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTen_DVTNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ten_DVTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTen_DVTNull()
            Me(Me.tablespRpt_Import.Ten_DVTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_luongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_luongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_luongNull()
            Me(Me.tablespRpt_Import.So_luongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDon_giaNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Don_giaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDon_giaNull()
            Me(Me.tablespRpt_Import.Don_giaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThanh_tienNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Thanh_tienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThanh_tienNull()
            Me(Me.tablespRpt_Import.Thanh_tienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGhi_chuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Ghi_chuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGhi_chuNull()
            Me(Me.tablespRpt_Import.Ghi_chuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTong_congNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Tong_congColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTong_congNull()
            Me(Me.tablespRpt_Import.Tong_congColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNguoi_lap_phieuNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Nguoi_lap_phieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNguoi_lap_phieuNull()
            Me(Me.tablespRpt_Import.Nguoi_lap_phieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDien_thoaiNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Dien_thoaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDien_thoaiNull()
            Me(Me.tablespRpt_Import.Dien_thoaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuy_cachNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.Quy_cachColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuy_cachNull()
            Me(Me.tablespRpt_Import.Quy_cachColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istrong_luongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.trong_luongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settrong_luongNull()
            Me(Me.tablespRpt_Import.trong_luongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isty_trongNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.ty_trongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setty_trongNull()
            Me(Me.tablespRpt_Import.ty_trongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSo_cuonNull() As Boolean
            Return Me.IsNull(Me.tablespRpt_Import.So_cuonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSo_cuonNull()
            Me(Me.tablespRpt_Import.So_cuonColumn) = Global.System.Convert.DBNull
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
    Public Class spRpt_ImportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As spRpt_ImportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As spRpt_ImportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As spRpt_ImportRow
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
