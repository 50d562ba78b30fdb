' Defines a strongly typed ADO.NET DataSet holding one table of mobile new-asset records.
' Alongside it are a nested typed table, a typed row that exposes each column as a property, and
' typed row-change event arguments with their delegate. The dataset constructor builds the table
' through InitClassBase, and the table's InitClass creates eight columns keyed on an auto-numbered
' Int64 ID. The schema can be rebuilt from XML, from binary or other serialization, by cloning, or
' after a table is removed; each time, InitVars must run so the cached table and column fields
' point at the live objects. The typed row properties read through those cached columns, so stale
' fields break every accessor. Extended properties at dataset, table and column level hold
' descriptive settings that the code here only writes and never reads.
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema


''' <summary>
''' Serializable typed dataset whose single table is reached through the eaMobileNewAsset property.
''' It also takes part in XML serialization through ReadXmlSerializable and GetSchemaSerializable.
''' </summary>
<Serializable()> _
Public Class eaMobileNewAssetDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the typed table. InitClassBase sets it and InitVars refreshes it. It is
    ''' Nothing whenever no table named eaMobileNewAsset is in Tables.
    ''' </summary>
    Private tableeaMobileNewAsset As eaMobileNewAssetDataTable

    ''' <summary>
    ''' Content visibility tells the designer to serialize the table's contents rather than the
    ''' property reference. The getter returns the cached field, so the value is only current after
    ''' InitVars has run following a schema change.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaMobileNewAsset() As eaMobileNewAssetDataTable
        Get
            Return Me.tableeaMobileNewAsset
        End Get
    End Property

    ''' <summary>
    ''' The order matters. BeginInit defers initialization while Initclass builds the table and
    ''' extended properties. The removal handler is attached only once the table exists, and EndInit
    ''' then completes initialization.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        BeginInit()
        Initclass()
        ' One handler watches both the Tables and Relations collections. It reacts only to
        ' removals, refreshing the cached table field.
        Dim schemachangedhandler As New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
        AddHandler MyBase.Tables.CollectionChanged, schemachangedhandler
        AddHandler MyBase.Relations.CollectionChanged, schemachangedhandler
        EndInit()
    End Sub

    ''' <summary>
    ''' Backing field for the override below, defaulting to IncludeSchema. It governs whether the
    ''' schema is written with the data when this instance is serialized. The reading paths further
    ''' down take the mode from the incoming stream or info through
    ''' DetermineSchemaSerializationMode, not from this field.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal Value As SchemaSerializationMode)
            Me._schemaSerializationMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to attach Hidden designer visibility, so the designer does not serialize the
    ''' raw collection. Reads pass straight through to the base Tables collection.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Hidden from designer serialization for the same reason as Tables. It returns the base
    ''' collection unchanged.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Shadowed only to declare True as the designer default. Reads and writes go straight to the
    ''' base property.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal Value As Boolean)
            MyBase.EnforceConstraints = Value
        End Set
    End Property

    ''' <summary>
    ''' Override the DataSet base calls when it needs the typed schema built on a derived instance.
    ''' It runs InitClassBase only, so the dataset-level extended properties that Initclass adds are
    ''' not recreated on this path.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        BeginInit()
        InitClassBase()
        EndInit()
    End Sub

    ''' <summary>
    ''' The base Clone copies the schema, without rows, into a new instance of this type. InitVars
    ''' then binds the clone's cached table and column fields to the tables the clone actually
    ''' holds, so its typed accessors do not touch objects belonging to this instance.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As eaMobileNewAssetDataSet = CType(MyBase.Clone, eaMobileNewAssetDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and for Relations keeps designer code serialization from emitting the
    ''' collections. InitClassBase recreates them at construction instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeeaMobileNewAsset() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' XML deserialization entry point. The incoming XML records whether it carries its own schema,
    ''' and that decides between rebuilding the typed schema and reading into the existing one.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        ' Schema included: discard the current schema and data, load everything into an untyped
        ' DataSet, then rebuild the typed objects from it.
        If Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema Then
            Me.Reset()
            Dim ds As New DataSet()
            ds.ReadXml(reader)
            ' Wraps the incoming table in a new typed table that copies its name, prefix and
            ' capacity but has no columns yet; the Merge below adds them. If the XML has no table
            ' of this name, no typed table is created and InitVars later leaves the cached field
            ' Nothing.
            If (Not (ds.Tables("eaMobileNewAsset")) Is Nothing) Then
                Me.Tables.Add(New eaMobileNewAssetDataTable(ds.Tables("eaMobileNewAsset")))
            End If
            ' Copy dataset-level settings from the loaded data, so this instance reports the same
            ' name, prefix, namespace, locale, case sensitivity and constraint setting as the
            ' source.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the merge create the columns the typed table lacks and
            ' bring in every row; preserveChanges False lets incoming values win. InitVars must
            ' follow, because the column fields stay unbound until the columns exist.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Schema excluded: the XML carries data only, so it is read into the schema the
            ' constructor already built. Extended properties are cleared first, and InitVars
            ' rebinds the fields afterwards.
            Me.ExtendedProperties.Clear()
            ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Round-trips the schema through an in-memory stream: write it, rewind, then parse it back as
    ''' an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim stream As New System.IO.MemoryStream()
        WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' Rewinding is required. The writer leaves the position at the end of the stream, and the
        ' reader would otherwise find no content to parse.
        stream.Position = 0
        Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Convenience form that rebinds both the dataset's table field and that table's column fields.
    ''' </summary>
    Friend Sub InitVars()
        InitVars(True)
    End Sub

    Friend Sub InitVars(Byval initTable As Boolean)
        ' Looks the table up by name and casts it to the typed class. When no table has that name
        ' the field becomes Nothing and the column step is skipped.
        Me.tableeaMobileNewAsset = CType(Me.Tables("eaMobileNewAsset"), eaMobileNewAssetDataTable)
        ' Passing False leaves the table's column fields as they are. The binary deserialization
        ' constructor does this because the table's own deserialization constructor has already
        ' bound them.
        If initTable = True Then
            If (Not (Me.tableeaMobileNewAsset) Is Nothing) Then
                Me.tableeaMobileNewAsset.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to Tables or Relations but acts only on removals. After a removal, the
    ''' name lookup in InitVars no longer finds a removed eaMobileNewAsset table, so the field drops
    ''' to Nothing instead of pointing at a detached table. Added tables are ignored, so adding a
    ''' replacement table leaves the field unchanged until InitVars is called.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Supplies the schema type used when this dataset appears in XML schema export. The full
    ''' dataset schema is added to the set, and the returned type is a sequence holding one wildcard
    ''' element in the dataset's namespace. A temporary instance is created only to produce that
    ''' schema and namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        Dim ds As New eaMobileNewAssetDataSet()
        Dim type As New XmlSchemaComplexType()
        Dim sequence As New XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As New XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    ''' <summary>
    ''' Deserialization constructor. Passing False as the third base argument stops the base from
    ''' constructing the schema, which this constructor then handles itself for each format.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)
        ' Binary format: the base constructor has already restored tables and rows. Only the
        ' dataset's table field is rebound and the removal handler attached before returning
        ' early.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemachangedhandler1 As New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
            AddHandler Me.Tables.CollectionChanged, schemachangedhandler1
            AddHandler Me.Relations.CollectionChanged, schemachangedhandler1
            Return
        End If
        ' Other formats store the schema as a string under the key XmlSchema. How it is applied
        ' depends on the schema mode recorded in the serialization info.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Same rebuild as ReadXmlSerializable, but from the schema alone, so the Merge adds
            ' columns and no rows. The rows arrive afterwards through GetSerializationData.
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaMobileNewAsset")) Is Nothing) Then
                Me.Tables.Add(New eaMobileNewAssetDataTable(ds.Tables("eaMobileNewAsset")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' In this branch the schema text is read directly into this dataset, with neither the
            ' typed-table wrapping nor an InitVars call.
            Me.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data stored in the serialization info into the schema prepared above. It
        ' must come after the schema step, or there would be no columns for the data.
        Me.GetSerializationData(info, context)
        ' The removal handler is attached last, after the schema and data are in place, matching
        ' the public constructor.
        Dim schemachangedhandler As New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
        AddHandler MyBase.Tables.CollectionChanged, schemachangedhandler
        AddHandler Me.Relations.CollectionChanged, schemachangedhandler
    End Sub

    ''' <summary>
    ''' Builds the typed schema, then attaches dataset-level extended properties. The property
    ''' collection's Add rejects a key that is already present, so running this twice on one
    ''' instance throws an ArgumentException.
    ''' </summary>
    Private Sub Initclass()
        'Deklarit Settings
        InitClassBase
        ExtendedProperties.Add("DataAdapterName", "eaMobileNewAssetDataAdapter")
        ExtendedProperties.Add("BigImage", " ")
        ExtendedProperties.Add("SmallImage", " ")
        ExtendedProperties.Add("Image", " ")
        ExtendedProperties.Add("Deklarit.PermissionBaseId", "2126")
        ExtendedProperties.Add("DataSetName", "eaMobileNewAssetDataSet")
        ExtendedProperties.Add("DataAdapterInterfaceName", "IeaMobileNewAssetDataAdapter")
        ExtendedProperties.Add("ObjectName", "eaMobileNewAsset")
        ExtendedProperties.Add("ObjectDescription", "eaMobileNewAsset")
        ExtendedProperties.Add("ObjectType", "BusinessComponent")
        ExtendedProperties.Add("ObjectPath", "\BusinessComponents")
        ExtendedProperties.Add("NameSpace", "ZenlaRix")
        ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        ExtendedProperties.Add("CachePriority", "Medium")
        ExtendedProperties.Add("Deklarit.ShowGroupBy", "False")
        ExtendedProperties.Add("Deklarit.AddNewOptionToLowCardinality", "True")
        ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub

    ''' <summary>
    ''' Sets the dataset name and namespace, then creates and registers the single typed table. Both
    ''' the public constructor and InitializeDerivedDataSet share this step.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "eaMobileNewAssetDataSet"
        Me.Namespace = "http://www.tempuri.org/eaMobileNewAsset"

        ' The field is assigned before the table is added, so the typed property already returns
        ' the new table once Tables contains it.
        Me.tableeaMobileNewAsset = New eaMobileNewAssetDataTable()
        Me.Tables.Add(Me.tableeaMobileNewAsset)
    End Sub

    ''' <summary>
    ''' Typed table with eight columns. Column objects are cached in fields so the row properties
    ''' can index by DataColumn rather than looking columns up by name on every access.
    ''' </summary>
    <Serializable()> _
    Public Class eaMobileNewAssetDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column references. InitClass assigns them when it creates the columns, and
        ''' InitVars re-reads them by name after cloning or deserialization.
        ''' </summary>
        Private columnMobileNewAssetID As DataColumn
        Private columnNewAssetNo As DataColumn
        Private columnNewAssetTypeCode As DataColumn
        Private columnNewAssetSiteBarcode As DataColumn
        Private columnNewAssetLocationCode As DataColumn
        Private columnNewAssetDescription As DataColumn
        Private columnNewAssetSerialNo As DataColumn
        Private columnNewAssetDepartmentCode As DataColumn

        ''' <summary>
        ''' The table name is set before the columns are built and must match the eaMobileNewAsset
        ''' name that the dataset's InitVars and rebuild paths look up. BeginInit and EndInit
        ''' bracket the build.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "eaMobileNewAsset"
            BeginInit()
            InitClass()
            EndInit()
        End Sub

        ''' <summary>
        ''' Wrapper used when rebuilding from an untyped table. It copies the name, prefix, minimum
        ''' capacity and display expression but no columns; the caller's Merge supplies those.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.new(table.TableName)
            ' Case sensitivity, locale and namespace are copied only when the source table
            ' overrides its dataset's value. Otherwise this table keeps inheriting them from
            ' whichever dataset it joins. Locales are compared by their string names.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given position to the typed row. An index outside 0 to Count minus
        ''' 1 throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As eaMobileNewAssetRow
            Get
                Return CType(Me.Rows(index), eaMobileNewAssetRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base row events. The On overrides at the end of this class
        ''' raise them after the base handlers have run.
        ''' </summary>
        Public Event eaMobileNewAssetRowChanged As eaMobileNewAssetRowChangeEventHandler

        Public Event eaMobileNewAssetRowChanging As eaMobileNewAssetRowChangeEventHandler

        Public Event eaMobileNewAssetRowDeleted As eaMobileNewAssetRowChangeEventHandler

        Public Event eaMobileNewAssetRowDeleting As eaMobileNewAssetRowChangeEventHandler

        ''' <summary>
        ''' Enumerates the underlying Rows collection, which still contains rows marked Deleted
        ''' until AcceptChanges removes them.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Same pattern as the dataset's Clone. After the base copy, InitVars re-reads the copy's
        ''' columns by name so its cached fields refer to the copy's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaMobileNewAssetDataTable = CType(MyBase.Clone, eaMobileNewAssetDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Adds a row that must come from this table's NeweaMobileNewAssetRow. Every string column
        ''' needs a value first, because each starts as DBNull and disallows it.
        ''' </summary>
        Public Overloads Sub AddeaMobileNewAssetRow(ByVal row As eaMobileNewAssetRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Returns a typed row because NewRowFromBuilder is overridden below. The row is detached
        ''' until added but already holds the next auto-increment ID.
        ''' </summary>
        Public Overloads Function NeweaMobileNewAssetRow() As eaMobileNewAssetRow
            Return CType(Me.NewRow, eaMobileNewAssetRow)
        End Function

        ''' <summary>
        ''' Hook through which NewRow and data loading create eaMobileNewAssetRow instances.
        ''' GetRowType reports the same type to the base class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaMobileNewAssetRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaMobileNewAssetRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely instead of marking it Deleted,
        ''' so no pending delete remains for later change processing.
        ''' </summary>
        Public Sub RemoveeaMobileNewAssetRow(ByVal row As eaMobileNewAssetRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema type used when this table is exported on its own, with the whole dataset schema
        ''' added to the set. The returned sequence holds an optional, repeatable wildcard in the
        ''' XML Schema namespace, then one required wildcard in the diffgram namespace. Two fixed
        ''' attributes name the dataset namespace and this table type.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            Dim ds As eaMobileNewAssetDataSet = New eaMobileNewAssetDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue makes the inline schema part optional
            ' and effectively unbounded. Lax processing validates only elements for which a
            ' declaration is available.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaMobileNewAssetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' Deserialization constructor. The base restores the columns and rows, then InitVars binds
        ''' the cached column fields to them by name.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Column accessors that the typed row properties go through. Each returns the cached
        ''' field, which is Nothing if InitVars found no column of that name.
        ''' </summary>
        Public ReadOnly Property MobileNewAssetIDColumn() As DataColumn
            Get
                Return Me.columnMobileNewAssetID
            End Get
        End Property

        Public ReadOnly Property NewAssetNoColumn() As DataColumn
            Get
                Return Me.columnNewAssetNo
            End Get
        End Property

        Public ReadOnly Property NewAssetTypeCodeColumn() As DataColumn
            Get
                Return Me.columnNewAssetTypeCode
            End Get
        End Property

        Public ReadOnly Property NewAssetSiteBarcodeColumn() As DataColumn
            Get
                Return Me.columnNewAssetSiteBarcode
            End Get
        End Property

        Public ReadOnly Property NewAssetLocationCodeColumn() As DataColumn
            Get
                Return Me.columnNewAssetLocationCode
            End Get
        End Property

        Public ReadOnly Property NewAssetDescriptionColumn() As DataColumn
            Get
                Return Me.columnNewAssetDescription
            End Get
        End Property

        Public ReadOnly Property NewAssetSerialNoColumn() As DataColumn
            Get
                Return Me.columnNewAssetSerialNo
            End Get
        End Property

        Public ReadOnly Property NewAssetDepartmentCodeColumn() As DataColumn
            Get
                Return Me.columnNewAssetDepartmentCode
            End Get
        End Property

        ''' <summary>
        ''' Creates, fills and adds a row in one call. The ID is not a parameter because the column
        ''' auto-increments: seed -1 and step -1 give the first new row -1, then -2, -3 and so on.
        ''' Each string must be non-null and at most 50 characters, or the assignment or the Add
        ''' fails.
        ''' </summary>
        Public Overloads Function AddeaMobileNewAssetRow(ByVal newAssetNo As String, ByVal newAssetTypeCode As System.String, ByVal newAssetSiteBarcode As System.String, ByVal newAssetLocationCode As System.String, ByVal newAssetDescription As String, ByVal newAssetSerialNo As String, ByVal newAssetDepartmentCode As System.String) As eaMobileNewAssetRow
            Dim rowNeweaMobileNewAssetRow As eaMobileNewAssetRow = CType(Me.NewRow, eaMobileNewAssetRow)
            rowNeweaMobileNewAssetRow("NewAssetNo") = newAssetNo
            rowNeweaMobileNewAssetRow("NewAssetTypeCode") = newAssetTypeCode
            rowNeweaMobileNewAssetRow("NewAssetSiteBarcode") = newAssetSiteBarcode
            rowNeweaMobileNewAssetRow("NewAssetLocationCode") = newAssetLocationCode
            rowNeweaMobileNewAssetRow("NewAssetDescription") = newAssetDescription
            rowNeweaMobileNewAssetRow("NewAssetSerialNo") = newAssetSerialNo
            rowNeweaMobileNewAssetRow("NewAssetDepartmentCode") = newAssetDepartmentCode
            ' Adding the row enforces the primary key and null rules and raises the changing and
            ' changed events, which in turn fire the typed events.
            Me.Rows.Add(rowNeweaMobileNewAssetRow)
            Return rowNeweaMobileNewAssetRow
        End Function

        ''' <summary>
        ''' Looks up a row by the primary key set in InitClass. It returns Nothing when no row
        ''' carries that ID.
        ''' </summary>
        Public Function FindByMobileNewAssetID(ByVal mobileNewAssetID As Long) As eaMobileNewAssetRow
            Return CType(Me.Rows.Find(New Object() {mobileNewAssetID}), eaMobileNewAssetRow)
        End Function

        ''' <summary>
        ''' Re-reads each column by name. A name that is absent leaves its field Nothing, and the
        ''' matching row property then fails when used.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMobileNewAssetID = Me.Columns("MobileNewAssetID")
            Me.columnNewAssetNo = Me.Columns("NewAssetNo")
            Me.columnNewAssetTypeCode = Me.Columns("NewAssetTypeCode")
            Me.columnNewAssetSiteBarcode = Me.Columns("NewAssetSiteBarcode")
            Me.columnNewAssetLocationCode = Me.Columns("NewAssetLocationCode")
            Me.columnNewAssetDescription = Me.Columns("NewAssetDescription")
            Me.columnNewAssetSerialNo = Me.Columns("NewAssetSerialNo")
            Me.columnNewAssetDepartmentCode = Me.Columns("NewAssetDepartmentCode")
        End Sub

        ''' <summary>
        ''' Builds the columns in order: an Int64 key followed by seven strings. All of them
        ''' disallow DBNull, and the strings default to DBNull, so a new row cannot be added until
        ''' every string is set. The extended properties added per column are descriptive values
        ''' that no shown code reads.
        ''' </summary>
        Public Sub InitClass()
            ' Element mapping writes the value as a child element in XML output. The empty
            ' expression means the value is stored rather than computed.
            Me.columnMobileNewAssetID = New DataColumn("MobileNewAssetID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnMobileNewAssetID.AllowDBNull = False
            Me.columnMobileNewAssetID.Caption = "Mobile New Asset ID"
            Me.columnMobileNewAssetID.Unique = True
            ' Negative seed and step make locally generated IDs count down: -1, -2, -3. If a row
            ' arrives with an ID already in use, the Unique constraint rejects it on Add.
            Me.columnMobileNewAssetID.AutoIncrement = True
            Me.columnMobileNewAssetID.AutoIncrementSeed = -1
            Me.columnMobileNewAssetID.AutoIncrementStep = -1
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("IsKey", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Description", "Mobile New Asset ID")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Length", "12")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Decimals", "0")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileNewAssetID.ExtendedProperties.Add("Deklarit.InternalName", "MobileNewAssetID")
            Me.Columns.Add(Me.columnMobileNewAssetID)

            Me.columnNewAssetNo = New DataColumn("NewAssetNo", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetNo.AllowDBNull = False
            Me.columnNewAssetNo.Caption = "New Asset No"
            ' MaxLength 50 is enforced by the column itself. Assigning a 51-character string
            ' throws an ArgumentException.
            Me.columnNewAssetNo.MaxLength = 50
            ' A DBNull default combined with AllowDBNull False means a fresh row holds a value
            ' this column rejects until code assigns a string. The same pairing applies to every
            ' string column below.
            Me.columnNewAssetNo.DefaultValue = DBNull.Value
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetNo.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetNo.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetNo.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetNo.ExtendedProperties.Add("Description", "New Asset No")
            Me.columnNewAssetNo.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetNo.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetNo.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetNo.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetNo.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetNo")
            Me.Columns.Add(Me.columnNewAssetNo)

            Me.columnNewAssetTypeCode = New DataColumn("NewAssetTypeCode", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetTypeCode.AllowDBNull = False
            Me.columnNewAssetTypeCode.Caption = "New Asset Type Code"
            Me.columnNewAssetTypeCode.MaxLength = 50
            Me.columnNewAssetTypeCode.DefaultValue = DBNull.Value
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Description", "New Asset Type Code")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetTypeCode.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetTypeCode")
            Me.Columns.Add(Me.columnNewAssetTypeCode)

            Me.columnNewAssetSiteBarcode = New DataColumn("NewAssetSiteBarcode", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetSiteBarcode.AllowDBNull = False
            Me.columnNewAssetSiteBarcode.Caption = "New Asset Site Barcode"
            Me.columnNewAssetSiteBarcode.MaxLength = 50
            Me.columnNewAssetSiteBarcode.DefaultValue = DBNull.Value
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Description", "New Asset Site Barcode")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetSiteBarcode.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetSiteBarcode")
            Me.Columns.Add(Me.columnNewAssetSiteBarcode)

            Me.columnNewAssetLocationCode = New DataColumn("NewAssetLocationCode", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetLocationCode.AllowDBNull = False
            Me.columnNewAssetLocationCode.Caption = "New Asset Location Code"
            Me.columnNewAssetLocationCode.MaxLength = 50
            Me.columnNewAssetLocationCode.DefaultValue = DBNull.Value
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Description", "New Asset Location Code")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetLocationCode.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetLocationCode")
            Me.Columns.Add(Me.columnNewAssetLocationCode)

            Me.columnNewAssetDescription = New DataColumn("NewAssetDescription", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetDescription.AllowDBNull = False
            Me.columnNewAssetDescription.Caption = "New Asset Description"
            Me.columnNewAssetDescription.MaxLength = 50
            Me.columnNewAssetDescription.DefaultValue = DBNull.Value
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetDescription.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Description", "New Asset Description")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetDescription.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetDescription")
            Me.Columns.Add(Me.columnNewAssetDescription)

            Me.columnNewAssetSerialNo = New DataColumn("NewAssetSerialNo", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetSerialNo.AllowDBNull = False
            Me.columnNewAssetSerialNo.Caption = "New Asset Serial No"
            Me.columnNewAssetSerialNo.MaxLength = 50
            Me.columnNewAssetSerialNo.DefaultValue = DBNull.Value
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Description", "New Asset Serial No")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetSerialNo.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetSerialNo")
            Me.Columns.Add(Me.columnNewAssetSerialNo)

            Me.columnNewAssetDepartmentCode = New DataColumn("NewAssetDepartmentCode", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnNewAssetDepartmentCode.AllowDBNull = False
            Me.columnNewAssetDepartmentCode.Caption = "New Asset Department Code"
            Me.columnNewAssetDepartmentCode.MaxLength = 50
            Me.columnNewAssetDepartmentCode.DefaultValue = DBNull.Value
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("IsKey", "false")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Description", "New Asset Department Code")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Length", "50")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Decimals", "0")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("IsInReader", "true")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnNewAssetDepartmentCode.ExtendedProperties.Add("Deklarit.InternalName", "NewAssetDepartmentCode")
            Me.Columns.Add(Me.columnNewAssetDepartmentCode)


            ' The primary key is set after all columns exist. It is what makes Rows.Find in
            ' FindByMobileNewAssetID work, and it carries a unique constraint on the ID.
            Me.PrimaryKey = New DataColumn() {Me.columnMobileNewAssetID}

            ' Table-level descriptive extended properties, including the insert, update and delete
            ' flags. Nothing in this class checks them.
            ExtendedProperties.Add("ParentLvl", "")
            ExtendedProperties.Add("LevelName", "eaMobileNewAsset")
            ExtendedProperties.Add("Description", "eaMobileNewAsset")
            ExtendedProperties.Add("msprop:AllowInsert", "true")
            ExtendedProperties.Add("msprop:AllowUpdate", "true")
            ExtendedProperties.Add("msprop:AllowDelete", "true")
            ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")
        End Sub

        ''' <summary>
        ''' Base handlers run first, then the typed event is raised with the same row cast to the
        ''' typed class and the same action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaMobileNewAssetRowChanged(Me, New eaMobileNewAssetRowChangeEvent(CType(e.Row, eaMobileNewAssetRow), e.Action))
        End Sub


        ''' <summary>
        ''' Raised before the change is applied, so a handler that throws here stops the change from
        ''' going through.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaMobileNewAssetRowChanging(Me, New eaMobileNewAssetRowChangeEvent(CType(e.Row, eaMobileNewAssetRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after a row has been marked Deleted. The row's current values can no longer be
        ''' read at this point.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaMobileNewAssetRowDeleted(Me, New eaMobileNewAssetRowChangeEvent(CType(e.Row, eaMobileNewAssetRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the row is marked Deleted, with the row's values still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaMobileNewAssetRowDeleting(Me, New eaMobileNewAssetRowChangeEvent(CType(e.Row, eaMobileNewAssetRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' Typed row. Each property indexes the row by the column object cached on its table, so that
    ''' table's column fields must be bound before any property is used.
    ''' </summary>
    Public Class eaMobileNewAssetRow
        Inherits DataRow

        ''' <summary>
        ''' Owning typed table, captured once from the builder's table at construction.
        ''' </summary>
        Private tableeaMobileNewAsset As eaMobileNewAssetDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaMobileNewAsset = CType(Me.Table, eaMobileNewAssetDataTable)
        End Sub
        
        ''' <summary>
        ''' This getter has no DBNull guard. The column auto-increments and disallows DBNull, so a
        ''' value is normally present, but a DBNull would surface as an InvalidCastException rather
        ''' than a StrongTypingException.
        ''' </summary>
        Public Property MobileNewAssetID() As Long
            Get
                Return CType(Me(Me.tableeaMobileNewAsset.MobileNewAssetIDColumn), Long)
            End Get
            Set(ByVal Value As Long)
                Me(Me.tableeaMobileNewAsset.MobileNewAssetIDColumn) = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Checks for DBNull directly, without going through the casting getter.
        ''' </summary>
        Public Function IsMobileNewAssetIDNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.MobileNewAssetIDColumn)
        End Function

        ''' <summary>
        ''' Reading DBNull makes the String cast throw InvalidCastException, which is rethrown as
        ''' StrongTypingException naming the column. Calling IsNewAssetNoNull first avoids it, and
        ''' the other string properties follow the same pattern.
        ''' </summary>
        Public Property NewAssetNo() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Assignment passes through the column's checks, so a string longer than 50
                ' characters throws.
                Me(Me.tableeaMobileNewAsset.NewAssetNoColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetNoNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetNoColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull. Because the column has AllowDBNull False, constraint checking rejects the
        ''' row while it holds this value.
        ''' </summary>
        Public Sub SetNewAssetNoNull()
            Me(Me.tableeaMobileNewAsset.NewAssetNoColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read as NewAssetNo, against the type-code column.
        ''' </summary>
        Public Property NewAssetTypeCode() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetTypeCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetTypeCode because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetTypeCodeColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetTypeCodeNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetTypeCodeColumn)
        End Function

        ''' <summary>
        ''' Same DBNull assignment as SetNewAssetNoNull, with the same conflict against the column's
        ''' non-null rule.
        ''' </summary>
        Public Sub SetNewAssetTypeCodeNull()
            Me(Me.tableeaMobileNewAsset.NewAssetTypeCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read. A DBNull barcode surfaces as a StrongTypingException naming
        ''' NewAssetSiteBarcode.
        ''' </summary>
        Public Property NewAssetSiteBarcode() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetSiteBarcodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetSiteBarcode because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetSiteBarcodeColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetSiteBarcodeNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetSiteBarcodeColumn)
        End Function

        Public Sub SetNewAssetSiteBarcodeNull()
            Me(Me.tableeaMobileNewAsset.NewAssetSiteBarcodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read and 50-character limit, applied to the location-code column.
        ''' </summary>
        Public Property NewAssetLocationCode() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetLocationCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetLocationCode because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetLocationCodeColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetLocationCodeNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetLocationCodeColumn)
        End Function

        Public Sub SetNewAssetLocationCodeNull()
            Me(Me.tableeaMobileNewAsset.NewAssetLocationCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read. Note that this column's descriptive extended property marks it as not
        ''' being the description attribute, despite its name.
        ''' </summary>
        Public Property NewAssetDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetDescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetDescriptionColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetDescriptionColumn)
        End Function

        Public Sub SetNewAssetDescriptionNull()
            Me(Me.tableeaMobileNewAsset.NewAssetDescriptionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read and limit, applied to the serial-number column.
        ''' </summary>
        Public Property NewAssetSerialNo() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetSerialNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetSerialNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetSerialNoColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetSerialNoNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetSerialNoColumn)
        End Function

        Public Sub SetNewAssetSerialNoNull()
            Me(Me.tableeaMobileNewAsset.NewAssetSerialNoColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same guarded read and limit, applied to the department-code column, the last of the
        ''' seven string columns.
        ''' </summary>
        Public Property NewAssetDepartmentCode() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileNewAsset.NewAssetDepartmentCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value NewAssetDepartmentCode because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaMobileNewAsset.NewAssetDepartmentCodeColumn) = Value
            End Set
        End Property

        Public Function IsNewAssetDepartmentCodeNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileNewAsset.NewAssetDepartmentCodeColumn)
        End Function

        Public Sub SetNewAssetDepartmentCodeNull()
            Me(Me.tableeaMobileNewAsset.NewAssetDepartmentCodeColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Event data for the typed row events: the affected row, already cast to the typed row class,
    ''' and the DataRowAction reported by the base event.
    ''' </summary>
    Public Class eaMobileNewAssetRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaMobileNewAssetRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaMobileNewAssetRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaMobileNewAssetRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Signature shared by the four typed row events. The sender is the typed table that raised the
    ''' event.
    ''' </summary>
    Public Delegate Sub eaMobileNewAssetRowChangeEventHandler(ByVal sender As Object, ByVal e As eaMobileNewAssetRowChangeEvent)
End Class
