' Defines a typed ADO.NET data set for depreciation records: one table named "eaDepreciation"
' holding eleven columns, with typed rows and typed row-change events. The outer DataSet owns the
' table and keeps a cached reference to it, and the table caches references to its columns.
' InitVars refreshes both caches from the live Tables and Columns collections whenever objects are
' rebuilt by Clone, XML reading or deserialization. Rows reach callers only as eaDepreciationRow,
' because the table's NewRowFromBuilder creates that type. The nested table raises the
' eaDepreciationRow* events after the base DataTable has handled each change.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema


''' <summary>
''' Strongly typed DataSet wrapper: callers reach the single table through the eaDepreciation
''' property instead of looking it up by name. Every constructor and read path ends by calling
''' InitVars so that the cached table field matches whatever table object is actually in Tables.
''' </summary>
<Serializable()> _
Public Class eaDepreciationDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the table in Tables named "eaDepreciation". It is Nothing whenever no
    ''' such table is present, for example after the table is removed or after reading XML that
    ''' lacks it.
    ''' </summary>
    Private tableeaDepreciation As eaDepreciationDataTable

    ''' <summary>
    ''' Content visibility makes designer serialization write out the table's contents through this
    ''' property rather than the object reference; Tables and Relations are hidden from it further
    ''' down.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaDepreciation() As eaDepreciationDataTable
        Get
            Return Me.tableeaDepreciation
        End Get
    End Property

    ''' <summary>
    ''' Normal construction path: BeginInit and EndInit bracket schema building, and InitClass
    ''' creates the table with its columns and adds the data set's extended properties.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        ' The handler is attached only after InitClass has added the table, so the initial Add is
        ' not seen; SchemaChanged reacts only to removals anyway.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Backing field for the overridden property, starting at IncludeSchema. ReadXmlSerializable
    ''' and the serialization constructor test the mode with DetermineSchemaSerializationMode, and
    ''' IncludeSchema sends them down the branch that rebuilds the typed table from the embedded
    ''' schema.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to attach Hidden designer visibility; it still returns the base collection, so
    ''' lookups by name behave exactly like DataSet.Tables.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as Tables: hidden from designer serialization, backed by the base Relations
    ''' collection. The data set itself defines no relations.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Shadowed so that DefaultValue(True) can mark True as the designer default; reading and
    ''' writing go straight to the base property.
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(True)> _
     Public Shadows Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal value As Boolean)
            MyBase.EnforceConstraints = value
        End Set
    End Property

    ''' <summary>
    ''' Base-class hook for rebuilding the fixed typed schema. It runs InitClassBase only, so the
    ''' table and columns are recreated but the data set's extended properties from InitClass are
    ''' not added again.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Returns a schema-only copy typed as eaDepreciationDataSet. The cast relies on the base Clone
    ''' creating an instance of this derived type.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As eaDepreciationDataSet = CType(MyBase.Clone, eaDepreciationDataSet)
        ' Rebinds the clone's cached table and column fields to the clone's own objects; without
        ' this the typed properties of the clone would not reflect its Tables collection.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps Tables out of designer serialization, which goes through the typed
    ''' eaDepreciation property instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Designer convention hook for the eaDepreciation property; returning False keeps its contents
    ''' from being written by the designer.
    ''' </summary>
    Private Function ShouldSerializeeaDepreciation() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Loads the data set from an XML reader during XML serialization. With an embedded schema it
    ''' rebuilds this object from an untyped copy; otherwise it reads directly into the schema
    ''' already built by the constructor.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the existing tables, relations and data so that the table recreated
            ' below does not collide with the one built by the constructor.
            Me.Reset()
            Dim ds As DataSet = New DataSet
            ds.ReadXml(reader)
            ' Only a table with exactly this name is wrapped in the typed class; any other tables
            ' in the XML arrive later through Merge as plain DataTables.
            If (Not (ds.Tables("eaDepreciation")) Is Nothing) Then
                ' The copy constructor takes only table-level settings from the untyped table; its
                ' columns and rows are added by the Merge call below.
                Me.Tables.Add(New eaDepreciationDataTable(ds.Tables("eaDepreciation")))
            End If
            ' Data-set-level settings are copied before Merge so the merged table takes on the
            ' same name, namespace, locale and case rules as the source.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Passing False for preserveChanges lets incoming values overwrite existing ones, and
            ' MissingSchemaAction.Add adds every column and table from the source that this object
            ' lacks. This is how the typed table receives its columns here.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Rebinds the cached table and column fields by name. A column absent from the XML
            ' leaves its field Nothing, and the matching typed accessor then fails.
            Me.InitVars()
        Else
            ' The typed table already exists in this branch, so only the extended properties are
            ' cleared before ReadXml fills the existing schema.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Produces the data set's XSD as an XmlSchema object by writing the schema to memory and
    ''' reading it back. The static GetTyped*Schema methods add this result to the caller's schema
    ''' set.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As MemoryStream = New MemoryStream
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream at its end; rewinding to zero lets XmlSchema.Read start
        ' from the first byte instead of finding an empty document.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Shortcut that refreshes the cached table reference and then the table's column fields.
    ''' </summary>
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Refreshes cached references after the Tables collection may have been replaced. Passing
    ''' False updates only the table field, which the binary deserialization path uses because the
    ''' table restores its own column fields.
    ''' </summary>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Lookup by name returns Nothing when the table is missing, so the field becomes Nothing
        ' rather than keeping a stale reference; the cast requires any table found to be an
        ' eaDepreciationDataTable.
        Me.tableeaDepreciation = CType(Me.Tables("eaDepreciation"), eaDepreciationDataTable)
        If (initTable = True) Then
            ' Guards against the missing-table case, for example after the table was removed or
            ' the read XML contained no such table.
            If (Not (Me.tableeaDepreciation) Is Nothing) Then
                Me.tableeaDepreciation.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the cached table field accurate when tables or relations are removed. Additions are
    ''' ignored, so re-adding a table does not update the field until InitVars runs again.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' After a removal, InitVars looks the table up by name again; if "eaDepreciation" was the
        ' table removed, the field becomes Nothing.
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Supplies the XML schema type used when this data set appears in a web service contract. It
    ''' builds a throwaway instance, adds that instance's full XSD to the caller's set, and returns
    ''' a complex type whose sequence holds one wildcard element.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        Dim ds As eaDepreciationDataSet = New eaDepreciationDataSet
        Dim type As XmlSchemaComplexType = New XmlSchemaComplexType
        Dim sequence As XmlSchemaSequence = New XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As XmlSchemaAny = New XmlSchemaAny
        ' The wildcard accepts elements in the data set's namespace, which InitClassBase sets, so
        ' it matches the schema just added to xs.
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    ''' <summary>
    ''' Deserialization constructor. Passing False as the third argument tells the base class not to
    ''' build the schema, because this constructor either finds the schema already restored (binary)
    ''' or rebuilds it from the stored XSD.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, False)
        ' In binary format the base constructor has already restored tables and data, so only the
        ' cached table field is rebound and the removal handler attached before returning early.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' XML-format serialization stores the schema as a string under the key "XmlSchema"; the
        ' data is read separately by GetSerializationData below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' IncludeSchema follows the same rebuild-and-merge pattern as ReadXmlSerializable, but it
        ' reads only the schema, so Merge brings across structure without rows.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet
            ' Parsing into an untyped DataSet first keeps any table named other than
            ' "eaDepreciation" from being forced into the typed class.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaDepreciation")) Is Nothing) Then
                Me.Tables.Add(New eaDepreciationDataTable(ds.Tables("eaDepreciation")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Adds the columns from the parsed schema to the typed table, which was created by the
            ' copy constructor without columns.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' ExcludeSchema branch: the stored XSD is read straight into this object, so its
            ' tables are created as the schema defines them.
            Me.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized rows into the schema built above; it must come after the schema
        ' steps because rows need their columns in place.
        Me.GetSerializationData(info, context)
        ' The handler is attached last, after the table additions made during reconstruction,
        ' matching the other constructors.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Full initialization for a new instance: builds the schema through InitClassBase, then
    ''' records descriptive metadata as extended properties. Every call uses Add, so running it
    ''' twice on the same instance throws on the duplicate keys.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()

        ' Extended properties are plain string key and value pairs carried with the data set and
        ' written into its XSD; DataSet itself does not interpret them. The keys are added in
        ' order and must stay unique.
        Me.ExtendedProperties.Add("DataAdapterName", "eaDepreciationDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2075")
        Me.ExtendedProperties.Add("DataSetName", "eaDepreciationDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IeaDepreciationDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "eaDepreciation")
        Me.ExtendedProperties.Add("ObjectDescription", "eaDepreciation")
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
    ''' Builds the fixed schema shared by InitClass and InitializeDerivedDataSet: data set name, XML
    ''' namespace, and one new typed table whose constructor creates all columns.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "eaDepreciationDataSet"
        ' This namespace is written to the XSD and to the XML output, and GetTypedDataSetSchema
        ' and GetTypedTableSchema use it in their wildcard and fixed attribute; changing it
        ' changes the XML contract.
        Me.Namespace = "http://www.tempuri.org/eaDepreciation"
        ' Assigns the field before adding the table so the typed property is usable at once,
        ' without waiting for InitVars.
        Me.tableeaDepreciation = New eaDepreciationDataTable
        Me.Tables.Add(Me.tableeaDepreciation)
    End Sub

    ''' <summary>
    ''' Typed DataTable with cached column references, typed row creation, a primary-key Find method
    ''' and typed change events. Implementing IEnumerable lets For Each walk the rows directly; each
    ''' item is a DataRow that can be cast to eaDepreciationRow.
    ''' </summary>
    <System.Serializable()> _
    Public Class eaDepreciationDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields, filled by InitClass when the table is created and by InitVars when it is
        ''' rebuilt; each is Nothing if its column is missing.
        ''' </summary>
        Private columnDepreciationID As DataColumn
        Private columnDepreciationPurchaseOrder As DataColumn
        Private columnDepreciationBeginDate As DataColumn
        Private columnDepreciationPurchaseDate As DataColumn
        Private columnDepreciationLastDepreciationDate As DataColumn
        Private columnDepreciationPurchaseCost As DataColumn
        Private columnDepreciationSalvageValue As DataColumn
        Private columnAssetID As DataColumn
        ''' <summary>
        ''' DepreciationClassID has a field but no typed accessor property in this class or in the
        ''' row class; other code reaches it through Columns("DepreciationClassID").
        ''' </summary>
        Private columnDepreciationClassID As DataColumn
        Private columnDepreciationPeriod As DataColumn
        Private columnDepreciationCurrentValue As DataColumn

        ''' <summary>
        ''' Default construction: the name is set first, so the table is already named
        ''' "eaDepreciation" when InitClass adds the columns and primary key.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "eaDepreciation"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copy constructor used while rebuilding from XML or a serialized schema. It copies
        ''' table-level settings only; columns and rows arrive later through Merge. The source table
        ''' must belong to a DataSet, because its settings are compared with table.DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            ' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ' data set's value. Where they match, this table goes on inheriting the value from the
            ' data set it is added to.
            If (Not (table.CaseSensitive = table.DataSet.CaseSensitive)) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names through ToString, so two equal cultures count as
            ' the same even when they are different object instances.
            If (Not (table.Locale.ToString = table.DataSet.Locale.ToString)) Then
                Me.Locale = table.Locale
            End If
            If (Not (table.Namespace = table.DataSet.Namespace)) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, MinimumCapacity and DisplayExpression are copied unconditionally, since none
            ' of them is inherited from the data set.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Same as Rows.Count, so rows marked Deleted but not yet accepted are still counted.
        ''' Browsable(False) hides the property from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional typed access; an index outside 0 to Count - 1 fails in Rows. The cast holds
        ''' because NewRowFromBuilder creates every row in this table as eaDepreciationRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaDepreciationRow
            Get
                Return CType(Me.Rows(index), eaDepreciationRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events mirror the base RowChanged, RowChanging, RowDeleted and
        ''' RowDeleting events; the OnRow* overrides below raise them with the row already cast.
        ''' </summary>
        Public Event eaDepreciationRowChanged As eaDepreciationRowChangeEventHandler

        Public Event eaDepreciationRowChanging As eaDepreciationRowChangeEventHandler

        Public Event eaDepreciationRowDeleted As eaDepreciationRowChangeEventHandler

        Public Event eaDepreciationRowDeleting As eaDepreciationRowChangeEventHandler

        ''' <summary>
        ''' Hands back the row collection's enumerator, so enumeration covers the same rows counted
        ''' by Count, including rows marked Deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Schema-only copy typed as eaDepreciationDataTable; InitVars then points the column
        ''' fields at the clone's own columns instead of leaving them unset.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaDepreciationDataTable = CType(MyBase.Clone, eaDepreciationDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row must be detached and must come from this table's NewRow or NeweaDepreciationRow;
        ''' Rows.Add enforces the null, uniqueness and primary-key rules when the row is added.
        ''' </summary>
        Public Overloads Sub AddeaDepreciationRow(ByVal row As eaDepreciationRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast always holds. The row is detached and
        ''' holds column defaults until it is added.
        ''' </summary>
        Public Overloads Function NeweaDepreciationRow() As eaDepreciationRow
            Return CType(Me.NewRow, eaDepreciationRow)
        End Function

        ''' <summary>
        ''' Factory the base DataTable calls for every row it creates, including rows loaded from
        ''' XML or a database, which makes all rows in this table typed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaDepreciationRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type this table uses, so arrays of rows that the base
        ''' class creates are of type eaDepreciationRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaDepreciationRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so a later data
        ''' adapter update sees no deletion for it; row.Delete is the call that keeps the deletion
        ''' pending.
        ''' </summary>
        Public Sub RemoveeaDepreciationRow(ByVal row As eaDepreciationRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema type for this table when it is passed on its own in a web service contract. It
        ''' adds the full data set XSD to xs and describes the element as an optional inline schema
        ''' followed by diffgram data.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence
            Dim ds As eaDepreciationDataSet = New eaDepreciationDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny
            ' First wildcard: any number of elements (zero or more) from the XSD namespace,
            ' processed laxly; this is the slot for an inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the value XmlSchemaParticle uses for an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny
            ' Second wildcard: exactly one diffgram element holding the rows; its MaxOccurs keeps
            ' the default of 1.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Two attributes with fixed values identify the data set namespace and the typed table
            ' class, so a reader can match the element to this class.
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaDepreciationDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' Deserialization constructor: the base class restores schema and rows, and InitVars then
        ''' binds the column fields to the restored columns by name.
        ''' </summary>
        Protected Sub New( _
         ByVal info As SerializationInfo, _
         ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' The column accessor properties simply return the cached fields. The row class uses them
        ''' as indexers, so after a rebuild they are only correct once InitVars has run.
        ''' </summary>
        Public ReadOnly Property DepreciationIDColumn() As DataColumn
            Get
                Return Me.columnDepreciationID
            End Get
        End Property

        Public ReadOnly Property DepreciationPurchaseOrderColumn() As DataColumn
            Get
                Return Me.columnDepreciationPurchaseOrder
            End Get
        End Property

        Public ReadOnly Property DepreciationBeginDateColumn() As DataColumn
            Get
                Return Me.columnDepreciationBeginDate
            End Get
        End Property

        Public ReadOnly Property DepreciationPurchaseDateColumn() As DataColumn
            Get
                Return Me.columnDepreciationPurchaseDate
            End Get
        End Property

        Public ReadOnly Property DepreciationLastDepreciationDateColumn() As DataColumn
            Get
                Return Me.columnDepreciationLastDepreciationDate
            End Get
        End Property

        Public ReadOnly Property DepreciationPurchaseCostColumn() As DataColumn
            Get
                Return Me.columnDepreciationPurchaseCost
            End Get
        End Property

        Public ReadOnly Property DepreciationSalvageValueColumn() As DataColumn
            Get
                Return Me.columnDepreciationSalvageValue
            End Get
        End Property

        Public ReadOnly Property AssetIDColumn() As DataColumn
            Get
                Return Me.columnAssetID
            End Get
        End Property

        Public ReadOnly Property DepreciationPeriodColumn() As DataColumn
            Get
                Return Me.columnDepreciationPeriod
            End Get
        End Property

        Public ReadOnly Property DepreciationCurrentValueColumn() As DataColumn
            Get
                Return Me.columnDepreciationCurrentValue
            End Get
        End Property

        ''' <summary>
        ''' Convenience add for every typed column except DepreciationID and DepreciationClassID.
        ''' DepreciationID is filled by auto-increment, so with the settings in InitClass the first
        ''' row added to a new table gets -1, the second -2, and so on. All arguments except the
        ''' string are value types, so this overload cannot set those columns to DBNull.
        ''' </summary>
        Public Overloads Function AddeaDepreciationRow( _
            ByVal depreciationPurchaseOrder As String, _
            ByVal depreciationBeginDate As Date, _
            ByVal depreciationPurchaseDate As Date, _
            ByVal depreciationLastDepreciationDate As Date, _
            ByVal depreciationPurchaseCost As Decimal, _
            ByVal depreciationSalvageValue As Decimal, _
            ByVal assetID As Long, _
            ByVal depreciationPeriod As Integer, _
            ByVal depreciationCurrentValue As Decimal) As eaDepreciationRow
            ' NewRow builds the row through NewRowFromBuilder, and the assignments go by column
            ' name, each checked against its column's type and MaxLength.
            Dim row As eaDepreciationRow = CType(Me.NewRow, eaDepreciationRow)

            row("DepreciationPurchaseOrder") = depreciationPurchaseOrder
            row("DepreciationBeginDate") = depreciationBeginDate
            row("DepreciationPurchaseDate") = depreciationPurchaseDate
            row("DepreciationLastDepreciationDate") = depreciationLastDepreciationDate
            row("DepreciationPurchaseCost") = depreciationPurchaseCost
            row("DepreciationSalvageValue") = depreciationSalvageValue
            row("AssetID") = assetID
            row("DepreciationPeriod") = depreciationPeriod
            row("DepreciationCurrentValue") = depreciationCurrentValue
            ' Adding the row applies the table constraints; if Rows.Add throws, the row is left
            ' detached and is not returned.
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Looks the row up by primary key, which InitClass sets to DepreciationID; when no row
        ''' matches, Rows.Find returns Nothing and so does this. Example: after two adds through
        ''' AddeaDepreciationRow on a new table, FindByDepreciationID(-2) returns the second row.
        ''' </summary>
        Public Function FindByDepreciationID(ByVal depreciationID As Long) As eaDepreciationRow
            Return CType(Me.Rows.Find(New Object() {depreciationID}), eaDepreciationRow)
        End Function

        ''' <summary>
        ''' Binds each column field by name after the column collection has been rebuilt by Clone,
        ''' deserialization or merge; a name that is not present leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnDepreciationID = MyBase.Columns("DepreciationID")
            Me.columnDepreciationPurchaseOrder = MyBase.Columns("DepreciationPurchaseOrder")
            Me.columnDepreciationBeginDate = MyBase.Columns("DepreciationBeginDate")
            Me.columnDepreciationPurchaseDate = MyBase.Columns("DepreciationPurchaseDate")
            Me.columnDepreciationLastDepreciationDate = MyBase.Columns("DepreciationLastDepreciationDate")
            Me.columnDepreciationPurchaseCost = MyBase.Columns("DepreciationPurchaseCost")
            Me.columnDepreciationSalvageValue = MyBase.Columns("DepreciationSalvageValue")
            Me.columnAssetID = MyBase.Columns("AssetID")
            ' DepreciationClassID is rebound here as well, so the field stays current even without
            ' a typed property.
            Me.columnDepreciationClassID = MyBase.Columns("DepreciationClassID")
            Me.columnDepreciationPeriod = MyBase.Columns("DepreciationPeriod")
            Me.columnDepreciationCurrentValue = MyBase.Columns("DepreciationCurrentValue")
        End Sub

        ''' <summary>
        ''' Creates the eleven columns in order, sets their types, null rules and captions, attaches
        ''' descriptive extended properties, adds each column, and finally sets the primary key. The
        ''' order of Columns.Add calls fixes the column ordinals and the element order in XML.
        ''' </summary>
        Public Sub InitClass()
            ' Each column uses an empty expression (a stored value, not a computed one) and
            ' Element mapping, so it is written as a child element in XML.
            Me.columnDepreciationID = New DataColumn("DepreciationID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnDepreciationID.AllowDBNull = False
            Me.columnDepreciationID.Caption = "Depreciation ID"
            Me.columnDepreciationID.Unique = True
            Me.columnDepreciationID.AutoIncrement = True
            ' Seed -1 and step -1 make the generated keys run -1, -2, -3 ... in the order rows are
            ' added to this table.
            Me.columnDepreciationID.AutoIncrementSeed = -1
            Me.columnDepreciationID.AutoIncrementStep = -1

            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("IsKey", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationID.ExtendedProperties.Add("Description", "Depreciation ID")
            Me.columnDepreciationID.ExtendedProperties.Add("Length", "12")
            Me.columnDepreciationID.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnDepreciationID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationID.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationID")
            ' The column is added before PrimaryKey is set at the end of the method, because
            ' PrimaryKey accepts only columns that already belong to this table.
            MyBase.Columns.Add(Me.columnDepreciationID)
            ' A row starts with DBNull here but the column disallows nulls, so a value must be
            ' assigned before the row is added; the same holds for every column below declared
            ' with AllowDBNull False and DefaultValue DBNull.
            Me.columnDepreciationPurchaseOrder = New DataColumn("DepreciationPurchaseOrder", GetType(String), "", System.Data.MappingType.Element)
            Me.columnDepreciationPurchaseOrder.AllowDBNull = False
            Me.columnDepreciationPurchaseOrder.Caption = "Depreciation Purchase Order"
            ' With MaxLength 50, assigning a longer string to this column throws instead of
            ' truncating.
            Me.columnDepreciationPurchaseOrder.MaxLength = 50
            Me.columnDepreciationPurchaseOrder.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Description", "Depreciation Purchase Order")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Length", "50")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("DomainType", "SearchString")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationPurchaseOrder.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationPurchaseOrder")
            MyBase.Columns.Add(Me.columnDepreciationPurchaseOrder)
            ' Nullable date column; rows may leave it DBNull, which the row class reports through
            ' IsDepreciationBeginDateNull.
            Me.columnDepreciationBeginDate = New DataColumn("DepreciationBeginDate", GetType(Date), "", System.Data.MappingType.Element)
            Me.columnDepreciationBeginDate.AllowDBNull = True
            Me.columnDepreciationBeginDate.Caption = "Depreciation Begin Date"
            Me.columnDepreciationBeginDate.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("DeklaritType", "date")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Description", "Depreciation Begin Date")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("AllowDBNulls", "true")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationBeginDate.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationBeginDate")
            MyBase.Columns.Add(Me.columnDepreciationBeginDate)
            ' Required date column: AllowDBNull False with a DBNull default means each new row
            ' must receive a value before it is added.
            Me.columnDepreciationPurchaseDate = New DataColumn("DepreciationPurchaseDate", GetType(Date), "", System.Data.MappingType.Element)
            Me.columnDepreciationPurchaseDate.AllowDBNull = False
            Me.columnDepreciationPurchaseDate.Caption = "Depreciation Purchase Date"
            Me.columnDepreciationPurchaseDate.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("DeklaritType", "date")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Description", "Depreciation Purchase Date")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationPurchaseDate.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationPurchaseDate")
            MyBase.Columns.Add(Me.columnDepreciationPurchaseDate)
            Me.columnDepreciationLastDepreciationDate = New DataColumn("DepreciationLastDepreciationDate", GetType(Date), "", System.Data.MappingType.Element)
            Me.columnDepreciationLastDepreciationDate.AllowDBNull = True
            Me.columnDepreciationLastDepreciationDate.Caption = "Depreciation Last Depreciation Date"
            Me.columnDepreciationLastDepreciationDate.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("DeklaritType", "date")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Description", "Depreciation Last Depreciation Date")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("AllowDBNulls", "true")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationLastDepreciationDate.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationLastDepreciationDate")
            MyBase.Columns.Add(Me.columnDepreciationLastDepreciationDate)
            ' Decimal column that does not allow nulls; the extended properties only describe it
            ' and have no effect on what the DataColumn accepts.
            Me.columnDepreciationPurchaseCost = New DataColumn("DepreciationPurchaseCost", GetType(Decimal), "", System.Data.MappingType.Element)
            Me.columnDepreciationPurchaseCost.AllowDBNull = False
            Me.columnDepreciationPurchaseCost.Caption = "Depreciation Purchase Cost"
            Me.columnDepreciationPurchaseCost.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Description", "Depreciation Purchase Cost")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Decimals", "2")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationPurchaseCost.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationPurchaseCost")
            MyBase.Columns.Add(Me.columnDepreciationPurchaseCost)
            Me.columnDepreciationSalvageValue = New DataColumn("DepreciationSalvageValue", GetType(Decimal), "", System.Data.MappingType.Element)
            Me.columnDepreciationSalvageValue.AllowDBNull = False
            Me.columnDepreciationSalvageValue.Caption = "Depreciation Salvage Value"
            Me.columnDepreciationSalvageValue.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Description", "Depreciation Salvage Value")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Decimals", "2")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationSalvageValue.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationSalvageValue")
            MyBase.Columns.Add(Me.columnDepreciationSalvageValue)
            ' Required Long column; like the others here, its extended properties are metadata
            ' only and do not change what the DataColumn enforces.
            Me.columnAssetID = New DataColumn("AssetID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnAssetID.AllowDBNull = False
            Me.columnAssetID.Caption = "Asset ID"
            Me.columnAssetID.DefaultValue = System.Convert.DBNull

            Me.columnAssetID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnAssetID.ExtendedProperties.Add("IsKey", "false")
            Me.columnAssetID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnAssetID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnAssetID.ExtendedProperties.Add("Description", "Asset ID")
            Me.columnAssetID.ExtendedProperties.Add("Length", "12")
            Me.columnAssetID.ExtendedProperties.Add("Decimals", "0")
            Me.columnAssetID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnAssetID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnAssetID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnAssetID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnAssetID.ExtendedProperties.Add("Deklarit.InternalName", "AssetID")
            MyBase.Columns.Add(Me.columnAssetID)
            ' Required Long column with no typed property on the table or row class, so values go
            ' in and out by column name.
            Me.columnDepreciationClassID = New DataColumn("DepreciationClassID", GetType(Long), "", System.Data.MappingType.Element)
            Me.columnDepreciationClassID.AllowDBNull = False
            Me.columnDepreciationClassID.Caption = "Depreciation Class ID"
            Me.columnDepreciationClassID.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationClassID.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationClassID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationClassID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Description", "Depreciation Class ID")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Length", "12")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationClassID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnDepreciationClassID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnDepreciationClassID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationClassID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationClassID.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationClassID")
            MyBase.Columns.Add(Me.columnDepreciationClassID)
            ' Integer column whose DataColumn accepts nulls (AllowDBNull True); its "AllowDBNulls"
            ' extended property is a separate metadata string that DataTable does not consult.
            Me.columnDepreciationPeriod = New DataColumn("DepreciationPeriod", GetType(Integer), "", System.Data.MappingType.Element)
            Me.columnDepreciationPeriod.AllowDBNull = True
            Me.columnDepreciationPeriod.Caption = "Depreciation Period"
            Me.columnDepreciationPeriod.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Description", "Depreciation Period")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Length", "5")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Decimals", "0")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationPeriod.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationPeriod")
            MyBase.Columns.Add(Me.columnDepreciationPeriod)
            ' Nullable Decimal column; callers should check IsDepreciationCurrentValueNull before
            ' reading the typed property.
            Me.columnDepreciationCurrentValue = New DataColumn("DepreciationCurrentValue", GetType(Decimal), "", System.Data.MappingType.Element)
            Me.columnDepreciationCurrentValue.AllowDBNull = True
            Me.columnDepreciationCurrentValue.Caption = "Depreciation Current Value"
            Me.columnDepreciationCurrentValue.DefaultValue = System.Convert.DBNull

            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("IsKey", "false")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Description", "Depreciation Current Value")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Length", "8")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Decimals", "2")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("IsInReader", "true")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnDepreciationCurrentValue.ExtendedProperties.Add("Deklarit.InternalName", "DepreciationCurrentValue")
            MyBase.Columns.Add(Me.columnDepreciationCurrentValue)
            ' Setting the primary key enables Rows.Find and FindByDepreciationID and requires
            ' DepreciationID values to be unique and non-null within the table.
            Me.PrimaryKey = New DataColumn() {Me.columnDepreciationID}


            ' Table-level extended properties are descriptive strings kept with the table and
            ' written to its XSD; the DataTable does not act on them.
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "eaDepreciation")
            Me.ExtendedProperties.Add("Description", "eaDepreciation")
            Me.ExtendedProperties.Add("msprop:AllowInsert", "true")
            Me.ExtendedProperties.Add("msprop:AllowUpdate", "true")
            Me.ExtendedProperties.Add("msprop:AllowDelete", "true")
            Me.ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            Me.ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")
        End Sub

        ''' <summary>
        ''' The base call runs first, so handlers on the untyped RowChanged event see each change
        ''' before handlers of the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged( _
         ByVal e As DataRowChangeEventArgs)
            ' The cast relies on every row in this table being an eaDepreciationRow, which
            ' NewRowFromBuilder guarantees.
            MyBase.OnRowChanged(e)
            RaiseEvent eaDepreciationRowChanged(Me, New eaDepreciationRowChangeEvent(CType(e.Row, eaDepreciationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging( _
         ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaDepreciationRowChanging(Me, New eaDepreciationRowChangeEvent(CType(e.Row, eaDepreciationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted( _
         ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaDepreciationRowDeleted(Me, New eaDepreciationRowChangeEvent(CType(e.Row, eaDepreciationRow), e.Action))
        End Sub

        ''' <summary>
        ''' Same ordering as the other overrides: base RowDeleting handlers run first, then the
        ''' typed event with the row and its action.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting( _
         ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaDepreciationRowDeleting(Me, New eaDepreciationRowChangeEvent(CType(e.Row, eaDepreciationRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' Typed row: each property reads or writes the column through the table's cached column
    ''' objects, and the Is...Null and Set...Null pairs test and store DBNull for the columns that
    ''' have them.
    ''' </summary>
    Public Class eaDepreciationRow
        Inherits DataRow

        ''' <summary>
        ''' The owning typed table, cached once at construction because every accessor needs its
        ''' column properties.
        ''' </summary>
        Private tableeaDepreciation As eaDepreciationDataTable

         ''' <summary>
         ''' Only the table's NewRowFromBuilder calls this; the builder supplies the table, so the
         ''' cast here matches the table that created the row.
         ''' </summary>
         Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaDepreciation = CType(Me.Table, eaDepreciationDataTable)
        End Sub

         ''' <summary>
         ''' DepreciationID has no try block and no Set...Null method; a DBNull value makes the
         ''' conversion throw an InvalidCastException directly rather than a StrongTypingException.
         ''' </summary>
         Public Property DepreciationID() As Long
            Get
                ' Indexing by DataColumn object instead of by name avoids a lookup on every access
                ' but depends on the table's column fields being bound.
                Return CType(Me(Me.tableeaDepreciation.DepreciationIDColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaDepreciation.DepreciationIDColumn) = value
            End Set
        End Property

         Public Function IsDepreciationIDNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationIDColumn)
        End Function

         ''' <summary>
         ''' Getters of this form convert the stored object to the property type; when the value is
         ''' DBNull the conversion fails and the InvalidCastException is rethrown as
         ''' StrongTypingException with the original as its inner exception.
         ''' </summary>
         Public Property DepreciationPurchaseOrder() As String
            Get
                ' Check IsDepreciationPurchaseOrderNull first to avoid the exception for rows
                ' whose value has not been set.
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationPurchaseOrderColumn), String)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationPurchaseOrder because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Values are checked against the column's type and MaxLength on assignment.
                Me(Me.tableeaDepreciation.DepreciationPurchaseOrderColumn) = value
            End Set
        End Property

         Public Function IsDepreciationPurchaseOrderNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationPurchaseOrderColumn)
        End Function

         ''' <summary>
         ''' Stores DBNull; this column is declared AllowDBNull False, so the table rejects the null
         ''' under that rule.
         ''' </summary>
         Public Sub SetDepreciationPurchaseOrderNull()
            Me(Me.tableeaDepreciation.DepreciationPurchaseOrderColumn) = System.Convert.DBNull
        End Sub

         ''' <summary>
         ''' Same read pattern as DepreciationPurchaseOrder: DBNull becomes a StrongTypingException,
         ''' so test IsDepreciationBeginDateNull before reading this nullable column.
         ''' </summary>
         Public Property DepreciationBeginDate() As Date
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationBeginDateColumn), Date)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationBeginDate because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableeaDepreciation.DepreciationBeginDateColumn) = value
            End Set
        End Property

         Public Function IsDepreciationBeginDateNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationBeginDateColumn)
        End Function

         Public Sub SetDepreciationBeginDateNull()
            Me(Me.tableeaDepreciation.DepreciationBeginDateColumn) = System.Convert.DBNull
        End Sub

         Public Property DepreciationPurchaseDate() As Date
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationPurchaseDateColumn), Date)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationPurchaseDate because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableeaDepreciation.DepreciationPurchaseDateColumn) = value
            End Set
        End Property

         Public Function IsDepreciationPurchaseDateNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationPurchaseDateColumn)
        End Function

         Public Sub SetDepreciationPurchaseDateNull()
            Me(Me.tableeaDepreciation.DepreciationPurchaseDateColumn) = System.Convert.DBNull
        End Sub

         Public Property DepreciationLastDepreciationDate() As Date
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationLastDepreciationDateColumn), Date)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationLastDepreciationDate because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableeaDepreciation.DepreciationLastDepreciationDateColumn) = value
            End Set
        End Property

         Public Function IsDepreciationLastDepreciationDateNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationLastDepreciationDateColumn)
        End Function

         Public Sub SetDepreciationLastDepreciationDateNull()
            Me(Me.tableeaDepreciation.DepreciationLastDepreciationDateColumn) = System.Convert.DBNull
        End Sub

         Public Property DepreciationPurchaseCost() As Decimal
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationPurchaseCostColumn), Decimal)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationPurchaseCost because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableeaDepreciation.DepreciationPurchaseCostColumn) = value
            End Set
        End Property

         Public Function IsDepreciationPurchaseCostNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationPurchaseCostColumn)
        End Function

         Public Sub SetDepreciationPurchaseCostNull()
            Me(Me.tableeaDepreciation.DepreciationPurchaseCostColumn) = System.Convert.DBNull
        End Sub

         Public Property DepreciationSalvageValue() As Decimal
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationSalvageValueColumn), Decimal)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationSalvageValue because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableeaDepreciation.DepreciationSalvageValueColumn) = value
            End Set
        End Property

         Public Function IsDepreciationSalvageValueNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationSalvageValueColumn)
        End Function

         Public Sub SetDepreciationSalvageValueNull()
            Me(Me.tableeaDepreciation.DepreciationSalvageValueColumn) = System.Convert.DBNull
        End Sub

         ''' <summary>
         ''' AssetID follows the same pattern; its column disallows nulls, so SetAssetIDNull leaves
         ''' the row breaking the AllowDBNull rule.
         ''' </summary>
         Public Property AssetID() As Long
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.AssetIDColumn), Long)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value AssetID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaDepreciation.AssetIDColumn) = value
            End Set
        End Property

         Public Function IsAssetIDNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.AssetIDColumn)
        End Function

         Public Sub SetAssetIDNull()
            Me(Me.tableeaDepreciation.AssetIDColumn) = System.Convert.DBNull
        End Sub

         ''' <summary>
         ''' Nullable Integer column; read through IsDepreciationPeriodNull first, since DBNull
         ''' makes the getter throw StrongTypingException.
         ''' </summary>
         Public Property DepreciationPeriod() As Integer
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationPeriodColumn), Integer)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationPeriod because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaDepreciation.DepreciationPeriodColumn) = value
            End Set
        End Property

         Public Function IsDepreciationPeriodNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationPeriodColumn)
        End Function

         Public Sub SetDepreciationPeriodNull()
            Me(Me.tableeaDepreciation.DepreciationPeriodColumn) = System.Convert.DBNull
        End Sub

         ''' <summary>
         ''' Nullable Decimal column with the same guarded-read pattern;
         ''' SetDepreciationCurrentValueNull is allowed here because the column accepts DBNull.
         ''' </summary>
         Public Property DepreciationCurrentValue() As Decimal
            Get
                Try

                    Return CType(Me(Me.tableeaDepreciation.DepreciationCurrentValueColumn), Decimal)
                Catch e As InvalidCastException

                    Throw New StrongTypingException("Cannot get value DepreciationCurrentValue because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableeaDepreciation.DepreciationCurrentValueColumn) = value
            End Set
        End Property

         Public Function IsDepreciationCurrentValueNull() As Boolean
            Return Me.IsNull(Me.tableeaDepreciation.DepreciationCurrentValueColumn)
        End Function

         Public Sub SetDepreciationCurrentValueNull()
            Me(Me.tableeaDepreciation.DepreciationCurrentValueColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Arguments for the typed row events: the changed row already cast to eaDepreciationRow, plus
    ''' the DataRowAction taken from the base event. Both values are fixed at construction.
    ''' </summary>
    Public Class eaDepreciationRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaDepreciationRow

        Private eventAction As DataRowAction

         ''' <summary>
         ''' The table's OnRow* overrides create a new instance for each event, passing e.Row cast
         ''' to the typed row and e.Action unchanged.
         ''' </summary>
         Public Sub New(ByVal row As eaDepreciationRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaDepreciationRow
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
    ''' Signature shared by the four typed row events declared on eaDepreciationDataTable; sender is
    ''' the table raising the event.
    ''' </summary>
    Public Delegate Sub eaDepreciationRowChangeEventHandler( _
        ByVal sender As Object, _
        ByVal e As eaDepreciationRowChangeEvent)

End Class
