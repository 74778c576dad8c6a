' Defines an in-memory data container with four tables, whose table and row classes wrap the base
' ADO.NET DataSet, DataTable and DataRow types so that each column is reached through a named,
' typed property. The container builds its tables in InitClass and keeps one cached field per
' table. InitVars re-reads those fields by table name whenever tables are removed, cloned or
' deserialized. Each table class likewise caches its columns, creates rows of its own row type and
' re-raises the four base row events as typed events. Row properties cast stored values to their
' column types and turn DBNull reads into StrongTypingException, so callers check the matching
' IsXNull method first.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("BasisDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class BasisDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the table named Einfach inside MyBase.Tables. InitClass sets it for a
    ''' new instance and InitVars re-reads it by name; it is Nothing whenever no table of that name
    ''' is present.
    ''' </summary>
    Private tableEinfach As EinfachDataTable
    
    ''' <summary>
    ''' Cached Diagnosen table. It follows the same rules as tableEinfach: it is set by InitClass,
    ''' refreshed by InitVars, and is Nothing if the table is absent.
    ''' </summary>
    Private tableDiagnosen As DiagnosenDataTable
    
    ''' <summary>
    ''' Cached Leistungen table. InitVars keeps it in step with the contents of MyBase.Tables.
    ''' </summary>
    Private tableLeistungen As LeistungenDataTable
    
    ''' <summary>
    ''' Cached ExtraLeistungen table. InitVars keeps it in step with the contents of MyBase.Tables.
    ''' </summary>
    Private tableExtraLeistungen As ExtraLeistungenDataTable
    
    ''' <summary>
    ''' Backing field for the SchemaSerializationMode override. It starts as IncludeSchema, so
    ''' serialized forms carry the schema text that the deserialization paths below use to rebuild
    ''' typed tables.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty instance holding all four tables. BeginInit and EndInit bracket InitClass so
    ''' that the schema is set up as one initialization step.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the table and relation collections. It is attached only after
        ' InitClass has added the tables, so those four additions never reach SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. Passing False to the base constructor keeps the base from
    ''' building the schema itself, because this constructor chooses between the binary and XML
    ''' formats below and rebuilds the typed tables on its own.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary format, each table is restored as its own typed instance through its
        ' deserialization constructor, which already binds its columns. For that reason
        ' InitVars(False) binds only the four cached table fields.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            ' The handlers are attached after the fields are bound. The Return then skips the XML
            ' path that follows.
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' XML path: the schema text stored under the key XmlSchema decides which tables and
        ' columns are rebuilt.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is first read into a temporary plain DataSet. That lets
        ' each known table name be re-created as its typed class before any columns or rows
        ' arrive.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each typed wrapper copies only table-level settings from its plain counterpart. A
            ' name absent from the schema is skipped, and the matching cached field stays Nothing
            ' after InitVars.
            If (Not (ds.Tables("Einfach")) Is Nothing) Then
                MyBase.Tables.Add(New EinfachDataTable(ds.Tables("Einfach")))
            End If
            If (Not (ds.Tables("Diagnosen")) Is Nothing) Then
                MyBase.Tables.Add(New DiagnosenDataTable(ds.Tables("Diagnosen")))
            End If
            If (Not (ds.Tables("Leistungen")) Is Nothing) Then
                MyBase.Tables.Add(New LeistungenDataTable(ds.Tables("Leistungen")))
            End If
            If (Not (ds.Tables("ExtraLeistungen")) Is Nothing) Then
                MyBase.Tables.Add(New ExtraLeistungenDataTable(ds.Tables("ExtraLeistungen")))
            End If
            ' Container-level settings are taken from the parsed schema, so the rebuilt instance
            ' keeps the serialized name, prefix, namespace, locale, case rule and constraint
            ' setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge must run after the typed tables are added. It matches tables by name and, with
            ' MissingSchemaAction.Add, fills in their columns and adds any other tables or
            ' relations as plain ones. Without the typed tables already in place, the merged
            ' tables would be plain DataTable objects and the casts in InitVars would throw
            ' InvalidCastException.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The parameterless InitVars binds both the table fields and each table's column
            ' fields. The columns exist only now, after the merge.
            Me.InitVars
        Else
            ' In the other mode, the schema text is read directly into this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' GetSerializationData loads the row data. It has to follow the schema steps above,
        ' because rows can only be placed into columns that already exist.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last, so none of the table additions made above raise
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the Einfach table. It returns the cached field, so it reflects the last
    ''' InitVars run and is Nothing if that table was removed or missing from a deserialized schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Einfach() As EinfachDataTable
        Get
            Return Me.tableEinfach
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the Diagnosen table through its cached field. After a removal it returns
    ''' Nothing, not a stale table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Diagnosen() As DiagnosenDataTable
        Get
            Return Me.tableDiagnosen
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the Leistungen table through its cached field. It is Nothing when no table
    ''' of that name is present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Leistungen() As LeistungenDataTable
        Get
            Return Me.tableLeistungen
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the ExtraLeistungen table through its cached field. It is Nothing when no
    ''' table of that name is present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ExtraLeistungen() As ExtraLeistungenDataTable
        Get
            Return Me.tableExtraLeistungen
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so that the chosen mode is kept in the field above. Clone copies it onto the
    ''' clone explicitly, and both deserialization paths consult the mode found in the incoming data
    ''' instead.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows the base Tables only to hide it from designer serialization. It returns the same
    ''' collection, so tables added or removed through it still pass through SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadows the base Relations for the same designer visibility reason. It returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Called by the base DataSet when this derived type must set up its own schema. It runs the
    ''' same InitClass as the default constructor inside BeginInit and EndInit, and it does not
    ''' attach the SchemaChanged handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the structure into a new instance of this type. InitVars then binds
    ''' the clone's cached table and column fields to the tables the clone actually holds, and the
    ''' serialization mode is carried across by hand.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As BasisDataSet = CType(MyBase.Clone,BasisDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designers from writing out the Tables contents as code, since
    ''' InitClass builds them anyway.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same rule for Relations: they are never persisted by a designer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the instance from XML when it is deserialized through XmlSerializer. The schema mode
    ''' is taken from the incoming XML itself, not from this instance's field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties this instance, dropping the tables InitClass created, so that the
            ' typed tables can be rebuilt from what the XML describes.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole XML, schema and rows alike, is read into a temporary plain DataSet. The
            ' typed tables are then added empty, and Merge copies the columns and rows into them.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Einfach")) Is Nothing) Then
                MyBase.Tables.Add(New EinfachDataTable(ds.Tables("Einfach")))
            End If
            If (Not (ds.Tables("Diagnosen")) Is Nothing) Then
                MyBase.Tables.Add(New DiagnosenDataTable(ds.Tables("Diagnosen")))
            End If
            If (Not (ds.Tables("Leistungen")) Is Nothing) Then
                MyBase.Tables.Add(New LeistungenDataTable(ds.Tables("Leistungen")))
            End If
            If (Not (ds.Tables("ExtraLeistungen")) Is Nothing) Then
                MyBase.Tables.Add(New ExtraLeistungenDataTable(ds.Tables("ExtraLeistungen")))
            End If
            ' As in the deserialization constructor, the container settings follow the XML rather
            ' than the InitClass defaults that Reset discarded.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Same order as in the deserialization constructor: typed tables first, then Merge,
            ' then InitVars. Merging first would leave plain tables that InitVars cannot cast.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an inline schema, the XML is read into the tables that already exist, and
            ' InitVars then refreshes the cached table and column fields.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema as an XmlSchema object by writing it into a memory stream and parsing it
    ''' back. The schema providers below add the result to the caller's schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream positioned at its end. Rewinding to 0 is required, or the
        ' reader would find nothing to parse.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience form used after merges, clones and removals. It refreshes the table fields and,
    ''' through InitVars(True), every table's cached columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Re-reads each table by name from the base collection. A missing name yields Nothing, while a
    ''' table of that name that is not the typed class makes CType throw InvalidCastException. When
    ''' initTable is True, each table found also rebinds its column fields; only the binary
    ''' deserialization path passes False.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEinfach = CType(MyBase.Tables("Einfach"),EinfachDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEinfach) Is Nothing) Then
                Me.tableEinfach.InitVars
            End If
        End If
        ' The same lookup is applied to the remaining tables. The four steps do not depend on one
        ' another, so their order carries no meaning.
        Me.tableDiagnosen = CType(MyBase.Tables("Diagnosen"),DiagnosenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDiagnosen) Is Nothing) Then
                Me.tableDiagnosen.InitVars
            End If
        End If
        Me.tableLeistungen = CType(MyBase.Tables("Leistungen"),LeistungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLeistungen) Is Nothing) Then
                Me.tableLeistungen.InitVars
            End If
        End If
        Me.tableExtraLeistungen = CType(MyBase.Tables("ExtraLeistungen"),ExtraLeistungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExtraLeistungen) Is Nothing) Then
                Me.tableExtraLeistungen.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the default schema: first the container settings, then four empty typed tables added
    ''' in a fixed order. The tables go into MyBase.Tables, so they can also be found by name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' The name set here is also the root element name used when the instance is written as
        ' XML.
        Me.DataSetName = "BasisDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/BasisDataSet.xsd"
        ' Constraint checking is switched on, but none of the table InitClass methods declares a
        ' key or a unique column, and no relations are added, so by default there is nothing for
        ' it to check.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each table is created and then added, and the cached field keeps the same object that
        ' sits in the collection.
        Me.tableEinfach = New EinfachDataTable()
        MyBase.Tables.Add(Me.tableEinfach)
        Me.tableDiagnosen = New DiagnosenDataTable()
        MyBase.Tables.Add(Me.tableDiagnosen)
        Me.tableLeistungen = New LeistungenDataTable()
        MyBase.Tables.Add(Me.tableLeistungen)
        Me.tableExtraLeistungen = New ExtraLeistungenDataTable()
        MyBase.Tables.Add(Me.tableExtraLeistungen)
    End Sub
    
    ''' <summary>
    ''' The four per-table ShouldSerialize methods return False, so designers never persist the
    ''' table properties. Their structure always comes from InitClass.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEinfach() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDiagnosen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLeistungen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeExtraLeistungen() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handles change notifications from both Tables and Relations, but acts only on removals.
    ''' InitVars then re-reads every table by name, so the cached field of a removed table becomes
    ''' Nothing. Additions are ignored: a table added later under one of the four names is not
    ''' picked up until InitVars runs for another reason.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by XmlSchemaProviderAttribute on the class. It creates a fresh
    ''' instance only to obtain its schema and adds that schema to the set. It returns a complex
    ''' type whose content is a single any element from this container's namespace, so serializers
    ''' accept the full XML under it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As BasisDataSet = New BasisDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Typed handler signatures for the row events of each table. Each one receives the raising
    ''' table as sender and a typed event-argument object carrying the row and the action.
    ''' </summary>
    Public Delegate Sub DiagnosenRowChangeEventHandler(ByVal sender As Object, ByVal e As DiagnosenRowChangeEvent)
    
    Public Delegate Sub EinfachRowChangeEventHandler(ByVal sender As Object, ByVal e As EinfachRowChangeEvent)
    
    Public Delegate Sub ExtraLeistungenRowChangeEventHandler(ByVal sender As Object, ByVal e As ExtraLeistungenRowChangeEvent)
    
    Public Delegate Sub LeistungenRowChangeEventHandler(ByVal sender As Object, ByVal e As LeistungenRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EinfachDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references, set by InitClass for a new table and by InitVars after cloning
        ''' or deserialization. Every EinfachRow property reads through these fields.
        ''' </summary>
        Private columnRechnungsNummer As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Briefdatum is the only Date column in this table.
        ''' </summary>
        Private columnBriefdatum As Global.System.Data.DataColumn
        
        Private columnBetreff As Global.System.Data.DataColumn
        
        Private columnMaxFaktorText As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' MinusZehnProzent is the only Boolean column. Apart from Briefdatum, every other column
        ''' here holds strings.
        ''' </summary>
        Private columnMinusZehnProzent As Global.System.Data.DataColumn
        
        Private columnFrist As Global.System.Data.DataColumn
        
        Private columnKonto As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Default constructor. The table name is set before InitClass, and BeginInit and EndInit
        ''' wrap the column creation so it completes as one unit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Einfach"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed table that mirrors a plain table from a parsed schema. Columns are
        ''' not copied here; they arrive later through Merge. The source table must belong to a
        ''' DataSet, because table.DataSet is read without a null check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source differs from
            ' its own container. Matching values are left unset, so they stay inherited from
            ' whichever container this table joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their string names. For example, two separate
            ' CultureInfo objects for the same culture count as equal, and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. The base restores the columns and rows, then InitVars binds
        ''' the cached column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the cached DataColumn objects, which is useful for IsNull
        ''' checks, expressions or binding. They are Nothing until InitClass or InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RechnungsNummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungsNummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BriefdatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBriefdatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BetreffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBetreff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxFaktorTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxFaktorText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MinusZehnProzentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinusZehnProzent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FristColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFrist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKonto
            End Get
        End Property
        
        ''' <summary>
        ''' Equals Rows.Count, so it includes rows that are marked Deleted but have not yet been
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes straight into Rows, so an index outside 0 to Count-1 throws from the collection.
        ''' The cast relies on every row being an EinfachRow, which NewRowFromBuilder guarantees.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EinfachRow
            Get
                Return CType(Me.Rows(index),EinfachRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The typed events are raised by the OnRow overrides below, each time after the base class
        ''' has raised its own untyped event.
        ''' </summary>
        Public Event EinfachRowChanging As EinfachRowChangeEventHandler
        
        Public Event EinfachRowChanged As EinfachRowChangeEventHandler
        
        Public Event EinfachRowDeleting As EinfachRowChangeEventHandler
        
        Public Event EinfachRowDeleted As EinfachRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row already made by NewEinfachRow. The collection rejects a row that belongs to
        ''' another table or has already been added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEinfachRow(ByVal row As EinfachRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one step. The values are placed by position, so the
        ''' array must follow the column order from InitClass: RechnungsNummer, Briefdatum, Betreff,
        ''' MaxFaktorText, MinusZehnProzent, Frist, Konto. Because Briefdatum and MinusZehnProzent
        ''' are value types here, this overload cannot leave them DBNull; use NewEinfachRow and the
        ''' SetXNull methods for that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEinfachRow(ByVal RechnungsNummer As String, ByVal Briefdatum As Date, ByVal Betreff As String, ByVal MaxFaktorText As String, ByVal MinusZehnProzent As Boolean, ByVal Frist As String, ByVal Konto As String) As EinfachRow
            Dim rowEinfachRow As EinfachRow = CType(Me.NewRow,EinfachRow)
            Dim columnValuesArray() As Object = New Object() {RechnungsNummer, Briefdatum, Betreff, MaxFaktorText, MinusZehnProzent, Frist, Konto}
            ' Assigning ItemArray converts each value to its column type. A value that cannot be
            ' converted throws before the row is ever added.
            rowEinfachRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEinfachRow)
            Return rowEinfachRow
        End Function
        
        ''' <summary>
        ''' Allows For Each over the table directly. The enumerated items are the typed rows held in
        ''' Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the structure but not the rows into a new instance obtained from
        ''' CreateInstance. InitVars then binds the copy's column fields to the copy's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EinfachDataTable = CType(MyBase.Clone,EinfachDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base class whenever it needs a new table of this kind, as in Clone and
        ''' Copy, so that copies stay EinfachDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EinfachDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the cached columns by name. A column missing from the current schema leaves its
        ''' field Nothing, and the matching row property then fails when used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRechnungsNummer = MyBase.Columns("RechnungsNummer")
            Me.columnBriefdatum = MyBase.Columns("Briefdatum")
            Me.columnBetreff = MyBase.Columns("Betreff")
            Me.columnMaxFaktorText = MyBase.Columns("MaxFaktorText")
            Me.columnMinusZehnProzent = MyBase.Columns("MinusZehnProzent")
            Me.columnFrist = MyBase.Columns("Frist")
            Me.columnKonto = MyBase.Columns("Konto")
        End Sub
        
        ''' <summary>
        ''' Creates the seven columns in the order that AddEinfachRow's value array depends on. None
        ''' of them sets AllowDBNull, a default value or a key, so every column accepts DBNull and
        ''' duplicate rows are allowed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRechnungsNummer = New Global.System.Data.DataColumn("RechnungsNummer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungsNummer)
            Me.columnBriefdatum = New Global.System.Data.DataColumn("Briefdatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBriefdatum)
            Me.columnBetreff = New Global.System.Data.DataColumn("Betreff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBetreff)
            Me.columnMaxFaktorText = New Global.System.Data.DataColumn("MaxFaktorText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxFaktorText)
            Me.columnMinusZehnProzent = New Global.System.Data.DataColumn("MinusZehnProzent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinusZehnProzent)
            Me.columnFrist = New Global.System.Data.DataColumn("Frist", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrist)
            Me.columnKonto = New Global.System.Data.DataColumn("Konto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKonto)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with every column set to DBNull. The row joins the table
        ''' only through AddEinfachRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEinfachRow() As EinfachRow
            Return CType(Me.NewRow,EinfachRow)
        End Function
        
        ''' <summary>
        ''' Hook used by the base NewRow, so every row this table creates, including rows made while
        ''' reading XML or merging, is an EinfachRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EinfachRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type this table creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EinfachRow)
        End Function
        
        ''' <summary>
        ''' Each OnRow override first lets the base class raise its untyped event. It then raises
        ''' the typed event only when that event has subscribers, wrapping the row and the action.
        ''' For example, adding a row raises EinfachRowChanging and then EinfachRowChanged, both
        ''' with the action Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EinfachRowChangedEvent) Is Nothing) Then
                RaiseEvent EinfachRowChanged(Me, New EinfachRowChangeEvent(CType(e.Row,EinfachRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change takes effect. An exception thrown by a handler propagates out of
        ''' the change that triggered it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EinfachRowChangingEvent) Is Nothing) Then
                RaiseEvent EinfachRowChanging(Me, New EinfachRowChangeEvent(CType(e.Row,EinfachRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a Delete. By this point the row's current values can no longer be read
        ''' through the typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EinfachRowDeletedEvent) Is Nothing) Then
                RaiseEvent EinfachRowDeleted(Me, New EinfachRowChangeEvent(CType(e.Row,EinfachRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a Delete, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EinfachRowDeletingEvent) Is Nothing) Then
                RaiseEvent EinfachRowDeleting(Me, New EinfachRowChangeEvent(CType(e.Row,EinfachRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of leaving it marked Deleted,
        ''' so no original version remains for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEinfachRow(ByVal row As EinfachRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for this table type, and it builds a whole new BasisDataSet on each call
        ''' to add its full schema to the set. The returned type allows any number of elements from
        ''' the XML Schema namespace, for an inline schema, followed by one diffgram element, both
        ''' validated laxly. The fixed attributes record the container namespace and the type name
        ''' EinfachDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BasisDataSet = New BasisDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "EinfachDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DiagnosenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached columns for the three-column table: a Date followed by two strings.
        ''' </summary>
        Private columnDatum As Global.System.Data.DataColumn
        
        Private columnICDNr As Global.System.Data.DataColumn
        
        Private columnICDText As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Default constructor; it names the table Diagnosen before creating its columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Diagnosen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from a plain table in a parsed schema; Merge supplies
        ''' the columns later. The differ-from-container rule is the same as in EinfachDataTable,
        ''' and the source must belong to a DataSet.
        ''' </summary>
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
        
        ''' <summary>
        ''' Deserialization constructor. The base restores the data, then the cached column fields
        ''' are bound by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICDNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICDNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICDTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICDText
            End Get
        End Property
        
        ''' <summary>
        ''' Row count straight from Rows, including rows marked Deleted that have not been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer over Rows. Reading a property of a Deleted row through it throws from the
        ''' base class, not StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DiagnosenRow
            Get
                Return CType(Me.Rows(index),DiagnosenRow)
            End Get
        End Property
        
        Public Event DiagnosenRowChanging As DiagnosenRowChangeEventHandler
        
        Public Event DiagnosenRowChanged As DiagnosenRowChangeEventHandler
        
        Public Event DiagnosenRowDeleting As DiagnosenRowChangeEventHandler
        
        Public Event DiagnosenRowDeleted As DiagnosenRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row previously obtained from NewDiagnosenRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDiagnosenRow(ByVal row As DiagnosenRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The positional order is Datum, ICDNr, ICDText, matching InitClass. For example,
        ''' AddDiagnosenRow(d, a, b) stores d in Datum, a in ICDNr and b in ICDText.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDiagnosenRow(ByVal Datum As Date, ByVal ICDNr As String, ByVal ICDText As String) As DiagnosenRow
            Dim rowDiagnosenRow As DiagnosenRow = CType(Me.NewRow,DiagnosenRow)
            Dim columnValuesArray() As Object = New Object() {Datum, ICDNr, ICDText}
            rowDiagnosenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDiagnosenRow)
            Return rowDiagnosenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The structure is copied without rows, and the column fields of the copy are then rebound
        ''' to its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DiagnosenDataTable = CType(MyBase.Clone,DiagnosenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Keeps base-class copies typed as DiagnosenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DiagnosenDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up the three columns by name. Any name that is missing leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDatum = MyBase.Columns("Datum")
            Me.columnICDNr = MyBase.Columns("ICDNr")
            Me.columnICDText = MyBase.Columns("ICDText")
        End Sub
        
        ''' <summary>
        ''' Creates the columns without keys, defaults or non-null rules, so rows may repeat and any
        ''' column may hold DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDatum = New Global.System.Data.DataColumn("Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatum)
            Me.columnICDNr = New Global.System.Data.DataColumn("ICDNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICDNr)
            Me.columnICDText = New Global.System.Data.DataColumn("ICDText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICDText)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with all columns DBNull. It must be added before it appears in
        ''' Count or the enumeration.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDiagnosenRow() As DiagnosenRow
            Return CType(Me.NewRow,DiagnosenRow)
        End Function
        
        ''' <summary>
        ''' Ensures that rows created by NewRow, by Merge or while reading XML are DiagnosenRow
        ''' objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DiagnosenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DiagnosenRow)
        End Function
        
        ''' <summary>
        ''' Like the other OnRow overrides, it raises the typed event after the base event and only
        ''' when it has subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DiagnosenRowChangedEvent) Is Nothing) Then
                RaiseEvent DiagnosenRowChanged(Me, New DiagnosenRowChangeEvent(CType(e.Row,DiagnosenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DiagnosenRowChangingEvent) Is Nothing) Then
                RaiseEvent DiagnosenRowChanging(Me, New DiagnosenRowChangeEvent(CType(e.Row,DiagnosenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DiagnosenRowDeletedEvent) Is Nothing) Then
                RaiseEvent DiagnosenRowDeleted(Me, New DiagnosenRowChangeEvent(CType(e.Row,DiagnosenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DiagnosenRowDeletingEvent) Is Nothing) Then
                RaiseEvent DiagnosenRowDeleting(Me, New DiagnosenRowChangeEvent(CType(e.Row,DiagnosenRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright; unlike Delete, nothing is left for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDiagnosenRow(ByVal row As DiagnosenRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table schema provider with the same structure as the one in EinfachDataTable, differing
        ''' only in the fixed tableTypeName value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BasisDataSet = New BasisDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "DiagnosenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class LeistungenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Six cached columns: a Date, two strings, an Integer and two Decimals.
        ''' </summary>
        Private columnDatum As Global.System.Data.DataColumn
        
        Private columnLeistungsNr As Global.System.Data.DataColumn
        
        Private columnLeistungsText As Global.System.Data.DataColumn
        
        Private columnPunktzahl As Global.System.Data.DataColumn
        
        Private columnFaktor As Global.System.Data.DataColumn
        
        Private columnBetrag As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Default constructor; it names the table Leistungen before creating its columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Leistungen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from a plain schema table without columns, leaving those for
        ''' Merge. The source table must belong to a DataSet.
        ''' </summary>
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
        
        ''' <summary>
        ''' Deserialization constructor that rebinds the column fields once the base has restored
        ''' the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PunktzahlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPunktzahl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaktorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaktor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBetrag
            End Get
        End Property
        
        ''' <summary>
        ''' Row count straight from Rows, including rows marked Deleted that have not been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. An invalid index throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LeistungenRow
            Get
                Return CType(Me.Rows(index),LeistungenRow)
            End Get
        End Property
        
        Public Event LeistungenRowChanging As LeistungenRowChangeEventHandler
        
        Public Event LeistungenRowChanged As LeistungenRowChangeEventHandler
        
        Public Event LeistungenRowDeleting As LeistungenRowChangeEventHandler
        
        Public Event LeistungenRowDeleted As LeistungenRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row previously obtained from NewLeistungenRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLeistungenRow(ByVal row As LeistungenRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The positional order follows InitClass: Datum, LeistungsNr, LeistungsText, Punktzahl,
        ''' Faktor, Betrag. Betrag is stored exactly as passed; nothing in this table derives it
        ''' from Punktzahl or Faktor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLeistungenRow(ByVal Datum As Date, ByVal LeistungsNr As String, ByVal LeistungsText As String, ByVal Punktzahl As Integer, ByVal Faktor As Decimal, ByVal Betrag As Decimal) As LeistungenRow
            Dim rowLeistungenRow As LeistungenRow = CType(Me.NewRow,LeistungenRow)
            Dim columnValuesArray() As Object = New Object() {Datum, LeistungsNr, LeistungsText, Punktzahl, Faktor, Betrag}
            rowLeistungenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLeistungenRow)
            Return rowLeistungenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The structure is copied without rows, and the copy's column fields are then rebound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LeistungenDataTable = CType(MyBase.Clone,LeistungenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Keeps base-class copies typed as LeistungenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LeistungenDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds all six column fields by name after cloning or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDatum = MyBase.Columns("Datum")
            Me.columnLeistungsNr = MyBase.Columns("LeistungsNr")
            Me.columnLeistungsText = MyBase.Columns("LeistungsText")
            Me.columnPunktzahl = MyBase.Columns("Punktzahl")
            Me.columnFaktor = MyBase.Columns("Faktor")
            Me.columnBetrag = MyBase.Columns("Betrag")
        End Sub
        
        ''' <summary>
        ''' Punktzahl is an Integer, while Faktor and Betrag are Decimal, so fractional values are
        ''' kept as exact decimals rather than binary floating point; for example, 2.3 is stored as
        ''' exactly 2.3. No column carries a key, default or non-null rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDatum = New Global.System.Data.DataColumn("Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatum)
            Me.columnLeistungsNr = New Global.System.Data.DataColumn("LeistungsNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsNr)
            Me.columnLeistungsText = New Global.System.Data.DataColumn("LeistungsText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsText)
            Me.columnPunktzahl = New Global.System.Data.DataColumn("Punktzahl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPunktzahl)
            Me.columnFaktor = New Global.System.Data.DataColumn("Faktor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaktor)
            Me.columnBetrag = New Global.System.Data.DataColumn("Betrag", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBetrag)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row whose six columns are all DBNull until they are assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLeistungenRow() As LeistungenRow
            Return CType(Me.NewRow,LeistungenRow)
        End Function
        
        ''' <summary>
        ''' Ensures that rows created by NewRow, by Merge or while reading XML are LeistungenRow
        ''' objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LeistungenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LeistungenRow)
        End Function
        
        ''' <summary>
        ''' Typed events follow the base events and are raised only when they have subscribers, as
        ''' in the other tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LeistungenRowChangedEvent) Is Nothing) Then
                RaiseEvent LeistungenRowChanged(Me, New LeistungenRowChangeEvent(CType(e.Row,LeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LeistungenRowChangingEvent) Is Nothing) Then
                RaiseEvent LeistungenRowChanging(Me, New LeistungenRowChangeEvent(CType(e.Row,LeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LeistungenRowDeletedEvent) Is Nothing) Then
                RaiseEvent LeistungenRowDeleted(Me, New LeistungenRowChangeEvent(CType(e.Row,LeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LeistungenRowDeletingEvent) Is Nothing) Then
                RaiseEvent LeistungenRowDeleting(Me, New LeistungenRowChangeEvent(CType(e.Row,LeistungenRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLeistungenRow(ByVal row As LeistungenRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table schema provider with the same structure as the one in EinfachDataTable, differing
        ''' only in the fixed tableTypeName value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BasisDataSet = New BasisDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "LeistungenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ExtraLeistungenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Two cached columns: a string and a Decimal. The Betrag column here is separate from the
        ''' one in the Leistungen table, even though the names match.
        ''' </summary>
        Private columnPosten As Global.System.Data.DataColumn
        
        Private columnBetrag As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Default constructor; it names the table ExtraLeistungen before creating its two columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ExtraLeistungen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from a plain schema table, leaving the columns for Merge.
        ''' The source table must belong to a DataSet.
        ''' </summary>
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
        
        ''' <summary>
        ''' Deserialization constructor that rebinds both column fields after the base restore.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PostenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBetrag
            End Get
        End Property
        
        ''' <summary>
        ''' Row count straight from Rows, including rows marked Deleted that have not been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. An invalid index throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ExtraLeistungenRow
            Get
                Return CType(Me.Rows(index),ExtraLeistungenRow)
            End Get
        End Property
        
        Public Event ExtraLeistungenRowChanging As ExtraLeistungenRowChangeEventHandler
        
        Public Event ExtraLeistungenRowChanged As ExtraLeistungenRowChangeEventHandler
        
        Public Event ExtraLeistungenRowDeleting As ExtraLeistungenRowChangeEventHandler
        
        Public Event ExtraLeistungenRowDeleted As ExtraLeistungenRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row previously obtained from NewExtraLeistungenRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddExtraLeistungenRow(ByVal row As ExtraLeistungenRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The positional order is Posten, then Betrag. For example, AddExtraLeistungenRow(p,
        ''' 12.5D) stores p in Posten and 12.5 in Betrag.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddExtraLeistungenRow(ByVal Posten As String, ByVal Betrag As Decimal) As ExtraLeistungenRow
            Dim rowExtraLeistungenRow As ExtraLeistungenRow = CType(Me.NewRow,ExtraLeistungenRow)
            Dim columnValuesArray() As Object = New Object() {Posten, Betrag}
            rowExtraLeistungenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowExtraLeistungenRow)
            Return rowExtraLeistungenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The structure is copied without rows, and both column fields of the copy are then
        ''' rebound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ExtraLeistungenDataTable = CType(MyBase.Clone,ExtraLeistungenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Keeps base-class copies typed as ExtraLeistungenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ExtraLeistungenDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up both columns by name. A missing name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPosten = MyBase.Columns("Posten")
            Me.columnBetrag = MyBase.Columns("Betrag")
        End Sub
        
        ''' <summary>
        ''' Creates the two columns without keys, defaults or non-null rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPosten = New Global.System.Data.DataColumn("Posten", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosten)
            Me.columnBetrag = New Global.System.Data.DataColumn("Betrag", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBetrag)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with both columns DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewExtraLeistungenRow() As ExtraLeistungenRow
            Return CType(Me.NewRow,ExtraLeistungenRow)
        End Function
        
        ''' <summary>
        ''' Ensures that rows created by NewRow, by Merge or while reading XML are
        ''' ExtraLeistungenRow objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ExtraLeistungenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ExtraLeistungenRow)
        End Function
        
        ''' <summary>
        ''' Typed events follow the base events and are raised only when they have subscribers, as
        ''' in the other tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ExtraLeistungenRowChangedEvent) Is Nothing) Then
                RaiseEvent ExtraLeistungenRowChanged(Me, New ExtraLeistungenRowChangeEvent(CType(e.Row,ExtraLeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ExtraLeistungenRowChangingEvent) Is Nothing) Then
                RaiseEvent ExtraLeistungenRowChanging(Me, New ExtraLeistungenRowChangeEvent(CType(e.Row,ExtraLeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ExtraLeistungenRowDeletedEvent) Is Nothing) Then
                RaiseEvent ExtraLeistungenRowDeleted(Me, New ExtraLeistungenRowChangeEvent(CType(e.Row,ExtraLeistungenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ExtraLeistungenRowDeletingEvent) Is Nothing) Then
                RaiseEvent ExtraLeistungenRowDeleting(Me, New ExtraLeistungenRowChangeEvent(CType(e.Row,ExtraLeistungenRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveExtraLeistungenRow(ByVal row As ExtraLeistungenRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table schema provider with the same structure as the others, differing only in the fixed
        ''' tableTypeName value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BasisDataSet = New BasisDataSet()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "ExtraLeistungenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EinfachRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached once at construction, so that each property can reach its
        ''' column field without casting Me.Table again.
        ''' </summary>
        Private tableEinfach As EinfachDataTable
        
        ''' <summary>
        ''' Reached only through EinfachDataTable.NewRowFromBuilder, whose builder ties this row to
        ''' that table. The cast therefore always finds an EinfachDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEinfach = CType(Me.Table,EinfachDataTable)
        End Sub
        
        ''' <summary>
        ''' Each getter reads the current value through the cached column and casts it. A DBNull
        ''' value cannot be cast, so the resulting InvalidCastException is rethrown as
        ''' StrongTypingException with the original as its inner exception. When the column may be
        ''' empty, call IsRechnungsNummerNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RechnungsNummer() As String
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.RechnungsNummerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RechnungsNummer in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the base indexer converts the value to the column type, raises
                ' the table's changing and changed events, and updates the row's state.
                Me(Me.tableEinfach.RechnungsNummerColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' For a new row from NewEinfachRow, this getter throws until a date has been assigned,
        ''' because the column starts as DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Briefdatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.BriefdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Briefdatum in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.BriefdatumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter with the same DBNull rule. An unset Betreff throws instead of returning
        ''' Nothing or an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Betreff() As String
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.BetreffColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Betreff in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.BetreffColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading a value that was never set throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxFaktorText() As String
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.MaxFaktorTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MaxFaktorText in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.MaxFaktorTextColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean getter. An unset value throws instead of returning False, so DBNull and False
        ''' stay distinct.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MinusZehnProzent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.MinusZehnProzentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte MinusZehnProzent in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.MinusZehnProzentColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter with the same DBNull rule as the other properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Frist() As String
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.FristColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Frist in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.FristColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter with the same DBNull rule as the other properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Konto() As String
            Get
                Try 
                    Return CType(Me(Me.tableEinfach.KontoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Konto in Tabelle Einfach ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEinfach.KontoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each IsXNull and SetXNull pair reads or writes DBNull directly. For the Date and Boolean
        ''' columns, SetXNull is the only way back to an empty value, since their properties take
        ''' non-nullable types.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRechnungsNummerNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.RechnungsNummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRechnungsNummerNull()
            ' Writing DBNull raises the same change events as any other assignment.
            Me(Me.tableEinfach.RechnungsNummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBriefdatumNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.BriefdatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBriefdatumNull()
            ' Clears the date. Afterwards, Briefdatum throws on read until it is set again.
            Me(Me.tableEinfach.BriefdatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBetreffNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.BetreffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBetreffNull()
            Me(Me.tableEinfach.BetreffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxFaktorTextNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.MaxFaktorTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxFaktorTextNull()
            Me(Me.tableEinfach.MaxFaktorTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMinusZehnProzentNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.MinusZehnProzentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMinusZehnProzentNull()
            ' Clears the Boolean column. IsMinusZehnProzentNull then returns True, while the
            ' MinusZehnProzent getter throws.
            Me(Me.tableEinfach.MinusZehnProzentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFristNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.FristColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFristNull()
            Me(Me.tableEinfach.FristColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKontoNull() As Boolean
            Return Me.IsNull(Me.tableEinfach.KontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKontoNull()
            Me(Me.tableEinfach.KontoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DiagnosenRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached so that the properties can reach their column fields directly.
        ''' </summary>
        Private tableDiagnosen As DiagnosenDataTable
        
        ''' <summary>
        ''' Reached only through DiagnosenDataTable.NewRowFromBuilder, so the cast always matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDiagnosen = CType(Me.Table,DiagnosenDataTable)
        End Sub
        
        ''' <summary>
        ''' The Date getter throws StrongTypingException while the value is DBNull. A new row stays
        ''' in that state until Datum is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDiagnosen.DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Datum in Tabelle Diagnosen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiagnosen.DatumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter. DBNull becomes StrongTypingException rather than Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICDNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiagnosen.ICDNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ICDNr in Tabelle Diagnosen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiagnosen.ICDNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter with the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICDText() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiagnosen.ICDTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ICDText in Tabelle Diagnosen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiagnosen.ICDTextColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checks for DBNull without touching the typed getter, so it never throws for an empty
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatumNull() As Boolean
            Return Me.IsNull(Me.tableDiagnosen.DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatumNull()
            ' Clears Datum, the only way to empty it since the property takes a Date.
            Me(Me.tableDiagnosen.DatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICDNrNull() As Boolean
            Return Me.IsNull(Me.tableDiagnosen.ICDNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICDNrNull()
            Me(Me.tableDiagnosen.ICDNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICDTextNull() As Boolean
            Return Me.IsNull(Me.tableDiagnosen.ICDTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICDTextNull()
            Me(Me.tableDiagnosen.ICDTextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LeistungenRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached so that the properties can reach their column fields directly.
        ''' </summary>
        Private tableLeistungen As LeistungenDataTable
        
        ''' <summary>
        ''' Reached only through LeistungenDataTable.NewRowFromBuilder, so the cast always matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLeistungen = CType(Me.Table,LeistungenDataTable)
        End Sub
        
        ''' <summary>
        ''' The Date getter throws StrongTypingException while the value is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Datum in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeistungen.DatumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter. DBNull becomes StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeistungsNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.LeistungsNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LeistungsNr in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeistungen.LeistungsNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String getter with the same DBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeistungsText() As String
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.LeistungsTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LeistungsText in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeistungen.LeistungsTextColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer getter. An unset value throws instead of returning 0, so check IsPunktzahlNull
        ''' first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Punktzahl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.PunktzahlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Punktzahl in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                ' The value is stored as given; nothing in this row recalculates Betrag when
                ' Punktzahl changes.
                Me(Me.tableLeistungen.PunktzahlColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal getter. DBNull throws instead of returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Faktor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.FaktorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Faktor in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeistungen.FaktorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal getter for the stored amount. DBNull throws instead of returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Betrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLeistungen.BetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Betrag in Tabelle Leistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLeistungen.BetragColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null checks and setters for the six columns. For the Date, Integer and Decimal columns,
        ''' SetXNull is the only way to return to an empty value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatumNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatumNull()
            Me(Me.tableLeistungen.DatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsNrNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.LeistungsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsNrNull()
            Me(Me.tableLeistungen.LeistungsNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsTextNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.LeistungsTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsTextNull()
            Me(Me.tableLeistungen.LeistungsTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPunktzahlNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.PunktzahlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPunktzahlNull()
            Me(Me.tableLeistungen.PunktzahlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaktorNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.FaktorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaktorNull()
            ' Clears Faktor. Callers that compute with it must test IsFaktorNull first, or the
            ' getter throws.
            Me(Me.tableLeistungen.FaktorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBetragNull() As Boolean
            Return Me.IsNull(Me.tableLeistungen.BetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBetragNull()
            Me(Me.tableLeistungen.BetragColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ExtraLeistungenRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached so that both properties can reach their column fields directly.
        ''' </summary>
        Private tableExtraLeistungen As ExtraLeistungenDataTable
        
        ''' <summary>
        ''' Reached only through ExtraLeistungenDataTable.NewRowFromBuilder, so the cast always
        ''' matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableExtraLeistungen = CType(Me.Table,ExtraLeistungenDataTable)
        End Sub
        
        ''' <summary>
        ''' String getter. DBNull becomes StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Posten() As String
            Get
                Try 
                    Return CType(Me(Me.tableExtraLeistungen.PostenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Posten in Tabelle ExtraLeistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableExtraLeistungen.PostenColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal getter. An unset amount throws instead of returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Betrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableExtraLeistungen.BetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Betrag in Tabelle ExtraLeistungen ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableExtraLeistungen.BetragColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checks Posten for DBNull without throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostenNull() As Boolean
            Return Me.IsNull(Me.tableExtraLeistungen.PostenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostenNull()
            Me(Me.tableExtraLeistungen.PostenColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks Betrag for DBNull without throwing. Use it before summing amounts.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBetragNull() As Boolean
            Return Me.IsNull(Me.tableExtraLeistungen.BetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBetragNull()
            Me(Me.tableExtraLeistungen.BetragColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EinfachRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action are fixed at construction, and handlers read them through the
        ''' read-only properties below.
        ''' </summary>
        Private eventRow As EinfachRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the OnRow overrides of EinfachDataTable from the base event's row, cast to
        ''' EinfachRow, and its action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EinfachRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EinfachRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action taken from the base event, for example Add, Change or Delete.
        ''' </summary>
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
    Public Class DiagnosenRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row and action for one Diagnosen event. Neither can change after construction.
        ''' </summary>
        Private eventRow As DiagnosenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the OnRow overrides of DiagnosenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DiagnosenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DiagnosenRow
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
    Public Class LeistungenRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row and action for one Leistungen event. Neither can change after
        ''' construction.
        ''' </summary>
        Private eventRow As LeistungenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the OnRow overrides of LeistungenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LeistungenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LeistungenRow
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
    Public Class ExtraLeistungenRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row and action for one ExtraLeistungen event. Neither can change after
        ''' construction.
        ''' </summary>
        Private eventRow As ExtraLeistungenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the OnRow overrides of ExtraLeistungenDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ExtraLeistungenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ExtraLeistungenRow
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
