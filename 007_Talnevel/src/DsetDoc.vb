'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsetDoc"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsetDoc
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the DocFattInt table held in the base Tables collection. InitClass
    ''' creates it, and InitVars re-reads it by name. If no table of that name is present, for
    ''' example after the table has been removed, the field becomes Nothing.
    ''' </summary>
    Private tableDocFattInt As DocFattIntDataTable
    
    ''' <summary>
    ''' Typed reference to the DocFattIntest table. InitVars keeps it in step with MyBase.Tables in
    ''' the same way as tableDocFattInt, so it is only as current as the last InitVars call.
    ''' </summary>
    Private tableDocFattIntest As DocFattIntestDataTable
    
    ''' <summary>
    ''' Typed reference to the DocFattDestinatario table. The public property returns this field
    ''' without looking anything up, so it must be refreshed by InitVars whenever the Tables
    ''' collection changes.
    ''' </summary>
    Private tableDocFattDestinatario As DocFattDestinatarioDataTable
    
    ''' <summary>
    ''' Typed reference to the DTPagamentoEstrC table. InitClass assigns it on construction, and
    ''' InitVars re-reads it by name after loads, merges, clones and table removals.
    ''' </summary>
    Private tableDTPagamentoEstrC As DTPagamentoEstrCDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. It starts at
    ''' IncludeSchema, and InitClass sets the same value again. Clone copies it across explicitly
    ''' because the value lives in this class, not in the base DataSet.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Building the schema between BeginInit and EndInit defers the DataSet's initialization
        ' work until all four tables and their columns have been added.
        Me.BeginInit
        Me.InitClass
        ' The handler is attached only after InitClass has added the four tables, so those
        ' additions never reach SchemaChanged. From here on, any table or relation removal makes
        ' the typed fields re-read the collections.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base constructor not to build the schema itself. The code below
        ' restores the schema either from the binary payload or from the stored XML schema string.
        MyBase.New(info, context, false)
        ' In the binary format the base class has already recreated the tables through each typed
        ' table's deserialization constructor, and that constructor runs the table's own InitVars.
        ' Only the dataset-level table fields still need binding, so InitVars(False) skips the
        ' per-table pass.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            ' The handler wiring is repeated here because the early Return below skips the wiring
            ' at the end of the constructor.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returning here skips the whole XML path, including GetSerializationData, because the
            ' binary payload has already supplied the rows.
            Return
        End If
        ' For the XML format the schema travels as a string under the "XmlSchema" key. If that key
        ' is missing, GetValue throws and deserialization stops.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first read into a throwaway untyped DataSet. Each table
        ' found there can then be replaced by its typed counterpart before any columns exist in
        ' this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The untyped copy only supplies table names, settings and columns. It is used as the
            ' source for Merge and is not kept.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each typed table is added only if the stored schema contains a table with that exact
            ' name. A name missing from the schema leaves the matching field Nothing after
            ' InitVars.
            If (Not (ds.Tables("DocFattInt")) Is Nothing) Then
                ' The Friend table constructor copies the name, prefix, capacity, and any locale,
                ' case or namespace setting that differs from the source dataset. It adds no
                ' columns; the Merge below supplies them.
                MyBase.Tables.Add(New DocFattIntDataTable(ds.Tables("DocFattInt")))
            End If
            If (Not (ds.Tables("DocFattIntest")) Is Nothing) Then
                MyBase.Tables.Add(New DocFattIntestDataTable(ds.Tables("DocFattIntest")))
            End If
            If (Not (ds.Tables("DocFattDestinatario")) Is Nothing) Then
                MyBase.Tables.Add(New DocFattDestinatarioDataTable(ds.Tables("DocFattDestinatario")))
            End If
            If (Not (ds.Tables("DTPagamentoEstrC")) Is Nothing) Then
                MyBase.Tables.Add(New DTPagamentoEstrCDataTable(ds.Tables("DTPagamentoEstrC")))
            End If
            ' Dataset-level settings are copied before Merge, so the merged tables and rows take
            ' this dataset's name, namespace, locale, case sensitivity and constraint setting from
            ' the stored schema rather than the InitClass defaults.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add copies columns and rows
            ' from the untyped copy into the typed tables added above, creating any columns they
            ' lack.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Must run after Merge, because only then do the typed tables hold their columns.
            ' InitVars can then bind both the table fields and every table's column fields;
            ' calling it earlier would leave the column fields Nothing.
            Me.InitVars
        Else
            ' Without IncludeSchema, the stored schema string is read straight into this instance
            ' instead of through the untyped copy.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data from the serialization info into the tables prepared above. Both XML
        ' branches reach this call.
        Me.GetSerializationData(info, context)
        ' Same wiring as the public constructor, placed last so the table additions above do not
        ' go through SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Content visibility lets the designer persist the table's contents rather than the table
    ''' reference, and Browsable(False) hides it from the property grid.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocFattInt() As DocFattIntDataTable
        Get
            ' Returns the cached field rather than looking up MyBase.Tables("DocFattInt"). After a
            ' removal it returns whatever the last InitVars found, which is Nothing once the table
            ' is gone.
            Return Me.tableDocFattInt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocFattIntest() As DocFattIntestDataTable
        Get
            ' Returns the cached typed reference. Callers get Nothing, not an exception, when the
            ' current schema lacks a DocFattIntest table.
            Return Me.tableDocFattIntest
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DocFattDestinatario() As DocFattDestinatarioDataTable
        Get
            ' Returns the cached typed reference set by InitClass or InitVars. Rows added through
            ' it go into the same object held in MyBase.Tables.
            Return Me.tableDocFattDestinatario
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTPagamentoEstrC() As DTPagamentoEstrCDataTable
        Get
            ' Returns the cached DTPagamentoEstrC reference, which is Nothing if the stored schema
            ' that was loaded had no table of that name.
            Return Me.tableDTPagamentoEstrC
        End Get
    End Property
    
    ''' <summary>
    ''' Visible and Browsable, unlike the table properties, so the mode can be set from the
    ''' designer's property grid.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' Answers from the local field only; the base class's own storage for the mode is
            ' never read here.
            Return Me._schemaSerializationMode
        End Get
        Set
            ' Only stores the value. It takes effect the next time the dataset is serialized, when
            ' the stored mode is consulted.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to attach Hidden designer visibility; the collection returned
    ''' is the same base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Any table added or removed through this collection is the same one that InitVars
            ' reads by name, and removals trigger SchemaChanged.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' InitClass declares no relations, so this collection starts empty; it is still
            ' watched by SchemaChanged for removals.
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the four typed tables inside a BeginInit/EndInit bracket, as the public constructor
    ''' does, but it does not attach the SchemaChanged handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The cast relies on the base Clone returning an instance of the runtime type, DsetDoc.
        ' The clone's own fields are then re-bound by InitVars to the tables it actually holds.
        Dim cln As DsetDoc = CType(MyBase.Clone,DsetDoc)
        cln.InitVars
        ' Copied by hand because SchemaSerializationMode is stored in this class's private field,
        ' which the base Clone does not carry over.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Together with the Hidden attribute on Tables, this keeps designer code from persisting
        ' the tables collection as a property value.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same as ShouldSerializeTables, for the relations collection.
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this dataset from XML when it is deserialized through the XML serializer. It mirrors
    ''' the XML branch of the deserialization constructor, but it reads both schema and data from
    ''' the reader.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' DetermineSchemaSerializationMode inspects the incoming XML to decide whether an inline
        ' schema is present.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the existing tables and relations first. Otherwise, adding a typed table
            ' whose name is already present in the collection would throw a duplicate-name error.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Reads schema and data together into the untyped copy, so the typed tables can be
            ' added below before any rows reach this instance.
            ds.ReadXml(reader)
            If (Not (ds.Tables("DocFattInt")) Is Nothing) Then
                ' The same name-by-name substitution as in the deserialization constructor: only
                ' tables present in the incoming schema are recreated as typed tables.
                MyBase.Tables.Add(New DocFattIntDataTable(ds.Tables("DocFattInt")))
            End If
            If (Not (ds.Tables("DocFattIntest")) Is Nothing) Then
                MyBase.Tables.Add(New DocFattIntestDataTable(ds.Tables("DocFattIntest")))
            End If
            If (Not (ds.Tables("DocFattDestinatario")) Is Nothing) Then
                MyBase.Tables.Add(New DocFattDestinatarioDataTable(ds.Tables("DocFattDestinatario")))
            End If
            If (Not (ds.Tables("DTPagamentoEstrC")) Is Nothing) Then
                MyBase.Tables.Add(New DTPagamentoEstrCDataTable(ds.Tables("DTPagamentoEstrC")))
            End If
            ' Settings are copied before Merge for the same reason as in the constructor; the
            ' merged tables then follow the incoming dataset's locale and case rules.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Brings the columns and rows from the untyped copy into the freshly added typed
            ' tables, creating the missing columns.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Binds the table fields and column fields now that Merge has created the columns.
            Me.InitVars
        Else
            ' With no inline schema, the XML is read into the existing typed tables, which keep
            ' the columns InitClass created.
            Me.ReadXml(reader)
            ' InitVars then re-binds the fields in case reading changed the table collection.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the dataset's XSD as an XmlSchema object. It round-trips the schema through memory,
    ''' writing it with WriteXmlSchema and parsing it back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' Passing Nothing as the encoding leaves the XmlTextWriter at its default encoding. The
        ' schema is written into the memory stream, not to disk.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required: after writing, the stream sits at its end, and the reader would
        ' otherwise see no content.
        stream.Position = 0
        ' With Nothing as the validation handler, a malformed schema makes XmlSchema.Read throw
        ' instead of reporting a warning.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand used after Merge, ReadXml, Clone and table removal. It always refreshes the column
    ''' fields of each table found as well.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Re-binds the four typed table fields by name from MyBase.Tables. When initTable is True, it
    ''' also makes each table found re-bind its column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' A name that is not present gives Nothing, and CType of Nothing stays Nothing. A table of
        ' that name that is not a DocFattIntDataTable makes the cast throw InvalidCastException.
        Me.tableDocFattInt = CType(MyBase.Tables("DocFattInt"),DocFattIntDataTable)
        ' initTable is False only on the binary deserialization path, where each table's
        ' deserialization constructor has already run its own InitVars.
        If (initTable = true) Then
            ' The Nothing check lets a dataset whose stored schema lacked this table pass through
            ' without error.
            If (Not (Me.tableDocFattInt) Is Nothing) Then
                Me.tableDocFattInt.InitVars
            End If
        End If
        ' Same lookup as above for DocFattIntest. Each table is handled independently, so one
        ' missing table does not stop the others from being bound.
        Me.tableDocFattIntest = CType(MyBase.Tables("DocFattIntest"),DocFattIntestDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocFattIntest) Is Nothing) Then
                Me.tableDocFattIntest.InitVars
            End If
        End If
        ' DocFattDestinatario is bound the same way; its column fields are refreshed only when
        ' initTable is True and the table exists.
        Me.tableDocFattDestinatario = CType(MyBase.Tables("DocFattDestinatario"),DocFattDestinatarioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDocFattDestinatario) Is Nothing) Then
                Me.tableDocFattDestinatario.InitVars
            End If
        End If
        ' The last of the four lookups. After this call, every typed table field matches
        ' MyBase.Tables exactly, including Nothing for any absent name.
        Me.tableDTPagamentoEstrC = CType(MyBase.Tables("DTPagamentoEstrC"),DTPagamentoEstrCDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTPagamentoEstrC) Is Nothing) Then
                Me.tableDTPagamentoEstrC.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset-level settings and creates the four typed tables. Each table's own
    ''' constructor adds its columns, so this method leaves a complete, empty schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' The dataset name is also the XML root element name given by the XmlRoot attribute on the
        ' class, so both name the same element.
        Me.DataSetName = "DsetDoc"
        Me.Prefix = ""
        ' This namespace is reused by GetTypedDataSetSchema and by every GetTypedTableSchema as a
        ' fixed attribute value. Changing it changes the schema they publish.
        Me.Namespace = "http://tempuri.org/DsetDoc.xsd"
        ' InitClass declares no keys, unique constraints or relations, so this setting has nothing
        ' to check until such constraints are added elsewhere.
        Me.EnforceConstraints = true
        ' Repeats the field's initial value. The constructor path therefore always starts with the
        ' schema included in serialized output.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Constructing the table runs its InitClass, so it arrives with its seven columns before
        ' being added to the collection.
        Me.tableDocFattInt = New DocFattIntDataTable()
        MyBase.Tables.Add(Me.tableDocFattInt)
        ' DocFattIntest arrives with its nine columns, including the Byte() Logo column.
        Me.tableDocFattIntest = New DocFattIntestDataTable()
        MyBase.Tables.Add(Me.tableDocFattIntest)
        ' DocFattDestinatario arrives with ten columns; its ID column is Integer, unlike the
        ' String ID of DocFattIntest.
        Me.tableDocFattDestinatario = New DocFattDestinatarioDataTable()
        MyBase.Tables.Add(Me.tableDocFattDestinatario)
        ' DTPagamentoEstrC arrives with five columns, three of them Double.
        Me.tableDTPagamentoEstrC = New DTPagamentoEstrCDataTable()
        MyBase.Tables.Add(Me.tableDTPagamentoEstrC)
    End Sub
    
    ''' <summary>
    ''' Found by name by the component model serializer, following the ShouldSerialize plus
    ''' property-name pattern. Returning False keeps the table property out of designer-written
    ''' code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDocFattInt() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same pattern for DocFattIntest: the designer never persists this property's value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDocFattIntest() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same pattern for DocFattDestinatario.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDocFattDestinatario() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same pattern for DTPagamentoEstrC.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTPagamentoEstrC() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handles CollectionChanged for both Tables and Relations. Only removals matter, because every
    ''' path that adds tables calls InitVars itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Example: Tables.Remove("DTPagamentoEstrC") raises a Remove action. InitVars then sets
        ' tableDTPagamentoEstrC to Nothing, so the property stops returning a table that is no
        ' longer in the dataset.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by the XmlSchemaProvider attribute on the class. It returns a complex type made of a
    ''' single any element in the dataset namespace, and adds the full dataset schema to xs unless
    ''' an identical copy is already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance built only to obtain the namespace and the schema text; its tables
        ' are never filled.
        Dim ds As DsetDoc = New DsetDoc()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The any element's namespace is set to the dataset namespace, so the content is described
        ' only as elements from that namespace. The detailed structure lives in the schema added
        ' to xs.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' Serializes this dataset's schema through GetSchemaSerializable so it can be compared
        ' byte for byte with schemas already in the set.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The duplicate check runs only when xs already holds at least one schema for the same
        ' target namespace; otherwise the schema is simply added.
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' s1 holds this dataset's schema, and s2 is reused for each candidate in the set; both
            ' are closed in the Finally block.
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' Written once before the loop, because the same bytes are compared against every
                ' candidate.
                dsSchema.Write(s1)
                ' Enumerates only the schemas registered under this target namespace, not the
                ' whole set.
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 so each candidate is written into a clean stream
                    ' instead of after the previous one's bytes.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal lengths are checked first, as a quick filter. Example: lengths 1200
                    ' and 1180 skip the byte loop at once.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances both streams one byte at a time while the bytes agree. For two
                        ' 1200-byte schemas that differ at the 40th byte, the loop stops with
                        ' s1.Position at 40, short of the end.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 counts as a match. The type is then returned
                        ' without adding a second copy of the schema to xs.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams are closed on every exit, including the early Return inside the
                ' loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no candidate matched or no schema for the namespace existed; the dataset
        ' schema is registered so the returned type can refer to it.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature of the four DocFattInt row events; the argument carries the typed row and the
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub DocFattIntRowChangeEventHandler(ByVal sender As Object, ByVal e As DocFattIntRowChangeEvent)
    
    ''' <summary>
    ''' Signature of the DocFattIntest row events.
    ''' </summary>
    Public Delegate Sub DocFattIntestRowChangeEventHandler(ByVal sender As Object, ByVal e As DocFattIntestRowChangeEvent)
    
    ''' <summary>
    ''' Signature of the DocFattDestinatario row events.
    ''' </summary>
    Public Delegate Sub DocFattDestinatarioRowChangeEventHandler(ByVal sender As Object, ByVal e As DocFattDestinatarioRowChangeEvent)
    
    ''' <summary>
    ''' Signature of the DTPagamentoEstrC row events.
    ''' </summary>
    Public Delegate Sub DTPagamentoEstrCRowChangeEventHandler(ByVal sender As Object, ByVal e As DTPagamentoEstrCRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DocFattIntDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Set by InitClass when the table is built from scratch, and by InitVars after
        ''' deserialization, Clone or Merge. It is read by every DocFattIntRow accessor.
        ''' </summary>
        Private columnCodice As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column field for Descrizione, bound in the same two places as columnCodice.
        ''' </summary>
        Private columnDescrizione As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Quantita is a String column, as are PrzUnit and Sconto, so any arithmetic on them needs
        ''' the caller to convert the text first.
        ''' </summary>
        Private columnQuantita As Global.System.Data.DataColumn
        
        Private columnPrzUnit As Global.System.Data.DataColumn
        
        Private columnSconto As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Importo is the only Double column in this table; the row's Importo getter returns it as
        ''' Double.
        ''' </summary>
        Private columnImporto As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column field for Iva, stored as String like the other descriptive columns.
        ''' </summary>
        Private columnIva As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The table name is fixed before InitClass runs. DsetDoc.InitVars finds this table by
            ' this exact name.
            Me.TableName = "DocFattInt"
            Me.BeginInit
            ' Adding the columns between BeginInit and EndInit defers the table's initialization
            ' work until all seven columns are present.
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' The source table must belong to a DataSet, because table.DataSet is read without a
            ' Nothing check; a standalone table makes this throw.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name. Example: dataset "it-IT" and table "it-IT" are
            ' equal, so nothing is copied and the table keeps inheriting the locale of the dataset
            ' it joins.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespace is copied only when the table overrides it, so by default the table
            ' follows the owning dataset's namespace.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            ' The prefix and minimum capacity are copied unconditionally.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns and rows; InitVars then binds the column
            ' fields to the restored columns by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the bound column, or Nothing if the table's columns came from a schema without a
        ''' Codice column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantita
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrzUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrzUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSconto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImportoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImporto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIva
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked Deleted that have not yet
        ''' been accepted. It is not the number of live rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and casts the result; an index outside 0 to Count - 1 throws
        ''' from the underlying collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocFattIntRow
            Get
                ' The cast holds because NewRowFromBuilder makes every row of this table a
                ' DocFattIntRow.
                Return CType(Me.Rows(index),DocFattIntRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by OnRowChanging after the base RowChanging event; a handler that throws stops
        ''' the change from being applied.
        ''' </summary>
        Public Event DocFattIntRowChanging As DocFattIntRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowChanged after a change has been applied.
        ''' </summary>
        Public Event DocFattIntRowChanged As DocFattIntRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleting before a row is deleted.
        ''' </summary>
        Public Event DocFattIntRowDeleting As DocFattIntRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleted after a row has been deleted.
        ''' </summary>
        Public Event DocFattIntRowDeleted As DocFattIntRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDocFattIntRow(ByVal row As DocFattIntRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDocFattIntRow(ByVal Codice As String, ByVal Descrizione As String, ByVal Quantita As String, ByVal PrzUnit As String, ByVal Sconto As String, ByVal Importo As Double, ByVal Iva As String) As DocFattIntRow
            Dim rowDocFattIntRow As DocFattIntRow = CType(Me.NewRow,DocFattIntRow)
            ' The values are positional and must follow the column order in InitClass. Example:
            ' ("A1", "Desc", "3", "0.50", "0", 1.5, "22") stores 1.5 in the sixth column, Importo.
            Dim columnValuesArray() As Object = New Object() {Codice, Descrizione, Quantita, PrzUnit, Sconto, Importo, Iva}
            ' Assigning ItemArray converts each value to its column type before the row is added,
            ' so a value that cannot be converted throws here and the row is never added.
            rowDocFattIntRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocFattIntRow)
            Return rowDocFattIntRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the Rows collection. Each item is a DocFattIntRow, so a For Each with a
            ' typed loop variable works without extra casts.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema only, with no rows, into a new instance created
            ' through CreateInstance. InitVars then binds the clone's own column fields.
            Dim cln As DocFattIntDataTable = CType(MyBase.Clone,DocFattIntDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this whenever it needs an empty table of the same type, for
            ' example in Clone and Copy.
            Return New DocFattIntDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up the seven columns by name. A name that is not present gives Nothing for that
        ''' field, and the row accessors that use it then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCodice = MyBase.Columns("Codice")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnQuantita = MyBase.Columns("Quantita")
            Me.columnPrzUnit = MyBase.Columns("PrzUnit")
            Me.columnSconto = MyBase.Columns("Sconto")
            Me.columnImporto = MyBase.Columns("Importo")
            Me.columnIva = MyBase.Columns("Iva")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Every column is mapped as an XML element, created with no expression and no default
            ' value. A new row therefore starts with DBNull in each column.
            Me.columnCodice = New Global.System.Data.DataColumn("Codice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodice)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnQuantita = New Global.System.Data.DataColumn("Quantita", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantita)
            Me.columnPrzUnit = New Global.System.Data.DataColumn("PrzUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrzUnit)
            Me.columnSconto = New Global.System.Data.DataColumn("Sconto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSconto)
            ' Typed as Double, so values are checked and converted on assignment; a text value
            ' that cannot be converted throws.
            Me.columnImporto = New Global.System.Data.DataColumn("Importo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImporto)
            Me.columnIva = New Global.System.Data.DataColumn("Iva", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIva)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDocFattIntRow() As DocFattIntRow
            ' The new row is detached: it belongs to this table's schema but not to Rows until it
            ' is passed to AddDocFattIntRow.
            Return CType(Me.NewRow,DocFattIntRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the table creates, whether by NewRow, a load or a merge, is built here.
            ' This is what makes the DocFattIntRow casts elsewhere in this class valid.
            Return New DocFattIntRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which row type this table produces; it matches
            ' NewRowFromBuilder.
            Return GetType(DocFattIntRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event is raised first, so plain RowChanged subscribers run before the typed
            ' DocFattIntRowChanged subscribers.
            MyBase.OnRowChanged(e)
            ' The typed argument object is created only when someone is subscribed; with no
            ' subscribers the override adds no work.
            If (Not (Me.DocFattIntRowChangedEvent) Is Nothing) Then
                RaiseEvent DocFattIntRowChanged(Me, New DocFattIntRowChangeEvent(CType(e.Row,DocFattIntRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handlers run first; an exception thrown by either event propagates to the
            ' code that started the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.DocFattIntRowChangingEvent) Is Nothing) Then
                RaiseEvent DocFattIntRowChanging(Me, New DocFattIntRowChangeEvent(CType(e.Row,DocFattIntRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time the typed Deleted event fires, the row is in the Deleted state, so
            ' reading its current values throws; only the row reference and the action are safe to
            ' use.
            MyBase.OnRowDeleted(e)
            If (Not (Me.DocFattIntRowDeletedEvent) Is Nothing) Then
                RaiseEvent DocFattIntRowDeleted(Me, New DocFattIntRowChangeEvent(CType(e.Row,DocFattIntRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before the deletion takes effect, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.DocFattIntRowDeletingEvent) Is Nothing) Then
                RaiseEvent DocFattIntRowDeleting(Me, New DocFattIntRowChangeEvent(CType(e.Row,DocFattIntRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDocFattIntRow(ByVal row As DocFattIntRow)
            ' Rows.Remove takes the row out of the table entirely, so no Deleted row is left
            ' behind to track the removal; RowChanged handlers still fire.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DsetDoc is built only to read its namespace and obtain its schema.
            Dim ds As DsetDoc = New DsetDoc()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Allows any number of schema elements, zero or more, ahead of the data; Lax
            ' processing validates them only if their definitions are known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The diffgram element is required exactly once: MinOccurs is 1, and MaxOccurs keeps
            ' its default of 1.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed namespace attribute ties the table type to the dataset's namespace.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed tableTypeName names the typed table class, so each table type publishes a
            ' different complex type.
            attribute2.FixedValue = "DocFattIntDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The whole dataset schema is used, not just this table's part; identical copies are
            ' detected by the byte comparison below.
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
                        ' Clears the reusable stream so each candidate schema is written from the
                        ' start.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Compares byte for byte; a mismatch at the tenth byte of a 900-byte
                            ' schema ends the loop with s1.Position at 10.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' A full pass means an identical schema is already registered, so the
                            ' type is returned and xs is left unchanged.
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
            ' Registers the dataset schema under its namespace when no equal copy was found.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DocFattIntestDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' ID is a String column here, unlike DocFattDestinatario, where ID is an Integer.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column field for Ragione_Soc; like every column field, it is bound by InitClass and
        ''' re-bound by InitVars.
        ''' </summary>
        Private columnRagione_Soc As Global.System.Data.DataColumn
        
        Private columnIndirizzo As Global.System.Data.DataColumn
        
        Private columnCitta As Global.System.Data.DataColumn
        
        Private columnPiva As Global.System.Data.DataColumn
        
        Private columnUrl As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The Logo column holds a Byte array. It is the only non-text, non-numeric column in the
        ''' dataset.
        ''' </summary>
        Private columnLogo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column field for Note, the last of the nine columns in InitClass order.
        ''' </summary>
        Private columnNote As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' InitVars in DsetDoc finds this table by this exact name.
            Me.TableName = "DocFattIntest"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive is set only when the source table differs from its dataset, so a
            ' matching value keeps following the dataset.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' The prefix is always copied, even when it equals the dataset's.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the schema and rows; InitVars then finds the nine
            ' restored columns by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the bound ID column, or Nothing when the loaded schema lacks an ID column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ragione_SocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRagione_Soc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndirizzoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CittaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCitta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PivaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPiva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel
            End Get
        End Property
        
        ''' <summary>
        ''' Gives the Byte() column; DocFattIntestRow.Logo reads and writes through it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNote
            End Get
        End Property
        
        ''' <summary>
        ''' Counts Rows, including any rows that are Deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocFattIntestRow
            Get
                Return CType(Me.Rows(index),DocFattIntestRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging; it receives a DocFattIntestRowChangeEvent carrying the
        ''' row and the action.
        ''' </summary>
        Public Event DocFattIntestRowChanging As DocFattIntestRowChangeEventHandler
        
        Public Event DocFattIntestRowChanged As DocFattIntestRowChangeEventHandler
        
        Public Event DocFattIntestRowDeleting As DocFattIntestRowChangeEventHandler
        
        Public Event DocFattIntestRowDeleted As DocFattIntestRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDocFattIntestRow(ByVal row As DocFattIntestRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDocFattIntestRow(ByVal ID As String, ByVal Ragione_Soc As String, ByVal Indirizzo As String, ByVal Citta As String, ByVal Piva As String, ByVal Url As String, ByVal Tel As String, ByVal Logo() As Byte, ByVal Note As String) As DocFattIntestRow
            Dim rowDocFattIntestRow As DocFattIntestRow = CType(Me.NewRow,DocFattIntestRow)
            ' Positional array in InitClass column order. Swapping two String arguments would not
            ' fail; the values would silently land in the wrong columns.
            Dim columnValuesArray() As Object = New Object() {ID, Ragione_Soc, Indirizzo, Citta, Piva, Url, Tel, Logo, Note}
            rowDocFattIntestRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocFattIntestRow)
            Return rowDocFattIntestRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Each enumerated item is a DocFattIntestRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Schema-only copy; InitVars rebinds the clone's nine column fields to its own
            ' columns.
            Dim cln As DocFattIntestDataTable = CType(MyBase.Clone,DocFattIntestDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class uses this to create empty tables of the same type during Clone and
            ' Copy.
            Return New DocFattIntestDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnRagione_Soc = MyBase.Columns("Ragione_Soc")
            Me.columnIndirizzo = MyBase.Columns("Indirizzo")
            Me.columnCitta = MyBase.Columns("Citta")
            Me.columnPiva = MyBase.Columns("Piva")
            Me.columnUrl = MyBase.Columns("Url")
            Me.columnTel = MyBase.Columns("Tel")
            Me.columnLogo = MyBase.Columns("Logo")
            Me.columnNote = MyBase.Columns("Note")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnRagione_Soc = New Global.System.Data.DataColumn("Ragione_Soc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRagione_Soc)
            Me.columnIndirizzo = New Global.System.Data.DataColumn("Indirizzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzo)
            Me.columnCitta = New Global.System.Data.DataColumn("Citta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCitta)
            Me.columnPiva = New Global.System.Data.DataColumn("Piva", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPiva)
            Me.columnUrl = New Global.System.Data.DataColumn("Url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrl)
            Me.columnTel = New Global.System.Data.DataColumn("Tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel)
            ' GetType(Byte()) makes the column hold binary data; it is written into XML as an
            ' element like the others.
            Me.columnLogo = New Global.System.Data.DataColumn("Logo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDocFattIntestRow() As DocFattIntestRow
            ' A detached row with DBNull in every column until values are set.
            Return CType(Me.NewRow,DocFattIntestRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The single construction point for this table's rows, which makes every row a
            ' DocFattIntestRow.
            Return New DocFattIntestRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocFattIntestRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base subscribers are notified first, then typed ones, and only if any are attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.DocFattIntestRowChangedEvent) Is Nothing) Then
                RaiseEvent DocFattIntestRowChanged(Me, New DocFattIntestRowChangeEvent(CType(e.Row,DocFattIntestRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base RowChanging runs before the typed event; an exception from either leaves
            ' the row unchanged.
            MyBase.OnRowChanging(e)
            If (Not (Me.DocFattIntestRowChangingEvent) Is Nothing) Then
                RaiseEvent DocFattIntestRowChanging(Me, New DocFattIntestRowChangeEvent(CType(e.Row,DocFattIntestRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed Deleted event gets a row whose current values can no longer be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.DocFattIntestRowDeletedEvent) Is Nothing) Then
                RaiseEvent DocFattIntestRowDeleted(Me, New DocFattIntestRowChangeEvent(CType(e.Row,DocFattIntestRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Values are still readable here, before the delete is applied.
            MyBase.OnRowDeleting(e)
            If (Not (Me.DocFattIntestRowDeletingEvent) Is Nothing) Then
                RaiseEvent DocFattIntestRowDeleting(Me, New DocFattIntestRowChangeEvent(CType(e.Row,DocFattIntestRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDocFattIntestRow(ByVal row As DocFattIntestRow)
            ' Removes the row from Rows outright instead of marking it Deleted.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsetDoc = New DsetDoc()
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
            ' Identifies this table's class in the published type.
            attribute2.FixedValue = "DocFattIntestDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The duplicate check runs only if xs already knows the dataset's target namespace.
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
                            ' A full byte match returns early, leaving xs unchanged; the Finally
                            ' block still closes both streams.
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
            ' No identical schema was found, so the dataset schema is added to the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DocFattDestinatarioDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' ID here is an Integer column, so the Integer parameter of AddDocFattDestinatarioRow and
        ''' the ID property both use Integer.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDitta As Global.System.Data.DataColumn
        
        Private columnIndirizzo As Global.System.Data.DataColumn
        
        Private columnCitta As Global.System.Data.DataColumn
        
        Private columnPIva As Global.System.Data.DataColumn
        
        Private columnUrl As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' NumFatt is stored as text, not as a number.
        ''' </summary>
        Private columnNumFatt As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TipoFattura is also a String column; no set of allowed values is enforced by the table.
        ''' </summary>
        Private columnTipoFattura As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' This is the name DsetDoc.InitVars uses to find the table.
            Me.TableName = "DocFattDestinatario"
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
            ' Example: a table whose locale matches its dataset's is left to inherit it; only a
            ' differing locale is copied.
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
            ' InitVars binds the ten column fields after the base constructor restores them.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the Integer ID column, or Nothing if it is missing from a loaded schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DittaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDitta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndirizzoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CittaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCitta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNote
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumFattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumFatt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoFatturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoFattura
            End Get
        End Property
        
        ''' <summary>
        ''' Includes Deleted rows that are still pending AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocFattDestinatarioRow
            Get
                Return CType(Me.Rows(index),DocFattDestinatarioRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed RowChanging event; handlers receive the row and the action and may throw to stop
        ''' the change.
        ''' </summary>
        Public Event DocFattDestinatarioRowChanging As DocFattDestinatarioRowChangeEventHandler
        
        Public Event DocFattDestinatarioRowChanged As DocFattDestinatarioRowChangeEventHandler
        
        Public Event DocFattDestinatarioRowDeleting As DocFattDestinatarioRowChangeEventHandler
        
        Public Event DocFattDestinatarioRowDeleted As DocFattDestinatarioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDocFattDestinatarioRow(ByVal row As DocFattDestinatarioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDocFattDestinatarioRow(ByVal ID As Integer, ByVal Ditta As String, ByVal Indirizzo As String, ByVal Citta As String, ByVal PIva As String, ByVal Url As String, ByVal Tel As String, ByVal Note As String, ByVal NumFatt As String, ByVal TipoFattura As String) As DocFattDestinatarioRow
            Dim rowDocFattDestinatarioRow As DocFattDestinatarioRow = CType(Me.NewRow,DocFattDestinatarioRow)
            ' The array follows the InitClass column order; Integer ID comes first.
            Dim columnValuesArray() As Object = New Object() {ID, Ditta, Indirizzo, Citta, PIva, Url, Tel, Note, NumFatt, TipoFattura}
            rowDocFattDestinatarioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocFattDestinatarioRow)
            Return rowDocFattDestinatarioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Copies the structure only; InitVars then binds the clone's ten columns.
            Dim cln As DocFattDestinatarioDataTable = CType(MyBase.Clone,DocFattDestinatarioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Used by the base class to instantiate an empty table of this type.
            Return New DocFattDestinatarioDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDitta = MyBase.Columns("Ditta")
            Me.columnIndirizzo = MyBase.Columns("Indirizzo")
            Me.columnCitta = MyBase.Columns("Citta")
            Me.columnPIva = MyBase.Columns("PIva")
            Me.columnUrl = MyBase.Columns("Url")
            Me.columnTel = MyBase.Columns("Tel")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnNumFatt = MyBase.Columns("NumFatt")
            Me.columnTipoFattura = MyBase.Columns("TipoFattura")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The Integer type means assigning text that cannot be converted to a number throws at
            ' assignment.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDitta = New Global.System.Data.DataColumn("Ditta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDitta)
            Me.columnIndirizzo = New Global.System.Data.DataColumn("Indirizzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzo)
            Me.columnCitta = New Global.System.Data.DataColumn("Citta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCitta)
            Me.columnPIva = New Global.System.Data.DataColumn("PIva", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIva)
            Me.columnUrl = New Global.System.Data.DataColumn("Url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrl)
            Me.columnTel = New Global.System.Data.DataColumn("Tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnNumFatt = New Global.System.Data.DataColumn("NumFatt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumFatt)
            Me.columnTipoFattura = New Global.System.Data.DataColumn("TipoFattura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoFattura)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDocFattDestinatarioRow() As DocFattDestinatarioRow
            ' The new row is detached and starts with DBNull in all ten columns, including ID.
            Return CType(Me.NewRow,DocFattDestinatarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Ensures every row of this table is a DocFattDestinatarioRow.
            Return New DocFattDestinatarioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocFattDestinatarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base notification comes first, then the typed event if anyone is subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.DocFattDestinatarioRowChangedEvent) Is Nothing) Then
                RaiseEvent DocFattDestinatarioRowChanged(Me, New DocFattDestinatarioRowChangeEvent(CType(e.Row,DocFattDestinatarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs the base RowChanging, then the typed event.
            MyBase.OnRowChanging(e)
            If (Not (Me.DocFattDestinatarioRowChangingEvent) Is Nothing) Then
                RaiseEvent DocFattDestinatarioRowChanging(Me, New DocFattDestinatarioRowChangeEvent(CType(e.Row,DocFattDestinatarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The deleted row's current values cannot be read in typed Deleted handlers.
            MyBase.OnRowDeleted(e)
            If (Not (Me.DocFattDestinatarioRowDeletedEvent) Is Nothing) Then
                RaiseEvent DocFattDestinatarioRowDeleted(Me, New DocFattDestinatarioRowChangeEvent(CType(e.Row,DocFattDestinatarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Typed Deleting handlers can still read the row's values.
            MyBase.OnRowDeleting(e)
            If (Not (Me.DocFattDestinatarioRowDeletingEvent) Is Nothing) Then
                RaiseEvent DocFattDestinatarioRowDeleting(Me, New DocFattDestinatarioRowChangeEvent(CType(e.Row,DocFattDestinatarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDocFattDestinatarioRow(ByVal row As DocFattDestinatarioRow)
            ' Removes the row immediately rather than leaving it in the Deleted state.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsetDoc = New DsetDoc()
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
            ' Names DocFattDestinatarioDataTable as the table type in the published schema.
            attribute2.FixedValue = "DocFattDestinatarioDataTable"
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
                        ' Only candidates whose written length equals this schema's length go on
                        ' to the byte comparison.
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
            ' No match was found, so the dataset schema is added.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub DocFattDestinatarioDataTable_DocFattDestinatarioRowChanging(ByVal sender As Object, ByVal e As DocFattDestinatarioRowChangeEvent) Handles Me.DocFattDestinatarioRowChanging
            
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DTPagamentoEstrCDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Num is stored as text.
        ''' </summary>
        Private columnNum As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Column field for the column named Data, which holds text; it has no date type.
        ''' </summary>
        Private columnData As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Importo, Acconto and Saldo are Double columns defined with no expression, so none is
        ''' computed from the others; callers supply all three.
        ''' </summary>
        Private columnImporto As Global.System.Data.DataColumn
        
        Private columnAcconto As Global.System.Data.DataColumn
        
        Private columnSaldo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' This is the name InitVars looks up in the dataset.
            Me.TableName = "DTPagamentoEstrC"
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
            ' Binds the five column fields after the base constructor restores the table.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the bound Num column, or Nothing if the loaded schema lacks it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNum
            End Get
        End Property
        
        ''' <summary>
        ''' The property is named DataColumn, the same as the System.Data type. That is why this
        ''' file spells the type out as Global.System.Data.DataColumn everywhere, so references are
        ''' not mistaken for this property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImportoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImporto
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the Double column read and written by DTPagamentoEstrCRow.Acconto.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcconto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaldo
            End Get
        End Property
        
        ''' <summary>
        ''' Counts all rows in Rows, Deleted ones included until they are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTPagamentoEstrCRow
            Get
                Return CType(Me.Rows(index),DTPagamentoEstrCRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed RowChanging event for payment rows.
        ''' </summary>
        Public Event DTPagamentoEstrCRowChanging As DTPagamentoEstrCRowChangeEventHandler
        
        Public Event DTPagamentoEstrCRowChanged As DTPagamentoEstrCRowChangeEventHandler
        
        Public Event DTPagamentoEstrCRowDeleting As DTPagamentoEstrCRowChangeEventHandler
        
        Public Event DTPagamentoEstrCRowDeleted As DTPagamentoEstrCRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTPagamentoEstrCRow(ByVal row As DTPagamentoEstrCRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTPagamentoEstrCRow(ByVal Num As String, ByVal Data As String, ByVal Importo As Double, ByVal Acconto As Double, ByVal Saldo As Double) As DTPagamentoEstrCRow
            Dim rowDTPagamentoEstrCRow As DTPagamentoEstrCRow = CType(Me.NewRow,DTPagamentoEstrCRow)
            ' The values are positional in InitClass order: Num, Data, Importo, Acconto, Saldo.
            Dim columnValuesArray() As Object = New Object() {Num, Data, Importo, Acconto, Saldo}
            rowDTPagamentoEstrCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTPagamentoEstrCRow)
            Return rowDTPagamentoEstrCRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Structure-only copy; InitVars binds the clone's five column fields.
            Dim cln As DTPagamentoEstrCDataTable = CType(MyBase.Clone,DTPagamentoEstrCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Called by the base class to create an empty table of the same type.
            Return New DTPagamentoEstrCDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNum = MyBase.Columns("Num")
            Me.columnData = MyBase.Columns("Data")
            Me.columnImporto = MyBase.Columns("Importo")
            Me.columnAcconto = MyBase.Columns("Acconto")
            Me.columnSaldo = MyBase.Columns("Saldo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNum = New Global.System.Data.DataColumn("Num", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNum)
            ' Data is declared as String, so any text is accepted and no date conversion happens
            ' on assignment.
            Me.columnData = New Global.System.Data.DataColumn("Data", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnData)
            ' The Double columns convert their values on assignment; text that cannot be converted
            ' throws before the row changes.
            Me.columnImporto = New Global.System.Data.DataColumn("Importo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImporto)
            Me.columnAcconto = New Global.System.Data.DataColumn("Acconto", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcconto)
            Me.columnSaldo = New Global.System.Data.DataColumn("Saldo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaldo)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTPagamentoEstrCRow() As DTPagamentoEstrCRow
            ' The new row is detached, with DBNull in all five columns.
            Return CType(Me.NewRow,DTPagamentoEstrCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row of this table is built here as a DTPagamentoEstrCRow.
            Return New DTPagamentoEstrCRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTPagamentoEstrCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base RowChanged runs first, then the typed event if it has subscribers.
            MyBase.OnRowChanged(e)
            If (Not (Me.DTPagamentoEstrCRowChangedEvent) Is Nothing) Then
                RaiseEvent DTPagamentoEstrCRowChanged(Me, New DTPagamentoEstrCRowChangeEvent(CType(e.Row,DTPagamentoEstrCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception thrown from either RowChanging event prevents the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.DTPagamentoEstrCRowChangingEvent) Is Nothing) Then
                RaiseEvent DTPagamentoEstrCRowChanging(Me, New DTPagamentoEstrCRowChangeEvent(CType(e.Row,DTPagamentoEstrCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Deleted-row values are no longer readable here.
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTPagamentoEstrCRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTPagamentoEstrCRowDeleted(Me, New DTPagamentoEstrCRowChangeEvent(CType(e.Row,DTPagamentoEstrCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Values can still be read before the delete is applied.
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTPagamentoEstrCRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTPagamentoEstrCRowDeleting(Me, New DTPagamentoEstrCRowChangeEvent(CType(e.Row,DTPagamentoEstrCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTPagamentoEstrCRow(ByVal row As DTPagamentoEstrCRow)
            ' Removes the row at once, with no Deleted state left for pending changes.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsetDoc = New DsetDoc()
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
            ' Names this table's class in the published type.
            attribute2.FixedValue = "DTPagamentoEstrCDataTable"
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
                        ' A length mismatch skips this candidate without a byte comparison.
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
            ' The dataset schema is registered because no identical copy exists yet.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DocFattIntRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once in the constructor so that each property can reach the typed
        ''' column fields without casting again.
        ''' </summary>
        Private tableDocFattInt As DocFattIntDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the base constructor from the builder. The cast holds because
            ' only DocFattIntDataTable.NewRowFromBuilder creates this row type.
            Me.tableDocFattInt = CType(Me.Table,DocFattIntDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codice() As String
            Get
                Try 
                    ' A DBNull value cannot be cast to String. The resulting InvalidCastException
                    ' is rethrown as a StrongTypingException, with the original as the inner
                    ' exception, so check IsCodiceNull first.
                    Return CType(Me(Me.tableDocFattInt.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message, in Italian, states that the column's value is DBNull. The same
                    ' wrapping appears in every getter of the row classes.
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the row indexer raises the table's RowChanging and RowChanged
                ' events for a row already in the table.
                Me(Me.tableDocFattInt.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descrizione() As String
            Get
                Try 
                    ' A new row starts with DBNull here too, so reading Descrizione before setting
                    ' it throws.
                    Return CType(Me(Me.tableDocFattInt.DescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattInt.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantita() As String
            Get
                Try 
                    ' Quantita returns the stored text unchanged; the row does no numeric
                    ' conversion.
                    Return CType(Me(Me.tableDocFattInt.QuantitaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Quantita' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattInt.QuantitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrzUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattInt.PrzUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PrzUnit' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattInt.PrzUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sconto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattInt.ScontoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sconto' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattInt.ScontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Importo() As Double
            Get
                Try 
                    ' Casting DBNull to Double throws. Because the column has no default value,
                    ' reading Importo on a fresh row fails until a number is stored.
                    Return CType(Me(Me.tableDocFattInt.ImportoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Importo' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                ' The value is boxed and stored in the Double column.
                Me(Me.tableDocFattInt.ImportoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Iva() As String
            Get
                Try 
                    ' Iva is returned as stored text, like the other String columns.
                    Return CType(Me(Me.tableDocFattInt.IvaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Iva' nella tabella 'DocFattInt' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattInt.IvaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodiceNull() As Boolean
            ' Uses the cached column object, so it tests the same column the Codice property
            ' reads.
            Return Me.IsNull(Me.tableDocFattInt.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodiceNull()
            ' Storing DBNull is the only way the row API marks a column empty; the getter throws
            ' afterwards until a value is set.
            Me(Me.tableDocFattInt.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableDocFattInt.DescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrizioneNull()
            Me(Me.tableDocFattInt.DescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantitaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattInt.QuantitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantitaNull()
            Me(Me.tableDocFattInt.QuantitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrzUnitNull() As Boolean
            Return Me.IsNull(Me.tableDocFattInt.PrzUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrzUnitNull()
            Me(Me.tableDocFattInt.PrzUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScontoNull() As Boolean
            Return Me.IsNull(Me.tableDocFattInt.ScontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScontoNull()
            Me(Me.tableDocFattInt.ScontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImportoNull() As Boolean
            ' Check this before reading Importo, because the Double getter cannot represent
            ' DBNull.
            Return Me.IsNull(Me.tableDocFattInt.ImportoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImportoNull()
            ' After this, Importo throws StrongTypingException until a new number is assigned.
            Me(Me.tableDocFattInt.ImportoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIvaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattInt.IvaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIvaNull()
            Me(Me.tableDocFattInt.IvaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DocFattIntestRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning DocFattIntestDataTable, cast once and then used by all nine accessors.
        ''' </summary>
        Private tableDocFattIntest As DocFattIntestDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast is valid because rows of this type are only built by
            ' DocFattIntestDataTable.NewRowFromBuilder.
            Me.tableDocFattIntest = CType(Me.Table,DocFattIntestDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Try 
                    ' ID is text in this table; DBNull becomes a StrongTypingException through the
                    ' catch below.
                    Return CType(Me(Me.tableDocFattIntest.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ID' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ragione_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.Ragione_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Ragione_Soc' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.Ragione_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Indirizzo() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.IndirizzoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indirizzo' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.IndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Citta() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.CittaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Citta' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.CittaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Piva() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.PivaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Piva' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.PivaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Url() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.UrlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Url' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.UrlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.TelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo() As Byte()
            Get
                Try 
                    ' The stored Byte array is returned as the column holds it; a DBNull logo
                    ' throws like the other columns.
                    Return CType(Me(Me.tableDocFattIntest.LogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Logo' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                ' Accepts a Byte array for the binary Logo column.
                Me(Me.tableDocFattIntest.LogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Note() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattIntest.NoteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Note' nella tabella 'DocFattIntest' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattIntest.NoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            ' Tests the String ID column for DBNull.
            Return Me.IsNull(Me.tableDocFattIntest.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableDocFattIntest.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRagione_SocNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.Ragione_SocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRagione_SocNull()
            Me(Me.tableDocFattIntest.Ragione_SocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIndirizzoNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.IndirizzoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIndirizzoNull()
            Me(Me.tableDocFattIntest.IndirizzoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCittaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.CittaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCittaNull()
            Me(Me.tableDocFattIntest.CittaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPivaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.PivaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPivaNull()
            Me(Me.tableDocFattIntest.PivaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.UrlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUrlNull()
            Me(Me.tableDocFattIntest.UrlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.TelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelNull()
            Me(Me.tableDocFattIntest.TelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogoNull() As Boolean
            ' Check this before reading Logo, since a row with no image holds DBNull.
            Return Me.IsNull(Me.tableDocFattIntest.LogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogoNull()
            ' Clears the image; later reads of Logo throw until new bytes are stored.
            Me(Me.tableDocFattIntest.LogoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoteNull() As Boolean
            Return Me.IsNull(Me.tableDocFattIntest.NoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoteNull()
            Me(Me.tableDocFattIntest.NoteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DocFattDestinatarioRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning DocFattDestinatarioDataTable, cast once in the constructor.
        ''' </summary>
        Private tableDocFattDestinatario As DocFattDestinatarioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Only DocFattDestinatarioDataTable.NewRowFromBuilder creates this row type, so the
            ' cast always succeeds.
            Me.tableDocFattDestinatario = CType(Me.Table,DocFattDestinatarioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    ' DBNull cannot be cast to Integer, so an unset ID throws
                    ' StrongTypingException; a new row has DBNull in ID.
                    Return CType(Me(Me.tableDocFattDestinatario.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ID' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                ' The Integer is stored in the Integer column.
                Me(Me.tableDocFattDestinatario.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ditta() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.DittaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Ditta' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.DittaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Indirizzo() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.IndirizzoColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message string is split across two literals only for line length; it
                    ' reads as one sentence.
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indirizzo' nella tabella 'DocFattDestinatario' è DBN" & _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.IndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Citta() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.CittaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Citta' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.CittaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIva() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.PIvaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PIva' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.PIvaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Url() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.UrlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Url' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.UrlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.TelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Note() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.NoteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Note' nella tabella 'DocFattDestinatario' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.NoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumFatt() As String
            Get
                Try 
                    ' NumFatt is returned as text exactly as stored.
                    Return CType(Me(Me.tableDocFattDestinatario.NumFattColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NumFatt' nella tabella 'DocFattDestinatario' è DBNu" & _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.NumFattColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoFattura() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocFattDestinatario.TipoFatturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'TipoFattura' nella tabella 'DocFattDestinatario' è D" & _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocFattDestinatario.TipoFatturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            ' Test this before reading ID, because the Integer getter cannot return DBNull.
            Return Me.IsNull(Me.tableDocFattDestinatario.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            ' Marks ID as empty; the ID getter then throws until a new Integer is assigned.
            Me(Me.tableDocFattDestinatario.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDittaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.DittaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDittaNull()
            Me(Me.tableDocFattDestinatario.DittaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIndirizzoNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.IndirizzoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIndirizzoNull()
            Me(Me.tableDocFattDestinatario.IndirizzoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCittaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.CittaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCittaNull()
            Me(Me.tableDocFattDestinatario.CittaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPIvaNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.PIvaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPIvaNull()
            Me(Me.tableDocFattDestinatario.PIvaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.UrlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUrlNull()
            Me(Me.tableDocFattDestinatario.UrlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.TelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelNull()
            Me(Me.tableDocFattDestinatario.TelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoteNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.NoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoteNull()
            Me(Me.tableDocFattDestinatario.NoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumFattNull() As Boolean
            Return Me.IsNull(Me.tableDocFattDestinatario.NumFattColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumFattNull()
            Me(Me.tableDocFattDestinatario.NumFattColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoFatturaNull() As Boolean
            ' Reports whether TipoFattura holds DBNull.
            Return Me.IsNull(Me.tableDocFattDestinatario.TipoFatturaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoFatturaNull()
            Me(Me.tableDocFattDestinatario.TipoFatturaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DTPagamentoEstrCRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning DTPagamentoEstrCDataTable, cast once in the constructor.
        ''' </summary>
        Private tableDTPagamentoEstrC As DTPagamentoEstrCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Valid because only DTPagamentoEstrCDataTable.NewRowFromBuilder creates these rows.
            Me.tableDTPagamentoEstrC = CType(Me.Table,DTPagamentoEstrCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Num() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTPagamentoEstrC.NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Num' nella tabella 'DTPagamentoEstrC' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDTPagamentoEstrC.NumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Data() As String
            Get
                Try 
                    ' Reads through the table's DataColumn property, which returns the column
                    ' named Data.
                    Return CType(Me(Me.tableDTPagamentoEstrC.DataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Data' nella tabella 'DTPagamentoEstrC' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDTPagamentoEstrC.DataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Importo() As Double
            Get
                Try 
                    ' A fresh row holds DBNull in Importo, so this getter throws until a Double
                    ' has been stored.
                    Return CType(Me(Me.tableDTPagamentoEstrC.ImportoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Importo' nella tabella 'DTPagamentoEstrC' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDTPagamentoEstrC.ImportoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Acconto() As Double
            Get
                Try 
                    ' Reading an unset Acconto throws StrongTypingException, the same as Importo
                    ' and Saldo.
                    Return CType(Me(Me.tableDTPagamentoEstrC.AccontoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Acconto' nella tabella 'DTPagamentoEstrC' è DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDTPagamentoEstrC.AccontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Saldo() As Double
            Get
                Try 
                    ' Saldo is returned as stored; no value here is derived from Importo and
                    ' Acconto.
                    Return CType(Me(Me.tableDTPagamentoEstrC.SaldoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Saldo' nella tabella 'DTPagamentoEstrC' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDTPagamentoEstrC.SaldoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumNull() As Boolean
            Return Me.IsNull(Me.tableDTPagamentoEstrC.NumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumNull()
            Me(Me.tableDTPagamentoEstrC.NumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataNull() As Boolean
            Return Me.IsNull(Me.tableDTPagamentoEstrC.DataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataNull()
            Me(Me.tableDTPagamentoEstrC.DataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImportoNull() As Boolean
            ' Check before reading Importo, whose Double getter cannot represent DBNull.
            Return Me.IsNull(Me.tableDTPagamentoEstrC.ImportoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImportoNull()
            Me(Me.tableDTPagamentoEstrC.ImportoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccontoNull() As Boolean
            ' Check before reading Acconto.
            Return Me.IsNull(Me.tableDTPagamentoEstrC.AccontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccontoNull()
            Me(Me.tableDTPagamentoEstrC.AccontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSaldoNull() As Boolean
            ' Check before reading Saldo.
            Return Me.IsNull(Me.tableDTPagamentoEstrC.SaldoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSaldoNull()
            ' Clears Saldo; the getter throws afterwards until a number is stored.
            Me(Me.tableDTPagamentoEstrC.SaldoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DocFattIntRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the event concerns, captured when the table builds the argument inside
        ''' OnRowChanged, OnRowChanging, OnRowDeleted or OnRowDeleting.
        ''' </summary>
        Private eventRow As DocFattIntRow
        
        ''' <summary>
        ''' The DataRowAction copied from the base event arguments, for example Add, Change or
        ''' Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DocFattIntRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DocFattIntRow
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
    Public Class DocFattIntestRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The typed DocFattIntestRow, taken from the base event's row and cast by the table.
        ''' </summary>
        Private eventRow As DocFattIntestRow
        
        ''' <summary>
        ''' The action reported by the base event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DocFattIntestRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DocFattIntestRow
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
    Public Class DocFattDestinatarioRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The DocFattDestinatarioRow the event concerns.
        ''' </summary>
        Private eventRow As DocFattDestinatarioRow
        
        ''' <summary>
        ''' The action from the base row event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DocFattDestinatarioRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DocFattDestinatarioRow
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
    Public Class DTPagamentoEstrCRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The DTPagamentoEstrCRow the event concerns.
        ''' </summary>
        Private eventRow As DTPagamentoEstrCRow
        
        ''' <summary>
        ''' The action from the base row event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTPagamentoEstrCRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTPagamentoEstrCRow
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
