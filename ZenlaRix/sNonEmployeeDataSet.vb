' Defines a strongly typed DataSet holding one table, xContacts, with two string columns and two
' Int64 columns, plus nested typed row, event-argument and delegate types. The set builds its
' table in InitClassBase and caches it in tablexContacts. It re-binds that cache through InitVars
' whenever the table is rebuilt by cloning, XML reading, deserialization or removal from Tables.
' The table likewise caches its DataColumn objects, either creating them in InitClass or looking
' them up again by name in its own InitVars, and every typed row reads and writes through those
' cached columns. Standard ADO.NET row notifications are raised again as typed events that carry
' an xContactsRow.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema


''' <summary>
''' Serializable so that the protected (SerializationInfo, StreamingContext) constructor further
''' down can rebuild the set from a binary or schema-bearing stream.
''' </summary>
<Serializable()> _
Public Class sNonEmployeeDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached typed table. It must agree with Tables("xContacts"), which is why every path that
    ''' rebuilds the tables ends by calling InitVars.
    ''' </summary>
    Private tablexContacts As xContactsDataTable

    ''' <summary>
    ''' Backing value for the overridden SchemaSerializationMode. It starts as IncludeSchema, so by
    ''' default the schema is written together with the data.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Returns the cached field without a lookup. Content visibility makes designers persist the
    ''' table's contents rather than the reference. After xContacts is removed from Tables,
    ''' SchemaChanged runs InitVars and this returns Nothing.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property xContacts() As xContactsDataTable
        Get
            Return Me.tablexContacts
        End Get
    End Property

    ''' <summary>
    ''' BeginInit and EndInit bracket the setup so the schema is applied as one batch. The change
    ''' handlers are attached only after InitClass has already added the table.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        BeginInit()
        InitClass()
        ' One handler serves both collections. Any table or relation removal re-binds the cached
        ' table field.
        Dim schemaChangedHandler As New CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
        EndInit()
    End Sub

    ''' <summary>
    ''' Overridden so the typed set stores its own mode in _schemaSerializationMode instead of the
    ''' base value.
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
    ''' Shadowed only to add Hidden visibility, so designers do not write the collection. It still
    ''' returns the base collection, and the table is exposed through xContacts instead.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Hidden for the same reason as Tables. The set defines no relations of its own.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue(True) tells designers that True is the default, so the value is persisted only
    ''' when it has been changed.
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
    ''' Rebuilds only the name, namespace and table through InitClassBase. The descriptive extended
    ''' properties that InitClass adds are not recreated on this path.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        BeginInit()
        InitClassBase()
        EndInit()
    End Sub

    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this type. InitVars then points the
    ''' copy's cached table and columns at the copy's own Tables collection.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As sNonEmployeeDataSet = CType(MyBase.Clone(), sNonEmployeeDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False stops designer code serializers from writing the tables, because the
    ''' constructor recreates them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns False for the same reason as ShouldSerializeTables.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Follows the ShouldSerialize&lt;Property&gt; pattern that designers look up by reflection, so
    ''' the xContacts property is never persisted.
    ''' </summary>
    Private Function ShouldSerializexContacts() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Handles reading through IXmlSerializable, and branches on the mode the reader's content
    ''' declares. With an embedded schema it resets the set, reads everything into an untyped
    ''' DataSet, and wraps that set's xContacts in a typed table using the copy constructor, which
    ''' copies table settings but no columns. It then copies the set-level settings and merges. The
    ''' typed table must be in Tables before Merge, so that Merge fills it instead of adding a plain
    ''' DataTable with the same name.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As DataSet = New DataSet()
            ds.ReadXml(reader)
            ' If the input has no xContacts table, nothing typed is added. Merge still brings in
            ' whatever tables exist, and InitVars then leaves the cached field as Nothing.
            If (Not (ds.Tables("xContacts")) Is Nothing) Then
                Me.Tables.Add(New xContactsDataTable(ds.Tables("xContacts")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False takes the incoming values. MissingSchemaAction.Add creates the
            ' columns the typed table lacks, which here is all four, because the copy constructor
            ' added none.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Schema-excluded branch: the table built by the constructor is reused as is. Only the
            ' extended properties are cleared before the data is read into it.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Writes this set's schema into memory and parses it back as an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim stream As IO.MemoryStream = New IO.MemoryStream()
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' Rewinds the stream. Without this the reader would start at the end and parse nothing.
        stream.Position = 0
        Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Shorthand for InitVars(True), which also re-binds the table's column fields.
    ''' </summary>
    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Looks the table up by name, so a missing table gives Nothing. A table named xContacts that
    ''' is not an xContactsDataTable makes the CType throw InvalidCastException. The binary
    ''' deserialization path passes False because the table's own deserialization constructor has
    ''' already bound its columns.
    ''' </summary>
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tablexContacts = CType(Me.Tables("xContacts"), xContactsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablexContacts) Is Nothing) Then
                Me.tablexContacts.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Remove actions trigger a re-bind; additions leave the cached field untouched.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Adds the full schema of a new throwaway instance to xs on every call. It returns a complex
    ''' type whose sequence is a single wildcard element limited to this set's namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        Dim ds As sNonEmployeeDataSet = New sNonEmployeeDataSet()
        Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
        Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As XmlSchemaAny = New XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    ''' <summary>
    ''' Passes False for ConstructSchema, so the base does not build the schema and this constructor
    ''' does. In the binary case the base has already restored the tables, so only the table field
    ''' is bound, the handlers are attached, and the constructor returns early.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As New CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The info must carry an "XmlSchema" string entry. GetValue throws SerializationException
        ' when the entry is absent.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' Same rebuild sequence as ReadXmlSerializable, except that only the schema is read here;
        ' the rows arrive later through GetSerializationData.
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New IO.StringReader(strSchema)))
            If (Not (ds.Tables("xContacts")) Is Nothing) Then
                Me.Tables.Add(New xContactsDataTable(ds.Tables("xContacts")))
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
            ' Schema-excluded branch: the schema text is read straight into this instance rather
            ' than through an untyped copy.
            Me.ReadXmlSchema(New XmlTextReader(New IO.StringReader(strSchema)))
        End If
        ' Loads the serialized rows. It has to run after the tables exist, or there would be
        ' nothing to load them into.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table added above does not pass through
        ' SchemaChanged.
        Dim schemaChangedHandler As New CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub


    ''' <summary>
    ''' Builds the table and then attaches descriptive string pairs to the set. Nothing in this code
    ''' reads them. ExtendedProperties.Add throws on a duplicate key, so this must run once per
    ''' instance; the public constructor is its only caller.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()
        Me.ExtendedProperties.Add("DataAdapterName", "sNonEmployeeDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2102")
        Me.ExtendedProperties.Add("DataSetName", "sNonEmployeeDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IsNonEmployeeDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "sNonEmployee")
        Me.ExtendedProperties.Add("ObjectDescription", "sNonEmployee")
        Me.ExtendedProperties.Add("ObjectType", "DataProvider")
        Me.ExtendedProperties.Add("ObjectPath", "\DataProviders")
        Me.ExtendedProperties.Add("NameSpace", "ZenlaRix")
        Me.ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        Me.ExtendedProperties.Add("CachePriority", "Medium")
        Me.ExtendedProperties.Add("DefaultBusinessComponent", "xContacts")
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
    ''' Sets the name and the namespace that both GetTypedDataSetSchema and GetTypedTableSchema
    ''' publish. The table is stored in the field before it is added, so the field and the
    ''' collection agree from the start.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "sNonEmployeeDataSet"
        Me.Namespace = "http://www.tempuri.org/sNonEmployee"
        Me.tablexContacts = New xContactsDataTable()
        Me.Tables.Add(Me.tablexContacts)
    End Sub

#Region "Data Tables"
    ''' <summary>
    ''' Typed table whose For Each enumeration yields the rows of Rows. Each of those rows is an
    ''' xContactsRow, because of NewRowFromBuilder.
    ''' </summary>
    <Serializable()> _
    Public Class xContactsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' The four column fields are set by InitClass when the table is built, or by InitVars when
        ''' it is rebound by name. They stay Nothing until one of those runs.
        ''' </summary>
        Private columnContactFirstName As DataColumn

        Private columnContactLastName As DataColumn

        Private columnContactID As DataColumn

        Private columnCompanyID As DataColumn

        ''' <summary>
        ''' TableName is set before InitClass, so the columns are created on a table that already
        ''' carries its final name.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "xContacts"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings only, with no columns or rows. CaseSensitive, Locale and
        ''' Namespace are copied only when they differ from the source's DataSet; for example, two
        ''' "en-US" locales compare equal as strings, so Locale is left to be inherited. The source
        ''' table must belong to a DataSet, or these comparisons throw NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (Not table.CaseSensitive = table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (Not table.Locale.ToString = table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (Not table.Namespace = table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Same value as Rows.Count, which includes rows that are marked Deleted but not yet
        ''' accepted. Browsable(False) hides it from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default indexer. An index outside 0 to Count-1 throws from Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As xContactsRow
            Get
                Return CType(Me.Rows(index), xContactsRow)
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the column schema. InitVars then points the column fields at the
        ''' copy's columns, found by name.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As xContactsDataTable = CType(MyBase.Clone(), xContactsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row must be a detached row of this table, such as one from NewxContactsRow. Rows.Add
        ''' throws if the row already belongs to a table.
        ''' </summary>
        Public Sub AddxContactsRow(ByVal row As xContactsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which is why this cast succeeds. The row stays
        ''' detached until it is added.
        ''' </summary>
        Public Function NewxContactsRow() As xContactsRow
            Return CType(Me.NewRow, xContactsRow)
        End Function

        ''' <summary>
        ''' Ensures every row created for this table is an xContactsRow, which is what the casts in
        ''' Item and the event overrides rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New xContactsRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which type to use when it creates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(xContactsRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted, so no
        ''' pending delete is left behind for this row.
        ''' </summary>
        Public Sub RemovexContactsRow(ByVal row As xContactsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adds the set's schema to xs, then describes the table as zero or more elements from the
        ''' XML Schema namespace followed by one diffgram element, both processed laxly. Two fixed
        ''' attributes record the set's namespace and the table type name. MaxOccurs of
        ''' Decimal.MaxValue is the schema object model's way of saying unbounded.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            Dim ds As sNonEmployeeDataSet = New sNonEmployeeDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "xContactsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' The base restores the columns and rows. InitVars then binds the cached column fields to
        ''' them by name.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns its cached field. The typed row properties depend on these
        ''' fields being bound.
        ''' </summary>
        Public ReadOnly Property ContactFirstNameColumn() As DataColumn
            Get
                Return Me.columnContactFirstName
            End Get
        End Property

        Public ReadOnly Property ContactLastNameColumn() As DataColumn
            Get
                Return Me.columnContactLastName
            End Get
        End Property

        Public ReadOnly Property ContactIDColumn() As DataColumn
            Get
                Return Me.columnContactID
            End Get
        End Property
        Public ReadOnly Property CompanyIDColumn() As DataColumn
            Get
                Return Me.columnCompanyID
            End Get
        End Property
        ''' <summary>
        ''' Each typed event is raised after the matching base handler has run, and carries the row
        ''' cast to xContactsRow.
        ''' </summary>
        Public Event xContactsRowChanged As xContactsRowChangeEventHandler

        Public Event xContactsRowChanging As xContactsRowChangeEventHandler

        Public Event xContactsRowDeleted As xContactsRowChangeEventHandler

        Public Event xContactsRowDeleting As xContactsRowChangeEventHandler

        ''' <summary>
        ''' Values go in by position, so their order must match the column order created in
        ''' InitClass. For example, AddxContactsRow("A", "B", 7, 3) gives ContactID 7 and CompanyID
        ''' 3. A name longer than 50 characters is rejected through MaxLength when the ItemArray is
        ''' set.
        ''' </summary>
        Public Function AddxContactsRow(ByVal contactFirstName As String, ByVal contactLastName As String, ByVal contactID As Long, ByVal companyID As Long) As xContactsRow
            Dim rowxContactsRow As xContactsRow = CType(Me.NewRow, xContactsRow)
            rowxContactsRow.ItemArray = New Object() {contactFirstName, contactLastName, contactID, companyID}
            Me.Rows.Add(rowxContactsRow)
            Return rowxContactsRow
        End Function

        ''' <summary>
        ''' Columns("name") returns Nothing for an absent column without raising an error, so a
        ''' missing column leaves its field as Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnContactFirstName = MyBase.Columns("ContactFirstName")
            Me.columnContactLastName = MyBase.Columns("ContactLastName")
            Me.columnContactID = MyBase.Columns("ContactID")
            Me.columnCompanyID = MyBase.Columns("CompanyID")
        End Sub

        ''' <summary>
        ''' Creates the columns in the order that AddxContactsRow's ItemArray relies on. Each column
        ''' defaults to DBNull, so a new row holds nulls until its values are set. The "ReadOnly"
        ''' and "AllowDBNulls" entries are stored only as strings; the DataColumn ReadOnly and
        ''' AllowDBNull properties are not set here. Being Public, a second call would throw on the
        ''' duplicate column names.
        ''' </summary>
        Public Sub InitClass()
            Me.columnContactFirstName = New DataColumn("ContactFirstName", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnContactFirstName.Caption = "Contact First Name"
            Me.columnContactFirstName.MaxLength = 50
            Me.columnContactFirstName.DefaultValue = System.Convert.DBNull
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnContactFirstName.ExtendedProperties.Add("IsKey", "false")
            Me.columnContactFirstName.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnContactFirstName.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnContactFirstName.ExtendedProperties.Add("Description", "First Name")
            Me.columnContactFirstName.ExtendedProperties.Add("Length", "50")
            Me.columnContactFirstName.ExtendedProperties.Add("Decimals", "0")
            Me.columnContactFirstName.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnContactFirstName.ExtendedProperties.Add("IsInReader", "true")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnContactFirstName.ExtendedProperties.Add("Deklarit.InternalName", "ContactFirstName")
            MyBase.Columns.Add(Me.columnContactFirstName)
            Me.columnContactLastName = New DataColumn("ContactLastName", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnContactLastName.Caption = "Contact Last Name"
            Me.columnContactLastName.MaxLength = 50
            Me.columnContactLastName.DefaultValue = System.Convert.DBNull
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnContactLastName.ExtendedProperties.Add("IsKey", "false")
            Me.columnContactLastName.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnContactLastName.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnContactLastName.ExtendedProperties.Add("Description", "Last Name")
            Me.columnContactLastName.ExtendedProperties.Add("Length", "50")
            Me.columnContactLastName.ExtendedProperties.Add("Decimals", "0")
            Me.columnContactLastName.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnContactLastName.ExtendedProperties.Add("IsInReader", "true")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnContactLastName.ExtendedProperties.Add("Deklarit.InternalName", "ContactLastName")
            MyBase.Columns.Add(Me.columnContactLastName)
            ' ContactID and CompanyID are Int64, so the typed row properties expose them as Long
            ' and MaxLength does not apply.
            Me.columnContactID = New DataColumn("ContactID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnContactID.Caption = "Contact ID"
            Me.columnContactID.DefaultValue = System.Convert.DBNull
            Me.columnContactID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnContactID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnContactID.ExtendedProperties.Add("IsKey", "false")
            Me.columnContactID.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnContactID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnContactID.ExtendedProperties.Add("Description", "Contact ID")
            Me.columnContactID.ExtendedProperties.Add("Length", "12")
            Me.columnContactID.ExtendedProperties.Add("Decimals", "0")
            Me.columnContactID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnContactID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnContactID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnContactID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnContactID.ExtendedProperties.Add("Deklarit.InternalName", "ContactID")
            MyBase.Columns.Add(Me.columnContactID)
            Me.columnCompanyID = New DataColumn("CompanyID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnCompanyID.Caption = "Company ID"
            Me.columnCompanyID.DefaultValue = System.Convert.DBNull
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnCompanyID.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnCompanyID.ExtendedProperties.Add("IsKey", "false")
            Me.columnCompanyID.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnCompanyID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnCompanyID.ExtendedProperties.Add("Description", "Company")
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
            ' Table-level descriptive pairs, kept as plain strings in the same way as the set's
            ' extended properties.
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "sNonEmployee")
            Me.ExtendedProperties.Add("Description", "xContacts")
            Me.ExtendedProperties.Add("HasOrder", "false")
            Me.ExtendedProperties.Add("OrderAttributes", "")
            Me.ExtendedProperties.Add("Deklarit.NumberOfRows", "0")
        End Sub

        ''' <summary>
        ''' The base method runs first, so ordinary RowChanged handlers see the change before the
        ''' typed event fires.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent xContactsRowChanged(Me, New xContactsRowChangeEvent(CType(e.Row, xContactsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is committed. An exception from a handler of either event stops
        ''' the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent xContactsRowChanging(Me, New xContactsRowChangeEvent(CType(e.Row, xContactsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent xContactsRowDeleted(Me, New xContactsRowChangeEvent(CType(e.Row, xContactsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent xContactsRowDeleting(Me, New xContactsRowChangeEvent(CType(e.Row, xContactsRow), e.Action))
        End Sub

    End Class

#End Region


#Region "Data Rows"
    ''' <summary>
    ''' Typed row. Every property goes through the column fields of the table captured at
    ''' construction.
    ''' </summary>
    Public Class xContactsRow
        Inherits DataRow

        Private tablexContacts As xContactsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so Me.Table is available here
            ' and always casts to xContactsDataTable.
            Me.tablexContacts = CType(Me.Table, xContactsDataTable)
        End Sub

        ''' <summary>
        ''' Converting DBNull to String throws InvalidCastException, which is rethrown as
        ''' StrongTypingException. Because of the DBNull default, reading this on a fresh row throws
        ''' unless IsContactFirstNameNull is checked first.
        ''' </summary>
        Public Property ContactFirstName() As String
            Get
                Try
                    Return CType(Me(Me.tablexContacts.ContactFirstNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value ContactFirstName because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablexContacts.ContactFirstNameColumn) = value
            End Set
        End Property

        Public Function IsContactFirstNameNull() As Boolean
            Return Me.IsNull(Me.tablexContacts.ContactFirstNameColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which makes IsContactFirstNameNull return True and makes the getter
        ''' throw.
        ''' </summary>
        Public Sub SetContactFirstNameNull()
            Me(Me.tablexContacts.ContactFirstNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same DBNull handling as ContactFirstName, applied to the last-name column.
        ''' </summary>
        Public Property ContactLastName() As String
            Get
                Try
                    Return CType(Me(Me.tablexContacts.ContactLastNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value ContactLastName because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablexContacts.ContactLastNameColumn) = value
            End Set
        End Property

        Public Function IsContactLastNameNull() As Boolean
            Return Me.IsNull(Me.tablexContacts.ContactLastNameColumn)
        End Function

        Public Sub SetContactLastNameNull()
            Me(Me.tablexContacts.ContactLastNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Converting DBNull to Long throws InvalidCastException just as it does for strings, so
        ''' the same StrongTypingException path applies.
        ''' </summary>
        Public Property ContactID() As Long
            Get
                Try
                    Return CType(Me(Me.tablexContacts.ContactIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value ContactID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablexContacts.ContactIDColumn) = value
            End Set
        End Property

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tablexContacts.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tablexContacts.ContactIDColumn) = System.Convert.DBNull
        End Sub
        ''' <summary>
        ''' Same pattern as ContactID, applied to the CompanyID column.
        ''' </summary>
        Public Property CompanyID() As Long
            Get
                Try
                    Return CType(Me(Me.tablexContacts.CompanyIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value CompanyID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablexContacts.CompanyIDColumn) = value
            End Set
        End Property

        Public Function IsCompanyIDNull() As Boolean
            Return Me.IsNull(Me.tablexContacts.CompanyIDColumn)
        End Function

        Public Sub SetCompanyIDNull()
            Me(Me.tablexContacts.CompanyIDColumn) = System.Convert.DBNull
        End Sub
    End Class

#End Region

#Region "Row Change Events"
    ''' <summary>
    ''' Event arguments that carry the typed row together with the DataRowAction reported by the
    ''' base event.
    ''' </summary>
    Public Class xContactsRowChangeEvent
        Inherits EventArgs

        Private eventRow As xContactsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As xContactsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As xContactsRow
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
    ''' Signature shared by all four typed row events of xContactsDataTable.
    ''' </summary>
    Public Delegate Sub xContactsRowChangeEventHandler(ByVal sender As Object, ByVal e As xContactsRowChangeEvent)

#End Region

End Class
