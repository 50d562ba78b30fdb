' Defines a typed ADO.NET DataSet that holds one table, eaSite, with typed rows for site records
' (SiteID, SiteName, SiteDescription, SiteNotes, SiteIsActive). Every construction path ends with
' the field tableeaSite pointing at the eaSite table, and the table's column fields pointing at
' its columns: the public constructor through InitClass, cloning and XML reads through InitVars,
' and deserialization through either path. The typed row accessors reach their columns through
' those cached fields, so they must be set before any row is read. Typed row events are raised
' from the table's row-change overrides after the base handling runs.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema

<Serializable()> _
Public Class eaSiteDataSet
    Inherits DataSet
    ''' <summary>
    ''' Cached reference to the eaSite table that the eaSite property returns; InitVars refreshes it
    ''' whenever the table collection may have changed.
    ''' </summary>
    Private tableeaSite As eaSiteDataTable
    ''' <summary>
    ''' Defaults to IncludeSchema, so unless a caller changes it the schema travels with the
    ''' serialized data and the reading paths below rebuild it from that schema.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds the schema and its metadata between BeginInit and EndInit, then watches the Tables
    ''' and Relations collections so the cached table field follows later removals.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        BeginInit()
        InitClass()
        ' The handlers are attached only after InitClass, so the schema's own table additions
        ' never reach SchemaChanged.
        AddHandler Tables.CollectionChanged, AddressOf SchemaChanged
        AddHandler Relations.CollectionChanged, AddressOf SchemaChanged
        EndInit()
    End Sub

    ''' <summary>
    ''' Stored in a private field rather than the base value, so the mode set here is the one the
    ''' deserializing paths compare against IncludeSchema.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return _schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            _schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer code serialization because the typed eaSite property exposes the table
    ''' content instead.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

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
    ''' Rebuilds only the base schema (name, namespace and eaSite table) without the dataset-level
    ''' extended properties that InitClass adds.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        BeginInit()
        InitClassBase()
        EndInit()
    End Sub

    ''' <summary>
    ''' The base clone produces a new eaSiteDataSet; InitVars then re-reads the eaSite table from
    ''' the clone's own Tables, so the clone's cached field and column fields refer to the clone and
    ''' not to this instance.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim ds As eaSiteDataSet = CType(MyBase.Clone, eaSiteDataSet)
        ds.InitVars()
        Return ds
    End Function

    ''' <summary>
    ''' Returning False keeps the designer from writing the table and relation collections out as
    ''' code; the typed property carries them instead.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overloads Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same designer rule for the typed eaSite property.
    ''' </summary>
    Private Function ShouldSerializeeaSite() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Restores the dataset from XML, choosing its path by the schema mode written into the stream.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        ' With schema included, the reader is loaded into a plain DataSet first; its eaSite
        ' definition is wrapped in a typed eaSiteDataTable, the dataset-level settings are copied
        ' across, and Merge with MissingSchemaAction.Add brings in the columns and rows.
        If DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema Then
            ' Reset clears the existing schema and data so the incoming schema is not merged on
            ' top of the table InitClass built.
            Reset()
            Dim ds As New DataSet
            ds.ReadXml(reader)
            ' The copy constructor carries only table-level settings, not columns; the Merge below
            ' adds the columns to this typed table because it already has the matching name.
            If (Not (ds.Tables("eaSite")) Is Nothing) Then Tables.Add(New eaSiteDataTable(ds.Tables("eaSite")))
            DataSetName = ds.DataSetName
            Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Locale = ds.Locale
            CaseSensitive = ds.CaseSensitive
            EnforceConstraints = ds.EnforceConstraints
            ' The False argument means existing changes are not preserved over incoming ones;
            ' MissingSchemaAction.Add creates any columns or tables this dataset lacks.
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            ' Without a schema in the stream the typed schema built by the constructor is kept;
            ' only the extended properties are cleared before ReadXml fills the data.
            ExtendedProperties.Clear()
            ReadXml(reader)
            InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Writes the dataset schema to a memory stream and parses it back into an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim stream As New System.IO.MemoryStream
        WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' Rewinding is required: after writing, the position sits at the end, and reading from
        ' there would find no schema content.
        stream.Position = 0
        Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Convenience overload that also refreshes the table's column fields.
    ''' </summary>
    Friend Overloads Sub InitVars()
        InitVars(True)
    End Sub

    ''' <summary>
    ''' Re-reads the eaSite table by name; Tables returns Nothing when no such table exists, leaving
    ''' the field Nothing. When initTable is True the table's column fields are refreshed too; the
    ''' binary deserialization path passes False because the table's own deserializing constructor
    ''' already does that.
    ''' </summary>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        tableeaSite = CType(Me.Tables("eaSite"), eaSiteDataTable)
        If initTable Then
            If (Not (tableeaSite) Is Nothing) Then
                tableeaSite.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only removals trigger a refresh: after the eaSite table is removed, InitVars sets the cached
    ''' field to Nothing instead of leaving it pointing at a detached table.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Adds this dataset's schema to the given set and returns a complex type whose content is a
    ''' single wildcard element in the dataset's namespace, so the full structure is described by
    ''' the schema added to the set.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        ' A fresh instance supplies the schema and namespace, so the result does not depend on any
        ' existing dataset's data.
        Dim ds As New eaSiteDataSet
        Dim type As New XmlSchemaComplexType
        Dim sequence As New XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As New XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    Public Delegate Sub eaSiteRowChangeEventHandler(ByVal sender As Object, ByVal e As eaSiteRowChangeEvent)

    ''' <summary>
    ''' Deserializing constructor. The base call passes False so the base does not build the schema
    ''' itself; this code decides how to rebuild it from the serialization format.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)
        ' For the binary format the base has already restored tables and data, so only the cached
        ' field is refreshed and the handlers attached.
        If (IsBinarySerialized(info, context) = True) Then
            InitVars(False)
            AddHandler Tables.CollectionChanged, AddressOf SchemaChanged
            AddHandler Relations.CollectionChanged, AddressOf SchemaChanged
            Return
        End If
        ' The XML format stores the schema as a string under the "XmlSchema" entry; it is read
        ' before the mode check because both branches need it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' Mirrors ReadXmlSerializable: the schema is loaded into a plain DataSet, the eaSite
        ' definition is wrapped in a typed table and merged in; here only the schema is merged,
        ' since the data comes later from GetSerializationData.
        If (DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaSite")) Is Nothing) Then Tables.Add(New eaSiteDataTable(ds.Tables("eaSite")))
            DataSetName = ds.DataSetName
            Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Locale = ds.Locale
            CaseSensitive = ds.CaseSensitive
            EnforceConstraints = ds.EnforceConstraints
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            ' When the schema was excluded, the stored schema string is read straight into this
            ' dataset.
            ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Fills the rows from the serialized data after the schema is in place in both branches,
        ' so the rows land in the typed table.
        GetSerializationData(info, context)
        AddHandler Tables.CollectionChanged, AddressOf SchemaChanged
        AddHandler Relations.CollectionChanged, AddressOf SchemaChanged
    End Sub

    ''' <summary>
    ''' Builds the base schema and then attaches dataset-level metadata as extended properties. The
    ''' property collection rejects a key added twice, so this must run only once per instance, as
    ''' the public constructor does.
    ''' </summary>
    Private Sub InitClass()
        InitClassBase()
        MyBase.ExtendedProperties.Add("DataAdapterName", "eaSiteDataAdapter")
        MyBase.ExtendedProperties.Add("BigImage", " ")
        MyBase.ExtendedProperties.Add("SmallImage", " ")
        MyBase.ExtendedProperties.Add("Image", " ")
        ' The value is kept as a plain string and is not interpreted anywhere in this class.
        MyBase.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2043")
        MyBase.ExtendedProperties.Add("DataSetName", "eaSiteDataSet")
        MyBase.ExtendedProperties.Add("DataAdapterInterfaceName", "IeaSiteDataAdapter")
        MyBase.ExtendedProperties.Add("ObjectName", "eaSite")
        MyBase.ExtendedProperties.Add("ObjectDescription", "eaSite")
        MyBase.ExtendedProperties.Add("ObjectType", "BusinessComponent")
        MyBase.ExtendedProperties.Add("ObjectPath", "\BusinessComponents")
        MyBase.ExtendedProperties.Add("NameSpace", "ZenlaRix")
        MyBase.ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        MyBase.ExtendedProperties.Add("CachePriority", "Medium")
        MyBase.ExtendedProperties.Add("Deklarit.ShowGroupBy", "False")
        MyBase.ExtendedProperties.Add("Deklarit.AddNewOptionToLowCardinality", "True")
        MyBase.ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        MyBase.ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub

    ''' <summary>
    ''' Sets the dataset name and namespace and creates the single eaSite table. Adding a second
    ''' table with the same name would fail, so this runs on a dataset that has no eaSite table yet.
    ''' </summary>
    Private Sub InitClassBase()
        DataSetName = "eaSiteDataSet"
        Me.Namespace = "http://www.tempuri.org/eaSite"
        tableeaSite = New eaSiteDataTable
        Tables.Add(tableeaSite)
    End Sub

    ''' <summary>
    ''' Typed access to the cached table; it returns Nothing if the eaSite table has been removed.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaSite() As eaSiteDataTable
        Get
            Return tableeaSite
        End Get
    End Property

    ''' <summary>
    ''' Event arguments that carry the affected row already cast to eaSiteRow, together with the
    ''' DataRowAction that describes the change.
    ''' </summary>
    Public Class eaSiteRowChangeEvent
        Inherits EventArgs
        Private eventRow As eaSiteRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaSiteRow, ByVal action As DataRowAction)
            eventRow = row
            eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaSiteRow
            Get
                Return eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed table for site records; it enumerates its rows directly and exposes each column
    ''' through a cached field.
    ''' </summary>
    <Serializable()> _
    Public Class eaSiteDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Column fields that the typed row properties read through; InitClass creates them and
        ''' InitVars re-reads them by name after cloning or deserialization.
        ''' </summary>
        Private columnSiteID As DataColumn
        Private columnSiteName As DataColumn
        Private columnSiteDescription As DataColumn
        Private columnSiteNotes As DataColumn
        Private columnSiteIsActive As DataColumn

        ''' <summary>
        ''' Names the table before InitClass so its columns and metadata are added to a table
        ''' already called eaSite.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            MyBase.TableName = "eaSite"
            BeginInit()
            InitClass()
            EndInit()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings from an untyped table and leaves the columns to the
        ''' caller's later Merge. Case sensitivity, locale and namespace are copied only when they
        ''' differ from the source's dataset; otherwise this table keeps following its own dataset's
        ''' values. For example, a table whose CaseSensitive is False inside a dataset whose value
        ''' is also False leaves CaseSensitive unset here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                MyBase.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                MyBase.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                MyBase.Namespace = table.Namespace
            End If
            MyBase.Prefix = table.Prefix
            MyBase.MinimumCapacity = table.MinimumCapacity
            MyBase.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Rebuilds the table from serialized data; the columns already exist, so InitVars only
        ''' re-binds the column fields.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            InitVars()
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the index; an index outside 0 to Count - 1 fails in the underlying row
        ''' collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaSiteRow
            Get
                Return CType(Me.Rows(index), eaSiteRow)
            End Get
        End Property

        Public ReadOnly Property SiteIDColumn() As DataColumn
            Get
                Return Me.columnSiteID
            End Get
        End Property

        Public ReadOnly Property SiteNameColumn() As DataColumn
            Get
                Return Me.columnSiteName
            End Get
        End Property

        Public ReadOnly Property SiteDescriptionColumn() As DataColumn
            Get
                Return Me.columnSiteDescription
            End Get
        End Property

        Public ReadOnly Property SiteNotesColumn() As DataColumn
            Get
                Return Me.columnSiteNotes
            End Get
        End Property

        Public ReadOnly Property SiteIsActiveColumn() As DataColumn
            Get
                Return Me.columnSiteIsActive
            End Get
        End Property

        Public Event eaSiteRowChanged As eaSiteRowChangeEventHandler

        Public Event eaSiteRowChanging As eaSiteRowChangeEventHandler

        Public Event eaSiteRowDeleted As eaSiteRowChangeEventHandler

        Public Event eaSiteRowDeleting As eaSiteRowChangeEventHandler

        ''' <summary>
        ''' Enumerates the underlying Rows collection, including rows marked as deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base clone copies the structure; InitVars points the clone's column fields at the
        ''' clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaSiteDataTable = CType(MyBase.Clone, eaSiteDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Creates a row, fills every column except SiteID and adds it. SiteID comes from
        ''' auto-increment when the row is created: with seed -1 and step -1, the first new row gets
        ''' -1 and the next -2. A string longer than the column's MaxLength (50 for name and
        ''' description, 250 for notes) is rejected on assignment.
        ''' </summary>
        Public Overloads Function AddeaSiteRow(ByVal siteName As String, ByVal siteDescription As String, ByVal siteNotes As String, ByVal siteIsActive As Boolean) As eaSiteRow
            Dim rowByeaSiteRow As eaSiteRow = CType(Me.NewRow, eaSiteRow)
            rowByeaSiteRow("SiteName") = siteName
            rowByeaSiteRow("SiteDescription") = siteDescription
            rowByeaSiteRow("SiteNotes") = siteNotes
            rowByeaSiteRow("SiteIsActive") = siteIsActive
            Me.Rows.Add(rowByeaSiteRow)
            Return rowByeaSiteRow
        End Function

        ''' <summary>
        ''' Adds a row made earlier with NeweaSiteRow; the non-null rules on all columns are checked
        ''' at this point.
        ''' </summary>
        Public Overloads Sub AddeaSiteRow(ByVal row As eaSiteRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Looks the key up through the primary key on SiteID; it returns Nothing when no row has
        ''' that key.
        ''' </summary>
        Public Function FindBySiteID(ByVal siteID As Long) As eaSiteRow
            Return CType(Me.Rows.Find(New Object() {siteID}), eaSiteRow)
        End Function

        ''' <summary>
        ''' Returns a detached row that only enters the table once it is passed to AddeaSiteRow.
        ''' </summary>
        Public Function NeweaSiteRow() As eaSiteRow
            Return CType(Me.NewRow, eaSiteRow)
        End Function

        ''' <summary>
        ''' The base row factory calls this, so every row created by this table is an eaSiteRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaSiteRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaSiteRow)
        End Function

        Public Sub RemoveeaSiteRow(ByVal row As eaSiteRow)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Looks the columns up by name; a column that is absent leaves its field Nothing, and row
        ''' properties using it would then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSiteID = MyBase.Columns("SiteID")
            Me.columnSiteName = MyBase.Columns("SiteName")
            Me.columnSiteDescription = MyBase.Columns("SiteDescription")
            Me.columnSiteNotes = MyBase.Columns("SiteNotes")
            Me.columnSiteIsActive = MyBase.Columns("SiteIsActive")
        End Sub

        ''' <summary>
        ''' Defines the five columns, the primary key and the metadata properties. Every column has
        ''' AllowDBNull False, and the string and boolean columns default to DBNull, so a new row
        ''' must have each of them set before it is added, or the add fails with a null error.
        ''' </summary>
        Public Sub InitClass()
            Me.columnSiteID = New DataColumn("SiteID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnSiteID.AllowDBNull = False
            Me.columnSiteID.Caption = "Site ID"
            Me.columnSiteID.Unique = True
            ' A negative seed and step keep locally created keys below zero: -1, -2, -3 and so on,
            ' one per new row.
            Me.columnSiteID.AutoIncrement = True
            Me.columnSiteID.AutoIncrementSeed = -1
            Me.columnSiteID.AutoIncrementStep = -1
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnSiteID.ExtendedProperties.Add("IsKey", "true")
            Me.columnSiteID.ExtendedProperties.Add("ReadOnly", "false")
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
            ' Columns are added in a fixed order; the table exposes no positional access, and all
            ' lookups go through names or the cached fields.
            MyBase.Columns.Add(Me.columnSiteID)
            Me.columnSiteName = New DataColumn("SiteName", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnSiteName.AllowDBNull = False
            Me.columnSiteName.Caption = "Name"
            Me.columnSiteName.MaxLength = 50
            Me.columnSiteName.DefaultValue = System.Convert.DBNull
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteName.ExtendedProperties.Add("IsKey", "false")
            Me.columnSiteName.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnSiteName.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnSiteName.ExtendedProperties.Add("Description", "Name")
            Me.columnSiteName.ExtendedProperties.Add("Length", "50")
            Me.columnSiteName.ExtendedProperties.Add("Decimals", "0")
            Me.columnSiteName.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnSiteName.ExtendedProperties.Add("IsInReader", "true")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnSiteName.ExtendedProperties.Add("Deklarit.InternalName", "SiteName")
            MyBase.Columns.Add(Me.columnSiteName)
            Me.columnSiteDescription = New DataColumn("SiteDescription", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnSiteDescription.AllowDBNull = False
            Me.columnSiteDescription.Caption = "Site Description"
            Me.columnSiteDescription.MaxLength = 50
            Me.columnSiteDescription.DefaultValue = System.Convert.DBNull
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnSiteDescription.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnSiteDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnSiteDescription.ExtendedProperties.Add("Description", "Site Description")
            Me.columnSiteDescription.ExtendedProperties.Add("Length", "50")
            Me.columnSiteDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnSiteDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnSiteDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnSiteDescription.ExtendedProperties.Add("Deklarit.InternalName", "SiteDescription")
            MyBase.Columns.Add(Me.columnSiteDescription)
            Me.columnSiteNotes = New DataColumn("SiteNotes", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnSiteNotes.AllowDBNull = False
            Me.columnSiteNotes.Caption = "Site Notes"
            Me.columnSiteNotes.MaxLength = 250
            Me.columnSiteNotes.DefaultValue = System.Convert.DBNull
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteNotes.ExtendedProperties.Add("IsKey", "false")
            Me.columnSiteNotes.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnSiteNotes.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnSiteNotes.ExtendedProperties.Add("Description", "Site Notes")
            Me.columnSiteNotes.ExtendedProperties.Add("Length", "250")
            Me.columnSiteNotes.ExtendedProperties.Add("Decimals", "0")
            Me.columnSiteNotes.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnSiteNotes.ExtendedProperties.Add("IsInReader", "true")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnSiteNotes.ExtendedProperties.Add("Deklarit.InternalName", "SiteNotes")
            MyBase.Columns.Add(Me.columnSiteNotes)
            Me.columnSiteIsActive = New DataColumn("SiteIsActive", GetType(System.Boolean), "", System.Data.MappingType.Element)
            Me.columnSiteIsActive.AllowDBNull = False
            Me.columnSiteIsActive.Caption = "is Active"
            Me.columnSiteIsActive.DefaultValue = System.Convert.DBNull
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnSiteIsActive.ExtendedProperties.Add("IsKey", "false")
            Me.columnSiteIsActive.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnSiteIsActive.ExtendedProperties.Add("DeklaritType", "boolean")
            Me.columnSiteIsActive.ExtendedProperties.Add("Description", "is Active")
            Me.columnSiteIsActive.ExtendedProperties.Add("Length", "1")
            Me.columnSiteIsActive.ExtendedProperties.Add("Decimals", "0")
            Me.columnSiteIsActive.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnSiteIsActive.ExtendedProperties.Add("IsInReader", "true")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnSiteIsActive.ExtendedProperties.Add("Deklarit.InternalName", "SiteIsActive")
            MyBase.Columns.Add(Me.columnSiteIsActive)
            ' Setting the primary key is what enables Rows.Find in FindBySiteID.
            Me.PrimaryKey = New DataColumn() {Me.columnSiteID}
            ' Table-level metadata kept as extended properties; the insert, update and delete
            ' flags are plain strings that nothing in this class checks.
            MyBase.ExtendedProperties.Add("ParentLvl", "")
            MyBase.ExtendedProperties.Add("LevelName", "eaSite")
            MyBase.ExtendedProperties.Add("Description", "eaSite")
            MyBase.ExtendedProperties.Add("msprop:AllowInsert", "true")
            MyBase.ExtendedProperties.Add("msprop:AllowUpdate", "true")
            MyBase.ExtendedProperties.Add("msprop:AllowDelete", "true")
            MyBase.ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            MyBase.ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")
        End Sub

        ''' <summary>
        ''' Runs the base handling first and then raises the typed event only when a handler is
        ''' attached, so no event-argument object is built otherwise. The same pattern is used for
        ''' the changing, deleted and deleting notifications below.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.eaSiteRowChangedEvent) Is Nothing) Then
                RaiseEvent eaSiteRowChanged(Me, New eaSiteRowChangeEvent(CType(e.Row, eaSiteRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the change commits; an exception thrown by a handler of the typed event
        ''' propagates through the base change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.eaSiteRowChangingEvent) Is Nothing) Then
                RaiseEvent eaSiteRowChanging(Me, New eaSiteRowChangeEvent(CType(e.Row, eaSiteRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' The row is passed even though it has been deleted, so handlers should check its state
        ''' before reading current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.eaSiteRowDeletedEvent) Is Nothing) Then
                RaiseEvent eaSiteRowDeleted(Me, New eaSiteRowChangeEvent(CType(e.Row, eaSiteRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.eaSiteRowDeletingEvent) Is Nothing) Then
                RaiseEvent eaSiteRowDeleting(Me, New eaSiteRowChangeEvent(CType(e.Row, eaSiteRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Describes the table for XML schema consumers: it adds the dataset schema to the set and
        ''' returns a type with any number of optional elements from the XML Schema namespace
        ''' followed by one required diffgram element, both processed laxly.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As New XmlSchemaComplexType
            Dim sequence As New XmlSchemaSequence
            Dim ds As New eaSiteDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As New XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the schema object model's value for an unbounded maximum.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As New XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes record the dataset namespace and the typed table name so a reader
            ' can match the content to this table type.
            Dim attribute1 As New XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As New XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaSiteDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    ''' <summary>
    ''' Typed row that reads and writes each column through the table's cached column fields.
    ''' </summary>
    Public Class eaSiteRow
        Inherits DataRow
        ''' <summary>
        ''' Cached owning table, taken from the builder's table at creation, so the column fields
        ''' are reachable without repeated casts.
        ''' </summary>
        Private tableeaSite As eaSiteDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            tableeaSite = CType(Me.Table, eaSiteDataTable)
        End Sub

        ''' <summary>
        ''' Unlike the other getters this one has no DBNull guard; a DBNull value fails with the
        ''' plain cast error.
        ''' </summary>
        Public Property SiteID() As Long
            Get
                Return CType(Me(Me.tableeaSite.SiteIDColumn), Long)
            End Get
            Set(ByVal Value As Long)
                Me(Me.tableeaSite.SiteIDColumn) = Value
            End Set
        End Property

        Public Function IsSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableeaSite.SiteIDColumn)
        End Function

        ''' <summary>
        ''' A DBNull value makes the cast throw InvalidCastException, which is wrapped in a
        ''' StrongTypingException that names the column; callers should check IsSiteNameNull first.
        ''' The same guard is used for the other string and boolean getters.
        ''' </summary>
        Public Property SiteName() As String
            Get
                Try
                    Return CType(Me(Me.tableeaSite.SiteNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value SiteName because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaSite.SiteNameColumn) = Value
            End Set
        End Property

        Public Function IsSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableeaSite.SiteNameColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull to the column; the getter then throws until a value is assigned again.
        ''' </summary>
        Public Sub SetSiteNameNull()
            Me(Me.tableeaSite.SiteNameColumn) = System.Convert.DBNull
        End Sub

        Public Property SiteDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableeaSite.SiteDescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value SiteDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaSite.SiteDescriptionColumn) = Value
            End Set
        End Property

        Public Function IsSiteDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaSite.SiteDescriptionColumn)
        End Function

        Public Sub SetSiteDescriptionNull()
            Me(Me.tableeaSite.SiteDescriptionColumn) = System.Convert.DBNull
        End Sub

        Public Property SiteNotes() As String
            Get
                Try
                    Return CType(Me(Me.tableeaSite.SiteNotesColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value SiteNotes because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableeaSite.SiteNotesColumn) = Value
            End Set
        End Property

        Public Function IsSiteNotesNull() As Boolean
            Return Me.IsNull(Me.tableeaSite.SiteNotesColumn)
        End Function

        Public Sub SetSiteNotesNull()
            Me(Me.tableeaSite.SiteNotesColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Boolean getter with the same DBNull guard; an unset active flag reads as an exception,
        ''' not as False.
        ''' </summary>
        Public Property SiteIsActive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableeaSite.SiteIsActiveColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value SiteIsActive because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableeaSite.SiteIsActiveColumn) = Value
            End Set
        End Property

        Public Function IsSiteIsActiveNull() As Boolean
            Return Me.IsNull(Me.tableeaSite.SiteIsActiveColumn)
        End Function

        ''' <summary>
        ''' Clears the active flag to DBNull; IsSiteIsActiveNull then returns True.
        ''' </summary>
        Public Sub SetSiteIsActiveNull()
            Me(Me.tableeaSite.SiteIsActiveColumn) = System.Convert.DBNull
        End Sub
    End Class

End Class
