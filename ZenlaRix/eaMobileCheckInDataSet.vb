' Holds mobile check-in records in a strongly typed ADO.NET DataSet with one table, where each row
' has an auto-numbered Long key, a required asset number string of up to 50 characters and an
' optional scan date. The outer data set creates the table in InitClassBase, and the table builds
' its three columns in its own InitClass. Typed rows read and write cells through the column
' references the table caches. Whenever the table object may have been swapped (after Clone, an
' XML read, deserialization or a removal from Tables), InitVars must run again to refresh the
' cached table and column fields, or the accessors would point at stale DataColumn objects. Row
' notifications from the base DataTable are raised again as typed events that carry the typed row.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema


''' <summary>
''' Marked serializable so the data set can round-trip through the SerializationInfo constructor
''' further down, which handles both the binary and the XML form.
''' </summary>
<Serializable()> _
    Public Class eaMobileCheckInDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached pointer to the single typed table. InitClassBase sets it and InitVars refreshes it;
    ''' it becomes Nothing if the current Tables collection holds no table named eaMobileCheckIn.
    ''' </summary>
    Private tableeaMobileCheckIn As eaMobileCheckInDataTable

    ''' <summary>
    ''' Starts as IncludeSchema, so serialized output carries the schema by default unless a caller
    ''' changes the property.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Content visibility lets the designer persist the table through this property, while the
    ''' shadowed Tables and Relations below are hidden from it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaMobileCheckIn() As eaMobileCheckInDataTable
        Get
            Return Me.tableeaMobileCheckIn
        End Get
    End Property

    ''' <summary>
    ''' BeginInit and EndInit bracket the schema setup. The collection handlers are attached only
    ''' after InitClass has added the table, and SchemaChanged reacts only to removals.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.BeginInit()
        Me.InitClass()

        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The value lives in _schemaSerializationMode, so whatever is set is returned unchanged by the
    ''' getter.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return _schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            _schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to attach the Hidden designer attribute; the base collection is returned as
    ''' is.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue(True) marks True as the property-grid default; reads and writes pass straight
    ''' to the base property.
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
    ''' Rebuilds only the base schema (name, namespace and an empty typed table), without the
    ''' extended properties that InitClass adds.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base clone copies the schema, but the copy's tableeaMobileCheckIn field would not refer
    ''' to its own table. InitVars rebinds the table and column fields on the copy.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As eaMobileCheckInDataSet = CType(MyBase.Clone, eaMobileCheckInDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps the designer from writing the
    ''' collections, so the table is persisted only through the eaMobileCheckIn property.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Follows the ShouldSerialize plus property-name convention for the eaMobileCheckIn property.
    ''' </summary>
    Private Function ShouldSerializeeaMobileCheckIn() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' When the XML carries a schema, it is first read into a plain DataSet, and this instance is
    ''' rebuilt from that: Reset, a typed table shell, data-set settings, then a Merge. Without an
    ''' inline schema the XML is read straight into this instance, whose schema already exists. Both
    ''' paths end with InitVars, because the table and columns may be new objects.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties this instance so the typed table added next is not a duplicate of the
            ' one made by the constructor.
            Me.Reset()
            Dim ds As New DataSet
            ds.ReadXml(reader)
            ' The copy constructor takes only the table name and table-level settings, not columns
            ' or rows. The Merge below supplies both.
            If (Not (ds.Tables("eaMobileCheckIn")) Is Nothing) Then MyBase.Tables.Add(New eaMobileCheckInDataTable(ds.Tables("eaMobileCheckIn")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False lets incoming values win, and MissingSchemaAction.Add is what
            ' gives the empty typed table its columns before InitVars binds them.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Extended properties are emptied first, so afterwards the instance holds only what
            ' this read supplies.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' The schema is written into a memory stream and parsed back as an XmlSchema. Position is
    ''' reset to 0 because the writer leaves the stream at its end, and the reader would otherwise
    ''' see no content.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Looks the table up by the fixed name eaMobileCheckIn; the field becomes Nothing if no such
    ''' table exists. With initTable False, the column fields inside the table are left alone (the
    ''' binary deserialization path relies on this).
    ''' </summary>
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableeaMobileCheckIn = CType(MyBase.Tables("eaMobileCheckIn"), eaMobileCheckInDataTable)
        If initTable Then
            If (Not (Me.tableeaMobileCheckIn) Is Nothing) Then Me.tableeaMobileCheckIn.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Only removals trigger a refresh, so after the table is removed the cached field no longer
    ''' refers to a detached table.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then Me.InitVars()
    End Sub

    ''' <summary>
    ''' Builds a throwaway instance only to obtain its schema, adds that schema to xs, and returns a
    ''' complex type whose single xs:any particle accepts elements from this data set's namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        Dim ds As eaMobileCheckInDataSet = New eaMobileCheckInDataSet
        Dim type As XmlSchemaComplexType = New XmlSchemaComplexType
        Dim sequence As XmlSchemaSequence = New XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As XmlSchemaAny = New XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    ''' <summary>
    ''' The base is called with constructSchema False, so the schema is built here. In the binary
    ''' case the base has already restored the tables, and the table's own deserialization
    ''' constructor has bound its columns, so only the table field needs rebinding.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returning early skips the XML schema handling below, which the binary form does not
            ' need.
            Return
        End If
        ' In the XML form the schema arrives as a string under the key XmlSchema. With
        ' IncludeSchema it is rebuilt the same way ReadXmlSerializable does it; otherwise it is
        ' read directly into this instance.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaMobileCheckIn")) Is Nothing) Then MyBase.Tables.Add(New eaMobileCheckInDataTable(ds.Tables("eaMobileCheckIn")))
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
        ' Row data is loaded only after the schema exists, because GetSerializationData fills the
        ' tables that the steps above created.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so building the schema during deserialization never reaches
        ' SchemaChanged.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Adds descriptive metadata as plain strings on top of the base schema. ExtendedProperties.Add
    ''' throws on a duplicate key, so InitClass can run only once per instance.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()
        Me.ExtendedProperties.Add("DataAdapterName", "eaMobileCheckInDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2130")
        Me.ExtendedProperties.Add("DataSetName", "eaMobileCheckInDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IeaMobileCheckInDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "eaMobileCheckIn")
        Me.ExtendedProperties.Add("ObjectDescription", "eaMobileCheckIn")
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
    ''' Shared by the public constructor and InitializeDerivedDataSet. Tables.Add throws if a table
    ''' with this name already exists in the same namespace, so it must run on an empty data set.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "eaMobileCheckInDataSet"
        Me.Namespace = "http://www.tempuri.org/eaMobileCheckIn"
        Me.tableeaMobileCheckIn = New eaMobileCheckInDataTable()
        MyBase.Tables.Add(Me.tableeaMobileCheckIn)
    End Sub

    ''' <summary>
    ''' Typed table; it implements IEnumerable so that For Each walks its rows directly.
    ''' </summary>
    <Serializable()> _
    Public Class eaMobileCheckInDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column references, set by InitClass on a fresh table or by InitVars after a
        ''' clone, a deserialization or a merge.
        ''' </summary>
        Private columnMobileCheckInID As DataColumn
        Private columnMobileCheckInAssetNo As DataColumn
        Private columnMobileCheckInScannedDate As DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "eaMobileCheckIn"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies only the name and table-level settings, so the column fields stay Nothing until
        ''' columns are merged in and InitVars runs. CaseSensitive, Locale and Namespace are copied
        ''' only where the source table differs from its own data set; otherwise the values come
        ''' from the data set this table joins. The source table must belong to a DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Browsable(False) hides the row count from the property grid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count minus 1 throws from the underlying Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaMobileCheckInRow
            Get
                Return CType(Me.Rows(index), eaMobileCheckInRow)
            End Get
        End Property
        Public Event eaMobileCheckInRowChanged As eaMobileCheckInRowChangeEventHandler

        Public Event eaMobileCheckInRowChanging As eaMobileCheckInRowChangeEventHandler

        Public Event eaMobileCheckInRowDeleted As eaMobileCheckInRowChangeEventHandler

        Public Event eaMobileCheckInRowDeleting As eaMobileCheckInRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows as is, so rows marked Deleted but not yet accepted are included, and
        ''' reading their current values throws.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The cached column fields of the copy must be rebound, for the same reason as the data
        ''' set's Clone.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaMobileCheckInDataTable = CType(MyBase.Clone, eaMobileCheckInDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row should come from NeweaMobileCheckInRow on this table; a row that already belongs
        ''' to a table is rejected by Rows.Add.
        ''' </summary>
        Public Sub AddeaMobileCheckInRow(ByVal row As eaMobileCheckInRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which is why this cast succeeds. The row stays
        ''' detached until it is added.
        ''' </summary>
        Public Function NeweaMobileCheckInRow() As eaMobileCheckInRow
            Return CType(Me.NewRow, eaMobileCheckInRow)
        End Function

        ''' <summary>
        ''' Every row this table creates is an eaMobileCheckInRow, and all the typed casts in this
        ''' file depend on that.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaMobileCheckInRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it builds row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaMobileCheckInRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so no pending
        ''' delete is left for a later update.
        ''' </summary>
        Public Sub RemoveeaMobileCheckInRow(ByVal row As eaMobileCheckInRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adds the data set schema to xs and describes the table's XML content as any number of
        ''' XML Schema elements followed by one required element in the DiffGram namespace, both
        ''' processed laxly. Fixed attributes record the data set namespace and the table type name.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence
            Dim ds As eaMobileCheckInDataSet = New eaMobileCheckInDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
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
            attribute2.FixedValue = "eaMobileCheckInDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' The base restores the columns from the stream, and InitVars then rebinds the cached
        ''' fields to them.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property MobileCheckInIDColumn() As DataColumn
            Get
                Return Me.columnMobileCheckInID
            End Get
        End Property
        Public ReadOnly Property MobileCheckInAssetNoColumn() As DataColumn
            Get
                Return Me.columnMobileCheckInAssetNo
            End Get
        End Property
        Public ReadOnly Property MobileCheckInScannedDateColumn() As DataColumn
            Get
                Return Me.columnMobileCheckInScannedDate
            End Get
        End Property
        ''' <summary>
        ''' The ID is not supplied; auto-increment fills it. With seed -1 and step -1, the first row
        ''' added gets -1, the next -2, and so on. An asset number longer than 50 characters is
        ''' rejected by the column's MaxLength.
        ''' </summary>
        Public Function AddeaMobileCheckInRow(ByVal mobileCheckInAssetNo As String, ByVal mobileCheckInScannedDate As Date) As eaMobileCheckInRow
            Dim roweaMobileCheckInRow As eaMobileCheckInRow = CType(Me.NewRow, eaMobileCheckInRow)
            roweaMobileCheckInRow("MobileCheckInAssetNo") = mobileCheckInAssetNo
            roweaMobileCheckInRow("MobileCheckInScannedDate") = mobileCheckInScannedDate
            Me.Rows.Add(roweaMobileCheckInRow)
            Return roweaMobileCheckInRow
        End Function

        ''' <summary>
        ''' The key has one column, so a one-element array is passed. The result is Nothing when no
        ''' row has that ID.
        ''' </summary>
        Public Function FindByMobileCheckInID(ByVal mobileCheckInID As Long) As eaMobileCheckInRow
            Return CType(Me.Rows.Find(New Object() {mobileCheckInID}), eaMobileCheckInRow)
        End Function

        ''' <summary>
        ''' Binds by column name; a missing column leaves its field Nothing, and later row accessors
        ''' fail on it.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMobileCheckInID = MyBase.Columns("MobileCheckInID")
            Me.columnMobileCheckInAssetNo = MyBase.Columns("MobileCheckInAssetNo")
            Me.columnMobileCheckInScannedDate = MyBase.Columns("MobileCheckInScannedDate")
        End Sub

        ''' <summary>
        ''' Creates the columns in order (ID, asset number, scan date) and sets the primary key only
        ''' after all three are in Columns.
        ''' </summary>
        Public Sub InitClass()
            ' The Long key is unique, non-null and auto-incremented downward from -1.
            Me.columnMobileCheckInID = New DataColumn("MobileCheckInID", GetType(Long), "", MappingType.Element)
            Me.columnMobileCheckInID.AllowDBNull = False
            Me.columnMobileCheckInID.Caption = "Mobile Check In ID"
            Me.columnMobileCheckInID.Unique = True
            Me.columnMobileCheckInID.AutoIncrement = True
            Me.columnMobileCheckInID.AutoIncrementSeed = -1
            Me.columnMobileCheckInID.AutoIncrementStep = -1
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnMobileCheckInID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("IsKey", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileCheckInID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Description", "Mobile Check In ID")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Length", "12")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Decimals", "0")
            Me.columnMobileCheckInID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnMobileCheckInID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileCheckInID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileCheckInID.ExtendedProperties.Add("Deklarit.InternalName", "MobileCheckInID")
            MyBase.Columns.Add(Me.columnMobileCheckInID)
            ' The asset number is required and limited to 50 characters. Because its default is
            ' DBNull, a row added without setting it fails the AllowDBNull False check.
            Me.columnMobileCheckInAssetNo = New DataColumn("MobileCheckInAssetNo", GetType(System.String), "", MappingType.Element)
            Me.columnMobileCheckInAssetNo.AllowDBNull = False
            Me.columnMobileCheckInAssetNo.Caption = "Mobile Check In Asset No"
            Me.columnMobileCheckInAssetNo.MaxLength = 50
            Me.columnMobileCheckInAssetNo.DefaultValue = DBNull.Value
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("IsKey", "false")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Description", "Mobile Check In Asset No")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Length", "50")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Decimals", "0")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileCheckInAssetNo.ExtendedProperties.Add("Deklarit.InternalName", "MobileCheckInAssetNo")
            MyBase.Columns.Add(Me.columnMobileCheckInAssetNo)
            ' The scan date is the only nullable column; rows may keep it as DBNull.
            Me.columnMobileCheckInScannedDate = New DataColumn("MobileCheckInScannedDate", GetType(System.DateTime), "", MappingType.Element)
            Me.columnMobileCheckInScannedDate.AllowDBNull = True
            Me.columnMobileCheckInScannedDate.Caption = "Mobile Check In Scanned Date"
            ' The scan date has no usable default and may be left empty: the form offers no field
            ' for it and no code fills it.
            Me.columnMobileCheckInScannedDate.DefaultValue = DBNull.Value
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("IsKey", "false")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("DeklaritType", "dtime")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Description", "Mobile Check In Scanned Date")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Length", "7")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Decimals", "5")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileCheckInScannedDate.ExtendedProperties.Add("Deklarit.InternalName", "MobileCheckInScannedDate")
            MyBase.Columns.Add(Me.columnMobileCheckInScannedDate)
            ' The primary key on the ID is what makes FindByMobileCheckInID work.
            Me.PrimaryKey = New DataColumn() {Me.columnMobileCheckInID}
            ' Table-level metadata, stored as plain strings.
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "eaMobileCheckIn")
            Me.ExtendedProperties.Add("Description", "eaMobileCheckIn")
            Me.ExtendedProperties.Add("msprop:AllowInsert", "true")
            Me.ExtendedProperties.Add("msprop:AllowUpdate", "true")
            Me.ExtendedProperties.Add("msprop:AllowDelete", "true")
            Me.ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            Me.ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")

        End Sub

        ''' <summary>
        ''' The base event fires first, then the typed event with the same row and action. The cast
        ''' holds because NewRowFromBuilder makes only typed rows.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaMobileCheckInRowChanged(Me, New eaMobileCheckInRowChangeEvent(CType(e.Row, eaMobileCheckInRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the change is committed, after the base RowChanging listeners; an exception
        ''' from a handler propagates to the code making the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaMobileCheckInRowChanging(Me, New eaMobileCheckInRowChangeEvent(CType(e.Row, eaMobileCheckInRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after a row is marked Deleted, so handlers cannot read its current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaMobileCheckInRowDeleted(Me, New eaMobileCheckInRowChangeEvent(CType(e.Row, eaMobileCheckInRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before the delete, while the row's values are still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaMobileCheckInRowDeleting(Me, New eaMobileCheckInRowChangeEvent(CType(e.Row, eaMobileCheckInRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' Typed row whose accessors read and write cells through the column fields cached in its
    ''' table.
    ''' </summary>
    Public Class eaMobileCheckInRow
        Inherits DataRow

        Private tableeaMobileCheckIn As eaMobileCheckInDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The table is captured once, at construction, by the row builder path, so the
            ' accessors never look it up again.
            Me.tableeaMobileCheckIn = CType(Me.Table, eaMobileCheckInDataTable)
        End Sub

        ''' <summary>
        ''' No DBNull handling is needed in the common case, since auto-increment fills the key on
        ''' new rows; a DBNull cast would still surface as a plain InvalidCastException.
        ''' </summary>
        Public Property MobileCheckInID() As Long
            Get
                Return CType(Me(Me.tableeaMobileCheckIn.MobileCheckInIDColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaMobileCheckIn.MobileCheckInIDColumn) = value
            End Set
        End Property

        Public Function IsMobileCheckInIDNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileCheckIn.MobileCheckInIDColumn)
        End Function


        ''' <summary>
        ''' A DBNull cell makes the String cast fail, and that is rethrown as StrongTypingException.
        ''' Check IsMobileCheckInAssetNoNull before reading.
        ''' </summary>
        Public Property MobileCheckInAssetNo() As String
            Get
                Try
                    Return CType(Me(Me.tableeaMobileCheckIn.MobileCheckInAssetNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value MobileCheckInAssetNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaMobileCheckIn.MobileCheckInAssetNoColumn) = value
            End Set
        End Property

        Public Function IsMobileCheckInAssetNoNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileCheckIn.MobileCheckInAssetNoColumn)
        End Function

        ''' <summary>
        ''' The column has AllowDBNull False, so the table's constraint checks reject this null.
        ''' </summary>
        Public Sub SetMobileCheckInAssetNoNull()
            Me(Me.tableeaMobileCheckIn.MobileCheckInAssetNoColumn) = System.Convert.DBNull
        End Sub


        ''' <summary>
        ''' A DBNull cell fails the Date cast and surfaces as StrongTypingException, which happens
        ''' for any row whose scan date was never set.
        ''' </summary>
        Public Property MobileCheckInScannedDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableeaMobileCheckIn.MobileCheckInScannedDateColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value MobileCheckInScannedDate because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableeaMobileCheckIn.MobileCheckInScannedDateColumn) = value
            End Set
        End Property

        Public Function IsMobileCheckInScannedDateNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileCheckIn.MobileCheckInScannedDateColumn)
        End Function

        ''' <summary>
        ''' Allowed, because this column accepts nulls; the getter then throws until a new date is
        ''' assigned.
        ''' </summary>
        Public Sub SetMobileCheckInScannedDateNull()
            Me(Me.tableeaMobileCheckIn.MobileCheckInScannedDateColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Immutable event data that pairs the typed row with the DataRowAction from the base
    ''' notification.
    ''' </summary>
    Public Class eaMobileCheckInRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaMobileCheckInRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaMobileCheckInRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaMobileCheckInRow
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
    ''' Signature shared by the four typed row events of eaMobileCheckInDataTable.
    ''' </summary>
    Public Delegate Sub eaMobileCheckInRowChangeEventHandler(ByVal sender As Object, ByVal e As eaMobileCheckInRowChangeEvent)

End Class
