''' <summary>
''' Defines a strongly typed ADO.NET DataSet with one table, eaReason, whose rows hold an
''' auto-numbered Int64 key ReasonID, a description of up to 50 characters and an Int32 ReasonNo.
''' The outer set builds its schema through InitClassBase and adds string metadata in InitClass. The
''' nested table class defines the columns, primary key and typed row events, the row class gives
''' typed access to each column, and a small EventArgs class and delegate carry those events. The
''' set and the table cache references to their table and columns. InitVars must rebind these by
''' name after every clone, deserialization, XML load or table removal, or the typed accessors keep
''' pointing at objects that are no longer in the set.
''' </summary>
<Serializable()> _
Public Class eaReasonDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the eaReason table, returned by the eaReason property. InitVars looks
    ''' the table up by name again, so this becomes Nothing once Tables no longer holds a table
    ''' named eaReason.
    ''' </summary>
    Private tableeaReason As eaReasonDataTable

    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. Until it is changed, the value
    ''' stays IncludeSchema.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Content visibility makes the designer serialize the table's contents through this property,
    ''' while Tables and Relations below are hidden from it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaReason() As eaReasonDataTable
        Get
            Return Me.tableeaReason
        End Get
    End Property

    ''' <summary>
    ''' The schema is built between BeginInit and EndInit, and SchemaChanged is attached only
    ''' afterwards, so only later changes to Tables or Relations reach the handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization and shadowing the base member. Together with
    ''' ShouldSerializeTables returning False, this keeps the table from being written twice, since
    ''' the eaReason property already exposes it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Shadows the base property only to add DefaultValue(True) for the designer. Both get and set
    ''' pass straight through to the base.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Overloads Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal value As Boolean)
            MyBase.EnforceConstraints = value
        End Set
    End Property

    ''' <summary>
    ''' Builds only the schema from InitClassBase (name, namespace and table), without the
    ''' ExtendedProperties metadata that InitClass adds.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The clone holds its own copy of the table, so InitVars re-points tableeaReason and the
    ''' column fields at the objects found by name inside the clone.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As eaReasonDataSet = CType(MyBase.Clone, eaReasonDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False tells the designer to skip the Tables and Relations collections when it
    ''' generates code.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeeaReason() As Boolean
        Return False
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        ' DetermineSchemaSerializationMode reads the mode from the incoming XML. With
        ' IncludeSchema, the schema carried in the XML replaces the current one. Otherwise the XML
        ' is read directly into the existing typed schema.
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As DataSet = New DataSet()
            ' The XML is loaded first into a plain DataSet, so its table can be wrapped in an
            ' eaReasonDataTable before any rows arrive.
            ds.ReadXml(reader)
            If (Not (ds.Tables("eaReason")) Is Nothing) Then
                ' The wrapping constructor copies only table-level settings and creates no
                ' columns. The Merge below brings in the columns and rows.
                MyBase.Tables.Add(New eaReasonDataTable(ds.Tables("eaReason")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create the columns that the wrapped table still
            ' lacks, and preserveChanges False takes incoming values as they are. InitVars then
            ' binds the cached column fields to these new columns.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' In this branch the schema is expected to match already, so only the extended
            ' properties are cleared before ReadXml fills the existing tables.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Produces this set's schema as an XmlSchema object by writing it out as XML and parsing it
    ''' back in.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream at its end, so it must be rewound before reading, or
        ' XmlSchema.Read would see no content.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Rebinds tableeaReason by name. When initTable is True it also rebinds the table's column
    ''' fields. The binary deserialization constructor passes False because the table's own
    ''' deserialization constructor has already run InitVars.
    ''' </summary>
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableeaReason = CType(MyBase.Tables("eaReason"), eaReasonDataTable)
        If (initTable = True) Then
            If (Not (Me.tableeaReason) Is Nothing) Then
                Me.tableeaReason.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only removals need handling. For example, after Tables.Remove("eaReason") the lookup returns
    ''' Nothing, so tableeaReason is cleared instead of still referencing the detached table.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Adds a fresh instance's schema to xs and returns a complex type whose content is a single
    ''' xs:any limited to the set's namespace, so the typed data is described by the schema added to
    ''' xs.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As eaReasonDataSet = New eaReasonDataSet()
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
    ''' Serialization constructor. Passing False to the base constructor leaves schema construction
    ''' to this code, which chooses a path based on the serialization format.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' For binary serialization the base constructor has already restored tables and data, so
        ' only the cached references and the handlers are set up here.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the XML format the schema arrives as a string under the key XmlSchema, and the rows
        ' are restored later by GetSerializationData.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' This follows the same steps as ReadXmlSerializable: wrap the table, copy the set-level
        ' settings, merge in the columns, then rebind.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaReason")) Is Nothing) Then
                MyBase.Tables.Add(New eaReasonDataTable(ds.Tables("eaReason")))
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
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Runs after the schema exists in either branch, because the rows it restores need their
        ' columns to be present.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    '''InitClass
    Private Sub InitClass()
        ' Builds the schema first. ExtendedProperties.Add throws on a duplicate key, so InitClass
        ' can run only once per instance, as the constructor ensures.
        Me.InitClassBase()

        '''DataAdapterName
        ExtendedProperties.Add("DataAdapterName", "eaReasonDataAdapter")
        '''BigImage
        ExtendedProperties.Add("BigImage", " ")
        '''SmallImage
        ExtendedProperties.Add("SmallImage", " ")
        '''Image
        ExtendedProperties.Add("Image", " ")
        '''PermissionBaseId
        ExtendedProperties.Add("Deklarit.PermissionBaseId", "2082")
        '''DataSetName
        ExtendedProperties.Add("DataSetName", "eaReasonDataSet")
        '''DataAdapterInterfaceName
        ExtendedProperties.Add("DataAdapterInterfaceName", "IeaReasonDataAdapter")
        '''ObjectName
        ExtendedProperties.Add("ObjectName", "eaReason")
        '''Description
        ExtendedProperties.Add("ObjectDescription", "eaReason")
        ExtendedProperties.Add("ObjectType", "BusinessComponent")
        '''ObjectPath
        ExtendedProperties.Add("ObjectPath", "\BusinessComponents")
        ExtendedProperties.Add("NameSpace", "ZenlaRix")
        '''DataChangeFrequency
        ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        '''CachePriority
        ExtendedProperties.Add("CachePriority", "Medium")
        ExtendedProperties.Add("Deklarit.ShowGroupBy", "False")
        ExtendedProperties.Add("Deklarit.AddNewOptionToLowCardinality", "True")

        ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        ExtendedProperties.Add("Deklarit.LowCardinality", "False")

    End Sub

    '''InitClassBase
    Private Sub InitClassBase()
        Me.DataSetName = "eaReasonDataSet"
        Me.Namespace = "http://www.tempuri.org/eaReason"
        ' The new table's constructor has already created its columns and primary key before the
        ' table is added to the set.
        Me.tableeaReason = New eaReasonDataTable()
        MyBase.Tables.Add(Me.tableeaReason)
    End Sub

    ''' <summary>
    ''' Typed table for the eaReason rows. It owns the column definitions and the primary key, and
    ''' raises typed row events alongside the standard DataTable events.
    ''' </summary>
    <Serializable()> _
    Public Class eaReasonDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The cached column fields are used by the typed row accessors. They are set by InitClass
        ''' for a new table and by InitVars after a clone or deserialization.
        ''' </summary>
        Private columnReasonID As DataColumn

        Private columnReasonDescription As DataColumn

        Private columnReasonNo As DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "eaReason"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Wraps the schema of a table that belongs to a DataSet, since table.DataSet is read and
        ''' must not be Nothing. No columns are created here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the source
            ' table's DataSet. Otherwise this table inherits them from the set it is added to.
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

        ''' <summary>
        ''' Same as Rows.Count, hidden from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast always succeeds, because NewRowFromBuilder only creates eaReasonRow objects. An
        ''' out-of-range index throws from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaReasonRow
            Get
                Return CType(Me.Rows(index), eaReasonRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed events raised by the OnRow overrides below, after the matching standard DataTable
        ''' events.
        ''' </summary>
        Public Event eaReasonRowChanged As eaReasonRowChangeEventHandler

        Public Event eaReasonRowChanging As eaReasonRowChangeEventHandler

        Public Event eaReasonRowDeleted As eaReasonRowChangeEventHandler

        Public Event eaReasonRowDeleting As eaReasonRowChangeEventHandler

        ''' <summary>
        ''' Enumerates the Rows collection, so each item is an eaReasonRow typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Rebinds the column fields to the clone's own columns, so its typed accessors do not use
        ''' this table's DataColumn objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaReasonDataTable = CType(MyBase.Clone, eaReasonDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row should come from NeweaReasonRow on this same table. Adding a row that belongs to
        ''' another table makes Rows.Add throw.
        ''' </summary>
        Public Sub AddeaReasonRow(ByVal row As eaReasonRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NeweaReasonRow() As eaReasonRow
            Return CType(Me.NewRow, eaReasonRow)
        End Function

        ''' <summary>
        ''' Makes NewRow create eaReasonRow objects. The casts in NeweaReasonRow, Item,
        ''' FindByReasonID and the event overrides depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaReasonRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaReasonRow)
        End Function

        Public Sub RemoveeaReasonRow(ByVal row As eaReasonRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Describes the table for XML schema consumers: an open section of XML Schema elements
        ''' followed by a required diffgram section, with fixed attributes naming the set's
        ''' namespace and this table type.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As eaReasonDataSet = New eaReasonDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue as MaxOccurs means the XML Schema elements may repeat without
            ' limit, and MinOccurs 0 makes them optional.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 makes the diffgram element required, and Lax processing validates it
            ' only where a schema for it is known.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaReasonDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' The base constructor restores the columns from the serialized data, and InitVars then
        ''' finds them by name for the cached fields.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property ReasonIDColumn() As DataColumn
            Get
                Return Me.columnReasonID
            End Get
        End Property

        Public ReadOnly Property ReasonDescriptionColumn() As DataColumn
            Get
                Return Me.columnReasonDescription
            End Get
        End Property

        Public ReadOnly Property ReasonNoColumn() As DataColumn
            Get
                Return Me.columnReasonNo
            End Get
        End Property

        ''' <summary>
        ''' ReasonID is filled by auto-increment inside NewRow. In a fresh table, the first call
        ''' gives ReasonID -1 and the second -2. The arguments fill the two columns that do not
        ''' allow null.
        ''' </summary>
        Public Function AddeaReasonRow(ByVal reasonDescription As String, ByVal reasonNo As Integer) As eaReasonRow
            Dim rowobj As eaReasonRow = CType(Me.NewRow, eaReasonRow)
            rowobj("ReasonDescription") = reasonDescription
            rowobj("ReasonNo") = reasonNo
            Me.Rows.Add(rowobj)
            Return rowobj
        End Function

        ''' <summary>
        ''' Searches by the primary key set in InitClass. When no row matches, Find returns Nothing
        ''' and so does this method.
        ''' </summary>
        Public Function FindByReasonID(ByVal reasonID As Long) As eaReasonRow
            Return CType(Me.Rows.Find(New Object() {reasonID}), eaReasonRow)
        End Function

        ''' <summary>
        ''' A column missing from a table built elsewhere leaves its field as Nothing, and the typed
        ''' accessors that use it then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnReasonID = MyBase.Columns("ReasonID")
            Me.columnReasonDescription = MyBase.Columns("ReasonDescription")
            Me.columnReasonNo = MyBase.Columns("ReasonNo")
        End Sub

        Public Sub InitClass()
            ' ReasonID is required, unique and later made the primary key. Its values are Int64.
            Me.columnReasonID = New DataColumn("ReasonID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnReasonID.AllowDBNull = False
            Me.columnReasonID.Caption = "Reason ID"
            Me.columnReasonID.Unique = True
            Me.columnReasonID.AutoIncrement = True
            ' Seed -1 and step -1 make locally generated keys run -1, -2, -3 and so on, counting
            ' downward.
            Me.columnReasonID.AutoIncrementSeed = -1
            Me.columnReasonID.AutoIncrementStep = -1

            columnReasonID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            columnReasonID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            columnReasonID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            columnReasonID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            columnReasonID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            columnReasonID.ExtendedProperties.Add("AutoNumber", "true")
            columnReasonID.ExtendedProperties.Add("IsKey", "true")
            columnReasonID.ExtendedProperties.Add("ReadOnly", "false")
            columnReasonID.ExtendedProperties.Add("DeklaritType", "int")
            columnReasonID.ExtendedProperties.Add("Description", "Reason ID")
            columnReasonID.ExtendedProperties.Add("Length", "12")
            columnReasonID.ExtendedProperties.Add("Decimals", "0")
            columnReasonID.ExtendedProperties.Add("IsDomainAttribute", "true")
            columnReasonID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            columnReasonID.ExtendedProperties.Add("AllowDBNulls", "false")
            columnReasonID.ExtendedProperties.Add("IsInReader", "true")
            columnReasonID.ExtendedProperties.Add("Deklarit.Casing", "default")
            columnReasonID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            columnReasonID.ExtendedProperties.Add("Deklarit.InternalName", "ReasonID")

            MyBase.Columns.Add(Me.columnReasonID)
            ' The description is required but defaults to DBNull. A row from NeweaReasonRow
            ' therefore needs it assigned before being added, or the non-null rule rejects the
            ' row.
            Me.columnReasonDescription = New System.Data.DataColumn("ReasonDescription", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnReasonDescription.AllowDBNull = False
            Me.columnReasonDescription.Caption = "Reason Description"
            ' A string longer than 50 characters is rejected when assigned.
            Me.columnReasonDescription.MaxLength = 50
            Me.columnReasonDescription.DefaultValue = DBNull.Value
            columnReasonDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            columnReasonDescription.ExtendedProperties.Add("IsKey", "false")
            columnReasonDescription.ExtendedProperties.Add("ReadOnly", "false")
            columnReasonDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            columnReasonDescription.ExtendedProperties.Add("Description", "Reason Description")
            columnReasonDescription.ExtendedProperties.Add("Length", "50")
            columnReasonDescription.ExtendedProperties.Add("Decimals", "0")
            columnReasonDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            columnReasonDescription.ExtendedProperties.Add("IsInReader", "true")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            columnReasonDescription.ExtendedProperties.Add("Deklarit.InternalName", "ReasonDescription")

            MyBase.Columns.Add(Me.columnReasonDescription)
            ' ReasonNo follows the same rules: required, DBNull by default, so it must be set
            ' before the row is added.
            Me.columnReasonNo = New System.Data.DataColumn("ReasonNo", GetType(System.Int32), "", System.Data.MappingType.Element)
            Me.columnReasonNo.AllowDBNull = False
            Me.columnReasonNo.Caption = "Reason No"
            Me.columnReasonNo.DefaultValue = DBNull.Value
            columnReasonNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            columnReasonNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            columnReasonNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            columnReasonNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            columnReasonNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            columnReasonNo.ExtendedProperties.Add("IsKey", "false")
            columnReasonNo.ExtendedProperties.Add("ReadOnly", "false")
            columnReasonNo.ExtendedProperties.Add("DeklaritType", "int")
            columnReasonNo.ExtendedProperties.Add("Description", "Reason No")
            columnReasonNo.ExtendedProperties.Add("Length", "5")
            columnReasonNo.ExtendedProperties.Add("Decimals", "0")
            columnReasonNo.ExtendedProperties.Add("AllowDBNulls", "false")
            columnReasonNo.ExtendedProperties.Add("IsInReader", "true")
            columnReasonNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            columnReasonNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            columnReasonNo.ExtendedProperties.Add("Deklarit.InternalName", "ReasonNo")

            MyBase.Columns.Add(Me.columnReasonNo)
            ' The primary key is set after all three columns are added, because it must reference
            ' a column already in the table. FindByReasonID relies on it.
            Me.PrimaryKey = New DataColumn() {Me.columnReasonID}

            '''ParentLvl
            ExtendedProperties.Add("ParentLvl", "")
            '''LevelName
            ExtendedProperties.Add("LevelName", "eaReason")
            '''Description
            ExtendedProperties.Add("Description", "eaReason")
            '''AllowInsert
            ExtendedProperties.Add("msprop:AllowInsert", "true")
            '''AllowUpdate
            ExtendedProperties.Add("msprop:AllowUpdate", "true")
            '''AllowDelete
            ExtendedProperties.Add("msprop:AllowDelete", "true")
            '''DefaultSortString
            ExtendedProperties.Add("Deklarit.DefaultSortString", "")

            ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")

        End Sub

        ''' <summary>
        ''' The base handler runs first, so standard RowChanged subscribers see the change before
        ''' the typed event fires. The typed event is raised only when it has subscribers. The same
        ''' order holds in the three overrides below.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.eaReasonRowChangedEvent) Is Nothing) Then
                RaiseEvent eaReasonRowChanged(Me, New eaReasonRowChangeEvent(CType(e.Row, eaReasonRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.eaReasonRowChangingEvent) Is Nothing) Then
                RaiseEvent eaReasonRowChanging(Me, New eaReasonRowChangeEvent(CType(e.Row, eaReasonRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.eaReasonRowDeletedEvent) Is Nothing) Then
                RaiseEvent eaReasonRowDeleted(Me, New eaReasonRowChangeEvent(CType(e.Row, eaReasonRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.eaReasonRowDeletingEvent) Is Nothing) Then
                RaiseEvent eaReasonRowDeleting(Me, New eaReasonRowChangeEvent(CType(e.Row, eaReasonRow), e.Action))
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Typed row with one property per column. Each property reads and writes through the column
    ''' fields cached on its table.
    ''' </summary>
    Public Class eaReasonRow
        Inherits DataRow

        Private tableeaReason As eaReasonDataTable

        ''' <summary>
        ''' Caches the typed owning table so each accessor can reach its column fields without
        ''' casting again.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaReason = CType(Me.Table, eaReasonDataTable)
        End Sub

        ''' <summary>
        ''' This getter has no DBNull handling, since the column does not allow null. There is also
        ''' no SetReasonIDNull for that reason.
        ''' </summary>
        Public Property ReasonID() As Long
            Get
                Return CType(Me(Me.tableeaReason.ReasonIDColumn), System.Int64)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaReason.ReasonIDColumn) = value
            End Set
        End Property

        Public Function IsReasonIDNull() As Boolean
            Return Me.IsNull(Me.tableeaReason.ReasonIDColumn)
        End Function

        Public Property ReasonDescription() As String
            Get
                ' Casting DBNull to String throws InvalidCastException. That exception is rethrown
                ' as StrongTypingException, with the original kept as its inner exception.
                Try
                    Return CType(Me(Me.tableeaReason.ReasonDescriptionColumn), System.String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value ReasonDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaReason.ReasonDescriptionColumn) = value
            End Set
        End Property

        Public Function IsReasonDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaReason.ReasonDescriptionColumn)
        End Function

        ''' <summary>
        ''' The column does not allow null, so a row holding DBNull here is refused when it is added
        ''' or when its edit ends.
        ''' </summary>
        Public Sub SetReasonDescriptionNull()
            Me(Me.tableeaReason.ReasonDescriptionColumn) = DBNull.Value
        End Sub

        Public Property ReasonNo() As Integer
            Get
                Try
                    ' Same pattern as ReasonDescription: a DBNull value surfaces as
                    ' StrongTypingException. Callers can check IsReasonNoNull first to avoid it.
                    Return CType(Me(Me.tableeaReason.ReasonNoColumn), System.Int32)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value ReasonNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableeaReason.ReasonNoColumn) = value
            End Set
        End Property

        Public Function IsReasonNoNull() As Boolean
            Return Me.IsNull(Me.tableeaReason.ReasonNoColumn)
        End Function

        Public Sub SetReasonNoNull()
            Me(Me.tableeaReason.ReasonNoColumn) = DBNull.Value
        End Sub

    End Class

    ''' <summary>
    ''' Event data for the typed row events, holding the row as eaReasonRow and the DataRowAction
    ''' taken from the standard event.
    ''' </summary>
    Public Class eaReasonRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaReasonRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaReasonRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaReasonRow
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
    ''' Signature shared by all four typed row events of eaReasonDataTable.
    ''' </summary>
    Public Delegate Sub eaReasonRowChangeEventHandler(ByVal sender As Object, ByVal e As eaReasonRowChangeEvent)

End Class
