'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("CommercialDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class CommercialDataSet
    Inherits Global.Ixdara.Infra.BussinessEntities.IxdaraBaseDS
    
    Private tableCOMMERCIAL_L2_T As COMMERCIAL_L2_TDataTable
    
    Private tableCOMMERCIAL_L3_LINE_T As COMMERCIAL_L3_LINE_TDataTable
    
    Private tableCOMMERCIAL_L3_HEADER_T As COMMERCIAL_L3_HEADER_TDataTable
    
    Private tableCOMMERCIAL_L3_ITEM_MASTER_T As COMMERCIAL_L3_ITEM_MASTER_TDataTable
    
    Private relationFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T As Global.System.Data.DataRelation
    
    Private relationFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T As Global.System.Data.DataRelation
    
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
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.XmlResolver = Nothing})
            If (Not (ds.Tables("COMMERCIAL_L2_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L2_TDataTable(ds.Tables("COMMERCIAL_L2_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_LINE_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_LINE_TDataTable(ds.Tables("COMMERCIAL_L3_LINE_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_HEADER_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_HEADER_TDataTable(ds.Tables("COMMERCIAL_L3_HEADER_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_ITEM_MASTER_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_ITEM_MASTER_TDataTable(ds.Tables("COMMERCIAL_L3_ITEM_MASTER_T")))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.XmlResolver = Nothing})
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property COMMERCIAL_L2_T() As COMMERCIAL_L2_TDataTable
        Get
            Return Me.tableCOMMERCIAL_L2_T
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property COMMERCIAL_L3_LINE_T() As COMMERCIAL_L3_LINE_TDataTable
        Get
            Return Me.tableCOMMERCIAL_L3_LINE_T
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property COMMERCIAL_L3_HEADER_T() As COMMERCIAL_L3_HEADER_TDataTable
        Get
            Return Me.tableCOMMERCIAL_L3_HEADER_T
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property COMMERCIAL_L3_ITEM_MASTER_T() As COMMERCIAL_L3_ITEM_MASTER_TDataTable
        Get
            Return Me.tableCOMMERCIAL_L3_ITEM_MASTER_T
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
        Dim cln As CommercialDataSet = CType(MyBase.Clone,CommercialDataSet)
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
            If (Not (ds.Tables("COMMERCIAL_L2_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L2_TDataTable(ds.Tables("COMMERCIAL_L2_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_LINE_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_LINE_TDataTable(ds.Tables("COMMERCIAL_L3_LINE_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_HEADER_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_HEADER_TDataTable(ds.Tables("COMMERCIAL_L3_HEADER_T")))
            End If
            If (Not (ds.Tables("COMMERCIAL_L3_ITEM_MASTER_T")) Is Nothing) Then
                MyBase.Tables.Add(New COMMERCIAL_L3_ITEM_MASTER_TDataTable(ds.Tables("COMMERCIAL_L3_ITEM_MASTER_T")))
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
        Me.tableCOMMERCIAL_L2_T = CType(MyBase.Tables("COMMERCIAL_L2_T"),COMMERCIAL_L2_TDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOMMERCIAL_L2_T) Is Nothing) Then
                Me.tableCOMMERCIAL_L2_T.InitVars
            End If
        End If
        Me.tableCOMMERCIAL_L3_LINE_T = CType(MyBase.Tables("COMMERCIAL_L3_LINE_T"),COMMERCIAL_L3_LINE_TDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOMMERCIAL_L3_LINE_T) Is Nothing) Then
                Me.tableCOMMERCIAL_L3_LINE_T.InitVars
            End If
        End If
        Me.tableCOMMERCIAL_L3_HEADER_T = CType(MyBase.Tables("COMMERCIAL_L3_HEADER_T"),COMMERCIAL_L3_HEADER_TDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOMMERCIAL_L3_HEADER_T) Is Nothing) Then
                Me.tableCOMMERCIAL_L3_HEADER_T.InitVars
            End If
        End If
        Me.tableCOMMERCIAL_L3_ITEM_MASTER_T = CType(MyBase.Tables("COMMERCIAL_L3_ITEM_MASTER_T"),COMMERCIAL_L3_ITEM_MASTER_TDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOMMERCIAL_L3_ITEM_MASTER_T) Is Nothing) Then
                Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.InitVars
            End If
        End If
        Me.relationFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T = Me.Relations("FK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T")
        Me.relationFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T = Me.Relations("FK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "CommercialDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/CommercialDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCOMMERCIAL_L2_T = New COMMERCIAL_L2_TDataTable()
        MyBase.Tables.Add(Me.tableCOMMERCIAL_L2_T)
        Me.tableCOMMERCIAL_L3_LINE_T = New COMMERCIAL_L3_LINE_TDataTable()
        MyBase.Tables.Add(Me.tableCOMMERCIAL_L3_LINE_T)
        Me.tableCOMMERCIAL_L3_HEADER_T = New COMMERCIAL_L3_HEADER_TDataTable()
        MyBase.Tables.Add(Me.tableCOMMERCIAL_L3_HEADER_T)
        Me.tableCOMMERCIAL_L3_ITEM_MASTER_T = New COMMERCIAL_L3_ITEM_MASTER_TDataTable()
        MyBase.Tables.Add(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T)
        Me.relationFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T = New Global.System.Data.DataRelation("FK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T", New Global.System.Data.DataColumn() {Me.tableCOMMERCIAL_L3_HEADER_T.TROUTDColumn}, New Global.System.Data.DataColumn() {Me.tableCOMMERCIAL_L3_LINE_T.TROUTDColumn}, false)
        Me.Relations.Add(Me.relationFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T)
        Me.relationFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T = New Global.System.Data.DataRelation("FK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T", New Global.System.Data.DataColumn() {Me.tableCOMMERCIAL_L2_T.TROUTDColumn}, New Global.System.Data.DataColumn() {Me.tableCOMMERCIAL_L3_HEADER_T.TROUTDColumn}, false)
        Me.Relations.Add(Me.relationFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCOMMERCIAL_L2_T() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCOMMERCIAL_L3_LINE_T() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCOMMERCIAL_L3_HEADER_T() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCOMMERCIAL_L3_ITEM_MASTER_T() As Boolean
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
        Dim ds As CommercialDataSet = New CommercialDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub COMMERCIAL_L2_TRowChangeEventHandler(ByVal sender As Object, ByVal e As COMMERCIAL_L2_TRowChangeEvent)
    
    Public Delegate Sub COMMERCIAL_L3_LINE_TRowChangeEventHandler(ByVal sender As Object, ByVal e As COMMERCIAL_L3_LINE_TRowChangeEvent)
    
    Public Delegate Sub COMMERCIAL_L3_HEADER_TRowChangeEventHandler(ByVal sender As Object, ByVal e As COMMERCIAL_L3_HEADER_TRowChangeEvent)
    
    Public Delegate Sub COMMERCIAL_L3_ITEM_MASTER_TRowChangeEventHandler(ByVal sender As Object, ByVal e As COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class COMMERCIAL_L2_TDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTROUTD As Global.System.Data.DataColumn
        
        Private columnPURCHASE_ID As Global.System.Data.DataColumn
        
        Private columnCUSTOMER_CODE As Global.System.Data.DataColumn
        
        Private columnTAX_AMOUNT As Global.System.Data.DataColumn
        
        Private columnDEST_ZIP_CODE As Global.System.Data.DataColumn
        
        Private columnPC_TAX_FLAG As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "COMMERCIAL_L2_T"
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
        Public ReadOnly Property TROUTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTROUTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PURCHASE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPURCHASE_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CUSTOMER_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUSTOMER_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAX_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEST_ZIP_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEST_ZIP_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_TAX_FLAGcolumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_TAX_FLAG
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As COMMERCIAL_L2_TRow
            Get
                Return CType(Me.Rows(index),COMMERCIAL_L2_TRow)
            End Get
        End Property
        
        Public Event COMMERCIAL_L2_TRowChanging As COMMERCIAL_L2_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L2_TRowChanged As COMMERCIAL_L2_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L2_TRowDeleting As COMMERCIAL_L2_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L2_TRowDeleted As COMMERCIAL_L2_TRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCOMMERCIAL_L2_TRow(ByVal row As COMMERCIAL_L2_TRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCOMMERCIAL_L2_TRow(ByVal TROUTD As Integer, ByVal PURCHASE_ID As String, ByVal CUSTOMER_CODE As String, ByVal TAX_AMOUNT As Decimal, ByVal DEST_ZIP_CODE As String) As COMMERCIAL_L2_TRow
            Dim rowCOMMERCIAL_L2_TRow As COMMERCIAL_L2_TRow = CType(Me.NewRow,COMMERCIAL_L2_TRow)
            Dim columnValuesArray() As Object = New Object() {TROUTD, PURCHASE_ID, CUSTOMER_CODE, TAX_AMOUNT, DEST_ZIP_CODE}
            rowCOMMERCIAL_L2_TRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCOMMERCIAL_L2_TRow)
            Return rowCOMMERCIAL_L2_TRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTROUTD(ByVal TROUTD As Integer) As COMMERCIAL_L2_TRow
            Return CType(Me.Rows.Find(New Object() {TROUTD}),COMMERCIAL_L2_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMMERCIAL_L2_TDataTable = CType(MyBase.Clone,COMMERCIAL_L2_TDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMMERCIAL_L2_TDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTROUTD = MyBase.Columns("TROUTD")
            Me.columnPURCHASE_ID = MyBase.Columns("PURCHASE_ID")
            Me.columnCUSTOMER_CODE = MyBase.Columns("CUSTOMER_CODE")
            Me.columnTAX_AMOUNT = MyBase.Columns("TAX_AMOUNT")
            Me.columnDEST_ZIP_CODE = MyBase.Columns("DEST_ZIP_CODE")
            Me.columnPC_TAX_FLAG = MyBase.Columns("PC_TAX_FLAG")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTROUTD = New Global.System.Data.DataColumn("TROUTD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTROUTD)
            Me.columnPURCHASE_ID = New Global.System.Data.DataColumn("PURCHASE_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPURCHASE_ID)
            Me.columnCUSTOMER_CODE = New Global.System.Data.DataColumn("CUSTOMER_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUSTOMER_CODE)
            Me.columnTAX_AMOUNT = New Global.System.Data.DataColumn("TAX_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_AMOUNT)
            Me.columnDEST_ZIP_CODE = New Global.System.Data.DataColumn("DEST_ZIP_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEST_ZIP_CODE)
            Me.columnPC_TAX_FLAG = New Global.System.Data.DataColumn("PC_TAX_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_TAX_FLAG)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTROUTD}, true))
            Me.columnTROUTD.AllowDBNull = false
            Me.columnTROUTD.Unique = true
            Me.columnPURCHASE_ID.MaxLength = 50
            Me.columnCUSTOMER_CODE.MaxLength = 50
            Me.columnDEST_ZIP_CODE.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCOMMERCIAL_L2_TRow() As COMMERCIAL_L2_TRow
            Return CType(Me.NewRow,COMMERCIAL_L2_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMMERCIAL_L2_TRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMMERCIAL_L2_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.COMMERCIAL_L2_TRowChangedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L2_TRowChanged(Me, New COMMERCIAL_L2_TRowChangeEvent(CType(e.Row,COMMERCIAL_L2_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.COMMERCIAL_L2_TRowChangingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L2_TRowChanging(Me, New COMMERCIAL_L2_TRowChangeEvent(CType(e.Row,COMMERCIAL_L2_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.COMMERCIAL_L2_TRowDeletedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L2_TRowDeleted(Me, New COMMERCIAL_L2_TRowChangeEvent(CType(e.Row,COMMERCIAL_L2_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.COMMERCIAL_L2_TRowDeletingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L2_TRowDeleting(Me, New COMMERCIAL_L2_TRowChangeEvent(CType(e.Row,COMMERCIAL_L2_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCOMMERCIAL_L2_TRow(ByVal row As COMMERCIAL_L2_TRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CommercialDataSet = New CommercialDataSet()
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
            attribute2.FixedValue = "COMMERCIAL_L2_TDataTable"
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
    Public Class COMMERCIAL_L3_LINE_TDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTROUTD As Global.System.Data.DataColumn
        
        Private columnITEM_SEQ_NUM As Global.System.Data.DataColumn
        
        Private columnITEM_DESC As Global.System.Data.DataColumn
        
        Private columnITEM_PROD_CODE As Global.System.Data.DataColumn
        
        Private columnITEM_QUANTITY As Global.System.Data.DataColumn
        
        Private columnITEM_UOM As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_TYPE As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_RATE As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_AMOUNT As Global.System.Data.DataColumn
        
        Private columnITEM_DISCOUNT_IND As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_IND As Global.System.Data.DataColumn
        
        Private columnITEM_AMOUNT As Global.System.Data.DataColumn
        
        Private columnITEM_DISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnITEM_COMM_CODE As Global.System.Data.DataColumn
        
        Private columnITEM_UNIT_COST As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "COMMERCIAL_L3_LINE_T"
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
        Public ReadOnly Property TROUTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTROUTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_SEQ_NUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_SEQ_NUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_DESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_DESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_PROD_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_PROD_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_QUANTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_QUANTITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_UOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_UOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_RATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_RATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_DISCOUNT_INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_DISCOUNT_IND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_IND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_DISCOUNT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_DISCOUNT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_COMM_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_COMM_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_UNIT_COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_UNIT_COST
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As COMMERCIAL_L3_LINE_TRow
            Get
                Return CType(Me.Rows(index),COMMERCIAL_L3_LINE_TRow)
            End Get
        End Property
        
        Public Event COMMERCIAL_L3_LINE_TRowChanging As COMMERCIAL_L3_LINE_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_LINE_TRowChanged As COMMERCIAL_L3_LINE_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_LINE_TRowDeleting As COMMERCIAL_L3_LINE_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_LINE_TRowDeleted As COMMERCIAL_L3_LINE_TRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCOMMERCIAL_L3_LINE_TRow(ByVal row As COMMERCIAL_L3_LINE_TRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCOMMERCIAL_L3_LINE_TRow(ByVal parentCOMMERCIAL_L3_HEADER_TRowByFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T As COMMERCIAL_L3_HEADER_TRow, ByVal ITEM_SEQ_NUM As Integer, ByVal ITEM_DESC As String, ByVal ITEM_PROD_CODE As String, ByVal ITEM_QUANTITY As Decimal, ByVal ITEM_UOM As String, ByVal ITEM_TAX_TYPE As String, ByVal ITEM_TAX_RATE As Decimal, ByVal ITEM_TAX_AMOUNT As Decimal, ByVal ITEM_DISCOUNT_IND As String, ByVal ITEM_TAX_IND As String, ByVal ITEM_AMOUNT As Decimal, ByVal ITEM_DISCOUNT_AMOUNT As Decimal, ByVal ITEM_COMM_CODE As String, ByVal ITEM_UNIT_COST As Decimal) As COMMERCIAL_L3_LINE_TRow
            Dim rowCOMMERCIAL_L3_LINE_TRow As COMMERCIAL_L3_LINE_TRow = CType(Me.NewRow,COMMERCIAL_L3_LINE_TRow)
            Dim columnValuesArray() As Object = New Object() {parentCOMMERCIAL_L3_HEADER_TRowByFK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T(0), ITEM_SEQ_NUM, ITEM_DESC, ITEM_PROD_CODE, ITEM_QUANTITY, ITEM_UOM, ITEM_TAX_TYPE, ITEM_TAX_RATE, ITEM_TAX_AMOUNT, ITEM_DISCOUNT_IND, ITEM_TAX_IND, ITEM_AMOUNT, ITEM_DISCOUNT_AMOUNT, ITEM_COMM_CODE, ITEM_UNIT_COST}
            rowCOMMERCIAL_L3_LINE_TRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCOMMERCIAL_L3_LINE_TRow)
            Return rowCOMMERCIAL_L3_LINE_TRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTROUTDITEM_SEQ_NUM(ByVal TROUTD As Integer, ByVal ITEM_SEQ_NUM As Integer) As COMMERCIAL_L3_LINE_TRow
            Return CType(Me.Rows.Find(New Object() {TROUTD, ITEM_SEQ_NUM}),COMMERCIAL_L3_LINE_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMMERCIAL_L3_LINE_TDataTable = CType(MyBase.Clone,COMMERCIAL_L3_LINE_TDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMMERCIAL_L3_LINE_TDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTROUTD = MyBase.Columns("TROUTD")
            Me.columnITEM_SEQ_NUM = MyBase.Columns("ITEM_SEQ_NUM")
            Me.columnITEM_DESC = MyBase.Columns("ITEM_DESC")
            Me.columnITEM_PROD_CODE = MyBase.Columns("ITEM_PROD_CODE")
            Me.columnITEM_QUANTITY = MyBase.Columns("ITEM_QUANTITY")
            Me.columnITEM_UOM = MyBase.Columns("ITEM_UOM")
            Me.columnITEM_TAX_TYPE = MyBase.Columns("ITEM_TAX_TYPE")
            Me.columnITEM_TAX_RATE = MyBase.Columns("ITEM_TAX_RATE")
            Me.columnITEM_TAX_AMOUNT = MyBase.Columns("ITEM_TAX_AMOUNT")
            Me.columnITEM_DISCOUNT_IND = MyBase.Columns("ITEM_DISCOUNT_IND")
            Me.columnITEM_TAX_IND = MyBase.Columns("ITEM_TAX_IND")
            Me.columnITEM_AMOUNT = MyBase.Columns("ITEM_AMOUNT")
            Me.columnITEM_DISCOUNT_AMOUNT = MyBase.Columns("ITEM_DISCOUNT_AMOUNT")
            Me.columnITEM_COMM_CODE = MyBase.Columns("ITEM_COMM_CODE")
            Me.columnITEM_UNIT_COST = MyBase.Columns("ITEM_UNIT_COST")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTROUTD = New Global.System.Data.DataColumn("TROUTD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTROUTD)
            Me.columnITEM_SEQ_NUM = New Global.System.Data.DataColumn("ITEM_SEQ_NUM", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_SEQ_NUM)
            Me.columnITEM_DESC = New Global.System.Data.DataColumn("ITEM_DESC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_DESC)
            Me.columnITEM_PROD_CODE = New Global.System.Data.DataColumn("ITEM_PROD_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_PROD_CODE)
            Me.columnITEM_QUANTITY = New Global.System.Data.DataColumn("ITEM_QUANTITY", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_QUANTITY)
            Me.columnITEM_UOM = New Global.System.Data.DataColumn("ITEM_UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_UOM)
            Me.columnITEM_TAX_TYPE = New Global.System.Data.DataColumn("ITEM_TAX_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_TYPE)
            Me.columnITEM_TAX_RATE = New Global.System.Data.DataColumn("ITEM_TAX_RATE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_RATE)
            Me.columnITEM_TAX_AMOUNT = New Global.System.Data.DataColumn("ITEM_TAX_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_AMOUNT)
            Me.columnITEM_DISCOUNT_IND = New Global.System.Data.DataColumn("ITEM_DISCOUNT_IND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_DISCOUNT_IND)
            Me.columnITEM_TAX_IND = New Global.System.Data.DataColumn("ITEM_TAX_IND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_IND)
            Me.columnITEM_AMOUNT = New Global.System.Data.DataColumn("ITEM_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_AMOUNT)
            Me.columnITEM_DISCOUNT_AMOUNT = New Global.System.Data.DataColumn("ITEM_DISCOUNT_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_DISCOUNT_AMOUNT)
            Me.columnITEM_COMM_CODE = New Global.System.Data.DataColumn("ITEM_COMM_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_COMM_CODE)
            Me.columnITEM_UNIT_COST = New Global.System.Data.DataColumn("ITEM_UNIT_COST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_UNIT_COST)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTROUTD, Me.columnITEM_SEQ_NUM}, true))
            Me.columnTROUTD.AllowDBNull = false
            Me.columnITEM_SEQ_NUM.AllowDBNull = false
            Me.columnITEM_DESC.MaxLength = 50
            Me.columnITEM_PROD_CODE.MaxLength = 50
            Me.columnITEM_UOM.MaxLength = 50
            Me.columnITEM_TAX_TYPE.MaxLength = 50
            Me.columnITEM_DISCOUNT_IND.MaxLength = 1
            Me.columnITEM_TAX_IND.MaxLength = 1
            Me.columnITEM_COMM_CODE.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCOMMERCIAL_L3_LINE_TRow() As COMMERCIAL_L3_LINE_TRow
            Return CType(Me.NewRow,COMMERCIAL_L3_LINE_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMMERCIAL_L3_LINE_TRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMMERCIAL_L3_LINE_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.COMMERCIAL_L3_LINE_TRowChangedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_LINE_TRowChanged(Me, New COMMERCIAL_L3_LINE_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_LINE_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.COMMERCIAL_L3_LINE_TRowChangingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_LINE_TRowChanging(Me, New COMMERCIAL_L3_LINE_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_LINE_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.COMMERCIAL_L3_LINE_TRowDeletedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_LINE_TRowDeleted(Me, New COMMERCIAL_L3_LINE_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_LINE_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.COMMERCIAL_L3_LINE_TRowDeletingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_LINE_TRowDeleting(Me, New COMMERCIAL_L3_LINE_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_LINE_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCOMMERCIAL_L3_LINE_TRow(ByVal row As COMMERCIAL_L3_LINE_TRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CommercialDataSet = New CommercialDataSet()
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
            attribute2.FixedValue = "COMMERCIAL_L3_LINE_TDataTable"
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
    Public Class COMMERCIAL_L3_HEADER_TDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTROUTD As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnFREIGHT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnDUTY_AMOUNT As Global.System.Data.DataColumn
        
        Private columnSHIP_FROM_ZIP_CODE As Global.System.Data.DataColumn
        
        Private columnDEST_ZIP_CODE As Global.System.Data.DataColumn
        
        Private columnDEST_COUNTRY_CODE As Global.System.Data.DataColumn
        
        Private columnALT_TAX_AMOUNT As Global.System.Data.DataColumn
        
        Private columnALT_TAX_ID As Global.System.Data.DataColumn
        
        Private columnTAX_IND As Global.System.Data.DataColumn
        
        Private columnCUST_VAT_REG_NUM As Global.System.Data.DataColumn
        
        Private columnSUMM_COMM_CODE As Global.System.Data.DataColumn
        
        Private columnDISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnVAT_INVOICE_REF As Global.System.Data.DataColumn
        
        Private columnORDER_DATE As Global.System.Data.DataColumn
        
        Private columnVAT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnVAT_RATE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "COMMERCIAL_L3_HEADER_T"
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
        Public ReadOnly Property TROUTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTROUTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FREIGHT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFREIGHT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DUTY_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDUTY_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SHIP_FROM_ZIP_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHIP_FROM_ZIP_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEST_ZIP_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEST_ZIP_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEST_COUNTRY_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEST_COUNTRY_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALT_TAX_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALT_TAX_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALT_TAX_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALT_TAX_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAX_INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_IND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CUST_VAT_REG_NUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUST_VAT_REG_NUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUMM_COMM_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMM_COMM_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DISCOUNT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISCOUNT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VAT_INVOICE_REFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_INVOICE_REF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ORDER_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnORDER_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VAT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VAT_RATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_RATE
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As COMMERCIAL_L3_HEADER_TRow
            Get
                Return CType(Me.Rows(index),COMMERCIAL_L3_HEADER_TRow)
            End Get
        End Property
        
        Public Event COMMERCIAL_L3_HEADER_TRowChanging As COMMERCIAL_L3_HEADER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_HEADER_TRowChanged As COMMERCIAL_L3_HEADER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_HEADER_TRowDeleting As COMMERCIAL_L3_HEADER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_HEADER_TRowDeleted As COMMERCIAL_L3_HEADER_TRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCOMMERCIAL_L3_HEADER_TRow(ByVal row As COMMERCIAL_L3_HEADER_TRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCOMMERCIAL_L3_HEADER_TRow(ByVal parentCOMMERCIAL_L2_TRowByFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T As COMMERCIAL_L2_TRow, ByVal TYPE As String, ByVal FREIGHT_AMOUNT As Decimal, ByVal DUTY_AMOUNT As Decimal, ByVal SHIP_FROM_ZIP_CODE As String, ByVal DEST_ZIP_CODE As String, ByVal DEST_COUNTRY_CODE As String, ByVal ALT_TAX_AMOUNT As Decimal, ByVal ALT_TAX_ID As String, ByVal TAX_IND As String, ByVal CUST_VAT_REG_NUM As String, ByVal SUMM_COMM_CODE As String, ByVal DISCOUNT_AMOUNT As Decimal, ByVal VAT_INVOICE_REF As String, ByVal ORDER_DATE As String, ByVal VAT_AMOUNT As Decimal, ByVal VAT_RATE As Decimal) As COMMERCIAL_L3_HEADER_TRow
            Dim rowCOMMERCIAL_L3_HEADER_TRow As COMMERCIAL_L3_HEADER_TRow = CType(Me.NewRow,COMMERCIAL_L3_HEADER_TRow)
            Dim columnValuesArray() As Object = New Object() {parentCOMMERCIAL_L2_TRowByFK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T(0), TYPE, FREIGHT_AMOUNT, DUTY_AMOUNT, SHIP_FROM_ZIP_CODE, DEST_ZIP_CODE, DEST_COUNTRY_CODE, ALT_TAX_AMOUNT, ALT_TAX_ID, TAX_IND, CUST_VAT_REG_NUM, SUMM_COMM_CODE, DISCOUNT_AMOUNT, VAT_INVOICE_REF, ORDER_DATE, VAT_AMOUNT, VAT_RATE}
            rowCOMMERCIAL_L3_HEADER_TRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCOMMERCIAL_L3_HEADER_TRow)
            Return rowCOMMERCIAL_L3_HEADER_TRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTROUTD(ByVal TROUTD As Integer) As COMMERCIAL_L3_HEADER_TRow
            Return CType(Me.Rows.Find(New Object() {TROUTD}),COMMERCIAL_L3_HEADER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMMERCIAL_L3_HEADER_TDataTable = CType(MyBase.Clone,COMMERCIAL_L3_HEADER_TDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMMERCIAL_L3_HEADER_TDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTROUTD = MyBase.Columns("TROUTD")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnFREIGHT_AMOUNT = MyBase.Columns("FREIGHT_AMOUNT")
            Me.columnDUTY_AMOUNT = MyBase.Columns("DUTY_AMOUNT")
            Me.columnSHIP_FROM_ZIP_CODE = MyBase.Columns("SHIP_FROM_ZIP_CODE")
            Me.columnDEST_ZIP_CODE = MyBase.Columns("DEST_ZIP_CODE")
            Me.columnDEST_COUNTRY_CODE = MyBase.Columns("DEST_COUNTRY_CODE")
            Me.columnALT_TAX_AMOUNT = MyBase.Columns("ALT_TAX_AMOUNT")
            Me.columnALT_TAX_ID = MyBase.Columns("ALT_TAX_ID")
            Me.columnTAX_IND = MyBase.Columns("TAX_IND")
            Me.columnCUST_VAT_REG_NUM = MyBase.Columns("CUST_VAT_REG_NUM")
            Me.columnSUMM_COMM_CODE = MyBase.Columns("SUMM_COMM_CODE")
            Me.columnDISCOUNT_AMOUNT = MyBase.Columns("DISCOUNT_AMOUNT")
            Me.columnVAT_INVOICE_REF = MyBase.Columns("VAT_INVOICE_REF")
            Me.columnORDER_DATE = MyBase.Columns("ORDER_DATE")
            Me.columnVAT_AMOUNT = MyBase.Columns("VAT_AMOUNT")
            Me.columnVAT_RATE = MyBase.Columns("VAT_RATE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTROUTD = New Global.System.Data.DataColumn("TROUTD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTROUTD)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnFREIGHT_AMOUNT = New Global.System.Data.DataColumn("FREIGHT_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFREIGHT_AMOUNT)
            Me.columnDUTY_AMOUNT = New Global.System.Data.DataColumn("DUTY_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDUTY_AMOUNT)
            Me.columnSHIP_FROM_ZIP_CODE = New Global.System.Data.DataColumn("SHIP_FROM_ZIP_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHIP_FROM_ZIP_CODE)
            Me.columnDEST_ZIP_CODE = New Global.System.Data.DataColumn("DEST_ZIP_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEST_ZIP_CODE)
            Me.columnDEST_COUNTRY_CODE = New Global.System.Data.DataColumn("DEST_COUNTRY_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEST_COUNTRY_CODE)
            Me.columnALT_TAX_AMOUNT = New Global.System.Data.DataColumn("ALT_TAX_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALT_TAX_AMOUNT)
            Me.columnALT_TAX_ID = New Global.System.Data.DataColumn("ALT_TAX_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALT_TAX_ID)
            Me.columnTAX_IND = New Global.System.Data.DataColumn("TAX_IND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_IND)
            Me.columnCUST_VAT_REG_NUM = New Global.System.Data.DataColumn("CUST_VAT_REG_NUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUST_VAT_REG_NUM)
            Me.columnSUMM_COMM_CODE = New Global.System.Data.DataColumn("SUMM_COMM_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMM_COMM_CODE)
            Me.columnDISCOUNT_AMOUNT = New Global.System.Data.DataColumn("DISCOUNT_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISCOUNT_AMOUNT)
            Me.columnVAT_INVOICE_REF = New Global.System.Data.DataColumn("VAT_INVOICE_REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_INVOICE_REF)
            Me.columnORDER_DATE = New Global.System.Data.DataColumn("ORDER_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnORDER_DATE)
            Me.columnVAT_AMOUNT = New Global.System.Data.DataColumn("VAT_AMOUNT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AMOUNT)
            Me.columnVAT_RATE = New Global.System.Data.DataColumn("VAT_RATE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_RATE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTROUTD}, true))
            Me.columnTROUTD.AllowDBNull = false
            Me.columnTROUTD.Unique = true
            Me.columnTYPE.MaxLength = 4
            Me.columnSHIP_FROM_ZIP_CODE.MaxLength = 50
            Me.columnDEST_ZIP_CODE.MaxLength = 50
            Me.columnDEST_COUNTRY_CODE.MaxLength = 3
            Me.columnALT_TAX_ID.MaxLength = 50
            Me.columnTAX_IND.MaxLength = 1
            Me.columnCUST_VAT_REG_NUM.MaxLength = 50
            Me.columnSUMM_COMM_CODE.MaxLength = 50
            Me.columnVAT_INVOICE_REF.MaxLength = 50
            Me.columnORDER_DATE.MaxLength = 8
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCOMMERCIAL_L3_HEADER_TRow() As COMMERCIAL_L3_HEADER_TRow
            Return CType(Me.NewRow,COMMERCIAL_L3_HEADER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMMERCIAL_L3_HEADER_TRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMMERCIAL_L3_HEADER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.COMMERCIAL_L3_HEADER_TRowChangedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_HEADER_TRowChanged(Me, New COMMERCIAL_L3_HEADER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_HEADER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.COMMERCIAL_L3_HEADER_TRowChangingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_HEADER_TRowChanging(Me, New COMMERCIAL_L3_HEADER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_HEADER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.COMMERCIAL_L3_HEADER_TRowDeletedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_HEADER_TRowDeleted(Me, New COMMERCIAL_L3_HEADER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_HEADER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.COMMERCIAL_L3_HEADER_TRowDeletingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_HEADER_TRowDeleting(Me, New COMMERCIAL_L3_HEADER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_HEADER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCOMMERCIAL_L3_HEADER_TRow(ByVal row As COMMERCIAL_L3_HEADER_TRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CommercialDataSet = New CommercialDataSet()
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
            attribute2.FixedValue = "COMMERCIAL_L3_HEADER_TDataTable"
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
    Public Class COMMERCIAL_L3_ITEM_MASTER_TDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnITEM_PROD_CODE As Global.System.Data.DataColumn
        
        Private columnITEM_DESC As Global.System.Data.DataColumn
        
        Private columnITEM_QUANTITY_DEFAULT As Global.System.Data.DataColumn
        
        Private columnITEM_UOM_DEFAULT As Global.System.Data.DataColumn
        
        Private columnITEM_UNIT_COST_DEFAULT As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_RATE_DEFAULT As Global.System.Data.DataColumn
        
        Private columnITEM_TAX_TYPE_DEFAULT As Global.System.Data.DataColumn
        
        Private columnITEM_COMM_CODE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "COMMERCIAL_L3_ITEM_MASTER_T"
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
        Public ReadOnly Property ITEM_PROD_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_PROD_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_DESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_DESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_QUANTITY_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_QUANTITY_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_UOM_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_UOM_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_UNIT_COST_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_UNIT_COST_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_RATE_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_RATE_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_TAX_TYPE_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_TAX_TYPE_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEM_COMM_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEM_COMM_CODE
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As COMMERCIAL_L3_ITEM_MASTER_TRow
            Get
                Return CType(Me.Rows(index),COMMERCIAL_L3_ITEM_MASTER_TRow)
            End Get
        End Property
        
        Public Event COMMERCIAL_L3_ITEM_MASTER_TRowChanging As COMMERCIAL_L3_ITEM_MASTER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_ITEM_MASTER_TRowChanged As COMMERCIAL_L3_ITEM_MASTER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_ITEM_MASTER_TRowDeleting As COMMERCIAL_L3_ITEM_MASTER_TRowChangeEventHandler
        
        Public Event COMMERCIAL_L3_ITEM_MASTER_TRowDeleted As COMMERCIAL_L3_ITEM_MASTER_TRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCOMMERCIAL_L3_ITEM_MASTER_TRow(ByVal row As COMMERCIAL_L3_ITEM_MASTER_TRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCOMMERCIAL_L3_ITEM_MASTER_TRow(ByVal ITEM_PROD_CODE As String, ByVal ITEM_DESC As String, ByVal ITEM_QUANTITY_DEFAULT As Decimal, ByVal ITEM_UOM_DEFAULT As String, ByVal ITEM_UNIT_COST_DEFAULT As Decimal, ByVal ITEM_TAX_RATE_DEFAULT As Decimal, ByVal ITEM_TAX_TYPE_DEFAULT As String, ByVal ITEM_COMM_CODE As String) As COMMERCIAL_L3_ITEM_MASTER_TRow
            Dim rowCOMMERCIAL_L3_ITEM_MASTER_TRow As COMMERCIAL_L3_ITEM_MASTER_TRow = CType(Me.NewRow,COMMERCIAL_L3_ITEM_MASTER_TRow)
            Dim columnValuesArray() As Object = New Object() {ITEM_PROD_CODE, ITEM_DESC, ITEM_QUANTITY_DEFAULT, ITEM_UOM_DEFAULT, ITEM_UNIT_COST_DEFAULT, ITEM_TAX_RATE_DEFAULT, ITEM_TAX_TYPE_DEFAULT, ITEM_COMM_CODE}
            rowCOMMERCIAL_L3_ITEM_MASTER_TRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCOMMERCIAL_L3_ITEM_MASTER_TRow)
            Return rowCOMMERCIAL_L3_ITEM_MASTER_TRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByITEM_PROD_CODE(ByVal ITEM_PROD_CODE As String) As COMMERCIAL_L3_ITEM_MASTER_TRow
            Return CType(Me.Rows.Find(New Object() {ITEM_PROD_CODE}),COMMERCIAL_L3_ITEM_MASTER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMMERCIAL_L3_ITEM_MASTER_TDataTable = CType(MyBase.Clone,COMMERCIAL_L3_ITEM_MASTER_TDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMMERCIAL_L3_ITEM_MASTER_TDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnITEM_PROD_CODE = MyBase.Columns("ITEM_PROD_CODE")
            Me.columnITEM_DESC = MyBase.Columns("ITEM_DESC")
            Me.columnITEM_QUANTITY_DEFAULT = MyBase.Columns("ITEM_QUANTITY_DEFAULT")
            Me.columnITEM_UOM_DEFAULT = MyBase.Columns("ITEM_UOM_DEFAULT")
            Me.columnITEM_UNIT_COST_DEFAULT = MyBase.Columns("ITEM_UNIT_COST_DEFAULT")
            Me.columnITEM_TAX_RATE_DEFAULT = MyBase.Columns("ITEM_TAX_RATE_DEFAULT")
            Me.columnITEM_TAX_TYPE_DEFAULT = MyBase.Columns("ITEM_TAX_TYPE_DEFAULT")
            Me.columnITEM_COMM_CODE = MyBase.Columns("ITEM_COMM_CODE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnITEM_PROD_CODE = New Global.System.Data.DataColumn("ITEM_PROD_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_PROD_CODE)
            Me.columnITEM_DESC = New Global.System.Data.DataColumn("ITEM_DESC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_DESC)
            Me.columnITEM_QUANTITY_DEFAULT = New Global.System.Data.DataColumn("ITEM_QUANTITY_DEFAULT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_QUANTITY_DEFAULT)
            Me.columnITEM_UOM_DEFAULT = New Global.System.Data.DataColumn("ITEM_UOM_DEFAULT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_UOM_DEFAULT)
            Me.columnITEM_UNIT_COST_DEFAULT = New Global.System.Data.DataColumn("ITEM_UNIT_COST_DEFAULT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_UNIT_COST_DEFAULT)
            Me.columnITEM_TAX_RATE_DEFAULT = New Global.System.Data.DataColumn("ITEM_TAX_RATE_DEFAULT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_RATE_DEFAULT)
            Me.columnITEM_TAX_TYPE_DEFAULT = New Global.System.Data.DataColumn("ITEM_TAX_TYPE_DEFAULT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_TAX_TYPE_DEFAULT)
            Me.columnITEM_COMM_CODE = New Global.System.Data.DataColumn("ITEM_COMM_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEM_COMM_CODE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnITEM_PROD_CODE}, true))
            Me.columnITEM_PROD_CODE.AllowDBNull = false
            Me.columnITEM_PROD_CODE.Unique = true
            Me.columnITEM_PROD_CODE.MaxLength = 50
            Me.columnITEM_DESC.MaxLength = 50
            Me.columnITEM_UOM_DEFAULT.MaxLength = 50
            Me.columnITEM_TAX_TYPE_DEFAULT.MaxLength = 50
            Me.columnITEM_COMM_CODE.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCOMMERCIAL_L3_ITEM_MASTER_TRow() As COMMERCIAL_L3_ITEM_MASTER_TRow
            Return CType(Me.NewRow,COMMERCIAL_L3_ITEM_MASTER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMMERCIAL_L3_ITEM_MASTER_TRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMMERCIAL_L3_ITEM_MASTER_TRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.COMMERCIAL_L3_ITEM_MASTER_TRowChangedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_ITEM_MASTER_TRowChanged(Me, New COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_ITEM_MASTER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.COMMERCIAL_L3_ITEM_MASTER_TRowChangingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_ITEM_MASTER_TRowChanging(Me, New COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_ITEM_MASTER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.COMMERCIAL_L3_ITEM_MASTER_TRowDeletedEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_ITEM_MASTER_TRowDeleted(Me, New COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_ITEM_MASTER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.COMMERCIAL_L3_ITEM_MASTER_TRowDeletingEvent) Is Nothing) Then
                RaiseEvent COMMERCIAL_L3_ITEM_MASTER_TRowDeleting(Me, New COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent(CType(e.Row,COMMERCIAL_L3_ITEM_MASTER_TRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCOMMERCIAL_L3_ITEM_MASTER_TRow(ByVal row As COMMERCIAL_L3_ITEM_MASTER_TRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CommercialDataSet = New CommercialDataSet()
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
            attribute2.FixedValue = "COMMERCIAL_L3_ITEM_MASTER_TDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class COMMERCIAL_L2_TRow
        Inherits Global.System.Data.DataRow
        
        Private tableCOMMERCIAL_L2_T As COMMERCIAL_L2_TDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMMERCIAL_L2_T = CType(Me.Table,COMMERCIAL_L2_TDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TROUTD() As Integer
            Get
                Return CType(Me(Me.tableCOMMERCIAL_L2_T.TROUTDColumn),Integer)
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.TROUTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PURCHASE_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L2_T.PURCHASE_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PURCHASE_ID' in table 'COMMERCIAL_L2_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.PURCHASE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CUSTOMER_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L2_T.CUSTOMER_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CUSTOMER_CODE' in table 'COMMERCIAL_L2_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.CUSTOMER_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TAX_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L2_T.TAX_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_AMOUNT' in table 'COMMERCIAL_L2_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.TAX_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEST_ZIP_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L2_T.DEST_ZIP_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEST_ZIP_CODE' in table 'COMMERCIAL_L2_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.DEST_ZIP_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_TAX_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L2_T.PC_TAX_FLAGcolumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_TAX_FLAG' in table 'COMMERCIAL_L2_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L2_T.PC_TAX_FLAGcolumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPURCHASE_IDNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L2_T.PURCHASE_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPURCHASE_IDNull()
            Me(Me.tableCOMMERCIAL_L2_T.PURCHASE_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCUSTOMER_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L2_T.CUSTOMER_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCUSTOMER_CODENull()
            Me(Me.tableCOMMERCIAL_L2_T.CUSTOMER_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAX_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L2_T.TAX_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAX_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L2_T.TAX_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEST_ZIP_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L2_T.DEST_ZIP_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEST_ZIP_CODENull()
            Me(Me.tableCOMMERCIAL_L2_T.DEST_ZIP_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_TAX_FLAGNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L2_T.PC_TAX_FLAGcolumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_TAX_FLAGNull()
            Me(Me.tableCOMMERCIAL_L2_T.PC_TAX_FLAGcolumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCOMMERCIAL_L3_HEADER_TRows() As COMMERCIAL_L3_HEADER_TRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T")),COMMERCIAL_L3_HEADER_TRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class COMMERCIAL_L3_LINE_TRow
        Inherits Global.System.Data.DataRow
        
        Private tableCOMMERCIAL_L3_LINE_T As COMMERCIAL_L3_LINE_TDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMMERCIAL_L3_LINE_T = CType(Me.Table,COMMERCIAL_L3_LINE_TDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TROUTD() As Integer
            Get
                Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.TROUTDColumn),Integer)
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.TROUTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_SEQ_NUM() As Integer
            Get
                Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_SEQ_NUMColumn),Integer)
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_SEQ_NUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_DESC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DESCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_DESC' in table 'COMMERCIAL_L3_LINE_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_PROD_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_PROD_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_PROD_CODE' in table 'COMMERCIAL_L3_LINE_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_PROD_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_QUANTITY() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_QUANTITYColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_QUANTITY' in table 'COMMERCIAL_L3_LINE_T' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_QUANTITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_UOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_UOM' in table 'COMMERCIAL_L3_LINE_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_TYPE' in table 'COMMERCIAL_L3_LINE_T' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_RATE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_RATEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_RATE' in table 'COMMERCIAL_L3_LINE_T' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_RATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_AMOUNT' in table 'COMMERCIAL_L3_LINE_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_DISCOUNT_IND() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_INDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_DISCOUNT_IND' in table 'COMMERCIAL_L3_LINE_T' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_IND() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_INDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_IND' in table 'COMMERCIAL_L3_LINE_T' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_AMOUNT' in table 'COMMERCIAL_L3_LINE_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_DISCOUNT_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_DISCOUNT_AMOUNT' in table 'COMMERCIAL_L3_LINE_T' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_COMM_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_COMM_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_COMM_CODE' in table 'COMMERCIAL_L3_LINE_T' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_COMM_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_UNIT_COST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UNIT_COSTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_UNIT_COST' in table 'COMMERCIAL_L3_LINE_T' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UNIT_COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMERCIAL_L3_HEADER_TRow() As COMMERCIAL_L3_HEADER_TRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T")),COMMERCIAL_L3_HEADER_TRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_DESCNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DESCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_DESCNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DESCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_PROD_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_PROD_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_PROD_CODENull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_PROD_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_QUANTITYNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_QUANTITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_QUANTITYNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_QUANTITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_UOMNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_UOMNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_TYPENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_TYPENull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_RATENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_RATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_RATENull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_RATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_DISCOUNT_INDNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_INDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_DISCOUNT_INDNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_INDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_INDNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_INDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_INDNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_TAX_INDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_DISCOUNT_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_DISCOUNT_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_DISCOUNT_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_COMM_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_COMM_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_COMM_CODENull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_COMM_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_UNIT_COSTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UNIT_COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_UNIT_COSTNull()
            Me(Me.tableCOMMERCIAL_L3_LINE_T.ITEM_UNIT_COSTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class COMMERCIAL_L3_HEADER_TRow
        Inherits Global.System.Data.DataRow
        
        Private tableCOMMERCIAL_L3_HEADER_T As COMMERCIAL_L3_HEADER_TDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMMERCIAL_L3_HEADER_T = CType(Me.Table,COMMERCIAL_L3_HEADER_TDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TROUTD() As Integer
            Get
                Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.TROUTDColumn),Integer)
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.TROUTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TYPE' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FREIGHT_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.FREIGHT_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FREIGHT_AMOUNT' in table 'COMMERCIAL_L3_HEADER_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.FREIGHT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DUTY_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.DUTY_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DUTY_AMOUNT' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.DUTY_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHIP_FROM_ZIP_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.SHIP_FROM_ZIP_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SHIP_FROM_ZIP_CODE' in table 'COMMERCIAL_L3_HEADER_T' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.SHIP_FROM_ZIP_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEST_ZIP_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_ZIP_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEST_ZIP_CODE' in table 'COMMERCIAL_L3_HEADER_T' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_ZIP_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEST_COUNTRY_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_COUNTRY_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEST_COUNTRY_CODE' in table 'COMMERCIAL_L3_HEADER_T' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_COUNTRY_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALT_TAX_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALT_TAX_AMOUNT' in table 'COMMERCIAL_L3_HEADER_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALT_TAX_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALT_TAX_ID' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TAX_IND() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.TAX_INDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_IND' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.TAX_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CUST_VAT_REG_NUM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.CUST_VAT_REG_NUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CUST_VAT_REG_NUM' in table 'COMMERCIAL_L3_HEADER_T' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.CUST_VAT_REG_NUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUMM_COMM_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.SUMM_COMM_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUMM_COMM_CODE' in table 'COMMERCIAL_L3_HEADER_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.SUMM_COMM_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISCOUNT_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.DISCOUNT_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DISCOUNT_AMOUNT' in table 'COMMERCIAL_L3_HEADER_T' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT_INVOICE_REF() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_INVOICE_REFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT_INVOICE_REF' in table 'COMMERCIAL_L3_HEADER_T' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_INVOICE_REFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ORDER_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.ORDER_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ORDER_DATE' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.ORDER_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT_AMOUNT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_AMOUNTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT_AMOUNT' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT_RATE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_RATEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT_RATE' in table 'COMMERCIAL_L3_HEADER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_RATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMERCIAL_L2_TRow() As COMMERCIAL_L2_TRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T")),COMMERCIAL_L2_TRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_COMMERCIAL_L3_HEADER_T_COMMERCIAL_L2_T"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTYPENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTYPENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFREIGHT_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.FREIGHT_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFREIGHT_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.FREIGHT_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDUTY_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.DUTY_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDUTY_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.DUTY_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSHIP_FROM_ZIP_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.SHIP_FROM_ZIP_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSHIP_FROM_ZIP_CODENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.SHIP_FROM_ZIP_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEST_ZIP_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_ZIP_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEST_ZIP_CODENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_ZIP_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEST_COUNTRY_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_COUNTRY_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEST_COUNTRY_CODENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.DEST_COUNTRY_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALT_TAX_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALT_TAX_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALT_TAX_IDNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALT_TAX_IDNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.ALT_TAX_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAX_INDNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.TAX_INDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAX_INDNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.TAX_INDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCUST_VAT_REG_NUMNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.CUST_VAT_REG_NUMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCUST_VAT_REG_NUMNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.CUST_VAT_REG_NUMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUMM_COMM_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.SUMM_COMM_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUMM_COMM_CODENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.SUMM_COMM_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISCOUNT_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.DISCOUNT_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISCOUNT_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.DISCOUNT_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVAT_INVOICE_REFNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_INVOICE_REFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVAT_INVOICE_REFNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_INVOICE_REFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsORDER_DATENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.ORDER_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetORDER_DATENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.ORDER_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVAT_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_AMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVAT_AMOUNTNull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_AMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVAT_RATENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_RATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVAT_RATENull()
            Me(Me.tableCOMMERCIAL_L3_HEADER_T.VAT_RATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCOMMERCIAL_L3_LINE_TRows() As COMMERCIAL_L3_LINE_TRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_COMMERCIAL_L3_LINE_T_COMMERCIAL_L3_HEADER_T")),COMMERCIAL_L3_LINE_TRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class COMMERCIAL_L3_ITEM_MASTER_TRow
        Inherits Global.System.Data.DataRow
        
        Private tableCOMMERCIAL_L3_ITEM_MASTER_T As COMMERCIAL_L3_ITEM_MASTER_TDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMMERCIAL_L3_ITEM_MASTER_T = CType(Me.Table,COMMERCIAL_L3_ITEM_MASTER_TDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_PROD_CODE() As String
            Get
                Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_PROD_CODEColumn),String)
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_PROD_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_DESC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_DESCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_DESC' in table 'COMMERCIAL_L3_ITEM_MASTER_T' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_DESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_QUANTITY_DEFAULT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_QUANTITY_DEFAULTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_QUANTITY_DEFAULT' in table 'COMMERCIAL_L3_ITEM_MAST"& _ 
                            "ER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_QUANTITY_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_UOM_DEFAULT() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UOM_DEFAULTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_UOM_DEFAULT' in table 'COMMERCIAL_L3_ITEM_MASTER_T' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UOM_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_UNIT_COST_DEFAULT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UNIT_COST_DEFAULTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_UNIT_COST_DEFAULT' in table 'COMMERCIAL_L3_ITEM_MAS"& _ 
                            "TER_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UNIT_COST_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_RATE_DEFAULT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_RATE_DEFAULTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_RATE_DEFAULT' in table 'COMMERCIAL_L3_ITEM_MASTE"& _ 
                            "R_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_RATE_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_TAX_TYPE_DEFAULT() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_TYPE_DEFAULTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_TAX_TYPE_DEFAULT' in table 'COMMERCIAL_L3_ITEM_MASTE"& _ 
                            "R_T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_TYPE_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEM_COMM_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_COMM_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEM_COMM_CODE' in table 'COMMERCIAL_L3_ITEM_MASTER_T' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_COMM_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_DESCNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_DESCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_DESCNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_DESCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_QUANTITY_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_QUANTITY_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_QUANTITY_DEFAULTNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_QUANTITY_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_UOM_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UOM_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_UOM_DEFAULTNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UOM_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_UNIT_COST_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UNIT_COST_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_UNIT_COST_DEFAULTNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_UNIT_COST_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_RATE_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_RATE_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_RATE_DEFAULTNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_RATE_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_TAX_TYPE_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_TYPE_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_TAX_TYPE_DEFAULTNull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_TAX_TYPE_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEM_COMM_CODENull() As Boolean
            Return Me.IsNull(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_COMM_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEM_COMM_CODENull()
            Me(Me.tableCOMMERCIAL_L3_ITEM_MASTER_T.ITEM_COMM_CODEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class COMMERCIAL_L2_TRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As COMMERCIAL_L2_TRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As COMMERCIAL_L2_TRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As COMMERCIAL_L2_TRow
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
    Public Class COMMERCIAL_L3_LINE_TRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As COMMERCIAL_L3_LINE_TRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As COMMERCIAL_L3_LINE_TRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As COMMERCIAL_L3_LINE_TRow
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
    Public Class COMMERCIAL_L3_HEADER_TRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As COMMERCIAL_L3_HEADER_TRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As COMMERCIAL_L3_HEADER_TRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As COMMERCIAL_L3_HEADER_TRow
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
    Public Class COMMERCIAL_L3_ITEM_MASTER_TRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As COMMERCIAL_L3_ITEM_MASTER_TRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As COMMERCIAL_L3_ITEM_MASTER_TRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As COMMERCIAL_L3_ITEM_MASTER_TRow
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
