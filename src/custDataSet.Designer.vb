'''<summary>
'''表示强类型数据集。
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("custDataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class custDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableb_Individual As b_IndividualDataTable
    
    Private tableb_LinkMan As b_LinkManDataTable
    
    Private tableb_ltd As b_ltdDataTable
    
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
            If (Not (ds.Tables("b_Individual")) Is Nothing) Then
                MyBase.Tables.Add(New b_IndividualDataTable(ds.Tables("b_Individual")))
            End If
            If (Not (ds.Tables("b_LinkMan")) Is Nothing) Then
                MyBase.Tables.Add(New b_LinkManDataTable(ds.Tables("b_LinkMan")))
            End If
            If (Not (ds.Tables("b_ltd")) Is Nothing) Then
                MyBase.Tables.Add(New b_ltdDataTable(ds.Tables("b_ltd")))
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
    Public ReadOnly Property b_Individual() As b_IndividualDataTable
        Get
            Return Me.tableb_Individual
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property b_LinkMan() As b_LinkManDataTable
        Get
            Return Me.tableb_LinkMan
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property b_ltd() As b_ltdDataTable
        Get
            Return Me.tableb_ltd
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
        Dim cln As custDataSet = CType(MyBase.Clone,custDataSet)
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
            If (Not (ds.Tables("b_Individual")) Is Nothing) Then
                MyBase.Tables.Add(New b_IndividualDataTable(ds.Tables("b_Individual")))
            End If
            If (Not (ds.Tables("b_LinkMan")) Is Nothing) Then
                MyBase.Tables.Add(New b_LinkManDataTable(ds.Tables("b_LinkMan")))
            End If
            If (Not (ds.Tables("b_ltd")) Is Nothing) Then
                MyBase.Tables.Add(New b_ltdDataTable(ds.Tables("b_ltd")))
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
        Me.tableb_Individual = CType(MyBase.Tables("b_Individual"),b_IndividualDataTable)
        If (initTable = true) Then
            If (Not (Me.tableb_Individual) Is Nothing) Then
                Me.tableb_Individual.InitVars
            End If
        End If
        Me.tableb_LinkMan = CType(MyBase.Tables("b_LinkMan"),b_LinkManDataTable)
        If (initTable = true) Then
            If (Not (Me.tableb_LinkMan) Is Nothing) Then
                Me.tableb_LinkMan.InitVars
            End If
        End If
        Me.tableb_ltd = CType(MyBase.Tables("b_ltd"),b_ltdDataTable)
        If (initTable = true) Then
            If (Not (Me.tableb_ltd) Is Nothing) Then
                Me.tableb_ltd.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "custDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/custDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableb_Individual = New b_IndividualDataTable()
        MyBase.Tables.Add(Me.tableb_Individual)
        Me.tableb_LinkMan = New b_LinkManDataTable()
        MyBase.Tables.Add(Me.tableb_LinkMan)
        Me.tableb_ltd = New b_ltdDataTable()
        MyBase.Tables.Add(Me.tableb_ltd)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeb_Individual() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeb_LinkMan() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeb_ltd() As Boolean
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
        Dim ds As custDataSet = New custDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub b_IndividualRowChangeEventHandler(ByVal sender As Object, ByVal e As b_IndividualRowChangeEvent)
    
    Public Delegate Sub b_LinkManRowChangeEventHandler(ByVal sender As Object, ByVal e As b_LinkManRowChangeEvent)
    
    Public Delegate Sub b_ltdRowChangeEventHandler(ByVal sender As Object, ByVal e As b_ltdRowChangeEvent)
    
    '''<summary>
    '''表示 b_Individual 的强类型表。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class b_IndividualDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnbmName As Global.System.Data.DataColumn
        
        Private columnywName As Global.System.Data.DataColumn
        
        Private columnLinkManNo As Global.System.Data.DataColumn
        
        Private columnLinkManName As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnTel1 As Global.System.Data.DataColumn
        
        Private columnTel2 As Global.System.Data.DataColumn
        
        Private columnFax1 As Global.System.Data.DataColumn
        
        Private columnFax2 As Global.System.Data.DataColumn
        
        Private columnPostNo As Global.System.Data.DataColumn
        
        Private columnMail As Global.System.Data.DataColumn
        
        Private columnWebName As Global.System.Data.DataColumn
        
        Private columnDomain As Global.System.Data.DataColumn
        
        Private columnCustLui As Global.System.Data.DataColumn
        
        Private columnCustWay As Global.System.Data.DataColumn
        
        Private columnCustSource As Global.System.Data.DataColumn
        
        Private columnCustState As Global.System.Data.DataColumn
        
        Private columnOpenBank As Global.System.Data.DataColumn
        
        Private columnAccounts As Global.System.Data.DataColumn
        
        Private columnRemark As Global.System.Data.DataColumn
        
        Private columnBMof As Global.System.Data.DataColumn
        
        Private columnOperationOf As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "b_Individual"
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
        Public ReadOnly Property bmNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbmName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ywNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnywName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LinkManNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLinkManNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LinkManNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLinkManName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PostNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WebNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DomainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomain
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustLuiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustLui
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustWayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustWay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustSource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OpenBankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenBank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccounts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BMofColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBMof
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OperationOfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOperationOf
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As b_IndividualRow
            Get
                Return CType(Me.Rows(index),b_IndividualRow)
            End Get
        End Property
        
        Public Event b_IndividualRowChanging As b_IndividualRowChangeEventHandler
        
        Public Event b_IndividualRowChanged As b_IndividualRowChangeEventHandler
        
        Public Event b_IndividualRowDeleting As b_IndividualRowChangeEventHandler
        
        Public Event b_IndividualRowDeleted As b_IndividualRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addb_IndividualRow(ByVal row As b_IndividualRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addb_IndividualRow(ByVal bmName As String, ByVal ywName As String, ByVal LinkManNo As String, ByVal LinkManName As String, ByVal Address As String, ByVal Tel1 As String, ByVal Tel2 As String, ByVal Fax1 As String, ByVal Fax2 As String, ByVal PostNo As String, ByVal Mail As String, ByVal WebName As String, ByVal Domain As String, ByVal CustLui As String, ByVal CustWay As String, ByVal CustSource As String, ByVal CustState As String, ByVal OpenBank As String, ByVal Accounts As String, ByVal Remark As String, ByVal BMof As String, ByVal OperationOf As String) As b_IndividualRow
            Dim rowb_IndividualRow As b_IndividualRow = CType(Me.NewRow,b_IndividualRow)
            Dim columnValuesArray() As Object = New Object() {bmName, ywName, LinkManNo, LinkManName, Address, Tel1, Tel2, Fax1, Fax2, PostNo, Mail, WebName, Domain, CustLui, CustWay, CustSource, CustState, OpenBank, Accounts, Remark, BMof, OperationOf}
            rowb_IndividualRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowb_IndividualRow)
            Return rowb_IndividualRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As b_IndividualDataTable = CType(MyBase.Clone,b_IndividualDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New b_IndividualDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnbmName = MyBase.Columns("bmName")
            Me.columnywName = MyBase.Columns("ywName")
            Me.columnLinkManNo = MyBase.Columns("LinkManNo")
            Me.columnLinkManName = MyBase.Columns("LinkManName")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnTel1 = MyBase.Columns("Tel1")
            Me.columnTel2 = MyBase.Columns("Tel2")
            Me.columnFax1 = MyBase.Columns("Fax1")
            Me.columnFax2 = MyBase.Columns("Fax2")
            Me.columnPostNo = MyBase.Columns("PostNo")
            Me.columnMail = MyBase.Columns("Mail")
            Me.columnWebName = MyBase.Columns("WebName")
            Me.columnDomain = MyBase.Columns("Domain")
            Me.columnCustLui = MyBase.Columns("CustLui")
            Me.columnCustWay = MyBase.Columns("CustWay")
            Me.columnCustSource = MyBase.Columns("CustSource")
            Me.columnCustState = MyBase.Columns("CustState")
            Me.columnOpenBank = MyBase.Columns("OpenBank")
            Me.columnAccounts = MyBase.Columns("Accounts")
            Me.columnRemark = MyBase.Columns("Remark")
            Me.columnBMof = MyBase.Columns("BMof")
            Me.columnOperationOf = MyBase.Columns("OperationOf")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnbmName = New Global.System.Data.DataColumn("bmName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbmName)
            Me.columnywName = New Global.System.Data.DataColumn("ywName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnywName)
            Me.columnLinkManNo = New Global.System.Data.DataColumn("LinkManNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLinkManNo)
            Me.columnLinkManName = New Global.System.Data.DataColumn("LinkManName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLinkManName)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnTel1 = New Global.System.Data.DataColumn("Tel1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel1)
            Me.columnTel2 = New Global.System.Data.DataColumn("Tel2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel2)
            Me.columnFax1 = New Global.System.Data.DataColumn("Fax1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax1)
            Me.columnFax2 = New Global.System.Data.DataColumn("Fax2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax2)
            Me.columnPostNo = New Global.System.Data.DataColumn("PostNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostNo)
            Me.columnMail = New Global.System.Data.DataColumn("Mail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMail)
            Me.columnWebName = New Global.System.Data.DataColumn("WebName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebName)
            Me.columnDomain = New Global.System.Data.DataColumn("Domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomain)
            Me.columnCustLui = New Global.System.Data.DataColumn("CustLui", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustLui)
            Me.columnCustWay = New Global.System.Data.DataColumn("CustWay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustWay)
            Me.columnCustSource = New Global.System.Data.DataColumn("CustSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustSource)
            Me.columnCustState = New Global.System.Data.DataColumn("CustState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustState)
            Me.columnOpenBank = New Global.System.Data.DataColumn("OpenBank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenBank)
            Me.columnAccounts = New Global.System.Data.DataColumn("Accounts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccounts)
            Me.columnRemark = New Global.System.Data.DataColumn("Remark", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.columnBMof = New Global.System.Data.DataColumn("BMof", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBMof)
            Me.columnOperationOf = New Global.System.Data.DataColumn("OperationOf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOperationOf)
            Me.columnbmName.MaxLength = 10
            Me.columnywName.MaxLength = 10
            Me.columnLinkManNo.MaxLength = 10
            Me.columnLinkManName.MaxLength = 20
            Me.columnAddress.MaxLength = 30
            Me.columnTel1.MaxLength = 20
            Me.columnTel2.MaxLength = 20
            Me.columnFax1.MaxLength = 20
            Me.columnFax2.MaxLength = 20
            Me.columnPostNo.MaxLength = 6
            Me.columnMail.MaxLength = 20
            Me.columnWebName.MaxLength = 30
            Me.columnDomain.MaxLength = 20
            Me.columnCustLui.MaxLength = 20
            Me.columnCustWay.MaxLength = 20
            Me.columnCustSource.MaxLength = 10
            Me.columnCustState.MaxLength = 10
            Me.columnOpenBank.MaxLength = 30
            Me.columnAccounts.MaxLength = 30
            Me.columnRemark.MaxLength = 1073741823
            Me.columnBMof.MaxLength = 10
            Me.columnOperationOf.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newb_IndividualRow() As b_IndividualRow
            Return CType(Me.NewRow,b_IndividualRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New b_IndividualRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(b_IndividualRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent b_IndividualRowChanged(Me, New b_IndividualRowChangeEvent(CType(e.Row,b_IndividualRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent b_IndividualRowChanging(Me, New b_IndividualRowChangeEvent(CType(e.Row,b_IndividualRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent b_IndividualRowDeleted(Me, New b_IndividualRowChangeEvent(CType(e.Row,b_IndividualRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent b_IndividualRowDeleting(Me, New b_IndividualRowChangeEvent(CType(e.Row,b_IndividualRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeb_IndividualRow(ByVal row As b_IndividualRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As custDataSet = New custDataSet()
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
            attribute2.FixedValue = "b_IndividualDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''表示 b_LinkMan 的强类型表。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class b_LinkManDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLinkManNo As Global.System.Data.DataColumn
        
        Private columnLinkMan As Global.System.Data.DataColumn
        
        Private columnZhiWu As Global.System.Data.DataColumn
        
        Private columnBm As Global.System.Data.DataColumn
        
        Private columnTel1 As Global.System.Data.DataColumn
        
        Private columnTel2 As Global.System.Data.DataColumn
        
        Private columnFax1 As Global.System.Data.DataColumn
        
        Private columnFax2 As Global.System.Data.DataColumn
        
        Private columnMobile As Global.System.Data.DataColumn
        
        Private columnMail As Global.System.Data.DataColumn
        
        Private columnMyLike As Global.System.Data.DataColumn
        
        Private columnBirthday As Global.System.Data.DataColumn
        
        Private columnRemind As Global.System.Data.DataColumn
        
        Private columnParentNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "b_LinkMan"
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
        Public ReadOnly Property LinkManNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLinkManNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LinkManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLinkMan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZhiWuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZhiWu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MyLikeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMyLike
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BirthdayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthday
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemindColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemind
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As b_LinkManRow
            Get
                Return CType(Me.Rows(index),b_LinkManRow)
            End Get
        End Property
        
        Public Event b_LinkManRowChanging As b_LinkManRowChangeEventHandler
        
        Public Event b_LinkManRowChanged As b_LinkManRowChangeEventHandler
        
        Public Event b_LinkManRowDeleting As b_LinkManRowChangeEventHandler
        
        Public Event b_LinkManRowDeleted As b_LinkManRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addb_LinkManRow(ByVal row As b_LinkManRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addb_LinkManRow(ByVal LinkManNo As String, ByVal LinkMan As String, ByVal ZhiWu As String, ByVal Bm As String, ByVal Tel1 As String, ByVal Tel2 As String, ByVal Fax1 As String, ByVal Fax2 As String, ByVal Mobile As String, ByVal Mail As String, ByVal MyLike As String, ByVal Birthday As Date, ByVal Remind As String, ByVal ParentNo As String) As b_LinkManRow
            Dim rowb_LinkManRow As b_LinkManRow = CType(Me.NewRow,b_LinkManRow)
            Dim columnValuesArray() As Object = New Object() {LinkManNo, LinkMan, ZhiWu, Bm, Tel1, Tel2, Fax1, Fax2, Mobile, Mail, MyLike, Birthday, Remind, ParentNo}
            rowb_LinkManRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowb_LinkManRow)
            Return rowb_LinkManRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As b_LinkManDataTable = CType(MyBase.Clone,b_LinkManDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New b_LinkManDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLinkManNo = MyBase.Columns("LinkManNo")
            Me.columnLinkMan = MyBase.Columns("LinkMan")
            Me.columnZhiWu = MyBase.Columns("ZhiWu")
            Me.columnBm = MyBase.Columns("Bm")
            Me.columnTel1 = MyBase.Columns("Tel1")
            Me.columnTel2 = MyBase.Columns("Tel2")
            Me.columnFax1 = MyBase.Columns("Fax1")
            Me.columnFax2 = MyBase.Columns("Fax2")
            Me.columnMobile = MyBase.Columns("Mobile")
            Me.columnMail = MyBase.Columns("Mail")
            Me.columnMyLike = MyBase.Columns("MyLike")
            Me.columnBirthday = MyBase.Columns("Birthday")
            Me.columnRemind = MyBase.Columns("Remind")
            Me.columnParentNo = MyBase.Columns("ParentNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLinkManNo = New Global.System.Data.DataColumn("LinkManNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLinkManNo)
            Me.columnLinkMan = New Global.System.Data.DataColumn("LinkMan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLinkMan)
            Me.columnZhiWu = New Global.System.Data.DataColumn("ZhiWu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZhiWu)
            Me.columnBm = New Global.System.Data.DataColumn("Bm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBm)
            Me.columnTel1 = New Global.System.Data.DataColumn("Tel1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel1)
            Me.columnTel2 = New Global.System.Data.DataColumn("Tel2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel2)
            Me.columnFax1 = New Global.System.Data.DataColumn("Fax1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax1)
            Me.columnFax2 = New Global.System.Data.DataColumn("Fax2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax2)
            Me.columnMobile = New Global.System.Data.DataColumn("Mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobile)
            Me.columnMail = New Global.System.Data.DataColumn("Mail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMail)
            Me.columnMyLike = New Global.System.Data.DataColumn("MyLike", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMyLike)
            Me.columnBirthday = New Global.System.Data.DataColumn("Birthday", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthday)
            Me.columnRemind = New Global.System.Data.DataColumn("Remind", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemind)
            Me.columnParentNo = New Global.System.Data.DataColumn("ParentNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentNo)
            Me.columnLinkManNo.MaxLength = 10
            Me.columnLinkMan.MaxLength = 10
            Me.columnZhiWu.MaxLength = 10
            Me.columnBm.MaxLength = 10
            Me.columnTel1.MaxLength = 20
            Me.columnTel2.MaxLength = 20
            Me.columnFax1.MaxLength = 20
            Me.columnFax2.MaxLength = 20
            Me.columnMobile.MaxLength = 18
            Me.columnMail.MaxLength = 20
            Me.columnMyLike.MaxLength = 1073741823
            Me.columnRemind.MaxLength = 2
            Me.columnParentNo.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newb_LinkManRow() As b_LinkManRow
            Return CType(Me.NewRow,b_LinkManRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New b_LinkManRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(b_LinkManRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent b_LinkManRowChanged(Me, New b_LinkManRowChangeEvent(CType(e.Row,b_LinkManRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent b_LinkManRowChanging(Me, New b_LinkManRowChangeEvent(CType(e.Row,b_LinkManRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent b_LinkManRowDeleted(Me, New b_LinkManRowChangeEvent(CType(e.Row,b_LinkManRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent b_LinkManRowDeleting(Me, New b_LinkManRowChangeEvent(CType(e.Row,b_LinkManRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeb_LinkManRow(ByVal row As b_LinkManRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As custDataSet = New custDataSet()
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
            attribute2.FixedValue = "b_LinkManDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''表示 b_ltd 的强类型表。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class b_ltdDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnbmName As Global.System.Data.DataColumn
        
        Private columnywName As Global.System.Data.DataColumn
        
        Private columnLtdNo As Global.System.Data.DataColumn
        
        Private columnLtdName As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnTel1 As Global.System.Data.DataColumn
        
        Private columnTel2 As Global.System.Data.DataColumn
        
        Private columnFax1 As Global.System.Data.DataColumn
        
        Private columnFax2 As Global.System.Data.DataColumn
        
        Private columnPostNo As Global.System.Data.DataColumn
        
        Private columnMail As Global.System.Data.DataColumn
        
        Private columnWebName As Global.System.Data.DataColumn
        
        Private columnDomain As Global.System.Data.DataColumn
        
        Private columnCustLui As Global.System.Data.DataColumn
        
        Private columnCustWay As Global.System.Data.DataColumn
        
        Private columnCustSource As Global.System.Data.DataColumn
        
        Private columnCustState As Global.System.Data.DataColumn
        
        Private columnOpenBank As Global.System.Data.DataColumn
        
        Private columnAccounts As Global.System.Data.DataColumn
        
        Private columnRemark As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "b_ltd"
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
        Public ReadOnly Property bmNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbmName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ywNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnywName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LtdNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLtdNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LtdNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLtdName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PostNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WebNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DomainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomain
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustLuiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustLui
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustWayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustWay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustSource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OpenBankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenBank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccounts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As b_ltdRow
            Get
                Return CType(Me.Rows(index),b_ltdRow)
            End Get
        End Property
        
        Public Event b_ltdRowChanging As b_ltdRowChangeEventHandler
        
        Public Event b_ltdRowChanged As b_ltdRowChangeEventHandler
        
        Public Event b_ltdRowDeleting As b_ltdRowChangeEventHandler
        
        Public Event b_ltdRowDeleted As b_ltdRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addb_ltdRow(ByVal row As b_ltdRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addb_ltdRow(ByVal bmName As String, ByVal ywName As String, ByVal LtdNo As String, ByVal LtdName As String, ByVal Address As String, ByVal Tel1 As String, ByVal Tel2 As String, ByVal Fax1 As String, ByVal Fax2 As String, ByVal PostNo As String, ByVal Mail As String, ByVal WebName As String, ByVal Domain As String, ByVal CustLui As String, ByVal CustWay As String, ByVal CustSource As String, ByVal CustState As String, ByVal OpenBank As String, ByVal Accounts As String, ByVal Remark As String) As b_ltdRow
            Dim rowb_ltdRow As b_ltdRow = CType(Me.NewRow,b_ltdRow)
            Dim columnValuesArray() As Object = New Object() {bmName, ywName, LtdNo, LtdName, Address, Tel1, Tel2, Fax1, Fax2, PostNo, Mail, WebName, Domain, CustLui, CustWay, CustSource, CustState, OpenBank, Accounts, Remark}
            rowb_ltdRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowb_ltdRow)
            Return rowb_ltdRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As b_ltdDataTable = CType(MyBase.Clone,b_ltdDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New b_ltdDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnbmName = MyBase.Columns("bmName")
            Me.columnywName = MyBase.Columns("ywName")
            Me.columnLtdNo = MyBase.Columns("LtdNo")
            Me.columnLtdName = MyBase.Columns("LtdName")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnTel1 = MyBase.Columns("Tel1")
            Me.columnTel2 = MyBase.Columns("Tel2")
            Me.columnFax1 = MyBase.Columns("Fax1")
            Me.columnFax2 = MyBase.Columns("Fax2")
            Me.columnPostNo = MyBase.Columns("PostNo")
            Me.columnMail = MyBase.Columns("Mail")
            Me.columnWebName = MyBase.Columns("WebName")
            Me.columnDomain = MyBase.Columns("Domain")
            Me.columnCustLui = MyBase.Columns("CustLui")
            Me.columnCustWay = MyBase.Columns("CustWay")
            Me.columnCustSource = MyBase.Columns("CustSource")
            Me.columnCustState = MyBase.Columns("CustState")
            Me.columnOpenBank = MyBase.Columns("OpenBank")
            Me.columnAccounts = MyBase.Columns("Accounts")
            Me.columnRemark = MyBase.Columns("Remark")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnbmName = New Global.System.Data.DataColumn("bmName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbmName)
            Me.columnywName = New Global.System.Data.DataColumn("ywName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnywName)
            Me.columnLtdNo = New Global.System.Data.DataColumn("LtdNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLtdNo)
            Me.columnLtdName = New Global.System.Data.DataColumn("LtdName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLtdName)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnTel1 = New Global.System.Data.DataColumn("Tel1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel1)
            Me.columnTel2 = New Global.System.Data.DataColumn("Tel2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel2)
            Me.columnFax1 = New Global.System.Data.DataColumn("Fax1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax1)
            Me.columnFax2 = New Global.System.Data.DataColumn("Fax2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax2)
            Me.columnPostNo = New Global.System.Data.DataColumn("PostNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostNo)
            Me.columnMail = New Global.System.Data.DataColumn("Mail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMail)
            Me.columnWebName = New Global.System.Data.DataColumn("WebName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebName)
            Me.columnDomain = New Global.System.Data.DataColumn("Domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomain)
            Me.columnCustLui = New Global.System.Data.DataColumn("CustLui", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustLui)
            Me.columnCustWay = New Global.System.Data.DataColumn("CustWay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustWay)
            Me.columnCustSource = New Global.System.Data.DataColumn("CustSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustSource)
            Me.columnCustState = New Global.System.Data.DataColumn("CustState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustState)
            Me.columnOpenBank = New Global.System.Data.DataColumn("OpenBank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenBank)
            Me.columnAccounts = New Global.System.Data.DataColumn("Accounts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccounts)
            Me.columnRemark = New Global.System.Data.DataColumn("Remark", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.columnbmName.MaxLength = 10
            Me.columnywName.MaxLength = 10
            Me.columnLtdNo.MaxLength = 10
            Me.columnLtdName.MaxLength = 20
            Me.columnAddress.MaxLength = 30
            Me.columnTel1.MaxLength = 20
            Me.columnTel2.MaxLength = 20
            Me.columnFax1.MaxLength = 20
            Me.columnFax2.MaxLength = 20
            Me.columnPostNo.MaxLength = 6
            Me.columnMail.MaxLength = 20
            Me.columnWebName.MaxLength = 30
            Me.columnDomain.MaxLength = 20
            Me.columnCustLui.MaxLength = 20
            Me.columnCustWay.MaxLength = 20
            Me.columnCustSource.MaxLength = 10
            Me.columnCustState.MaxLength = 10
            Me.columnOpenBank.MaxLength = 30
            Me.columnAccounts.MaxLength = 30
            Me.columnRemark.MaxLength = 1073741823
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newb_ltdRow() As b_ltdRow
            Return CType(Me.NewRow,b_ltdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New b_ltdRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(b_ltdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent b_ltdRowChanged(Me, New b_ltdRowChangeEvent(CType(e.Row,b_ltdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent b_ltdRowChanging(Me, New b_ltdRowChangeEvent(CType(e.Row,b_ltdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent b_ltdRowDeleted(Me, New b_ltdRowChangeEvent(CType(e.Row,b_ltdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent b_ltdRowDeleting(Me, New b_ltdRowChangeEvent(CType(e.Row,b_ltdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeb_ltdRow(ByVal row As b_ltdRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As custDataSet = New custDataSet()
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
            attribute2.FixedValue = "b_ltdDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''表示 b_Individual 表的强类型行。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_IndividualRow
        Inherits Global.System.Data.DataRow
        
        Private tableb_Individual As b_IndividualDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableb_Individual = CType(Me.Table,b_IndividualDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bmName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.bmNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""bmName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.bmNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ywName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.ywNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""ywName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.ywNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LinkManNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.LinkManNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""LinkManNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.LinkManNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LinkManName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.LinkManNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""LinkManName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.LinkManNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Address""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.Tel1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Tel1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.Tel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.Tel2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Tel2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.Tel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.Fax1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Fax1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.Fax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.Fax2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Fax2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.Fax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.PostNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""PostNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.PostNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mail() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.MailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Mail""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.MailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WebName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.WebNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""WebName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.WebNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.DomainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Domain""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.DomainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustLui() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.CustLuiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""CustLui""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.CustLuiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustWay() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.CustWayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""CustWay""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.CustWayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustSource() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.CustSourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""CustSource""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.CustSourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustState() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.CustStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""CustState""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.CustStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OpenBank() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.OpenBankColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""OpenBank""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.OpenBankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Accounts() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.AccountsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Accounts""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.AccountsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remark() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.RemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""Remark""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.RemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BMof() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.BMofColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""BMof""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.BMofColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperationOf() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_Individual.OperationOfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_Individual""中列""OperationOf""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_Individual.OperationOfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbmNameNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.bmNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbmNameNull()
            Me(Me.tableb_Individual.bmNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsywNameNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.ywNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetywNameNull()
            Me(Me.tableb_Individual.ywNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLinkManNoNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.LinkManNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLinkManNoNull()
            Me(Me.tableb_Individual.LinkManNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLinkManNameNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.LinkManNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLinkManNameNull()
            Me(Me.tableb_Individual.LinkManNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableb_Individual.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel1Null() As Boolean
            Return Me.IsNull(Me.tableb_Individual.Tel1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel1Null()
            Me(Me.tableb_Individual.Tel1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel2Null() As Boolean
            Return Me.IsNull(Me.tableb_Individual.Tel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel2Null()
            Me(Me.tableb_Individual.Tel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax1Null() As Boolean
            Return Me.IsNull(Me.tableb_Individual.Fax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax1Null()
            Me(Me.tableb_Individual.Fax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax2Null() As Boolean
            Return Me.IsNull(Me.tableb_Individual.Fax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax2Null()
            Me(Me.tableb_Individual.Fax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostNoNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.PostNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostNoNull()
            Me(Me.tableb_Individual.PostNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.MailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailNull()
            Me(Me.tableb_Individual.MailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebNameNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.WebNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebNameNull()
            Me(Me.tableb_Individual.WebNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDomainNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.DomainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDomainNull()
            Me(Me.tableb_Individual.DomainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustLuiNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.CustLuiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustLuiNull()
            Me(Me.tableb_Individual.CustLuiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustWayNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.CustWayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustWayNull()
            Me(Me.tableb_Individual.CustWayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustSourceNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.CustSourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustSourceNull()
            Me(Me.tableb_Individual.CustSourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustStateNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.CustStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustStateNull()
            Me(Me.tableb_Individual.CustStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOpenBankNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.OpenBankColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOpenBankNull()
            Me(Me.tableb_Individual.OpenBankColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountsNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.AccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountsNull()
            Me(Me.tableb_Individual.AccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarkNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.RemarkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarkNull()
            Me(Me.tableb_Individual.RemarkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMofNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.BMofColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMofNull()
            Me(Me.tableb_Individual.BMofColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperationOfNull() As Boolean
            Return Me.IsNull(Me.tableb_Individual.OperationOfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperationOfNull()
            Me(Me.tableb_Individual.OperationOfColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''表示 b_LinkMan 表的强类型行。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_LinkManRow
        Inherits Global.System.Data.DataRow
        
        Private tableb_LinkMan As b_LinkManDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableb_LinkMan = CType(Me.Table,b_LinkManDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LinkManNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.LinkManNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""LinkManNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.LinkManNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LinkMan() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.LinkManColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""LinkMan""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.LinkManColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZhiWu() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.ZhiWuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""ZhiWu""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.ZhiWuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bm() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.BmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Bm""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.BmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.Tel1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Tel1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.Tel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.Tel2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Tel2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.Tel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.Fax1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Fax1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.Fax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.Fax2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Fax2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.Fax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.MobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Mobile""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.MobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mail() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.MailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Mail""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.MailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MyLike() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.MyLikeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""MyLike""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.MyLikeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Birthday() As Date
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.BirthdayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Birthday""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.BirthdayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remind() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.RemindColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""Remind""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.RemindColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParentNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_LinkMan.ParentNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_LinkMan""中列""ParentNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_LinkMan.ParentNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLinkManNoNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.LinkManNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLinkManNoNull()
            Me(Me.tableb_LinkMan.LinkManNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLinkManNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.LinkManColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLinkManNull()
            Me(Me.tableb_LinkMan.LinkManColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZhiWuNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.ZhiWuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZhiWuNull()
            Me(Me.tableb_LinkMan.ZhiWuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBmNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.BmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBmNull()
            Me(Me.tableb_LinkMan.BmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel1Null() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.Tel1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel1Null()
            Me(Me.tableb_LinkMan.Tel1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel2Null() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.Tel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel2Null()
            Me(Me.tableb_LinkMan.Tel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax1Null() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.Fax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax1Null()
            Me(Me.tableb_LinkMan.Fax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax2Null() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.Fax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax2Null()
            Me(Me.tableb_LinkMan.Fax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobileNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.MobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobileNull()
            Me(Me.tableb_LinkMan.MobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.MailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailNull()
            Me(Me.tableb_LinkMan.MailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMyLikeNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.MyLikeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMyLikeNull()
            Me(Me.tableb_LinkMan.MyLikeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBirthdayNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.BirthdayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBirthdayNull()
            Me(Me.tableb_LinkMan.BirthdayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemindNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.RemindColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemindNull()
            Me(Me.tableb_LinkMan.RemindColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentNoNull() As Boolean
            Return Me.IsNull(Me.tableb_LinkMan.ParentNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentNoNull()
            Me(Me.tableb_LinkMan.ParentNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''表示 b_ltd 表的强类型行。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_ltdRow
        Inherits Global.System.Data.DataRow
        
        Private tableb_ltd As b_ltdDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableb_ltd = CType(Me.Table,b_ltdDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bmName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.bmNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""bmName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.bmNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ywName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.ywNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""ywName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.ywNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LtdNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.LtdNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""LtdNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.LtdNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LtdName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.LtdNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""LtdName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.LtdNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Address""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.Tel1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Tel1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.Tel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.Tel2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Tel2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.Tel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax1() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.Fax1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Fax1""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.Fax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax2() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.Fax2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Fax2""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.Fax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.PostNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""PostNo""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.PostNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mail() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.MailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Mail""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.MailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WebName() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.WebNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""WebName""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.WebNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.DomainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Domain""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.DomainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustLui() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.CustLuiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""CustLui""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.CustLuiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustWay() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.CustWayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""CustWay""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.CustWayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustSource() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.CustSourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""CustSource""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.CustSourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustState() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.CustStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""CustState""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.CustStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OpenBank() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.OpenBankColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""OpenBank""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.OpenBankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Accounts() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.AccountsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Accounts""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.AccountsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remark() As String
            Get
                Try 
                    Return CType(Me(Me.tableb_ltd.RemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""b_ltd""中列""Remark""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableb_ltd.RemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbmNameNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.bmNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbmNameNull()
            Me(Me.tableb_ltd.bmNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsywNameNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.ywNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetywNameNull()
            Me(Me.tableb_ltd.ywNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLtdNoNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.LtdNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLtdNoNull()
            Me(Me.tableb_ltd.LtdNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLtdNameNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.LtdNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLtdNameNull()
            Me(Me.tableb_ltd.LtdNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableb_ltd.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel1Null() As Boolean
            Return Me.IsNull(Me.tableb_ltd.Tel1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel1Null()
            Me(Me.tableb_ltd.Tel1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel2Null() As Boolean
            Return Me.IsNull(Me.tableb_ltd.Tel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel2Null()
            Me(Me.tableb_ltd.Tel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax1Null() As Boolean
            Return Me.IsNull(Me.tableb_ltd.Fax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax1Null()
            Me(Me.tableb_ltd.Fax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax2Null() As Boolean
            Return Me.IsNull(Me.tableb_ltd.Fax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax2Null()
            Me(Me.tableb_ltd.Fax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostNoNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.PostNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostNoNull()
            Me(Me.tableb_ltd.PostNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.MailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailNull()
            Me(Me.tableb_ltd.MailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebNameNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.WebNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebNameNull()
            Me(Me.tableb_ltd.WebNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDomainNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.DomainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDomainNull()
            Me(Me.tableb_ltd.DomainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustLuiNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.CustLuiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustLuiNull()
            Me(Me.tableb_ltd.CustLuiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustWayNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.CustWayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustWayNull()
            Me(Me.tableb_ltd.CustWayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustSourceNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.CustSourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustSourceNull()
            Me(Me.tableb_ltd.CustSourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustStateNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.CustStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustStateNull()
            Me(Me.tableb_ltd.CustStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOpenBankNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.OpenBankColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOpenBankNull()
            Me(Me.tableb_ltd.OpenBankColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountsNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.AccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountsNull()
            Me(Me.tableb_ltd.AccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarkNull() As Boolean
            Return Me.IsNull(Me.tableb_ltd.RemarkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarkNull()
            Me(Me.tableb_ltd.RemarkColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class b_IndividualRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As b_IndividualRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As b_IndividualRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As b_IndividualRow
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
    Public Class b_LinkManRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As b_LinkManRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As b_LinkManRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As b_LinkManRow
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
    Public Class b_ltdRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As b_ltdRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As b_ltdRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As b_ltdRow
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
