' Defines a typed ADO.NET DataSet for disposal records, with one table, eaMobileDispose, of three
' columns: an auto-numbered Int64 key, an asset number string and an Int64 reason ID. The outer
' set owns the table and caches a reference to it, and the table caches its three DataColumn
' objects. The InitVars methods rebuild both caches whenever the schema is rebuilt: on clone, XML
' read, deserialization or table removal. Rows come out of the table as eaMobileDisposeRow objects
' through NewRowFromBuilder, and their typed properties read and write through the cached columns.
' The table's row events are raised again as typed events carrying eaMobileDisposeRowChangeEvent
' arguments.
Option Strict Off
Option Explicit On

<Serializable()> _
Public Class eaMobileDisposeDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the table named "eaMobileDispose" in Tables. InitVars refreshes it, and
    ''' it becomes Nothing once that table is removed.
    ''' </summary>
    Private tableeaMobileDispose As eaMobileDisposeDataTable

    ''' <summary>
    ''' Builds the schema between BeginInit and EndInit, then subscribes to collection changes so
    ''' that removing a table or relation re-syncs the cached table reference.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Backed by a field rather than the base property. The value is kept on the instance and
    ''' returned as set, starting at IncludeSchema.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = Value
        End Set
    End Property
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Shadowed only to hide the collection from designer code serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    ''' <summary>
    ''' Shadowed to declare a designer default of True; reads and writes pass straight through to
    ''' the base property.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)>
    Public Shadows Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal value As Boolean)
            MyBase.EnforceConstraints = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds only the names and the empty table when the base class asks for the derived schema.
    ''' The descriptive extended properties that InitClass adds are not added here.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base clone copies the schema. InitVars then points the clone's cached table and column
    ''' fields at the clone's own objects, not at those of the source.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As eaMobileDisposeDataSet = CType(MyBase.Clone, eaMobileDisposeDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps designer serialization from writing out the tables and relations,
    ''' because the constructor already builds them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeeaMobileDispose() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' With an embedded schema, the XML is first loaded into a plain DataSet. Then a typed table
    ''' shell is created from the loaded table's settings, the set-level properties are copied, and
    ''' Merge with MissingSchemaAction.Add brings in the columns and rows. Without a schema, the XML
    ''' is read directly into the existing typed schema.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            ' Clears the current tables and data, so that the schema read from the stream replaces
            ' rather than extends what the constructor built.
            Me.Reset()
            Dim ds As DataSet = New DataSet
            ds.ReadXml(reader)
            ' A stream without this table leaves the set without it, and InitVars then sets the
            ' cached reference to Nothing.
            If (Not (ds.Tables("eaMobileDispose")) Is Nothing) Then
                ' The new shell copies only table-level settings, not columns. Its columns and key
                ' arrive in the Merge below.
                Me.Tables.Add(New eaMobileDisposeDataTable(ds.Tables("eaMobileDispose")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False lets incoming values overwrite; Add creates any columns or
            ' tables the typed set still lacks.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Binds the cached table and its column fields after Merge, because the columns did
            ' not exist earlier in this path.
            Me.InitVars()
        Else
            ' Extended properties read from the XML would otherwise clash with the keys already
            ' added by InitClass.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Round-trips the schema through memory: it writes it as XSD text, rewinds, and parses it back
    ''' into an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Without rewinding, the reader would start at the end of the stream and find no schema.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Rebinds both the table reference and the table's column fields.
    ''' </summary>
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' When initTable is False only the table reference is refreshed, and the table's column fields
    ''' stay as they are. The binary deserialization path uses this.
    ''' </summary>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Returns Nothing when no table by this name exists, for example after removal. The cast
        ' then yields Nothing.
        Me.tableeaMobileDispose = CType(Me.Tables("eaMobileDispose"), eaMobileDisposeDataTable)
        If initTable Then
            ' The guard keeps a removed or missing table from causing a null dereference.
            If (Not (Me.tableeaMobileDispose) Is Nothing) Then
                Me.tableeaMobileDispose.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Additions are ignored: they do not invalidate the cached reference, while a removal may
    ''' leave it pointing at a table no longer in the set.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Used by XML serialization to describe this set. It registers the full schema in the set
    ''' passed in and returns a type whose content is a single xs:any limited to this set's
    ''' namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance supplies the schema text and namespace; its data is not used.
        Dim ds As eaMobileDisposeDataSet = New eaMobileDisposeDataSet
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    Public Delegate Sub eaMobileDisposeRowChangeEventHandler(ByVal sender As Object, ByVal e As eaMobileDisposeRowChangeEvent)

    ''' <summary>
    ''' Content visibility makes designers serialize the table's contents through this property,
    ''' since Tables itself is hidden.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaMobileDispose() As eaMobileDisposeDataTable
        Get
            ' Can be Nothing if the table was removed from Tables or was absent from XML that was
            ' read.
            Return Me.tableeaMobileDispose
        End Get
    End Property

    ''' <summary>
    ''' Deserialization constructor. False tells the base class not to build the schema, because
    ''' this constructor builds it from the serialized data.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' In binary form the base constructor has already restored the tables, so only the cached
        ' reference needs rebinding before the handlers are attached.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML form stores the schema as a string under the key "XmlSchema"; the rows are
        ' restored later by GetSerializationData.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            ' Same rebuild as ReadXmlSerializable, but only the schema is loaded here, so Merge
            ' adds columns and constraints with no rows yet.
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("eaMobileDispose")) Is Nothing) Then
                Me.Tables.Add(New eaMobileDisposeDataTable(ds.Tables("eaMobileDispose")))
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
        ' Loads the serialized row data into the schema that now exists; it must come after the
        ' schema has been built.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Adds descriptive metadata as key-value extended properties, which a consumer can read at run
    ''' time.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()

        ' ExtendedProperties.Add throws on a duplicate key, so InitClass must run only once per
        ' instance. That is why the derived-schema path calls InitClassBase instead.
        Me.ExtendedProperties.Add("DataAdapterName", "eaMobileDisposeDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2129")


        Me.ExtendedProperties.Add("DataSetName", "eaMobileDisposeDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IeaMobileDisposeDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "eaMobileDispose")
        Me.ExtendedProperties.Add("ObjectDescription", "eaMobileDispose")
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
    ''' Builds the part of the schema shared by the constructor and InitializeDerivedDataSet: the
    ''' set name, namespace and one empty typed table.
    ''' </summary>
    Private Sub InitClassBase()
        Me.DataSetName = "eaMobileDisposeDataSet"
        Me.Namespace = "http://www.tempuri.org/eaMobileDispose"

        ' The table's own constructor gives it the name "eaMobileDispose", which every lookup in
        ' InitVars and the XML paths depends on.
        Me.tableeaMobileDispose = New eaMobileDisposeDataTable()
        Me.Tables.Add(Me.tableeaMobileDispose)


    End Sub

    ''' <summary>
    ''' Typed table. Its column fields are cached for the row properties, and it adds typed add,
    ''' find, remove and event members on top of DataTable.
    ''' </summary>
    <System.Serializable()> _
    Public Class eaMobileDisposeDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached columns, set by InitClass when first built and by InitVars after cloning or
        ''' deserialization. Row properties read through them.
        ''' </summary>
        Private columnMobileDisposeID As DataColumn

        Private columnMobileDisposeAssetNo As DataColumn

        Private columnReasonID As DataColumn


        ''' <summary>
        ''' Builds the three columns and the primary key; the name is set before InitClass runs.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "eaMobileDispose"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Creates an empty shell that mirrors another table's name and table-level settings; no
        ''' columns or rows are copied. The source table must belong to a DataSet, because its
        ''' settings are compared with that DataSet's.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Settings are copied only where the source differs from its own DataSet. Otherwise
            ' the shell inherits them from the set it is added to.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Prefix = table.Prefix
            MinimumCapacity = table.MinimumCapacity
            DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Hidden from property browsers. It counts every row in Rows, including rows marked
        ''' deleted but not yet accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Throws IndexOutOfRangeException for an index outside 0 to Count - 1, and the cast relies
        ''' on NewRowFromBuilder producing only typed rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaMobileDisposeRow
            Get
                Return CType(Me.Rows(index), eaMobileDisposeRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the DataTable row events, raised from the On* overrides below
        ''' after the base event.
        ''' </summary>
        Public Event eaMobileDisposeRowChanged As eaMobileDisposeRowChangeEventHandler

        Public Event eaMobileDisposeRowChanging As eaMobileDisposeRowChangeEventHandler

        Public Event eaMobileDisposeRowDeleted As eaMobileDisposeRowChangeEventHandler

        Public Event eaMobileDisposeRowDeleting As eaMobileDisposeRowChangeEventHandler

        ''' <summary>
        ''' The key is not passed in; AutoIncrement assigns it. In an empty table the first call
        ''' gives MobileDisposeID -1 and the second -2. A null asset number leaves the column null,
        ''' and Rows.Add then rejects the row because the column disallows nulls. A string longer
        ''' than 50 characters is rejected at assignment by MaxLength.
        ''' </summary>
        Public Overloads Function AddeaMobileDisposeRow(ByVal mobileDisposeAssetNo As String, ByVal reasonID As Long) As eaMobileDisposeRow
            Dim row As eaMobileDisposeRow = CType(Me.NewRow, eaMobileDisposeRow)
            row("MobileDisposeAssetNo") = mobileDisposeAssetNo
            row("ReasonID") = reasonID
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Looks the row up through the primary key index and returns Nothing when no row has that
        ''' ID.
        ''' </summary>
        Public Function FindByMobileDisposeID(ByVal mobileDisposeID As Long) As eaMobileDisposeRow
            Return CType(Me.Rows.Find(New Object() {mobileDisposeID}), eaMobileDisposeRow)
        End Function

        ''' <summary>
        ''' Enumerates Rows, so For Each yields rows typed as Object, including deleted ones whose
        ''' values can no longer be read.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' After the base clone copies the columns, InitVars rebinds the column fields to the
        ''' clone's columns, not the source's.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As eaMobileDisposeDataTable = CType(MyBase.Clone, eaMobileDisposeDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Attaches a row made by NeweaMobileDisposeRow; all constraints and the AutoIncrement key
        ''' apply at this point.
        ''' </summary>
        Public Overloads Sub AddeaMobileDisposeRow(ByVal row As eaMobileDisposeRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Returns a detached row with a new AutoIncrement key and nulls elsewhere. It must be
        ''' filled in before it is added.
        ''' </summary>
        Public Function NeweaMobileDisposeRow() As eaMobileDisposeRow
            Return CType(Me.NewRow, eaMobileDisposeRow)
        End Function

        ''' <summary>
        ''' Makes NewRow, Rows.Add and loading create eaMobileDisposeRow objects, which every cast
        ''' to that type in this code relies on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaMobileDisposeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaMobileDisposeRow)
        End Function

        Public Sub RemoveeaMobileDisposeRow(ByVal row As eaMobileDisposeRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Describes this table for XML serialization: inline schema elements may appear any number
        ''' of times, followed by at least one diffgram element. Two fixed attributes name the set's
        ''' namespace and this table type.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            Dim ds As eaMobileDisposeDataSet = New eaMobileDisposeDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with an unbounded MaxOccurs allows any number of schema elements,
            ' including none.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required, at least once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaMobileDisposeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' The base constructor restores the columns and rows; InitVars then binds the cached
        ''' column fields to them by name.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property MobileDisposeIDColumn() As DataColumn
            Get
                Return Me.columnMobileDisposeID
            End Get
        End Property

        Public ReadOnly Property MobileDisposeAssetNoColumn() As DataColumn
            Get
                Return Me.columnMobileDisposeAssetNo
            End Get
        End Property

        Public ReadOnly Property ReasonIDColumn() As DataColumn
            Get
                Return Me.columnReasonID
            End Get
        End Property

        ''' <summary>
        ''' Lookups are by name and yield Nothing for a column that is missing, for example in a
        ''' shell whose columns have not been merged in yet.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMobileDisposeID = MyBase.Columns("MobileDisposeID")
            Me.columnMobileDisposeAssetNo = MyBase.Columns("MobileDisposeAssetNo")
            Me.columnReasonID = MyBase.Columns("ReasonID")
        End Sub

        ''' <summary>
        ''' Creates each column, sets its constraints, attaches descriptive extended properties and
        ''' adds it to the table; finally it sets the key.
        ''' </summary>
        Public Sub InitClass()
            Me.columnMobileDisposeID = New DataColumn("MobileDisposeID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnMobileDisposeID.AllowDBNull = False
            Me.columnMobileDisposeID.Caption = "Mobile Dispose ID"
            Me.columnMobileDisposeID.Unique = True
            ' The seed -1 and step -1 make locally generated keys negative and decreasing, -1, -2,
            ' -3 and so on.
            Me.columnMobileDisposeID.AutoIncrement = True
            Me.columnMobileDisposeID.AutoIncrementSeed = -1
            Me.columnMobileDisposeID.AutoIncrementStep = -1
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            ' The keys in these extended properties are plain metadata; they do not change how
            ' DataColumn behaves.
            Me.columnMobileDisposeID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("IsKey", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileDisposeID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Description", "Mobile Dispose ID")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Length", "12")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Decimals", "0")
            Me.columnMobileDisposeID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnMobileDisposeID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileDisposeID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileDisposeID.ExtendedProperties.Add("Deklarit.InternalName", "MobileDisposeID")
            Me.Columns.Add(Me.columnMobileDisposeID)
            Me.columnMobileDisposeAssetNo = New DataColumn("MobileDisposeAssetNo", GetType(System.String), "", System.Data.MappingType.Element)
            Me.columnMobileDisposeAssetNo.AllowDBNull = False
            Me.columnMobileDisposeAssetNo.Caption = "Mobile Dispose Asset No"
            ' Enforced by DataColumn: assigning a longer string throws at the moment of
            ' assignment.
            Me.columnMobileDisposeAssetNo.MaxLength = 50
            ' New rows start null in this column even though nulls are disallowed, so a value must
            ' be set before the row is added.
            Me.columnMobileDisposeAssetNo.DefaultValue = System.Convert.DBNull
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("IsKey", "false")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Description", "Mobile Dispose Asset No")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Length", "50")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Decimals", "0")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("IsInReader", "true")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnMobileDisposeAssetNo.ExtendedProperties.Add("Deklarit.InternalName", "MobileDisposeAssetNo")
            Me.Columns.Add(Me.columnMobileDisposeAssetNo)
            Me.columnReasonID = New DataColumn("ReasonID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnReasonID.AllowDBNull = False
            Me.columnReasonID.Caption = "Reason ID"
            ' As with the asset number, new rows start null here and need a ReasonID before
            ' Rows.Add accepts them.
            Me.columnReasonID.DefaultValue = System.Convert.DBNull
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnReasonID.ExtendedProperties.Add("IsKey", "false")
            Me.columnReasonID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnReasonID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnReasonID.ExtendedProperties.Add("Description", "Reason ID")
            Me.columnReasonID.ExtendedProperties.Add("Length", "12")
            Me.columnReasonID.ExtendedProperties.Add("Decimals", "0")
            Me.columnReasonID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnReasonID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnReasonID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnReasonID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnReasonID.ExtendedProperties.Add("Deklarit.InternalName", "ReasonID")
            Me.Columns.Add(Me.columnReasonID)
            ' Makes Rows.Find work for FindByMobileDisposeID and adds a uniqueness constraint on
            ' the ID.
            Me.PrimaryKey = New DataColumn() {Me.columnMobileDisposeID}
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "eaMobileDispose")

            Me.ExtendedProperties.Add("Description", "eaMobileDispose")
            Me.ExtendedProperties.Add("msprop:AllowInsert", "true")
            Me.ExtendedProperties.Add("msprop:AllowUpdate", "true")
            Me.ExtendedProperties.Add("msprop:AllowDelete", "true")
            Me.ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            Me.ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")

        End Sub

        ''' <summary>
        ''' Each override runs the base handler first, so the untyped DataTable events fire before
        ''' the typed ones. The cast relies on every row being an eaMobileDisposeRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaMobileDisposeRowChanged(Me, New eaMobileDisposeRowChangeEvent(CType(e.Row, eaMobileDisposeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaMobileDisposeRowChanging(Me, New eaMobileDisposeRowChangeEvent(CType(e.Row, eaMobileDisposeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaMobileDisposeRowDeleted(Me, New eaMobileDisposeRowChangeEvent(CType(e.Row, eaMobileDisposeRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaMobileDisposeRowDeleting(Me, New eaMobileDisposeRowChangeEvent(CType(e.Row, eaMobileDisposeRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' Typed row: each property reads or writes its value through the column cached in the owning
    ''' table.
    ''' </summary>
    Public Class eaMobileDisposeRow
        Inherits DataRow

        Private tableeaMobileDispose As eaMobileDisposeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table so that properties can reach its column fields without
            ' casting each time.
            Me.tableeaMobileDispose = CType(Me.Table, eaMobileDisposeDataTable)
        End Sub

        Public Property MobileDisposeID() As Long
            Get
                ' Unlike the other getters, a DBNull value here raises a plain
                ' InvalidCastException, not a StrongTypingException.
                Return (CType(Me(Me.tableeaMobileDispose.MobileDisposeIDColumn), Long))
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaMobileDispose.MobileDisposeIDColumn) = Value
            End Set
        End Property

        Public Function IsMobileDisposeIDNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileDispose.MobileDisposeIDColumn)
        End Function


        Public Property MobileDisposeAssetNo() As String
            Get
                Try
                    ' Casting DBNull to String throws InvalidCastException, which is caught and
                    ' rethrown below with the column named.
                    Return (CType(Me(Me.tableeaMobileDispose.MobileDisposeAssetNoColumn), String))
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value MobileDisposeAssetNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaMobileDispose.MobileDisposeAssetNoColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Test this before reading MobileDisposeAssetNo to avoid the exception on a null value.
        ''' </summary>
        Public Function IsMobileDisposeAssetNoNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileDispose.MobileDisposeAssetNoColumn)
        End Function

        ''' <summary>
        ''' Nulls are disallowed in this column, so the table rejects the row while the value stays
        ''' null.
        ''' </summary>
        Public Sub SetMobileDisposeAssetNoNull()
            Me(Me.tableeaMobileDispose.MobileDisposeAssetNoColumn) = System.Convert.DBNull
        End Sub

        Public Property ReasonID() As Long
            Get
                Try
                    ' DBNull cannot convert to Long; that failure is turned into a
                    ' StrongTypingException below.
                    Return (CType(Me(Me.tableeaMobileDispose.ReasonIDColumn), Long))
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value ReasonID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaMobileDispose.ReasonIDColumn) = Value
            End Set
        End Property

        Public Function IsReasonIDNull() As Boolean
            Return Me.IsNull(Me.tableeaMobileDispose.ReasonIDColumn)
        End Function

        ''' <summary>
        ''' ReasonID disallows nulls as well, so this is only accepted as an interim state before a
        ''' value is assigned.
        ''' </summary>
        Public Sub SetReasonIDNull()
            Me(Me.tableeaMobileDispose.ReasonIDColumn) = System.Convert.DBNull
        End Sub


    End Class

    ''' <summary>
    ''' Event arguments for the typed row events: the affected row and the DataRowAction passed on
    ''' from the underlying event.
    ''' </summary>
    Public Class eaMobileDisposeRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaMobileDisposeRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaMobileDisposeRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaMobileDisposeRow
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
End Class
