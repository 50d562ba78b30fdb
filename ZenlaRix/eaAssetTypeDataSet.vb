' Defines a strongly typed ADO.NET DataSet holding one table of asset type records with thirteen
' columns, together with the row, event-argument and delegate types that go with it. The outer
' class builds the schema and keeps a field pointing at its table. The table keeps one field per
' column, and each row reads and writes its cells through those column fields. Every path that
' rebuilds or replaces the table (deserialization, XML reading, cloning, table removal) must end
' in InitVars so the cached fields point at live objects. The table re-raises base row-change
' notifications as typed events.
Option Strict Off
Option Explicit On

''' <summary>
''' Outer container whose schema is one table named eaAssetType in a fixed XML namespace, built by
''' InitClassBase. Both constructors and the XML read hook rebuild the cached table field after they
''' finish, because the base class can replace the tables behind it.
''' </summary>
<System.Serializable()> _
Public Class eaAssetTypeDataSet
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the table in Tables named eaAssetType. InitClassBase sets it and
    ''' InitVars refreshes it. It is Nothing when no table of that name is present, for example
    ''' after it was removed.
    ''' </summary>
    Private tableeaAssetType As eaAssetTypeDataTable
    ''' <summary>
    ''' Backing store for the SchemaSerializationMode override. It starts as IncludeSchema, so by
    ''' default the serialized forms carry the schema along with the data.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds a fresh, empty instance. InitClass runs between BeginInit and EndInit so the schema
    ''' is added as one initialization batch. The SchemaChanged handler is attached only after the
    ''' table exists, so adding it during InitClass does not reach the handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        InitClass()
        ' A single delegate instance serves both collections. SchemaChanged ignores everything
        ' except removals.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        ' Ends the initialization batch, after the schema is complete and the handlers are
        ' attached.
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' Deserialization constructor. Passing False to the base asks it not to construct the schema
    ''' itself, so this constructor restores schema and data by one of the two routes below and then
    ''' reattaches the removal handler.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' Binary form: the base restores the tables from the binary data, so only the outer table
        ' field needs rebinding here. InitVars(False) leaves the table's column fields alone,
        ' because the table's own serialization constructor binds them.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
        Else
            ' XML form: the schema travels as a string stored under the key XmlSchema in the
            ' serialization info.
            Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
            ' When the schema is included, it is first read into a scratch DataSet. This lets the
            ' table be re-created as the typed eaAssetTypeDataTable instead of arriving as a plain
            ' DataTable.
            If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
                Dim ds As System.Data.DataSet = New System.Data.DataSet()
                Dim schemaReader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema))
                ' Clearing the resolver stops the reader from fetching external resources that the
                ' schema text might reference.
                schemaReader.XmlResolver = Nothing
                ds.ReadXmlSchema(schemaReader)
                ' If the schema has no eaAssetType table, nothing is added here. The Merge below
                ' then brings in whatever tables the schema does contain as plain tables, and
                ' InitVars leaves the field Nothing.
                If (Not (ds.Tables("eaAssetType")) Is Nothing) Then
                    ' The copy constructor carries only table-level settings and no columns. The
                    ' columns arrive through the Merge further down, which adds missing schema
                    ' under MissingSchemaAction.Add.
                    Me.Tables.Add(New eaAssetTypeDataTable(ds.Tables("eaAssetType")))
                End If
                ' Dataset-level settings are copied from the scratch DataSet before merging, so
                ' this instance matches the serialized one, including whether constraints are
                ' enforced.
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' The scratch DataSet holds schema only, so this merge adds columns and
                ' constraints into the typed table. The rows come afterwards from
                ' GetSerializationData.
                Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
                ' Binds the table field and then every column field of the typed table, now that
                ' the merged columns exist.
                Me.InitVars()
            Else
                ' Schema excluded: the schema string is read straight into this instance, without
                ' the scratch DataSet.
                Dim schemaReader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema))
                schemaReader.XmlResolver = Nothing
                Me.ReadXmlSchema(schemaReader)
            End If
            ' Loads the serialized row data into the schema that was just set up.
            Me.GetSerializationData(info, context)
            ' The handler is attached last, so none of the table additions made above reach it.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        End If
    End Sub
    ''' <summary>
    ''' Typed access to the single table. It returns the cached field instead of looking the table
    ''' up, so it reflects the most recent InitVars or InitClassBase call. The Content setting makes
    ''' a designer serialize the table's contents rather than the reference.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaAssetType() As eaAssetTypeDataTable
        Get
            ' Returns Nothing if the eaAssetType table has been removed and InitVars has rebound
            ' the field since.
            Return Me.tableeaAssetType
        End Get
    End Property
    ''' <summary>
    ''' Stores the mode per instance in the backing field instead of in the base class. The base
    ''' reads this property when it writes the serialized form.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows the base collection only to hide it from designer code serialization. It returns the
    ''' same collection object.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as Tables: hidden from designer serialization and returning the base collection
    ''' unchanged.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    ''' <summary>
    ''' Passes straight through to the base property. The DefaultValue attribute lets designers
    ''' treat True as the unchanged value and skip writing it.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal value As Boolean)
            MyBase.EnforceConstraints = value
        End Set
    End Property
    ''' <summary>
    ''' Called by the base class when it needs the derived schema built. It uses InitClassBase
    ''' rather than InitClass, so an instance set up this way gets the table, name and namespace but
    ''' none of the dataset extended properties that InitClass adds.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub
    ''' <summary>
    ''' The base Clone copies the schema into a new instance of the runtime type, which is why the
    ''' cast to eaAssetTypeDataSet holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As eaAssetTypeDataSet = CType(MyBase.Clone, eaAssetTypeDataSet)
        ' Points the clone's table field and column fields at the objects in the clone's own
        ' Tables collection.
        cln.InitVars()
        Return cln
    End Function
    ''' <summary>
    ''' Returning False keeps designer serialization from writing the Tables collection. The typed
    ''' schema re-creates the table on construction.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Same as ShouldSerializeTables, for Relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Found by name through the designer's ShouldSerialize convention for the eaAssetType
    ''' property. False keeps the table out of designer output.
    ''' </summary>
    Private Function ShouldSerializeeaAssetType() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Reads the XML-serializable form. With the schema included, the instance is reset and rebuilt
    ''' like the XML deserialization constructor: read into a scratch DataSet, re-create the table
    ''' as the typed class, copy settings, merge, and rebind. Otherwise the existing schema stays
    ''' and the XML is read directly into it.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the current tables, relations and data, so the table field is stale
            ' until InitVars runs at the end of this branch.
            Me.Reset()
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ' Unlike the constructor's schema-only read, ReadXml loads schema and rows together
            ' here, so the Merge below brings the data as well.
            ds.ReadXml(reader)
            If (Not (ds.Tables("eaAssetType")) Is Nothing) Then
                ' Skipped when the incoming XML has no eaAssetType table. In that case the Merge
                ' adds its tables as plain DataTables and the field ends up Nothing.
                MyBase.Tables.Add(New eaAssetTypeDataTable(ds.Tables("eaAssetType")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Adds the scratch DataSet's columns, constraints and rows into this instance.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Empties the dataset-level extended properties, including the ones InitClass added,
            ' before the XML is read. Table and column properties are not touched.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            ' Rebinds the cached fields after ReadXml, in case the read changed the table or its
            ' columns.
            Me.InitVars()
        End If
    End Sub
    ''' <summary>
    ''' Produces this instance's schema as an XmlSchema object by writing it to memory and parsing
    ''' it back.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream to its start. Without this, the reader would begin at the end and
        ' find no schema.
        stream.Position = 0
        ' Passing Nothing as the validation handler makes schema errors throw instead of being
        ' reported to a callback.
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    ''' <summary>
    ''' Rebinds both the table field and the table's column fields.
    ''' </summary>
    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub
    ''' <summary>
    ''' Looks the table up by name, and the cast yields Nothing when the table is missing. Passing
    ''' False as initTable skips rebinding the columns, which the binary deserialization path relies
    ''' on.
    ''' </summary>
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableeaAssetType = CType(MyBase.Tables("eaAssetType"), eaAssetTypeDataTable)
        If initTable = True Then
            ' Guards the column rebinding so a missing table does not cause a call on Nothing.
            If (Not (Me.tableeaAssetType) Is Nothing) Then
                Me.tableeaAssetType.InitVars()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on every change to Tables or Relations but acts only on removals. It rebinds the fields
    ''' so they stop pointing at a table that has left the collection.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub
    ''' <summary>
    ''' Describes this type for XML schema export. It adds the full dataset schema to xs and returns
    ''' a complex type whose body is a single any-element limited to the dataset's namespace, so the
    ''' schema set supplies the actual element definitions. A throwaway instance is created only to
    ''' obtain the schema and namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As eaAssetTypeDataSet = New eaAssetTypeDataSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        ' GetSchemaSerializable writes and re-parses the throwaway instance's schema, including
        ' the table and all thirteen columns.
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    ''' <summary>
    ''' Builds the schema and then attaches dataset-level metadata as extended properties. Each Add
    ''' throws if its key already exists, so this runs once per instance, as it does from the
    ''' default constructor. Nothing in this class reads these values back.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()
        Me.ExtendedProperties.Add("DataAdapterName", "eaAssetTypeDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2056")
        Me.ExtendedProperties.Add("DataSetName", "eaAssetTypeDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IeaAssetTypeDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "eaAssetType")
        Me.ExtendedProperties.Add("ObjectDescription", "eaAssetType")
        Me.ExtendedProperties.Add("ObjectType", "BusinessComponent")
        Me.ExtendedProperties.Add("ObjectPath", "\BusinessComponents")
        Me.ExtendedProperties.Add("NameSpace", "ZenlaRix")
        Me.ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        Me.ExtendedProperties.Add("CachePriority", "Medium")
        Me.ExtendedProperties.Add("Deklarit.ShowGroupBy", "False")
        Me.ExtendedProperties.Add("Deklarit.AddNewOptionToLowCardinality", "True")
        Me.ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        Me.ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub
    ''' <summary>
    ''' Sets the dataset name and XML namespace, creates a new typed table, and adds it to Tables.
    ''' Both InitClass and InitializeDerivedDataSet use it. Running it on an instance that already
    ''' holds a table of that name fails on the duplicate name.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "eaAssetTypeDataSet"
        Me.Namespace = "http://www.tempuri.org/eaAssetType"
        Me.tableeaAssetType = New eaAssetTypeDataTable()
        Me.Tables.Add(Me.tableeaAssetType)
    End Sub
    ''' <summary>
    ''' Signature shared by the table's four typed row events. The argument carries the typed row
    ''' and the action taken on it.
    ''' </summary>
    Public Delegate Sub eaAssetTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As eaAssetTypeRowChangeEvent)


#Region " eaAssetTypeDataTable "
    ''' <summary>
    ''' Typed table that keeps one field per column so that rows and callers avoid name lookups. It
    ''' adds typed row creation, lookup by key and typed change events. It implements IEnumerable
    ''' over its rows so it can be looped over directly.
    ''' </summary>
    <System.Serializable()> _
    Public Class eaAssetTypeDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Cached column objects. InitClass assigns them when it creates the columns, and InitVars
        ''' assigns them when an existing table is rebound; they are Nothing until one of the two
        ''' runs.
        ''' </summary>
        Private columnAssetTypeID As System.Data.DataColumn
        Private columnAssetTypeName As System.Data.DataColumn
        Private columnAssetTypeDescription As System.Data.DataColumn
        Private columnAssetTypeModel As System.Data.DataColumn
        Private columnAssetTypeLength As System.Data.DataColumn
        Private columnAssetTypeWidth As System.Data.DataColumn
        Private columnAssetTypeHeight As System.Data.DataColumn
        Private columnAssetTypeWeight As System.Data.DataColumn
        Private columnAssetTypeCheckoutLength As System.Data.DataColumn
        Private columnAssetCategoryID As System.Data.DataColumn
        Private columnAssetManufacturerID As System.Data.DataColumn
        Private columnCompanyID As System.Data.DataColumn
        Private columnAssetTypeIsActive As System.Data.DataColumn

        ''' <summary>
        ''' Creates a complete table with all thirteen columns, the primary key and the table-level
        ''' extended properties, inside one BeginInit/EndInit batch.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "eaAssetType"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Creates an empty typed table that mirrors a plain table's settings. The source must
        ''' belong to a DataSet, because each comparison reads table.DataSet. No columns are copied;
        ''' callers merge them in afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity, locale and namespace are copied only when the source overrides its
            ' DataSet's value. Otherwise the new table is left to inherit them from whichever
            ' DataSet it joins.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names, so two culture objects both named en-US
            ' count as equal and nothing is copied.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, minimum capacity and display expression are copied unconditionally, since
            ' the DataSet has no value for them to inherit.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        ''' <summary>
        ''' Restores the table from serialized data, then binds the column fields to the restored
        ''' columns.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Reads Rows.Count, so rows marked Deleted but not yet accepted are still counted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Typed indexer by position in Rows. An index outside 0 to Count-1 fails in the Rows
        ''' lookup before any cast happens.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As eaAssetTypeRow
            Get
                Return CType(Me.Rows(index), eaAssetTypeRow)
            End Get
        End Property
        ''' <summary>
        ''' Each column property returns the cached field. It is Nothing if InitVars ran on a table
        ''' that lacks that column, and the row accessors use these properties for every read and
        ''' write.
        ''' </summary>
        Public ReadOnly Property AssetTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeID
            End Get
        End Property
        Public ReadOnly Property AssetTypeNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeName
            End Get
        End Property
        Public ReadOnly Property AssetTypeDescriptionColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeDescription
            End Get
        End Property
        Public ReadOnly Property AssetTypeModelColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeModel
            End Get
        End Property
        Public ReadOnly Property AssetTypeLengthColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeLength
            End Get
        End Property
        Public ReadOnly Property AssetTypeWidthColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeWidth
            End Get
        End Property
        Public ReadOnly Property AssetTypeHeightColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeHeight
            End Get
        End Property
        Public ReadOnly Property AssetTypeWeightColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeWeight
            End Get
        End Property
        Public ReadOnly Property AssetTypeCheckoutLengthColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeCheckoutLength
            End Get
        End Property
        Public ReadOnly Property AssetCategoryIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetCategoryID
            End Get
        End Property
        Public ReadOnly Property AssetManufacturerIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetManufacturerID
            End Get
        End Property
        Public ReadOnly Property CompanyIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompanyID
            End Get
        End Property
        Public ReadOnly Property AssetTypeIsActiveColumn() As System.Data.DataColumn
            Get
                Return Me.columnAssetTypeIsActive
            End Get
        End Property
        ''' <summary>
        ''' Raised after the matching base DataTable notification, each carrying the row as
        ''' eaAssetTypeRow; see the OnRow overrides below.
        ''' </summary>
        Public Event eaAssetTypeRowChanged As eaAssetTypeRowChangeEventHandler
        Public Event eaAssetTypeRowChanging As eaAssetTypeRowChangeEventHandler
        Public Event eaAssetTypeRowDeleted As eaAssetTypeRowChangeEventHandler
        Public Event eaAssetTypeRowDeleting As eaAssetTypeRowChangeEventHandler
        ''' <summary>
        ''' Returns the untyped Rows enumerator. The items are eaAssetTypeRow instances, so a For
        ''' Each loop can declare the typed row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        ''' <summary>
        ''' Same pattern as the dataset Clone: the base copy is of the runtime type, and InitVars
        ''' binds the clone's column fields to the columns in its own Columns collection.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As eaAssetTypeDataTable = CType(MyBase.Clone, eaAssetTypeDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Adds a row that has already been created. It must come from this table's NewRow, must
        ''' not already be in a table, and must pass the non-null and key rules, or Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddeaAssetTypeRow(ByVal row As eaAssetTypeRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder below, so the cast holds. The row starts detached,
        ''' with its auto-increment ID assigned and every other cell DBNull.
        ''' </summary>
        Public Overloads Function NeweaAssetTypeRow() As eaAssetTypeRow
            Return CType(Me.NewRow, eaAssetTypeRow)
        End Function
        ''' <summary>
        ''' Makes every row this table creates an eaAssetTypeRow, which is what all the casts in
        ''' this file rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New eaAssetTypeRow(builder)
        End Function
        ''' <summary>
        ''' Tells the base class the row type, which it uses when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaAssetTypeRow)
        End Function
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted.
        ''' Calling Delete on the row marks it and keeps it until changes are accepted.
        ''' </summary>
        Public Sub RemoveeaAssetTypeRow(ByVal row As eaAssetTypeRow)
            Me.Rows.Remove(row)
        End Sub
        ''' <summary>
        ''' Schema description used when the table alone is exposed through XML schema export. It
        ''' registers the dataset schema in xs and returns a complex type: a sequence of any number
        ''' of XML Schema elements, then exactly one diffgram element, plus fixed attributes naming
        ''' the namespace and the table type.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As eaAssetTypeDataSet = New eaAssetTypeDataSet()
            ' A throwaway dataset supplies the schema, so the table definition comes from the same
            ' InitClass used at run time.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' A MaxOccurs of Decimal.MaxValue is how XmlSchemaParticle expresses an unbounded
            ' count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 together with the default MaxOccurs of 1 means exactly one diffgram
            ' element is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixes the namespace attribute to the dataset's namespace, so documents built against
            ' this type must carry that exact value.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaAssetTypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        ''' <summary>
        ''' Base handlers run first, then typed subscribers receive the same row cast to
        ''' eaAssetTypeRow. The cast holds because NewRowFromBuilder creates only that type.
        ''' RaiseEvent does nothing when there are no subscribers.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaAssetTypeRowChanged(Me, New eaAssetTypeRowChangeEvent(CType(e.Row, eaAssetTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is applied. An exception from a typed handler propagates out of
        ''' the add or edit that triggered it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaAssetTypeRowChanging(Me, New eaAssetTypeRowChangeEvent(CType(e.Row, eaAssetTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked Deleted, when its current values can no longer be read,
        ''' although Row and Action still identify it.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaAssetTypeRowDeleted(Me, New eaAssetTypeRowChangeEvent(CType(e.Row, eaAssetTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the row is marked Deleted, while its current values are still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaAssetTypeRowDeleting(Me, New eaAssetTypeRowChangeEvent(CType(e.Row, eaAssetTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one call. AssetTypeID is not a parameter, because the
        ''' auto-increment column assigns it counting down from -1: on a fresh table the first row
        ''' gets -1 and the second gets -2. Parameter types follow the columns, Long for the
        ''' category and company IDs and Integer for the manufacturer ID.
        ''' </summary>
        Public Overloads Function AddeaAssetTypeRow(ByVal assetTypeName As String, ByVal assetTypeDescription As String, ByVal assetTypeModel As String, ByVal assetTypeLength As Integer, ByVal assetTypeWidth As Integer, ByVal assetTypeHeight As Integer, ByVal assetTypeWeight As Integer, ByVal assetTypeCheckoutLength As Integer, ByVal assetCategoryID As Long, ByVal assetManufacturerID As Integer, ByVal companyID As Long, ByVal assetTypeIsActive As Boolean) As eaAssetTypeRow
            Dim rowAssetTypeRow As eaAssetTypeRow = CType(Me.NewRow, eaAssetTypeRow)
            ' Columns are addressed by name here, not through the cached fields. A string longer
            ' than 50 characters is rejected by the column's MaxLength at this assignment.
            rowAssetTypeRow("AssetTypeName") = assetTypeName
            rowAssetTypeRow("AssetTypeDescription") = assetTypeDescription
            rowAssetTypeRow("AssetTypeModel") = assetTypeModel
            rowAssetTypeRow("AssetTypeLength") = assetTypeLength
            rowAssetTypeRow("AssetTypeWidth") = assetTypeWidth
            rowAssetTypeRow("AssetTypeHeight") = assetTypeHeight
            rowAssetTypeRow("AssetTypeWeight") = assetTypeWeight
            rowAssetTypeRow("AssetTypeCheckoutLength") = assetTypeCheckoutLength
            rowAssetTypeRow("AssetCategoryID") = assetCategoryID
            rowAssetTypeRow("AssetManufacturerID") = assetManufacturerID
            rowAssetTypeRow("CompanyID") = companyID
            rowAssetTypeRow("AssetTypeIsActive") = assetTypeIsActive
            ' The Add runs the non-null and primary key checks and fires the changing and changed
            ' notifications, which surface as the typed events.
            Me.Rows.Add(rowAssetTypeRow)
            Return rowAssetTypeRow
        End Function
        ''' <summary>
        ''' Looks up a row by the primary key set in InitClass and returns Nothing when no row has
        ''' that ID. For example, after one AddeaAssetTypeRow on a fresh table,
        ''' FindByAssetTypeID(-1) returns that row.
        ''' </summary>
        Public Function FindByAssetTypeID(ByVal assetTypeID As Long) As eaAssetTypeRow
            Return CType(Me.Rows.Find(New Object() {assetTypeID}), eaAssetTypeRow)
        End Function
        ''' <summary>
        ''' Rebinds each column field by name against the current Columns collection. A name that is
        ''' missing leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAssetTypeID = MyBase.Columns("AssetTypeID")
            Me.columnAssetTypeName = MyBase.Columns("AssetTypeName")
            Me.columnAssetTypeDescription = MyBase.Columns("AssetTypeDescription")
            Me.columnAssetTypeModel = MyBase.Columns("AssetTypeModel")
            Me.columnAssetTypeLength = MyBase.Columns("AssetTypeLength")
            Me.columnAssetTypeWidth = MyBase.Columns("AssetTypeWidth")
            Me.columnAssetTypeHeight = MyBase.Columns("AssetTypeHeight")
            Me.columnAssetTypeWeight = MyBase.Columns("AssetTypeWeight")
            Me.columnAssetTypeCheckoutLength = MyBase.Columns("AssetTypeCheckoutLength")
            Me.columnAssetCategoryID = MyBase.Columns("AssetCategoryID")
            Me.columnAssetManufacturerID = MyBase.Columns("AssetManufacturerID")
            Me.columnCompanyID = MyBase.Columns("CompanyID")
            Me.columnAssetTypeIsActive = MyBase.Columns("AssetTypeIsActive")
        End Sub
        ''' <summary>
        ''' Creates the thirteen columns in order, each with its type, non-null rule, caption and
        ''' descriptive extended properties. It then makes AssetTypeID the primary key and adds
        ''' table-level properties. It has no guard, so calling it on a table that already has these
        ''' columns fails on the duplicate column names.
        ''' </summary>
        Public Sub InitClass()
            ' Int64 key column, mapped as an XML element like every column in this table.
            Me.columnAssetTypeID = New System.Data.DataColumn("AssetTypeID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnAssetTypeID.AllowDBNull = False
            Me.columnAssetTypeID.Caption = "Asset Type ID"
            ' Unique adds a uniqueness constraint. The primary key set at the end of this method
            ' covers the same column.
            Me.columnAssetTypeID.Unique = True
            ' Auto-numbered downward from -1 in steps of -1, within this table only: the first new
            ' row gets -1, the next -2, and so on.
            Me.columnAssetTypeID.AutoIncrement = True
            Me.columnAssetTypeID.AutoIncrementSeed = -1
            Me.columnAssetTypeID.AutoIncrementStep = -1
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("IsKey", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeID.ExtendedProperties.Add("Description", "Asset Type ID")
            Me.columnAssetTypeID.ExtendedProperties.Add("Length", "12")
            Me.columnAssetTypeID.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnAssetTypeID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeID.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeID")
            ' Column order follows the order of these Add calls, so ordinal positions run from
            ' AssetTypeID at 0 to AssetTypeIsActive at 12.
            MyBase.Columns.Add(Me.columnAssetTypeID)
            Me.columnAssetTypeName = New System.Data.DataColumn("AssetTypeName", GetType(String), "", System.Data.MappingType.Element)
            Me.columnAssetTypeName.AllowDBNull = False
            Me.columnAssetTypeName.Caption = "Asset Type Name"
            ' MaxLength 50 makes assigning a longer string throw. The extended Length value of 50
            ' is descriptive metadata that this table does not enforce.
            Me.columnAssetTypeName.MaxLength = 50
            ' DefaultValue DBNull together with AllowDBNull False means a new row starts with this
            ' cell empty, and adding it before a value is set throws NoNullAllowedException. For
            ' example, NeweaAssetTypeRow followed straight away by AddeaAssetTypeRow fails.
            Me.columnAssetTypeName.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeName.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeName.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeName.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnAssetTypeName.ExtendedProperties.Add("Description", "Asset Type Name")
            Me.columnAssetTypeName.ExtendedProperties.Add("Length", "50")
            Me.columnAssetTypeName.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeName.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeName.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeName.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeName")
            MyBase.Columns.Add(Me.columnAssetTypeName)
            Me.columnAssetTypeDescription = New System.Data.DataColumn("AssetTypeDescription", GetType(String), "", System.Data.MappingType.Element)
            Me.columnAssetTypeDescription.AllowDBNull = False
            Me.columnAssetTypeDescription.Caption = "Asset Type Description"
            Me.columnAssetTypeDescription.MaxLength = 50
            Me.columnAssetTypeDescription.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Description", "Asset Type Description")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Length", "50")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeDescription.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeDescription")
            MyBase.Columns.Add(Me.columnAssetTypeDescription)
            Me.columnAssetTypeModel = New System.Data.DataColumn("AssetTypeModel", GetType(String), "", System.Data.MappingType.Element)
            Me.columnAssetTypeModel.AllowDBNull = False
            Me.columnAssetTypeModel.Caption = "Asset Type Model"
            Me.columnAssetTypeModel.MaxLength = 50
            Me.columnAssetTypeModel.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeModel.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeModel.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeModel.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Description", "Asset Type Model")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Length", "50")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeModel.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeModel.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeModel.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeModel")
            MyBase.Columns.Add(Me.columnAssetTypeModel)
            ' Int32 column. Values assigned to it are converted to Integer, and like the other
            ' non-key columns it starts DBNull and must be set before the row is added.
            Me.columnAssetTypeLength = New System.Data.DataColumn("AssetTypeLength", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetTypeLength.AllowDBNull = False
            Me.columnAssetTypeLength.Caption = "Asset Type Length"
            Me.columnAssetTypeLength.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeLength.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeLength.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeLength.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Description", "Asset Type Length")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Length", "5")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeLength.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeLength.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeLength.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeLength")
            MyBase.Columns.Add(Me.columnAssetTypeLength)
            Me.columnAssetTypeWidth = New System.Data.DataColumn("AssetTypeWidth", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetTypeWidth.AllowDBNull = False
            Me.columnAssetTypeWidth.Caption = "Asset Type Width"
            Me.columnAssetTypeWidth.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Description", "Asset Type Width")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Length", "5")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeWidth.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeWidth")
            MyBase.Columns.Add(Me.columnAssetTypeWidth)
            Me.columnAssetTypeHeight = New System.Data.DataColumn("AssetTypeHeight", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetTypeHeight.AllowDBNull = False
            Me.columnAssetTypeHeight.Caption = "Asset Type Height"
            Me.columnAssetTypeHeight.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Description", "Asset Type Height")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Length", "5")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeHeight.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeHeight")
            MyBase.Columns.Add(Me.columnAssetTypeHeight)
            Me.columnAssetTypeWeight = New System.Data.DataColumn("AssetTypeWeight", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetTypeWeight.AllowDBNull = False
            Me.columnAssetTypeWeight.Caption = "Asset Type Weight"
            Me.columnAssetTypeWeight.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Description", "Asset Type Weight")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Length", "5")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeWeight.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeWeight")
            MyBase.Columns.Add(Me.columnAssetTypeWeight)
            Me.columnAssetTypeCheckoutLength = New System.Data.DataColumn("AssetTypeCheckoutLength", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetTypeCheckoutLength.AllowDBNull = False
            Me.columnAssetTypeCheckoutLength.Caption = "Asset Type Checkout Length"
            Me.columnAssetTypeCheckoutLength.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Description", "Asset Type Checkout Length")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Length", "5")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeCheckoutLength.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeCheckoutLength")
            MyBase.Columns.Add(Me.columnAssetTypeCheckoutLength)
            ' Int64 column, whereas AssetManufacturerID below is Int32. The row properties and the
            ' AddeaAssetTypeRow parameters use the same types.
            Me.columnAssetCategoryID = New System.Data.DataColumn("AssetCategoryID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnAssetCategoryID.AllowDBNull = False
            Me.columnAssetCategoryID.Caption = "Asset Category ID"
            Me.columnAssetCategoryID.DefaultValue = System.Convert.DBNull
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetCategoryID.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetCategoryID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetCategoryID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Description", "Asset Category ID")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Length", "12")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetCategoryID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnAssetCategoryID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnAssetCategoryID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetCategoryID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetCategoryID.ExtendedProperties.Add("Deklarit.InternalName", "AssetCategoryID")
            MyBase.Columns.Add(Me.columnAssetCategoryID)
            ' Int32 column, narrower than the Long category and company ID columns around it.
            Me.columnAssetManufacturerID = New System.Data.DataColumn("AssetManufacturerID", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnAssetManufacturerID.AllowDBNull = False
            Me.columnAssetManufacturerID.Caption = "Asset Manufacturer ID"
            Me.columnAssetManufacturerID.DefaultValue = System.Convert.DBNull
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Description", "Asset Manufacturer ID - Company ID")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Length", "5")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetManufacturerID.ExtendedProperties.Add("Deklarit.InternalName", "AssetManufacturerID")
            MyBase.Columns.Add(Me.columnAssetManufacturerID)
            ' Int64 column, whose row property and AddeaAssetTypeRow parameter are Long.
            Me.columnCompanyID = New System.Data.DataColumn("CompanyID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnCompanyID.AllowDBNull = False
            Me.columnCompanyID.Caption = "Company ID"
            Me.columnCompanyID.DefaultValue = System.Convert.DBNull
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnCompanyID.ExtendedProperties.Add("IsKey", "false")
            Me.columnCompanyID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnCompanyID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnCompanyID.ExtendedProperties.Add("Description", "Supplier ID")
            Me.columnCompanyID.ExtendedProperties.Add("Length", "12")
            Me.columnCompanyID.ExtendedProperties.Add("Decimals", "0")
            Me.columnCompanyID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnCompanyID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnCompanyID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnCompanyID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.InternalName", "CompanyID")
            MyBase.Columns.Add(Me.columnCompanyID)
            ' Boolean column. It also starts DBNull, so a new row has neither True nor False until
            ' it is set.
            Me.columnAssetTypeIsActive = New System.Data.DataColumn("AssetTypeIsActive", GetType(Boolean), "", System.Data.MappingType.Element)
            Me.columnAssetTypeIsActive.AllowDBNull = False
            Me.columnAssetTypeIsActive.Caption = "Asset Type Is Active"
            Me.columnAssetTypeIsActive.DefaultValue = System.Convert.DBNull
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("DeklaritType", "boolean")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Description", "Asset Type Is Active")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Length", "1")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetTypeIsActive.ExtendedProperties.Add("Deklarit.InternalName", "AssetTypeIsActive")
            MyBase.Columns.Add(Me.columnAssetTypeIsActive)
            ' Making AssetTypeID the primary key keeps it unique and non-null, and enables the
            ' Rows.Find call used by FindByAssetTypeID.
            Me.PrimaryKey = New System.Data.DataColumn() {Me.columnAssetTypeID}
            ' Table-level metadata. Each Add throws on a repeated key, so this block runs once per
            ' table.
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "eaAssetType")
            Me.ExtendedProperties.Add("Description", "eaAssetType")
            Me.ExtendedProperties.Add("msprop:AllowInsert", "true")
            Me.ExtendedProperties.Add("msprop:AllowUpdate", "true")
            Me.ExtendedProperties.Add("msprop:AllowDelete", "true")
            Me.ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            Me.ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' Typed row. Each property reads or writes one cell through the column fields of its owning
    ''' table, and each Is...Null and Set...Null pair tests or writes DBNull for one column.
    ''' </summary>
    Public Class eaAssetTypeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table, captured at construction so that every property can reach the cached
        ''' column objects.
        ''' </summary>
        Private tableeaAssetType As eaAssetTypeDataTable

        ''' <summary>
        ''' Created only by the table through NewRowFromBuilder. The builder ties the row to that
        ''' table, so the cast to eaAssetTypeDataTable holds.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaAssetType = CType(Me.Table, eaAssetTypeDataTable)
        End Sub
        ''' <summary>
        ''' Unlike the other getters, this one has no catch, so a DBNull cell surfaces as the raw
        ''' InvalidCastException. There is no Set...Null method for the key.
        ''' </summary>
        Public Property AssetTypeID() As Long
            Get
                Return CType(Me(Me.tableeaAssetType.AssetTypeIDColumn), Long)
            End Get
            Set(ByVal value As Long)
                ' Assigning an ID that another row in the table already holds violates the primary
                ' key and throws.
                Me(Me.tableeaAssetType.AssetTypeIDColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeIDColumn)
        End Function
        ''' <summary>
        ''' A DBNull cell fails the cast, and the catch rethrows it as StrongTypingException naming
        ''' the column, with the original as the inner exception. Calling IsAssetTypeNameNull first
        ''' avoids this. The same pattern repeats for every property below.
        ''' </summary>
        Public Property AssetTypeName() As String
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeNameColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeName because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Values longer than 50 characters are rejected by the column's MaxLength.
                Me(Me.tableeaAssetType.AssetTypeNameColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeNameNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeNameColumn)
        End Function
        ''' <summary>
        ''' Writes DBNull into the cell. The column forbids nulls, so a row holding DBNull here is
        ''' rejected when it is added to the table.
        ''' </summary>
        Public Sub SetAssetTypeNameNull()
            Me(Me.tableeaAssetType.AssetTypeNameColumn) = System.Convert.DBNull
        End Sub
        Public Property AssetTypeDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeDescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Subject to the same 50-character limit as the name.
                Me(Me.tableeaAssetType.AssetTypeDescriptionColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeDescriptionColumn)
        End Function
        Public Sub SetAssetTypeDescriptionNull()
            Me(Me.tableeaAssetType.AssetTypeDescriptionColumn) = System.Convert.DBNull
        End Sub
        Public Property AssetTypeModel() As String
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeModelColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeModel because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Also limited to 50 characters by the column.
                Me(Me.tableeaAssetType.AssetTypeModelColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeModelNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeModelColumn)
        End Function
        Public Sub SetAssetTypeModelNull()
            Me(Me.tableeaAssetType.AssetTypeModelColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Int32 cell. A DBNull read becomes StrongTypingException as described for AssetTypeName.
        ''' </summary>
        Public Property AssetTypeLength() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeLengthColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeLength because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetTypeLengthColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeLengthNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeLengthColumn)
        End Function
        Public Sub SetAssetTypeLengthNull()
            Me(Me.tableeaAssetType.AssetTypeLengthColumn) = System.Convert.DBNull
        End Sub
        Public Property AssetTypeWidth() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeWidthColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeWidth because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetTypeWidthColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeWidthNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeWidthColumn)
        End Function
        Public Sub SetAssetTypeWidthNull()
            Me(Me.tableeaAssetType.AssetTypeWidthColumn) = System.Convert.DBNull
        End Sub
        Public Property AssetTypeHeight() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeHeightColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeHeight because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetTypeHeightColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeHeightNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeHeightColumn)
        End Function
        Public Sub SetAssetTypeHeightNull()
            Me(Me.tableeaAssetType.AssetTypeHeightColumn) = System.Convert.DBNull
        End Sub
        Public Property AssetTypeWeight() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeWeightColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeWeight because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetTypeWeightColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeWeightNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeWeightColumn)
        End Function
        Public Sub SetAssetTypeWeightNull()
            Me(Me.tableeaAssetType.AssetTypeWeightColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Int32 like the other measurement columns, and likewise required before the row can be
        ''' added.
        ''' </summary>
        Public Property AssetTypeCheckoutLength() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeCheckoutLengthColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeCheckoutLength because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetTypeCheckoutLengthColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeCheckoutLengthNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeCheckoutLengthColumn)
        End Function
        Public Sub SetAssetTypeCheckoutLengthNull()
            Me(Me.tableeaAssetType.AssetTypeCheckoutLengthColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Long to match the Int64 column. The manufacturer ID below is Integer, so the same number
        ''' may fit one and overflow the other.
        ''' </summary>
        Public Property AssetCategoryID() As Long
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetCategoryIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetCategoryID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaAssetType.AssetCategoryIDColumn) = value
            End Set
        End Property
        Public Function IsAssetCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetCategoryIDColumn)
        End Function
        Public Sub SetAssetCategoryIDNull()
            Me(Me.tableeaAssetType.AssetCategoryIDColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Integer to match the Int32 column; values beyond the Int32 range cannot be stored here.
        ''' </summary>
        Public Property AssetManufacturerID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetManufacturerIDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetManufacturerID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaAssetType.AssetManufacturerIDColumn) = value
            End Set
        End Property
        Public Function IsAssetManufacturerIDNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetManufacturerIDColumn)
        End Function
        Public Sub SetAssetManufacturerIDNull()
            Me(Me.tableeaAssetType.AssetManufacturerIDColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Long to match the Int64 column.
        ''' </summary>
        Public Property CompanyID() As Long
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.CompanyIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value CompanyID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaAssetType.CompanyIDColumn) = value
            End Set
        End Property
        Public Function IsCompanyIDNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.CompanyIDColumn)
        End Function
        Public Sub SetCompanyIDNull()
            Me(Me.tableeaAssetType.CompanyIDColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' The cell holds a Boolean, or DBNull on a new row until it is set.
        ''' </summary>
        Public Property AssetTypeIsActive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableeaAssetType.AssetTypeIsActiveColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value AssetTypeIsActive because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableeaAssetType.AssetTypeIsActiveColumn) = value
            End Set
        End Property
        Public Function IsAssetTypeIsActiveNull() As Boolean
            Return Me.IsNull(Me.tableeaAssetType.AssetTypeIsActiveColumn)
        End Function
        ''' <summary>
        ''' Same non-null rule as the other setters of DBNull: the row cannot be added while this
        ''' cell is DBNull.
        ''' </summary>
        Public Sub SetAssetTypeIsActiveNull()
            Me(Me.tableeaAssetType.AssetTypeIsActiveColumn) = System.Convert.DBNull
        End Sub
    End Class
    ''' <summary>
    ''' Fixed pair of the typed row and the DataRowAction for one change, built by the table's OnRow
    ''' overrides from the base event arguments.
    ''' </summary>
    Public Class eaAssetTypeRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As eaAssetTypeRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the arguments as given; Row and Action return them unchanged.
        ''' </summary>
        Public Sub New(ByVal row As eaAssetTypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As eaAssetTypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        ''' <summary>
        ''' The base event's action, for example Add when a row first joins the table, Change on an
        ''' edit and Delete on a deletion.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
