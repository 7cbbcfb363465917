' Holds a single table, "Hidden", whose rows pair a path name and file name with a password
' string, a short value and an auto-incrementing integer ID. QSDataSet builds that table in
' InitClass and caches it in tableHidden. InitVars re-binds that cache whenever the table
' collection is rebuilt by deserialization, XML reading, cloning or a removal. HiddenDataTable
' defines the columns and a unique constraint on path plus file name, creates HiddenRow objects
' through the row builder, and re-raises the base row events as typed events. HiddenRow reads and
' writes cells through the column references its table caches, so those references must be bound
' before any row property is used.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("QSDataSet"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class QSDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the table named "Hidden" in Tables. InitClass sets it on construction,
    ''' and InitVars refreshes it after the collection is replaced, so it is Nothing whenever no
    ''' such table exists.
    ''' </summary>
    Private tableHidden As HiddenDataTable

    ''' <summary>
    ''' Backing field for the overridden SchemaSerializationMode; it starts as IncludeSchema, which
    ''' InitClass also assigns.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds the schema between BeginInit and EndInit, then hooks SchemaChanged to both the table
    ''' and relation collections so that removing a table refreshes the cached reference. The
    ''' handler is attached only after InitClass has added the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Deserialization constructor; passing False keeps the base from building a schema, so this
    ''' code decides how to restore it. For binary data the base has already restored the tables, so
    ''' only the cached table field is re-bound (InitVars(False)), because the table's own
    ''' deserialization constructor binds its columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path reads the schema text stored under the "XmlSchema" entry;
        ' GetSerializationData below then loads the rows into that schema.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With IncludeSchema the schema is parsed into a plain DataSet first, so the "Hidden"
        ' table can be re-created as a typed HiddenDataTable before the rest is merged in.
        ' Otherwise the schema is read straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Hidden")) Is Nothing) Then
                ' The copying constructor takes only table-level settings, not columns; the
                ' columns arrive through the Merge below.
                MyBase.Tables.Add(New HiddenDataTable(ds.Tables("Hidden")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings over every column and any extra table present in the
            ' parsed schema; False means incoming values are not kept behind existing changes.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after the merge so the table field and its column fields point at the merged
            ' columns.
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data can only be loaded once the schema above is in place.
        Me.GetSerializationData(info, context)
        ' Subscribed last so the table adds and merge above never reach SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached table, which can be Nothing when a loaded schema had no "Hidden" table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Hidden() As HiddenDataTable
        Get
            Return Me.tableHidden
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the mode in the field, and Clone copies it to the new instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.ComponentModel.BrowsableAttribute(True), _
    Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to hide the collection from designer serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' The base calls this when it needs the typed schema built. It is the same setup as the public
    ''' constructor, but without the collection handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' InitVars on the clone binds its cached table and column fields to the clone's own tables.
    ''' The serialization mode is copied separately because it lives in this class's field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As QSDataSet = CType(MyBase.Clone, QSDataSet)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps tables and relations out of designer persistence; the typed schema
    ''' recreates them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Called when the dataset is read through XML serialization. With IncludeSchema, the reader's
    ''' schema and data go into a scratch DataSet and are rebuilt here as in the deserialization
    ''' constructor. Otherwise the XML is read into the existing typed schema and the fields are
    ''' re-bound.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the table that InitClass added; without it, adding a second table named
            ' "Hidden" would fail with a duplicate-name error. The removal also fires
            ' SchemaChanged, which leaves tableHidden Nothing until InitVars at the end.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Hidden")) Is Nothing) Then
                MyBase.Tables.Add(New HiddenDataTable(ds.Tables("Hidden")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Writes the schema into memory and parses it back as an XmlSchema object for the
        ' schema-provider method.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream; otherwise the reader would start at the end of what was just written
        ' and find no schema.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Default form: re-binds the table field and then the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' The False form is used after binary deserialization, where the table already bound its own
    ''' columns. A table named "Hidden" must be a HiddenDataTable; a plain DataTable under that name
    ''' makes the cast throw.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableHidden = CType(MyBase.Tables("Hidden"), HiddenDataTable)
        If (initTable = True) Then
            If (Not (Me.tableHidden) Is Nothing) Then
                Me.tableHidden.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the dataset name and namespace that appear in XML output and the schema. It turns on
    ''' constraint enforcement so the table's unique constraint is checked, then creates and
    ''' registers the one table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "QSDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHidden = New HiddenDataTable()
        MyBase.Tables.Add(Me.tableHidden)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Hidden property out of designer persistence.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeHidden() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals matter. For example, Tables.Remove("Hidden") runs InitVars, which looks up
    ''' "Hidden", finds nothing and sets tableHidden to Nothing instead of leaving a reference to
    ''' the detached table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Named by the class's XmlSchemaProvider attribute. It adds this dataset's full schema to the
    ''' set and returns a complex type whose only content is an xs:any in the dataset's namespace,
    ''' so serialized content is matched against that added schema. Each call builds a fresh
    ''' QSDataSet to produce it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As QSDataSet = New QSDataSet()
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
    ''' Signature shared by the four typed row events of HiddenDataTable.
    ''' </summary>
    Public Delegate Sub HiddenRowChangeEventHandler(ByVal sender As Object, ByVal e As HiddenRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class HiddenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Column references bound by InitClass on construction or by InitVars after cloning or
        ''' deserialization; every HiddenRow property reads its cell through one of these.
        ''' </summary>
        Private columnPathName As Global.System.Data.DataColumn

        Private columnFileName As Global.System.Data.DataColumn

        Private columnPassword As Global.System.Data.DataColumn

        Private columnOrigAtt As Global.System.Data.DataColumn

        Private columnQSID As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before InitClass because QSDataSet finds this table by the name
        ''' "Hidden".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Hidden"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Used when rebuilding from a parsed schema. It copies case sensitivity, locale and
        ''' namespace only where the source table differs from its own dataset, so the rest is
        ''' inherited from the new owner. The source table must belong to a DataSet, and because no
        ''' columns or InitVars happen here, the column fields stay Nothing until the owner's
        ''' InitVars runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
        ''' The base restores columns and rows, and InitVars then binds the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PathNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPathName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OrigAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigAtt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQSID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based index; an index outside 0 to Count - 1 fails in the Rows
        ''' indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HiddenRow
            Get
                Return CType(Me.Rows(index), HiddenRow)
            End Get
        End Property

        ''' <summary>
        ''' These four events are raised by the On* overrides below, and only when at least one
        ''' handler is attached.
        ''' </summary>
        Public Event HiddenRowChanging As HiddenRowChangeEventHandler

        Public Event HiddenRowChanged As HiddenRowChangeEventHandler

        Public Event HiddenRowDeleting As HiddenRowChangeEventHandler

        Public Event HiddenRowDeleted As HiddenRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddHiddenRow(ByVal row As HiddenRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The array order must match the column order set in InitClass: PathName, FileName,
        ''' Password, OrigAtt, QSID. Nothing in the QSID slot lets AutoIncrement supply the ID.
        ''' Adding the same PathName and FileName pair twice breaks the unique constraint, and a
        ''' Password longer than 10 characters exceeds MaxLength.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddHiddenRow(ByVal PathName As String, ByVal FileName As String, ByVal Password As String, ByVal OrigAtt As Short) As HiddenRow
            Dim rowHiddenRow As HiddenRow = CType(Me.NewRow, HiddenRow)
            Dim columnValuesArray() As Object = New Object() {PathName, FileName, Password, OrigAtt, Nothing}
            rowHiddenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHiddenRow)
            Return rowHiddenRow
        End Function

        ''' <summary>
        ''' Yields the DataRow objects of Rows; each is a HiddenRow because NewRowFromBuilder
        ''' creates them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' After the base copy, InitVars binds the column fields by name to the clone's own
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HiddenDataTable = CType(MyBase.Clone, HiddenDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy use this, so copies of the table stay typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HiddenDataTable()
        End Function

        ''' <summary>
        ''' Looks up each column by name; a column missing from a loaded schema leaves its field
        ''' Nothing, and the matching HiddenRow property then fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnPathName = MyBase.Columns("PathName")
            Me.columnFileName = MyBase.Columns("FileName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnOrigAtt = MyBase.Columns("OrigAtt")
            Me.columnQSID = MyBase.Columns("QSID")
        End Sub

        ''' <summary>
        ''' Column order here fixes ItemArray order. The unique constraint on PathName plus FileName
        ''' is not a primary key (False), so both may hold DBNull. For example, "C:\x" with "a.txt"
        ''' and "C:\x" with "b.txt" coexist, while a second "C:\x" with "a.txt" is rejected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnPathName = New Global.System.Data.DataColumn("PathName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPathName)
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnOrigAtt = New Global.System.Data.DataColumn("OrigAtt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigAtt)
            Me.columnQSID = New Global.System.Data.DataColumn("QSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQSID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPathName, Me.columnFileName}, False))
            Me.columnPathName.MaxLength = 255
            Me.columnFileName.MaxLength = 255
            Me.columnPassword.MaxLength = 10
            ' With the default seed of 0 and step of 1, rows added without an ID get 0, 1, 2 and
            ' so on.
            Me.columnQSID.AutoIncrement = True
        End Sub

        ''' <summary>
        ''' Returns a detached typed row; it joins the table only through AddHiddenRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewHiddenRow() As HiddenRow
            Return CType(Me.NewRow, HiddenRow)
        End Function

        ''' <summary>
        ''' Makes every row produced by NewRow a HiddenRow, which the casts in Item, AddHiddenRow
        ''' and the event overrides rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HiddenRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HiddenRow)
        End Function

        ''' <summary>
        ''' The base runs first so ordinary RowChanged listeners fire before the typed event. The
        ''' check reads the event's implicit backing field so no argument object is built when
        ''' nobody listens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HiddenRowChangedEvent) Is Nothing) Then
                RaiseEvent HiddenRowChanged(Me, New HiddenRowChangeEvent(CType(e.Row, HiddenRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Fires before a change is committed; the base is called first, as in the other overrides.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HiddenRowChangingEvent) Is Nothing) Then
                RaiseEvent HiddenRowChanging(Me, New HiddenRowChangeEvent(CType(e.Row, HiddenRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HiddenRowDeletedEvent) Is Nothing) Then
                RaiseEvent HiddenRowDeleted(Me, New HiddenRowChangeEvent(CType(e.Row, HiddenRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HiddenRowDeletingEvent) Is Nothing) Then
                RaiseEvent HiddenRowDeleting(Me, New HiddenRowChangeEvent(CType(e.Row, HiddenRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once, so the row does not
        ''' remain as a Deleted row for later change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveHiddenRow(ByVal row As HiddenRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema type for the table when it is serialized on its own. The sequence allows any
        ''' number of inline XML Schema elements (MinOccurs 0, Decimal.MaxValue as unbounded),
        ''' followed by one required diffgram element. The fixed "namespace" and "tableTypeName"
        ''' attributes identify this typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As QSDataSet = New QSDataSet()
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
            attribute2.FixedValue = "HiddenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class HiddenRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Owning table captured when the row is built; every property reaches its column through
        ''' it.
        ''' </summary>
        Private tableHidden As HiddenDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHidden = CType(Me.Table, HiddenDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull cell cannot be cast to String, so the InvalidCastException is rethrown as
        ''' StrongTypingException; call IsPathNameNull first when the value may be missing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PathName() As String
            Get
                Try
                    Return CType(Me(Me.tableHidden.PathNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PathName' in table 'Hidden' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHidden.PathNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FileName() As String
            Get
                Try
                    Return CType(Me(Me.tableHidden.FileNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'Hidden' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHidden.FileNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes go through PasswordColumn, so values longer than the column's MaxLength
        ''' of 10 are refused on set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Password() As String
            Get
                Try
                    Return CType(Me(Me.tableHidden.PasswordColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'Hidden' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHidden.PasswordColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as Short to match the column's type; a DBNull cell raises StrongTypingException as
        ''' with the string properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OrigAtt() As Short
            Get
                Try
                    Return CType(Me(Me.tableHidden.OrigAttColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrigAtt' in table 'Hidden' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableHidden.OrigAttColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Normally filled by AutoIncrement when the row is added; assigning it replaces the
        ''' generated number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QSID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableHidden.QSIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QSID' in table 'Hidden' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableHidden.QSIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXxxNull and SetXxxNull pair lets callers test for or store DBNull without going
        ''' through the typed property, whose getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPathNameNull() As Boolean
            Return Me.IsNull(Me.tableHidden.PathNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPathNameNull()
            Me(Me.tableHidden.PathNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableHidden.FileNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFileNameNull()
            Me(Me.tableHidden.FileNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableHidden.PasswordColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPasswordNull()
            Me(Me.tableHidden.PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrigAttNull() As Boolean
            Return Me.IsNull(Me.tableHidden.OrigAttColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrigAttNull()
            Me(Me.tableHidden.OrigAttColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQSIDNull() As Boolean
            Return Me.IsNull(Me.tableHidden.QSIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQSIDNull()
            Me(Me.tableHidden.QSIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class HiddenRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As HiddenRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As HiddenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As HiddenRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
