' Defines a DataSet with a single table, b_chanbase, which holds four string columns; a table
' class, a row class and an event-argument class are nested inside it. The DataSet builds or
' rebuilds its table when it is constructed, deserialized, read from XML or cloned, and then calls
' InitVars so the cached table and column fields point at the objects actually held in the
' collections. Rows are created through the table's NewRowFromBuilder, and each row reaches its
' columns through the table reference it caches at construction. Row change and delete
' notifications from the base DataTable are raised again as events that carry a
' b_chanbaseRowChangeEvent.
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
 Global.System.Xml.Serialization.XmlRootAttribute("custDataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class custDataSet1
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the table named "b_chanbase" in Tables. The b_chanbase property returns
    ''' it, and InitVars re-reads it whenever the collection may hold a different instance or none.
    ''' </summary>
    Private tableb_chanbase As b_chanbaseDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema so that serialization embeds the schema. InitClass sets the same
    ''' value again, and Clone copies it because the base class does not carry this field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' InitClass runs between BeginInit and EndInit so the table and its columns are added as one
    ''' initialization. The handlers are hooked only after the table exists, and SchemaChanged
    ''' reacts only to removals.
    ''' </summary>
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
    
    ''' <summary>
    ''' Passing false to the base constructor leaves schema and data reading to this constructor,
    ''' which picks a binary path or an XML path.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary format the tables are taken as already restored, and each typed table rebinds
        ' its own columns in its deserialization constructor. InitVars(false) therefore only
        ' refreshes the table field before the handlers are hooked.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' On the XML path the schema arrives as a string under the "XmlSchema" entry and is parsed
        ' before any row data is loaded.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' The schema is first read into a plain DataSet. The typed table is then built from that
        ' DataSet's b_chanbase through the Friend constructor, which copies table settings but no
        ' columns. Because the typed table is added first, Merge with MissingSchemaAction.Add
        ' matches it by name and adds the missing columns to it. InitVars can then find all four
        ' columns by name.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("b_chanbase")) Is Nothing) Then
                MyBase.Tables.Add(New b_chanbaseDataTable(ds.Tables("b_chanbase")))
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
            ' Otherwise the schema string is read straight into this DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded from info only after the schema is in place, so the rows have columns
        ' to fill.
        Me.GetSerializationData(info, context)
        ' Hooking the handlers last means the table additions above never reach SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, which is Nothing when no table named "b_chanbase" is present, for
    ''' example after it has been removed from Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property b_chanbase() As b_chanbaseDataTable
        Get
            Return Me.tableb_chanbase
        End Get
    End Property
    
    ''' <summary>
    ''' The setter stores any value without checking it. Serialization reads it back through
    ''' DetermineSchemaSerializationMode on the receiving side.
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
    ''' Hidden from designer serialization and returns the base collection unchanged; together with
    ''' ShouldSerializeTables it keeps the table from being written twice.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the base collection unchanged and is hidden from designer serialization, matching
    ''' ShouldSerializeRelations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the fixed schema through InitClass inside a BeginInit/EndInit pair when the base
    ''' class asks a derived DataSet to initialize itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the structure into a new instance of this type. InitVars then points
    ''' the clone's fields at the clone's own table instead of any other table instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As custDataSet1 = CType(MyBase.Clone,custDataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out the table collection, since InitClass
    ''' already recreates it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same as ShouldSerializeTables, applied to the relation collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this DataSet from an XmlReader. With IncludeSchema, Reset clears the current contents
    ''' and the table is rebuilt from a plain DataSet, through the same
    ''' Friend-constructor-then-Merge sequence as the deserialization constructor. Otherwise ReadXml
    ''' fills the existing typed table, and InitVars rebinds the fields afterward.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("b_chanbase")) Is Nothing) Then
                MyBase.Tables.Add(New b_chanbaseDataTable(ds.Tables("b_chanbase")))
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
    
    ''' <summary>
    ''' Writes the schema into memory and parses it back as an XmlSchema object. Rewinding to
    ''' position 0 is required; without it the reader would start at the end of the stream and find
    ''' nothing to read.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that rebinds both the table field and that table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name. When no table has that name, the field becomes Nothing and the
    ''' column rebind is skipped. Passing False rebinds only the table field, for callers whose
    ''' table has already bound its own columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableb_chanbase = CType(MyBase.Tables("b_chanbase"),b_chanbaseDataTable)
        If (initTable = true) Then
            If (Not (Me.tableb_chanbase) Is Nothing) Then
                Me.tableb_chanbase.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Fixes the DataSet name, prefix, namespace and constraint setting. The table's own
    ''' constructor runs its InitClass, so the table arrives with its four columns already defined.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "custDataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/custDataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableb_chanbase = New b_chanbaseDataTable()
        MyBase.Tables.Add(Me.tableb_chanbase)
    End Sub
    
    ''' <summary>
    ''' Found by name through the component-model ShouldSerialize&lt;Property&gt; convention;
    ''' returning False keeps the b_chanbase property out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeb_chanbase() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals matter here. For example, Tables.Remove("b_chanbase") re-runs InitVars, the
    ''' lookup finds nothing, and the b_chanbase property then returns Nothing instead of a detached
    ''' table. Additions are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by XmlSchemaProviderAttribute, so XML serialization calls it to describe this type. A
    ''' temporary instance adds its full schema to xs, and the returned type is a sequence with one
    ''' wildcard element in the DataSet's namespace, so that schema governs the content.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As custDataSet1 = New custDataSet1()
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
    ''' Signature shared by the four typed row events. Each call receives a b_chanbaseRowChangeEvent
    ''' holding the typed row and its action.
    ''' </summary>
    Public Delegate Sub b_chanbaseRowChangeEventHandler(ByVal sender As Object, ByVal e As b_chanbaseRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class b_chanbaseDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references, created in InitClass and re-read by name in InitVars. The row
        ''' properties read them on every access.
        ''' </summary>
        Private columnChanNO As Global.System.Data.DataColumn
        
        Private columnChanName As Global.System.Data.DataColumn
        
        Private columnDW As Global.System.Data.DataColumn
        
        Private columnluiname As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table name is set before InitClass so the columns are built on a table that is
        ''' already named "b_chanbase".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "b_chanbase"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from a schema-read table and defines no columns;
        ''' custDataSet1 adds those afterward through Merge. CaseSensitive, Locale and Namespace are
        ''' copied only when they differ from the source's DataSet. For example, if both locales
        ''' print the same culture name, Locale stays unset and the table follows the DataSet it
        ''' joins.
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
        ''' The base constructor restores the columns and rows, and InitVars then binds the column
        ''' fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Used by every ChanNO accessor on b_chanbaseRow; the other three column properties below
        ''' serve their row accessors the same way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChanNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChanNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChanNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChanName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property luinameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnluiname
            End Get
        End Property
        
        ''' <summary>
        ''' Counts the Rows collection, which still includes rows marked Deleted until changes are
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
        ''' Casts the stored row to the typed row. An index outside 0 to Count minus 1 fails inside
        ''' Rows, before any cast happens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As b_chanbaseRow
            Get
                Return CType(Me.Rows(index),b_chanbaseRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRow* overrides below, each after the
        ''' matching base handler has run.
        ''' </summary>
        Public Event b_chanbaseRowChanging As b_chanbaseRowChangeEventHandler
        
        Public Event b_chanbaseRowChanged As b_chanbaseRowChangeEventHandler
        
        Public Event b_chanbaseRowDeleting As b_chanbaseRowChangeEventHandler
        
        Public Event b_chanbaseRowDeleted As b_chanbaseRowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from Newb_chanbaseRow on this table; Rows.Add rejects a row that
        ''' already belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addb_chanbaseRow(ByVal row As b_chanbaseRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are placed by position in the column order InitClass defines: ChanNO, ChanName,
        ''' DW, luiname. MaxLength applies on assignment, so an 11-character ChanNO exceeds the
        ''' limit of 10 and the row is never added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addb_chanbaseRow(ByVal ChanNO As String, ByVal ChanName As String, ByVal DW As String, ByVal luiname As String) As b_chanbaseRow
            Dim rowb_chanbaseRow As b_chanbaseRow = CType(Me.NewRow,b_chanbaseRow)
            Dim columnValuesArray() As Object = New Object() {ChanNO, ChanName, DW, luiname}
            rowb_chanbaseRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowb_chanbaseRow)
            Return rowb_chanbaseRow
        End Function
        
        ''' <summary>
        ''' Enumerates the raw Rows collection as Object items; a For Each loop typed as
        ''' b_chanbaseRow casts each one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance. InitVars then binds the copy's
        ''' column fields to the copy's own columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As b_chanbaseDataTable = CType(MyBase.Clone,b_chanbaseDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New b_chanbaseDataTable()
        End Function
        
        ''' <summary>
        ''' Binds the fields by column name. A missing column leaves its field Nothing, which the
        ''' row accessors would then pass to the row indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnChanNO = MyBase.Columns("ChanNO")
            Me.columnChanName = MyBase.Columns("ChanName")
            Me.columnDW = MyBase.Columns("DW")
            Me.columnluiname = MyBase.Columns("luiname")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes the ItemArray positions that the four-argument
        ''' Addb_chanbaseRow relies on. The MaxLength limits are 10, 30, 8 and 15 characters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnChanNO = New Global.System.Data.DataColumn("ChanNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChanNO)
            Me.columnChanName = New Global.System.Data.DataColumn("ChanName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChanName)
            Me.columnDW = New Global.System.Data.DataColumn("DW", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDW)
            Me.columnluiname = New Global.System.Data.DataColumn("luiname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnluiname)
            Me.columnChanNO.MaxLength = 10
            Me.columnChanName.MaxLength = 30
            Me.columnDW.MaxLength = 8
            Me.columnluiname.MaxLength = 15
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's columns. It joins the table only through
        ''' Addb_chanbaseRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newb_chanbaseRow() As b_chanbaseRow
            Return CType(Me.NewRow,b_chanbaseRow)
        End Function
        
        ''' <summary>
        ''' The base class calls this for every new row, so each row in this table is a
        ''' b_chanbaseRow; the casts in Item and the events depend on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New b_chanbaseRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row type to the base class so arrays and row creation use b_chanbaseRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(b_chanbaseRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so listeners on the untyped RowChanged event see the change
        ''' before listeners on the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent b_chanbaseRowChanged(Me, New b_chanbaseRowChangeEvent(CType(e.Row,b_chanbaseRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Same order as OnRowChanged: untyped RowChanging listeners run first, then the typed
        ''' event receives the cast row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent b_chanbaseRowChanging(Me, New b_chanbaseRowChangeEvent(CType(e.Row,b_chanbaseRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs the base handler, then raises the typed deleted event with the row and its action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent b_chanbaseRowDeleted(Me, New b_chanbaseRowChangeEvent(CType(e.Row,b_chanbaseRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs the base handler, then raises the typed deleting event with the row and its action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent b_chanbaseRowDeleting(Me, New b_chanbaseRowChangeEvent(CType(e.Row,b_chanbaseRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out entirely instead of marking it Deleted, so the removal is
        ''' not kept as a pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeb_chanbaseRow(ByVal row As b_chanbaseRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table-level schema for XML serialization. It adds the whole DataSet schema to xs, then
        ''' describes content as any number of elements from the XML Schema namespace followed by
        ''' one diffgram element. The fixed namespace and tableTypeName attributes identify which
        ''' table type the content belongs to.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As custDataSet1 = New custDataSet1()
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
            attribute2.FixedValue = "b_chanbaseDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_chanbaseRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning table, set once in the constructor. Every accessor uses it
        ''' to reach its column.
        ''' </summary>
        Private tableb_chanbase As b_chanbaseDataTable
        
        ''' <summary>
        ''' Friend, so rows are created only through NewRowFromBuilder. The builder has already
        ''' attached the row to its table, which is why Me.Table can be cast here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableb_chanbase = CType(Me.Table,b_chanbaseDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value cannot be cast to String, so the getter turns the InvalidCastException
        ''' into a StrongTypingException whose message names the table and column. Callers check
        ''' IsChanNONull first to avoid it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChanNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_chanbase.ChanNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_chanbase""中列""ChanNO""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_chanbase.ChanNOColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as ChanNO: reading a DBNull value throws StrongTypingException, so callers
        ''' check IsChanNameNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChanName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_chanbase.ChanNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_chanbase""中列""ChanName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_chanbase.ChanNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as ChanNO, guarded by IsDWNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DW() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_chanbase.DWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_chanbase""中列""DW""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_chanbase.DWColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as ChanNO, guarded by IsluinameNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property luiname() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_chanbase.luinameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_chanbase""中列""luiname""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_chanbase.luinameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Together with SetChanNONull, this is how a missing value is tested and stored, because
        ''' the String property cannot return one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChanNONull() As Boolean
            Return Me.IsNull(Me.tableb_chanbase.ChanNOColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull, after which reading ChanNO throws until a string is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChanNONull()
            Me(Me.tableb_chanbase.ChanNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests ChanName for DBNull, so a read can be skipped before it would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChanNameNull() As Boolean
            Return Me.IsNull(Me.tableb_chanbase.ChanNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears ChanName to DBNull, after which the property getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChanNameNull()
            Me(Me.tableb_chanbase.ChanNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests DW for DBNull before the property is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDWNull() As Boolean
            Return Me.IsNull(Me.tableb_chanbase.DWColumn)
        End Function
        
        ''' <summary>
        ''' Clears DW to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDWNull()
            Me(Me.tableb_chanbase.DWColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests luiname for DBNull before the property is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsluinameNull() As Boolean
            Return Me.IsNull(Me.tableb_chanbase.luinameColumn)
        End Function
        
        ''' <summary>
        ''' Clears luiname to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetluinameNull()
            Me(Me.tableb_chanbase.luinameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_chanbaseRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action passed in when a typed event is raised, exposed read-only through Row
        ''' and Action.
        ''' </summary>
        Private eventRow As b_chanbaseRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The table's OnRow* overrides build one of these per notification from the base event's
        ''' row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As b_chanbaseRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As b_chanbaseRow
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
