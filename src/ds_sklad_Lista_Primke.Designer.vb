Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ds_sklad_Lista_Primke"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ds_sklad_Lista_Primke
    Inherits Global.System.Data.DataSet
    
    Private tabledt_sklad_Lista_Primke As dt_sklad_Lista_PrimkeDataTable
    
    Private tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA As dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable
    
    Private tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("dt_sklad_Lista_Primke")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_PrimkeDataTable(ds.Tables("dt_sklad_Lista_Primke")))
            End If
            If (Not (ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_NABAVA")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable(ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_NABAVA")))
            End If
            If (Not (ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable(ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dt_sklad_Lista_Primke() As dt_sklad_Lista_PrimkeDataTable
        Get
            Return Me.tabledt_sklad_Lista_Primke
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dt_sklad_Lista_Primke_RekapPoreza_NABAVA() As dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable
        Get
            Return Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE() As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable
        Get
            Return Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds_sklad_Lista_Primke = CType(MyBase.Clone,ds_sklad_Lista_Primke)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("dt_sklad_Lista_Primke")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_PrimkeDataTable(ds.Tables("dt_sklad_Lista_Primke")))
            End If
            If (Not (ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_NABAVA")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable(ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_NABAVA")))
            End If
            If (Not (ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE")) Is Nothing) Then
                MyBase.Tables.Add(New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable(ds.Tables("dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabledt_sklad_Lista_Primke = CType(MyBase.Tables("dt_sklad_Lista_Primke"),dt_sklad_Lista_PrimkeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledt_sklad_Lista_Primke) Is Nothing) Then
                Me.tabledt_sklad_Lista_Primke.InitVars
            End If
        End If
        Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA = CType(MyBase.Tables("dt_sklad_Lista_Primke_RekapPoreza_NABAVA"),dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable)
        If (initTable = true) Then
            If (Not (Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA) Is Nothing) Then
                Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.InitVars
            End If
        End If
        Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE = CType(MyBase.Tables("dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE"),dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE) Is Nothing) Then
                Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "ds_sklad_Lista_Primke"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ds_sklad_Lista_Primke.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledt_sklad_Lista_Primke = New dt_sklad_Lista_PrimkeDataTable()
        MyBase.Tables.Add(Me.tabledt_sklad_Lista_Primke)
        Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA = New dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable()
        MyBase.Tables.Add(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA)
        Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE = New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable()
        MyBase.Tables.Add(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedt_sklad_Lista_Primke() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedt_sklad_Lista_Primke_RekapPoreza_NABAVA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ds_sklad_Lista_Primke = New ds_sklad_Lista_Primke()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dt_sklad_Lista_PrimkeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_Lista_PrimkeRow)
        
        Private columnpr_id_pk As Global.System.Data.DataColumn
        
        Private columnpr_sys_broj As Global.System.Data.DataColumn
        
        Private columnpr_broj As Global.System.Data.DataColumn
        
        Private columnpr_dobavljac_id_fk As Global.System.Data.DataColumn
        
        Private columnpr_pcz_id_fk As Global.System.Data.DataColumn
        
        Private columnpr_datum As Global.System.Data.DataColumn
        
        Private columnpr_datum_knjizenja As Global.System.Data.DataColumn
        
        Private columnpr_datum_dospijeca As Global.System.Data.DataColumn
        
        Private columnpr_osnovica As Global.System.Data.DataColumn
        
        Private columnpr_pdv As Global.System.Data.DataColumn
        
        Private columnpr_ukupno As Global.System.Data.DataColumn
        
        Private columnpr_napomena As Global.System.Data.DataColumn
        
        Private columnpr_storno_sign As Global.System.Data.DataColumn
        
        Private columnpr_storno_id_fk As Global.System.Data.DataColumn
        
        Private columnpr_zaduzenje_vpc As Global.System.Data.DataColumn
        
        Private columnpr_zaduzenje_pdv As Global.System.Data.DataColumn
        
        Private columnpr_zaduzenje_mpc As Global.System.Data.DataColumn
        
        Private columnpr_zaduzenje_pov_naknada As Global.System.Data.DataColumn
        
        Private columndo_name As Global.System.Data.DataColumn
        
        Private columnpcz_broj As Global.System.Data.DataColumn
        
        Private columnpcz_nadnevak As Global.System.Data.DataColumn
        
        Private columncount_osnovica As Global.System.Data.DataColumn
        
        Private columncount_pdv As Global.System.Data.DataColumn
        
        Private columncount_ukupno As Global.System.Data.DataColumn
        
        Private columncount_stavke As Global.System.Data.DataColumn
        
        Private columnpr_ukupno_marza As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dt_sklad_Lista_Primke"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_id_pkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_id_pk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_sys_brojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_sys_broj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_brojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_broj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_dobavljac_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_dobavljac_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_pcz_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_pcz_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_datumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_datum_knjizenjaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_datum_knjizenja
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_datum_dospijecaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_datum_dospijeca
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_ukupnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_ukupno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_napomenaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_napomena
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_storno_signColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_storno_sign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_storno_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_storno_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_zaduzenje_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_zaduzenje_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_zaduzenje_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_zaduzenje_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_zaduzenje_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_zaduzenje_mpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_zaduzenje_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_zaduzenje_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property do_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndo_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pcz_brojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpcz_broj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pcz_nadnevakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpcz_nadnevak
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property count_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncount_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property count_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncount_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property count_ukupnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncount_ukupno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property count_stavkeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncount_stavke
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pr_ukupno_marzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpr_ukupno_marza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt_sklad_Lista_PrimkeRow
            Get
                Return CType(Me.Rows(index),dt_sklad_Lista_PrimkeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_PrimkeRowChanging As dt_sklad_Lista_PrimkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_PrimkeRowChanged As dt_sklad_Lista_PrimkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_PrimkeRowDeleting As dt_sklad_Lista_PrimkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_PrimkeRowDeleted As dt_sklad_Lista_PrimkeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Adddt_sklad_Lista_PrimkeRow(ByVal row As dt_sklad_Lista_PrimkeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Adddt_sklad_Lista_PrimkeRow(ByVal pr_id_pk As Integer, ByVal pr_sys_broj As Integer, ByVal pr_broj As String, ByVal pr_dobavljac_id_fk As Integer, ByVal pr_pcz_id_fk As Integer, ByVal pr_datum As Date, ByVal pr_datum_knjizenja As Date, ByVal pr_datum_dospijeca As Date, ByVal pr_osnovica As Double, ByVal pr_pdv As Double, ByVal pr_ukupno As Double, ByVal pr_napomena As String, ByVal pr_storno_sign As String, ByVal pr_storno_id_fk As Integer, ByVal pr_zaduzenje_vpc As Double, ByVal pr_zaduzenje_pdv As Double, ByVal pr_zaduzenje_mpc As Double, ByVal pr_zaduzenje_pov_naknada As Double, ByVal do_name As String, ByVal pcz_broj As Integer, ByVal pcz_nadnevak As Date, ByVal count_osnovica As Double, ByVal count_pdv As Double, ByVal count_ukupno As Double, ByVal count_stavke As Integer, ByVal pr_ukupno_marza As Double) As dt_sklad_Lista_PrimkeRow
            Dim dt_sklad_Lista_PrimkeRowResult As dt_sklad_Lista_PrimkeRow = CType(Me.NewRow,dt_sklad_Lista_PrimkeRow)
            Dim columnValuesArray() As Object = New Object() {pr_id_pk, pr_sys_broj, pr_broj, pr_dobavljac_id_fk, pr_pcz_id_fk, pr_datum, pr_datum_knjizenja, pr_datum_dospijeca, pr_osnovica, pr_pdv, pr_ukupno, pr_napomena, pr_storno_sign, pr_storno_id_fk, pr_zaduzenje_vpc, pr_zaduzenje_pdv, pr_zaduzenje_mpc, pr_zaduzenje_pov_naknada, do_name, pcz_broj, pcz_nadnevak, count_osnovica, count_pdv, count_ukupno, count_stavke, pr_ukupno_marza}
            dt_sklad_Lista_PrimkeRowResult.ItemArray = columnValuesArray
            Me.Rows.Add(dt_sklad_Lista_PrimkeRowResult)
            Return dt_sklad_Lista_PrimkeRowResult
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt_sklad_Lista_PrimkeDataTable = CType(MyBase.Clone,dt_sklad_Lista_PrimkeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt_sklad_Lista_PrimkeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnpr_id_pk = MyBase.Columns("pr_id_pk")
            Me.columnpr_sys_broj = MyBase.Columns("pr_sys_broj")
            Me.columnpr_broj = MyBase.Columns("pr_broj")
            Me.columnpr_dobavljac_id_fk = MyBase.Columns("pr_dobavljac_id_fk")
            Me.columnpr_pcz_id_fk = MyBase.Columns("pr_pcz_id_fk")
            Me.columnpr_datum = MyBase.Columns("pr_datum")
            Me.columnpr_datum_knjizenja = MyBase.Columns("pr_datum_knjizenja")
            Me.columnpr_datum_dospijeca = MyBase.Columns("pr_datum_dospijeca")
            Me.columnpr_osnovica = MyBase.Columns("pr_osnovica")
            Me.columnpr_pdv = MyBase.Columns("pr_pdv")
            Me.columnpr_ukupno = MyBase.Columns("pr_ukupno")
            Me.columnpr_napomena = MyBase.Columns("pr_napomena")
            Me.columnpr_storno_sign = MyBase.Columns("pr_storno_sign")
            Me.columnpr_storno_id_fk = MyBase.Columns("pr_storno_id_fk")
            Me.columnpr_zaduzenje_vpc = MyBase.Columns("pr_zaduzenje_vpc")
            Me.columnpr_zaduzenje_pdv = MyBase.Columns("pr_zaduzenje_pdv")
            Me.columnpr_zaduzenje_mpc = MyBase.Columns("pr_zaduzenje_mpc")
            Me.columnpr_zaduzenje_pov_naknada = MyBase.Columns("pr_zaduzenje_pov_naknada")
            Me.columndo_name = MyBase.Columns("do_name")
            Me.columnpcz_broj = MyBase.Columns("pcz_broj")
            Me.columnpcz_nadnevak = MyBase.Columns("pcz_nadnevak")
            Me.columncount_osnovica = MyBase.Columns("count_osnovica")
            Me.columncount_pdv = MyBase.Columns("count_pdv")
            Me.columncount_ukupno = MyBase.Columns("count_ukupno")
            Me.columncount_stavke = MyBase.Columns("count_stavke")
            Me.columnpr_ukupno_marza = MyBase.Columns("pr_ukupno_marza")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnpr_id_pk = New Global.System.Data.DataColumn("pr_id_pk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_id_pk)
            Me.columnpr_sys_broj = New Global.System.Data.DataColumn("pr_sys_broj", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_sys_broj)
            Me.columnpr_broj = New Global.System.Data.DataColumn("pr_broj", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_broj)
            Me.columnpr_dobavljac_id_fk = New Global.System.Data.DataColumn("pr_dobavljac_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_dobavljac_id_fk)
            Me.columnpr_pcz_id_fk = New Global.System.Data.DataColumn("pr_pcz_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_pcz_id_fk)
            Me.columnpr_datum = New Global.System.Data.DataColumn("pr_datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_datum)
            Me.columnpr_datum_knjizenja = New Global.System.Data.DataColumn("pr_datum_knjizenja", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_datum_knjizenja)
            Me.columnpr_datum_dospijeca = New Global.System.Data.DataColumn("pr_datum_dospijeca", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_datum_dospijeca)
            Me.columnpr_osnovica = New Global.System.Data.DataColumn("pr_osnovica", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_osnovica)
            Me.columnpr_pdv = New Global.System.Data.DataColumn("pr_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_pdv)
            Me.columnpr_ukupno = New Global.System.Data.DataColumn("pr_ukupno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_ukupno)
            Me.columnpr_napomena = New Global.System.Data.DataColumn("pr_napomena", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_napomena)
            Me.columnpr_storno_sign = New Global.System.Data.DataColumn("pr_storno_sign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_storno_sign)
            Me.columnpr_storno_id_fk = New Global.System.Data.DataColumn("pr_storno_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_storno_id_fk)
            Me.columnpr_zaduzenje_vpc = New Global.System.Data.DataColumn("pr_zaduzenje_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_zaduzenje_vpc)
            Me.columnpr_zaduzenje_pdv = New Global.System.Data.DataColumn("pr_zaduzenje_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_zaduzenje_pdv)
            Me.columnpr_zaduzenje_mpc = New Global.System.Data.DataColumn("pr_zaduzenje_mpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_zaduzenje_mpc)
            Me.columnpr_zaduzenje_pov_naknada = New Global.System.Data.DataColumn("pr_zaduzenje_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_zaduzenje_pov_naknada)
            Me.columndo_name = New Global.System.Data.DataColumn("do_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndo_name)
            Me.columnpcz_broj = New Global.System.Data.DataColumn("pcz_broj", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpcz_broj)
            Me.columnpcz_nadnevak = New Global.System.Data.DataColumn("pcz_nadnevak", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpcz_nadnevak)
            Me.columncount_osnovica = New Global.System.Data.DataColumn("count_osnovica", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncount_osnovica)
            Me.columncount_pdv = New Global.System.Data.DataColumn("count_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncount_pdv)
            Me.columncount_ukupno = New Global.System.Data.DataColumn("count_ukupno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncount_ukupno)
            Me.columncount_stavke = New Global.System.Data.DataColumn("count_stavke", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncount_stavke)
            Me.columnpr_ukupno_marza = New Global.System.Data.DataColumn("pr_ukupno_marza", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpr_ukupno_marza)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newdt_sklad_Lista_PrimkeRow() As dt_sklad_Lista_PrimkeRow
            Return CType(Me.NewRow,dt_sklad_Lista_PrimkeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt_sklad_Lista_PrimkeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt_sklad_Lista_PrimkeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dt_sklad_Lista_PrimkeRowChangedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_PrimkeRowChanged(Me, New dt_sklad_Lista_PrimkeRowChangeEvent(CType(e.Row,dt_sklad_Lista_PrimkeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dt_sklad_Lista_PrimkeRowChangingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_PrimkeRowChanging(Me, New dt_sklad_Lista_PrimkeRowChangeEvent(CType(e.Row,dt_sklad_Lista_PrimkeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dt_sklad_Lista_PrimkeRowDeletedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_PrimkeRowDeleted(Me, New dt_sklad_Lista_PrimkeRowChangeEvent(CType(e.Row,dt_sklad_Lista_PrimkeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dt_sklad_Lista_PrimkeRowDeletingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_PrimkeRowDeleting(Me, New dt_sklad_Lista_PrimkeRowChangeEvent(CType(e.Row,dt_sklad_Lista_PrimkeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removedt_sklad_Lista_PrimkeRow(ByVal row As dt_sklad_Lista_PrimkeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_sklad_Lista_Primke = New ds_sklad_Lista_Primke()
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
            attribute2.FixedValue = "dt_sklad_Lista_PrimkeDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
        
        Private columngpdv_name As Global.System.Data.DataColumn
        
        Private columnOSNOVICA As Global.System.Data.DataColumn
        
        Private columnPDV As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dt_sklad_Lista_Primke_RekapPoreza_NABAVA"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OSNOVICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOSNOVICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
            Get
                Return CType(Me.Rows(index),dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanging As dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanged As dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleting As dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleted As dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Adddt_sklad_Lista_Primke_RekapPoreza_NABAVARow(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Adddt_sklad_Lista_Primke_RekapPoreza_NABAVARow(ByVal gpdv_name As String, ByVal OSNOVICA As Decimal, ByVal PDV As Decimal) As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
            Dim dt_sklad_Lista_Primke_RekapPoreza_NABAVARowResult As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow = CType(Me.NewRow,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
            Dim columnValuesArray() As Object = New Object() {gpdv_name, OSNOVICA, PDV}
            dt_sklad_Lista_Primke_RekapPoreza_NABAVARowResult.ItemArray = columnValuesArray
            Me.Rows.Add(dt_sklad_Lista_Primke_RekapPoreza_NABAVARowResult)
            Return dt_sklad_Lista_Primke_RekapPoreza_NABAVARowResult
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable = CType(MyBase.Clone,dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columngpdv_name = MyBase.Columns("gpdv_name")
            Me.columnOSNOVICA = MyBase.Columns("OSNOVICA")
            Me.columnPDV = MyBase.Columns("PDV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columngpdv_name = New Global.System.Data.DataColumn("gpdv_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_name)
            Me.columnOSNOVICA = New Global.System.Data.DataColumn("OSNOVICA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSNOVICA)
            Me.columnPDV = New Global.System.Data.DataColumn("PDV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newdt_sklad_Lista_Primke_RekapPoreza_NABAVARow() As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
            Return CType(Me.NewRow,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt_sklad_Lista_Primke_RekapPoreza_NABAVARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanged(Me, New dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanging(Me, New dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeletedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleted(Me, New dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeletingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleting(Me, New dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_NABAVARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removedt_sklad_Lista_Primke_RekapPoreza_NABAVARow(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_sklad_Lista_Primke = New ds_sklad_Lista_Primke()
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
            attribute2.FixedValue = "dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
        
        Private columngpdv_name As Global.System.Data.DataColumn
        
        Private columnOSNOVICA As Global.System.Data.DataColumn
        
        Private columnPDV As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OSNOVICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOSNOVICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
            Get
                Return CType(Me.Rows(index),dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanging As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanged As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleting As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleted As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Adddt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Adddt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow(ByVal gpdv_name As String, ByVal OSNOVICA As Decimal, ByVal PDV As Decimal) As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
            Dim dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowResult As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow = CType(Me.NewRow,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
            Dim columnValuesArray() As Object = New Object() {gpdv_name, OSNOVICA, PDV}
            dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowResult.ItemArray = columnValuesArray
            Me.Rows.Add(dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowResult)
            Return dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowResult
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable = CType(MyBase.Clone,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columngpdv_name = MyBase.Columns("gpdv_name")
            Me.columnOSNOVICA = MyBase.Columns("OSNOVICA")
            Me.columnPDV = MyBase.Columns("PDV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columngpdv_name = New Global.System.Data.DataColumn("gpdv_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_name)
            Me.columnOSNOVICA = New Global.System.Data.DataColumn("OSNOVICA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSNOVICA)
            Me.columnPDV = New Global.System.Data.DataColumn("PDV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newdt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow() As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
            Return CType(Me.NewRow,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanged(Me, New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanging(Me, New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeletedEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleted(Me, New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeletingEvent) Is Nothing) Then
                RaiseEvent dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleting(Me, New dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent(CType(e.Row,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removedt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_sklad_Lista_Primke = New ds_sklad_Lista_Primke()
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
            attribute2.FixedValue = "dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable"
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
    Partial Public Class dt_sklad_Lista_PrimkeRow
        Inherits Global.System.Data.DataRow
        
        Private tabledt_sklad_Lista_Primke As dt_sklad_Lista_PrimkeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt_sklad_Lista_Primke = CType(Me.Table,dt_sklad_Lista_PrimkeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_id_pk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_id_pkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_id_pk' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_id_pkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_sys_broj() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_sys_brojColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_sys_broj' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_sys_brojColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_broj() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_brojColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_broj' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_brojColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_dobavljac_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_dobavljac_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_dobavljac_id_fk' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_dobavljac_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_pcz_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_pcz_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_pcz_id_fk' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_pcz_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_datumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_datum' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_datumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_datum_knjizenja() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_datum_knjizenjaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_datum_knjizenja' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_datum_knjizenjaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_datum_dospijeca() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_datum_dospijecaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_datum_dospijeca' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_datum_dospijecaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_osnovica() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_osnovicaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_osnovica' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_osnovicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_pdv() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_pdvColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_pdv' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_pdvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_ukupno() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_ukupnoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_ukupno' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_ukupnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_napomena() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_napomenaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_napomena' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_napomenaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_storno_sign() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_storno_signColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_storno_sign' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_storno_signColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_storno_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_storno_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_storno_id_fk' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_storno_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_zaduzenje_vpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_vpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_zaduzenje_vpc' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_zaduzenje_pdv() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pdvColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_zaduzenje_pdv' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pdvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_zaduzenje_mpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_mpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_zaduzenje_mpc' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_mpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_zaduzenje_pov_naknada() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pov_naknadaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_zaduzenje_pov_naknada' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pov_naknadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property do_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.do_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'do_name' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.do_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pcz_broj() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pcz_brojColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pcz_broj' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pcz_brojColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pcz_nadnevak() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pcz_nadnevakColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pcz_nadnevak' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pcz_nadnevakColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property count_osnovica() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.count_osnovicaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count_osnovica' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.count_osnovicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property count_pdv() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.count_pdvColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count_pdv' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.count_pdvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property count_ukupno() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.count_ukupnoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count_ukupno' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.count_ukupnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property count_stavke() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.count_stavkeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count_stavke' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.count_stavkeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pr_ukupno_marza() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke.pr_ukupno_marzaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pr_ukupno_marza' in table 'dt_sklad_Lista_Primke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke.pr_ukupno_marzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_id_pkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_id_pkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_id_pkNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_id_pkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_sys_brojNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_sys_brojColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_sys_brojNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_sys_brojColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_brojNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_brojColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_brojNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_brojColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_dobavljac_id_fkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_dobavljac_id_fkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_dobavljac_id_fkNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_dobavljac_id_fkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_pcz_id_fkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_pcz_id_fkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_pcz_id_fkNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_pcz_id_fkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_datumNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_datumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_datumNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_datumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_datum_knjizenjaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_datum_knjizenjaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_datum_knjizenjaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_datum_knjizenjaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_datum_dospijecaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_datum_dospijecaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_datum_dospijecaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_datum_dospijecaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_osnovicaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_osnovicaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_osnovicaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_osnovicaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_pdvNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_pdvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_pdvNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_pdvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_ukupnoNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_ukupnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_ukupnoNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_ukupnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_napomenaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_napomenaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_napomenaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_napomenaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_storno_signNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_storno_signColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_storno_signNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_storno_signColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_storno_id_fkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_storno_id_fkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_storno_id_fkNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_storno_id_fkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_zaduzenje_vpcNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_vpcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_zaduzenje_vpcNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_vpcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_zaduzenje_pdvNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pdvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_zaduzenje_pdvNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pdvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_zaduzenje_mpcNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_mpcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_zaduzenje_mpcNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_mpcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_zaduzenje_pov_naknadaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pov_naknadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_zaduzenje_pov_naknadaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_zaduzenje_pov_naknadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdo_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.do_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdo_nameNull()
            Me(Me.tabledt_sklad_Lista_Primke.do_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispcz_brojNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pcz_brojColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpcz_brojNull()
            Me(Me.tabledt_sklad_Lista_Primke.pcz_brojColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispcz_nadnevakNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pcz_nadnevakColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpcz_nadnevakNull()
            Me(Me.tabledt_sklad_Lista_Primke.pcz_nadnevakColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscount_osnovicaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.count_osnovicaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcount_osnovicaNull()
            Me(Me.tabledt_sklad_Lista_Primke.count_osnovicaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscount_pdvNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.count_pdvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcount_pdvNull()
            Me(Me.tabledt_sklad_Lista_Primke.count_pdvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscount_ukupnoNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.count_ukupnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcount_ukupnoNull()
            Me(Me.tabledt_sklad_Lista_Primke.count_ukupnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscount_stavkeNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.count_stavkeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcount_stavkeNull()
            Me(Me.tabledt_sklad_Lista_Primke.count_stavkeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispr_ukupno_marzaNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke.pr_ukupno_marzaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpr_ukupno_marzaNull()
            Me(Me.tabledt_sklad_Lista_Primke.pr_ukupno_marzaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
        Inherits Global.System.Data.DataRow
        
        Private tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA As dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA = CType(Me.Table,dt_sklad_Lista_Primke_RekapPoreza_NABAVADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.gpdv_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_name' in table 'dt_sklad_Lista_Primke_RekapPoreza_NABAVA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.gpdv_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OSNOVICA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.OSNOVICAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OSNOVICA' in table 'dt_sklad_Lista_Primke_RekapPoreza_NABAVA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.OSNOVICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.PDVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV' in table 'dt_sklad_Lista_Primke_RekapPoreza_NABAVA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isgpdv_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.gpdv_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setgpdv_nameNull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.gpdv_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOSNOVICANull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.OSNOVICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOSNOVICANull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.OSNOVICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDVNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDVNull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_NABAVA.PDVColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
        Inherits Global.System.Data.DataRow
        
        Private tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE = CType(Me.Table,dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.gpdv_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_name' in table 'dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.gpdv_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OSNOVICA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.OSNOVICAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OSNOVICA' in table 'dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.OSNOVICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.PDVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV' in table 'dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isgpdv_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.gpdv_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setgpdv_nameNull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.gpdv_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOSNOVICANull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.OSNOVICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOSNOVICANull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.OSNOVICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDVNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDVNull()
            Me(Me.tabledt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE.PDVColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dt_sklad_Lista_PrimkeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dt_sklad_Lista_PrimkeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dt_sklad_Lista_PrimkeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dt_sklad_Lista_PrimkeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dt_sklad_Lista_Primke_RekapPoreza_NABAVARow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the method that handles the <see cref="dt_sklad_Lista_PrimkeRowChanging"/>,
    '''<see cref="dt_sklad_Lista_PrimkeRowChanged"/>, <see cref="dt_sklad_Lista_PrimkeRowDeleting"/>,
    '''or <see cref="dt_sklad_Lista_PrimkeRowDeleted"/> event.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_sklad_Lista_PrimkeRowChangeEventHandler(ByVal sender As Object, ByVal e As dt_sklad_Lista_PrimkeRowChangeEvent)
    
    '''<summary>
    '''Represents the method that handles the <see cref="dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanging"/>,
    '''<see cref="dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChanged"/>, <see cref="dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleting"/>,
    '''or <see cref="dt_sklad_Lista_Primke_RekapPoreza_NABAVARowDeleted"/> event.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEventHandler(ByVal sender As Object, ByVal e As dt_sklad_Lista_Primke_RekapPoreza_NABAVARowChangeEvent)
    
    '''<summary>
    '''Represents the method that handles the <see cref="dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanging"/>,
    '''<see cref="dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChanged"/>, <see cref="dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleting"/>,
    '''or <see cref="dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowDeleted"/> event.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEventHandler(ByVal sender As Object, ByVal e As dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJERowChangeEvent)
End Class
