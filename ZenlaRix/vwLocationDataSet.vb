' Defines a strongly typed DataSet that holds one table of location records, with a typed table, a
' typed row, row-change event arguments and a handler delegate nested inside it. Construction
' builds the schema through InitClass and InitClassBase, which leaves the tableeaLocation field
' and the table's column fields pointing at live objects. InitVars re-points those fields by name
' whenever the schema is rebuilt by Clone, XML reading, deserialization or a table removal. Typed
' rows reach their cells through the column fields cached in the table, so those fields must be
' bound before any row property is used. The XML and runtime serialization paths either rebuild
' the schema from an embedded one or read into the existing schema, depending on the schema
' serialization mode.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml


<Serializable()> Public Class vwLocationDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the eaLocation table in Tables. InitClassBase sets it and InitVars
    ''' re-reads it, and it becomes Nothing after that table is removed.
    ''' </summary>
    Private tableeaLocation As eaLocationDataTable

    ''' <summary>
    ''' Starts as IncludeSchema, so serialization embeds the schema unless a caller switches the
    ''' mode to ExcludeSchema first.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Returns the cached field rather than searching Tables, so it reflects the last InitClassBase
    ''' or InitVars call.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaLocation() As eaLocationDataTable
        Get
            Return Me.tableeaLocation
        End Get
    End Property

    ''' <summary>
    ''' Builds the full schema, metadata included, between BeginInit and EndInit. The collection
    ''' handlers are attached only after InitClass has added the table, and SchemaChanged reacts
    ''' only to removals, so building the schema never triggers a rebind.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Only stores and returns the mode; the base DataSet consults this property when it
    ''' serializes.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to hide the collection from designer code serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Same as Tables: the base collection, hidden from designer code serialization.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue(True) tells designers that True is the default, so only a False setting is
    ''' persisted; the base DataSet stores the value itself.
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
    ''' Builds only the bare schema (name, namespace and table) and adds none of the dataset-level
    ''' extended properties that InitClass adds.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base Clone copies the schema into a new vwLocationDataSet. InitVars then makes the
    ''' clone's cached table and column fields refer to the clone's own table objects.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As vwLocationDataSet = CType(MyBase.Clone, vwLocationDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps the designer from writing out
    ''' table and relation contents, which the constructor recreates.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Applies the same designer-serialization rule to the eaLocation property.
    ''' </summary>
    Private Function ShouldSerializeeaLocation() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' With IncludeSchema, the XML is first read into a plain DataSet and the eaLocation table is
    ''' re-created as a typed table. Dataset-level settings are then copied, and Merge with
    ''' MissingSchemaAction.Add brings in the columns and rows. The typed table constructor copies
    ''' only table-level settings, so Merge is what supplies the columns. Otherwise the XML is read
    ''' straight into the existing typed schema.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears tables, relations and data so the incoming schema replaces the current
            ' one.
            Me.Reset()
            Dim ds As DataSet = New DataSet()
            ds.ReadXml(reader)
            ' If the XML has no eaLocation table, no typed table is added. Merge then adds any
            ' tables it finds as plain DataTables, and InitVars leaves the cached field Nothing.
            If (Not (ds.Tables("eaLocation")) Is Nothing) Then
                Me.Tables.Add(New eaLocationDataTable(ds.Tables("eaLocation")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Rebinds the table and column fields to the objects Merge has just filled, since the
            ' typed table had no columns when it was added.
            Me.InitVars()
        Else
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Serializes the current schema through a memory stream and parses it back into an XmlSchema
    ''' object. The stream must be rewound to the start before reading, or the reader would find no
    ''' content.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Xml.Schema.XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Rebinds both the table field and that table's column fields.
    ''' </summary>
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Looks the table up by the fixed name eaLocation. A missing table yields Nothing for the
    ''' field, while a table of that name that is not an eaLocationDataTable makes the CType throw
    ''' InvalidCastException. Passing initTable = False skips the column rebind, as the binary
    ''' deserialization path does.
    ''' </summary>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableeaLocation = CType(Me.Tables("eaLocation"), eaLocationDataTable)
        If (initTable = True) Then
            If (Not (Me.tableeaLocation) Is Nothing) Then
                Me.tableeaLocation.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only removals matter: after a table or relation is removed, InitVars sets the cached field
    ''' to Nothing if eaLocation was the one removed. Additions are ignored, so a table added later
    ''' under that name is not picked up until InitVars runs again.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Adds this dataset's schema to xs and returns a complex type whose single sequence item is an
    ''' xs:any in the dataset's namespace, so the content is described by reference to the added
    ''' schema. A fresh vwLocationDataSet is built only to obtain that schema and namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
        Dim ds As vwLocationDataSet = New vwLocationDataSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    ''' <summary>
    ''' Passing False as the third base argument means the base constructor does not build the
    ''' schema, so this constructor builds it. On the binary path nothing further is read from info
    ''' here; only the table field and the handlers are set before returning.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)

        If (Me.IsBinarySerialized(info, context) = True) Then
            ' False skips rebinding the column fields and only reads the table field.
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path expects an XmlSchema string entry in info. The schema mode read from info
        ' decides whether that schema is rebuilt through a plain DataSet, as in
        ' ReadXmlSerializable, or read directly into this instance.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaLocation")) Is Nothing) Then
                Me.Tables.Add(New eaLocationDataTable(ds.Tables("eaLocation")))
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
            Me.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Rows are loaded only after the schema exists, because GetSerializationData reads them
        ' into the tables just built.
        Me.GetSerializationData(info, context)

        ' Attached last, as in the public constructor, so none of the table additions above reach
        ' SchemaChanged.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Runs InitClassBase and then records descriptive metadata as string pairs in
    ''' ExtendedProperties, which DataSet writes into its XML schema. PropertyCollection.Add throws
    ''' on a repeated key, so this must run only once per instance; InitializeDerivedDataSet calls
    ''' InitClassBase alone and so adds none of these entries.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()

        Me.ExtendedProperties.Add("DataAdapterName", "vwLocationDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2046")
        Me.ExtendedProperties.Add("DataSetName", "vwLocationDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IvwLocationDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "vwLocation")
        Me.ExtendedProperties.Add("ObjectDescription", "vwLocation")
        Me.ExtendedProperties.Add("ObjectType", "DataProvider")
        Me.ExtendedProperties.Add("ObjectPath", "\DataProviders")
        Me.ExtendedProperties.Add("NameSpace", "ZenlaRix")
        Me.ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        Me.ExtendedProperties.Add("CachePriority", "Medium")
        Me.ExtendedProperties.Add("DefaultBusinessComponent", "eaLocation")
        Me.ExtendedProperties.Add("Deklarit.GroupByAttributes", "")
        Me.ExtendedProperties.Add("Deklarit.GenerateCRUDForDP", "false")
        Me.ExtendedProperties.Add("Deklarit.ExtendedView", "false")
        Me.ExtendedProperties.Add("Deklarit.ShowGroupByDP", "True")
        Me.ExtendedProperties.Add("Deklarit.UseSuggestInFK", "False")
        Me.ExtendedProperties.Add("Deklarit.BCForNewOption", "")
        Me.ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        Me.ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub

    ''' <summary>
    ''' Sets the dataset name and XML namespace, then creates the typed table and adds it to Tables,
    ''' which also sets the cached field.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "vwLocationDataSet"
        Me.Namespace = "http://www.tempuri.org/vwLocation"

        Me.tableeaLocation = New eaLocationDataTable()
        Me.Tables.Add(Me.tableeaLocation)
    End Sub

    ''' <summary>
    ''' Typed table whose five columns are defined in InitClass. Its column fields are the handles
    ''' that typed rows use to reach their cells, and InitVars rebinds them by column name after any
    ''' schema rebuild.
    ''' </summary>
    <Serializable()> _
    Public Class eaLocationDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each field is Nothing until InitClass or InitVars runs, and stays Nothing after InitVars
        ''' if no column of that name exists.
        ''' </summary>
        Private columnLocationID As DataColumn
        Private columnSiteID As DataColumn
        Private columnLocationName As DataColumn
        Private columnLocationDescription As DataColumn
        Private columnLocationNotes As DataColumn

        ''' <summary>
        ''' The name is set before InitClass so the table is already called eaLocation when its
        ''' columns are added.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "eaLocation"
            Me.BeginInit()

            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings from an untyped table; no columns or rows are taken, so
        ''' callers must Merge the source afterwards. table.DataSet must not be Nothing because its
        ''' values are compared here. CaseSensitive, Locale and Namespace are copied only when they
        ''' differ from the source dataset's values; otherwise they keep following the owning
        ''' dataset.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) = True Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so en-US against en-US counts as equal
            ' and is not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) = True Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) = True Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Equals Rows.Count, which includes rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position, and out-of-range indexes throw from Rows. The cast holds
        ''' because NewRowFromBuilder makes every row an eaLocationRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaLocationRow
            Get
                Return CType(Me.Rows(index), eaLocationRow)
            End Get
        End Property

        ''' <summary>
        ''' Enumerates Rows directly and yields each row as Object, in collection order with deleted
        ''' rows included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the columns; InitVars binds the clone's fields to those copies
        ''' rather than to this table's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaLocationDataTable = CType(MyBase.Clone, eaLocationDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row must be detached and created by this table's NeweaLocationRow; Rows.Add rejects
        ''' rows that belong to another table or are already added.
        ''' </summary>
        Public Overloads Sub AddeaLocationRow(ByVal row As eaLocationRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NeweaLocationRow() As eaLocationRow
            Return CType(Me.NewRow, eaLocationRow)
        End Function

        ''' <summary>
        ''' Makes NewRow, and so NeweaLocationRow, produce eaLocationRow instances, which every
        ''' typed cast in this class relies on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaLocationRow(builder)
        End Function

        ''' <summary>
        ''' Reports eaLocationRow to the base DataTable as the row type it works with.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaLocationRow)
        End Function

        Public Sub RemoveeaLocationRow(ByVal row As eaLocationRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adds the dataset schema to xs and describes the table as a sequence of any number of
        ''' optional XML Schema elements, processed laxly, followed by one required element in the
        ''' diffgram namespace. Decimal.MaxValue is how XmlSchemaParticle expresses an unbounded
        ''' MaxOccurs. Two fixed attributes record the dataset namespace and the typed table's class
        ''' name.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As vwLocationDataSet = New vwLocationDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaLocationDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' The base constructor restores columns and rows from info, and InitVars then binds the
        ''' column fields to them by name.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column property returns its cached field, which is Nothing when InitVars found no
        ''' column of that name; the row accessors pass it straight to the row indexer.
        ''' </summary>
        Public ReadOnly Property LocationIDColumn() As DataColumn
            Get
                Return Me.columnLocationID
            End Get
        End Property

        Public ReadOnly Property SiteIDColumn() As DataColumn
            Get
                Return Me.columnSiteID
            End Get
        End Property

        Public ReadOnly Property LocationNameColumn() As DataColumn
            Get
                Return Me.columnLocationName
            End Get
        End Property

        Public ReadOnly Property LocationDescriptionColumn() As DataColumn
            Get
                Return Me.columnLocationDescription
            End Get
        End Property

        Public ReadOnly Property LocationNotesColumn() As DataColumn
            Get
                Return Me.columnLocationNotes
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of RowChanged, RowChanging, RowDeleted and RowDeleting, raised by the
        ''' overrides below after the base events.
        ''' </summary>
        Public Event eaLocationRowChanged As eaLocationRowChangeEventHandler
        Public Event eaLocationRowChanging As eaLocationRowChangeEventHandler
        Public Event eaLocationRowDeleted As eaLocationRowChangeEventHandler
        Public Event eaLocationRowDeleting As eaLocationRowChangeEventHandler

        ''' <summary>
        ''' Fills the row through ItemArray, whose order must match the column order in InitClass:
        ''' LocationID, SiteID, LocationName, LocationDescription, LocationNotes. For example,
        ''' AddeaLocationRow(7, 3, "Dock", "North side", "") stores 7 as LocationID, 3 as SiteID and
        ''' the three strings in that order, then adds and returns the row.
        ''' </summary>
        Public Overloads Function AddeaLocationRow(ByVal locationID As Long, ByVal siteID As Long, ByVal locationName As String, ByVal locationDescription As String, ByVal locationNotes As String) As eaLocationRow
            Dim rowLocation As eaLocationRow = CType(Me.NewRow, eaLocationRow)
            rowLocation.ItemArray() = New Object() {locationID, siteID, locationName, locationDescription, locationNotes}
            Me.Rows.Add(rowLocation)
            Return rowLocation
        End Function

        ''' <summary>
        ''' Rebinds each field by name. Columns(name) returns Nothing for a missing name, so a
        ''' schema lacking a column leaves that field Nothing, and the matching row property then
        ''' fails when used.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnLocationID = MyBase.Columns("LocationID")
            Me.columnSiteID = MyBase.Columns("SiteID")
            Me.columnLocationName = MyBase.Columns("LocationName")
            Me.columnLocationDescription = MyBase.Columns("LocationDescription")
            Me.columnLocationNotes = MyBase.Columns("LocationNotes")
        End Sub

        ''' <summary>
        ''' Creates the five columns in the order ItemArray relies on, each with DBNull as its
        ''' default so that new rows start with every cell null. The strings in ExtendedProperties
        ''' are metadata only: each column's own AllowDBNull and ReadOnly stay at their defaults, so
        ''' the table still accepts DBNull and writes. Calling this again on the same table throws,
        ''' because the column names would repeat.
        ''' </summary>
        Public Sub InitClass()
            Me.columnLocationID = New DataColumn("LocationID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnLocationID.Caption = "Location ID"
            Me.columnLocationID.DefaultValue = System.Convert.DBNull
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnLocationID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnLocationID.ExtendedProperties.Add("IsKey", "false")
            Me.columnLocationID.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnLocationID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnLocationID.ExtendedProperties.Add("Description", "Location ID")
            Me.columnLocationID.ExtendedProperties.Add("Length", "12")
            Me.columnLocationID.ExtendedProperties.Add("Decimals", "0")
            Me.columnLocationID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnLocationID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnLocationID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnLocationID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnLocationID.ExtendedProperties.Add("Deklarit.InternalName", "LocationID")
            Me.Columns.Add(Me.columnLocationID)
            ' SiteID is marked as the key only in this metadata; no primary key or constraint is
            ' set on the table.
            Me.columnSiteID = New DataColumn("SiteID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnSiteID.Caption = "Site ID"
            Me.columnSiteID.DefaultValue = System.Convert.DBNull
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnSiteID.ExtendedProperties.Add("IsKey", "true")
            Me.columnSiteID.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnSiteID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnSiteID.ExtendedProperties.Add("Description", "Site ID")
            Me.columnSiteID.ExtendedProperties.Add("Length", "12")
            Me.columnSiteID.ExtendedProperties.Add("Decimals", "0")
            Me.columnSiteID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnSiteID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnSiteID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnSiteID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.InternalName", "SiteID")
            Me.Columns.Add(Me.columnSiteID)
            Me.columnLocationName = New DataColumn("LocationName", GetType(String), "", System.Data.MappingType.Element)
            Me.columnLocationName.Caption = "Location Name"
            ' MaxLength bounds the stored string length for this column. LocationDescription uses
            ' 50 and LocationNotes 250, matching their Length entries.
            Me.columnLocationName.MaxLength = 50
            Me.columnLocationName.DefaultValue = System.Convert.DBNull
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnLocationName.ExtendedProperties.Add("IsKey", "false")
            Me.columnLocationName.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnLocationName.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnLocationName.ExtendedProperties.Add("Description", "Location Name")
            Me.columnLocationName.ExtendedProperties.Add("Length", "50")
            Me.columnLocationName.ExtendedProperties.Add("Decimals", "0")
            Me.columnLocationName.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnLocationName.ExtendedProperties.Add("IsInReader", "true")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnLocationName.ExtendedProperties.Add("Deklarit.InternalName", "LocationName")
            Me.Columns.Add(Me.columnLocationName)
            Me.columnLocationDescription = New DataColumn("LocationDescription", GetType(String), "", System.Data.MappingType.Element)
            Me.columnLocationDescription.Caption = "Location Description"
            Me.columnLocationDescription.MaxLength = 50
            Me.columnLocationDescription.DefaultValue = System.Convert.DBNull
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnLocationDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnLocationDescription.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnLocationDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnLocationDescription.ExtendedProperties.Add("Description", "Location Description")
            Me.columnLocationDescription.ExtendedProperties.Add("Length", "50")
            Me.columnLocationDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnLocationDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnLocationDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnLocationDescription.ExtendedProperties.Add("Deklarit.InternalName", "LocationDescription")
            Me.Columns.Add(Me.columnLocationDescription)
            Me.columnLocationNotes = New DataColumn("LocationNotes", GetType(String), "", System.Data.MappingType.Element)
            Me.columnLocationNotes.Caption = "Location Notes"
            Me.columnLocationNotes.MaxLength = 250
            Me.columnLocationNotes.DefaultValue = System.Convert.DBNull
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnLocationNotes.ExtendedProperties.Add("IsKey", "false")
            Me.columnLocationNotes.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnLocationNotes.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnLocationNotes.ExtendedProperties.Add("Description", "Location Notes")
            Me.columnLocationNotes.ExtendedProperties.Add("Length", "250")
            Me.columnLocationNotes.ExtendedProperties.Add("Decimals", "0")
            Me.columnLocationNotes.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnLocationNotes.ExtendedProperties.Add("IsInReader", "true")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnLocationNotes.ExtendedProperties.Add("Deklarit.InternalName", "LocationNotes")
            Me.Columns.Add(Me.columnLocationNotes)
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "vwLocation")
            Me.ExtendedProperties.Add("Description", "eaLocation")
            Me.ExtendedProperties.Add("HasOrder", "true")
            Me.ExtendedProperties.Add("OrderAttributes", "SiteID")
            Me.ExtendedProperties.Add("Deklarit.NumberOfRows", "0")
        End Sub

        ''' <summary>
        ''' The base handler runs first, so RowChanged subscribers run before eaLocationRowChanged.
        ''' The cast holds because every row here is an eaLocationRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaLocationRowChanged(Me, New eaLocationRowChangeEvent(CType(e.Row, eaLocationRow), e.Action))
        End Sub

        ''' <summary>
        ''' The changing, deleted and deleting overrides follow the same order: base event first,
        ''' then the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaLocationRowChanging(Me, New eaLocationRowChangeEvent(CType(e.Row, eaLocationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaLocationRowDeleted(Me, New eaLocationRowChangeEvent(CType(e.Row, eaLocationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaLocationRowDeleting(Me, New eaLocationRowChangeEvent(CType(e.Row, eaLocationRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' Typed row whose properties read and write cells through the column fields of its owning
    ''' eaLocationDataTable.
    ''' </summary>
    Public Class eaLocationRow
        Inherits DataRow

        Private tableeaLocation As eaLocationDataTable

        ''' <summary>
        ''' Caches the owning table at creation. The column handles are read from it on each access,
        ''' so existing rows see a later InitVars on the table.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaLocation = CType(Me.Table, eaLocationDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull cell makes the Long conversion throw InvalidCastException, which is rethrown as
        ''' StrongTypingException, so check IsLocationIDNull first. A new row holds DBNull here
        ''' until set, because of the column default.
        ''' </summary>
        Public Property LocationID() As Long
            Get
                Try
                    Return CType(Me(Me.tableeaLocation.LocationIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value LocationID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaLocation.LocationIDColumn) = value
            End Set
        End Property

        Public Function IsLocationIDNull() As Boolean
            Return Me.IsNull(Me.tableeaLocation.LocationIDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull into the cell; after this the LocationID getter throws until a value is
        ''' set again.
        ''' </summary>
        Public Sub SetLocationIDNull()
            Me(Me.tableeaLocation.LocationIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Follows the same DBNull rule as LocationID, so check IsSiteIDNull before reading.
        ''' </summary>
        Public Property SiteID() As Long
            Get
                Try
                    Return CType(Me(Me.tableeaLocation.SiteIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value SiteID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaLocation.SiteIDColumn) = value
            End Set
        End Property

        Public Function IsSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableeaLocation.SiteIDColumn)
        End Function

        Public Sub SetSiteIDNull()
            Me(Me.tableeaLocation.SiteIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Converting DBNull to String also throws under these conversion rules, so a null name
        ''' surfaces as StrongTypingException rather than Nothing. The same holds for
        ''' LocationDescription and LocationNotes.
        ''' </summary>
        Public Property LocationName() As String
            Get
                Try
                    Return CType(Me(Me.tableeaLocation.LocationNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value LocationName because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaLocation.LocationNameColumn) = value
            End Set
        End Property

        Public Function IsLocationNameNull() As Boolean
            Return Me.IsNull(Me.tableeaLocation.LocationNameColumn)
        End Function

        Public Sub SetLocationNameNull()
            Me(Me.tableeaLocation.LocationNameColumn) = System.Convert.DBNull
        End Sub

        Public Property LocationDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableeaLocation.LocationDescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value LocationDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaLocation.LocationDescriptionColumn) = value
            End Set
        End Property

        Public Function IsLocationDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaLocation.LocationDescriptionColumn)
        End Function

        Public Sub SetLocationDescriptionNull()
            Me(Me.tableeaLocation.LocationDescriptionColumn) = System.Convert.DBNull
        End Sub

        Public Property LocationNotes() As String
            Get
                Try
                    Return CType(Me(Me.tableeaLocation.LocationNotesColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value LocationNotes because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaLocation.LocationNotesColumn) = value
            End Set
        End Property

        Public Function IsLocationNotesNull() As Boolean
            Return Me.IsNull(Me.tableeaLocation.LocationNotesColumn)
        End Function

        Public Sub SetLocationNotesNull()
            Me(Me.tableeaLocation.LocationNotesColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Immutable pair of the affected row and its DataRowAction, passed to the typed row events.
    ''' </summary>
    Public Class eaLocationRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaLocationRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaLocationRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaLocationRow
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
    ''' Signature shared by the four typed row events on eaLocationDataTable.
    ''' </summary>
    Public Delegate Sub eaLocationRowChangeEventHandler(ByVal sender As Object, ByVal e As eaLocationRowChangeEvent)

End Class
