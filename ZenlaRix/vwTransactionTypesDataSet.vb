' Defines a strongly typed ADO.NET DataSet that holds one table of transaction types with three
' columns: a 64-bit ID, a description and a number, the two strings capped at 50 characters. The
' outer class builds its schema when constructed and caches a reference to the typed table.
' InitVars refreshes that reference after cloning, after XML or binary deserialization, and
' whenever a table is removed. The nested table class defines the columns, creates typed rows and
' re-raises the base DataTable row events as typed events that carry the row and its action. The
' row class exposes each column as a typed property that throws StrongTypingException on DBNull,
' paired with IsNull and SetNull methods.
Option Strict Off
Option Explicit On

<Serializable()> _
Public Class vwTransactionTypesDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the typed table, set by InitClassBase and re-read by name in InitVars.
    ''' It becomes Nothing after the table is removed, or when deserialized XML contains no
    ''' eaTransactionTypes table.
    ''' </summary>
    Private tableeaTransactionTypes As eaTransactionTypesDataTable

    ''' <summary>
    ''' Backing field for the SchemaSerializationMode override below, starting at IncludeSchema so
    ''' serialized output carries the schema unless a caller changes it.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
    ''' <summary>
    ''' Content visibility lets designer serialization descend into the typed table, while the
    ''' Tables and Relations shadows below are hidden instead.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaTransactionTypes() As eaTransactionTypesDataTable
        Get
            Return Me.tableeaTransactionTypes
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit bracket the schema build so the table and its columns are added as
        ' one initialization batch.
        Me.BeginInit()
        Me.InitClass()
        ' Handlers are attached only after InitClass, so adding the initial table does not reach
        ' SchemaChanged; from then on, removing a table or relation re-reads the cached table
        ' field.
        Dim schemaChangedHandler As New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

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
    ''' The base DataSet calls this to rebuild the typed schema; it runs InitClassBase only, so the
    ''' dataset-level extended properties added by InitClass are not added here.
    ''' </summary>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClassBase()
        Me.EndInit()
    End Sub

    Public Overrides Function Clone() As DataSet
        ' The base clone copies the schema into a new instance of this type; InitVars then
        ' re-reads the table by name so the typed accessor points at the clone's own table rather
        ' than the original's.
        Dim ds As vwTransactionTypesDataSet = CType(MyBase.Clone, vwTransactionTypesDataSet)
        ds.InitVars()
        Return ds
    End Function

    ''' <summary>
    ''' Returning False for Tables and Relations keeps them out of designer code generation, leaving
    ''' the typed eaTransactionTypes property as the serialized route.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeeaTransactionTypes() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds this dataset from XML. With an embedded schema, it reads everything into a plain
    ''' DataSet first and copies the shape and data across. Otherwise it reads straight into the
    ''' existing typed schema.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema Then
            ' Reset removes the table built by the constructor; without it, adding the new typed
            ' table of the same name below would throw a duplicate-name error.
            Me.Reset()
            Dim ds As DataSet = New DataSet
            ds.ReadXml(reader)
            If Not (ds.Tables("eaTransactionTypes") Is Nothing) Then
                ' The copying constructor transfers only table-level settings and no columns; the
                ' columns arrive through the Merge below, and the table's InitVars then binds to
                ' them by name.
                MyBase.Tables.Add(New eaTransactionTypesDataTable(ds.Tables("eaTransactionTypes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create the typed table's columns, plus any other
            ' tables or columns present in the XML, before the rows are copied. The False argument
            ' means existing changes are not preserved over incoming ones.
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Cleared so the dataset-level entries added by InitClass do not remain alongside
            ' whatever the XML supplies.
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        ' The schema is written into memory and parsed back as an XmlSchema object; Position is
        ' reset to 0 because the writer leaves the stream at its end, and the reader would
        ' otherwise see no content.
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Refreshes both the dataset's table field and the table's column fields.
    ''' </summary>
    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' initTable False skips the table's own InitVars. The binary-deserialization constructor uses
    ''' this because the table's serialization constructor has already bound its columns.
    ''' </summary>
    Friend Sub InitVars(ByVal initTable As Boolean)
        ' The cast yields Nothing when no table of that name exists, and callers of the typed
        ' property must allow for that.
        Me.tableeaTransactionTypes = CType(Me.Tables("eaTransactionTypes"), eaTransactionTypesDataTable)
        If initTable = True Then
            If Not (Me.tableeaTransactionTypes Is Nothing) Then
                Me.tableeaTransactionTypes.InitVars()
            End If
        End If
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger a refresh, which is enough to clear the cached field when the
        ' table goes away. Adding a replacement table does not update the field until InitVars
        ' runs through another path.
        If e.Action = ComponentModel.CollectionChangeAction.Remove Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Adds this dataset's full schema to the set and returns a complex type whose only particle is
    ''' an xs:any in the dataset's namespace. The type therefore refers to that schema rather than
    ''' repeating it; a throwaway instance supplies both the schema and the namespace.
    ''' </summary>
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
        Dim ds As vwTransactionTypesDataSet = New vwTransactionTypesDataSet
        Dim type As Xml.Schema.XmlSchemaComplexType = New Xml.Schema.XmlSchemaComplexType
        Dim sequence As Xml.Schema.XmlSchemaSequence = New Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The False argument stops the base constructor from building the schema itself, leaving
        ' the XML branch below to do it. On the binary path the tables are already present after
        ' this call, so only the cached fields need re-reading.
        MyBase.New(info, context, False)
        If Me.IsBinarySerialized(info, context) = True Then
            ' Handlers are re-attached here because the binary path returns early and never
            ' reaches the attachment at the end of the constructor.
            Me.InitVars(False)
            Dim schemaChangedHandler1 As New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The "XmlSchema" entry holds the schema text. The rows are loaded separately by
        ' GetSerializationData after the schema has been rebuilt.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema Then
            ' Follows the same pattern as ReadXmlSerializable, but only the schema is read into
            ' the plain DataSet, so the Merge transfers structure and properties without row data.
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not (ds.Tables("eaTransactionTypes") Is Nothing) Then
                MyBase.Tables.Add(New eaTransactionTypesDataTable(ds.Tables("eaTransactionTypes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized rows into the schema just built; it must follow the schema step, or
        ' the data would have no matching columns.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged)
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Builds the schema, then attaches string annotations for consumers elsewhere in the program.
    ''' ExtendedProperties rejects a duplicate key, so this may run only once per instance.
    ''' </summary>
    Private Sub InitClass()
        Me.InitClassBase()
        Me.ExtendedProperties.Add("DataAdapterName", "vwTransactionTypesDataAdapter")
        Me.ExtendedProperties.Add("BigImage", " ")
        Me.ExtendedProperties.Add("SmallImage", " ")
        Me.ExtendedProperties.Add("Image", " ")
        Me.ExtendedProperties.Add("Deklarit.PermissionBaseId", "2086")
        Me.ExtendedProperties.Add("DataSetName", "vwTransactionTypesDataSet")
        Me.ExtendedProperties.Add("DataAdapterInterfaceName", "IvwTransactionTypesDataAdapter")
        Me.ExtendedProperties.Add("ObjectName", "vwTransactionTypes")
        Me.ExtendedProperties.Add("ObjectDescription", "vwTransactionTypes")
        Me.ExtendedProperties.Add("ObjectType", "DataProvider")
        Me.ExtendedProperties.Add("ObjectPath", "\DataProviders")
        Me.ExtendedProperties.Add("NameSpace", "ZenlaRix")
        Me.ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        Me.ExtendedProperties.Add("CachePriority", "Medium")
        Me.ExtendedProperties.Add("DefaultBusinessComponent", "eaTransactionTypes")
        Me.ExtendedProperties.Add("Deklarit.GroupByAttributes", "")
        Me.ExtendedProperties.Add("Deklarit.GenerateCRUDForDP", "false")
        Me.ExtendedProperties.Add("Deklarit.ExtendedView", "false")
        Me.ExtendedProperties.Add("Deklarit.ShowGroupByDP", "True")
        Me.ExtendedProperties.Add("Deklarit.UseSuggestInFK", "False")
        Me.ExtendedProperties.Add("Deklarit.BCForNewOption", "")
        Me.ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        Me.ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub

    Private Sub InitClassBase()
        ' The name and namespace are set before the table is added, so the table inherits the
        ' dataset's namespace rather than carrying its own.
        Me.DataSetName = "vwTransactionTypesDataSet"
        Me.Namespace = "http://www.tempuri.org/vwTransactionTypes"
        Me.tableeaTransactionTypes = New eaTransactionTypesDataTable
        MyBase.Tables.Add(Me.tableeaTransactionTypes)
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events the table raises.
    ''' </summary>
    Public Delegate Sub eaTransactionTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As eaTransactionTypesRowChangeEvent)

    ''' <summary>
    ''' A DataTable specialised for this schema. Enumerating it walks Rows and yields items typed as
    ''' Object, so For Each callers must cast to eaTransactionTypesRow.
    ''' </summary>
    <Serializable()> _
       Public Class eaTransactionTypesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Cached column references, set by InitClass when the table is built and by InitVars when
        ''' it is cloned or deserialized; the typed row properties read them directly.
        ''' </summary>
        Private columnTransactionTypeID As DataColumn

        Private columnTransactionTypeDescription As DataColumn

        Private columnTransactionTypeNo As DataColumn

        Public Sub New()
            MyBase.New()
            ' The name is set before InitClass, because the dataset and InitVars look the table up
            ' by this exact name.
            Me.TableName = "eaTransactionTypes"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an untyped table; the source must belong to a DataSet,
        ''' since its DataSet's values are read. CaseSensitive, Locale and Namespace are copied only
        ''' when they differ from that DataSet's, so otherwise the new table keeps inheriting them.
        ''' No columns or rows are copied.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString culture names rather than by object
            ' reference.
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
        ''' Browsable False hides this from property grids; it always equals Rows.Count.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
             Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count-1 throws from the Rows collection. The cast succeeds because
        ''' NewRowFromBuilder creates only typed rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As eaTransactionTypesRow
            Get
                Return CType(Me.Rows(index), eaTransactionTypesRow)
            End Get
        End Property

        Public Event eaTransactionTypesRowChanged As eaTransactionTypesRowChangeEventHandler

        Public Event eaTransactionTypesRowChanging As eaTransactionTypesRowChangeEventHandler

        Public Event eaTransactionTypesRowDeleted As eaTransactionTypesRowChangeEventHandler

        Public Event eaTransactionTypesRowDeleting As eaTransactionTypesRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows directly, which still includes rows marked Deleted until AcceptChanges
        ''' runs.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            ' InitVars re-binds the column fields to the clone's own columns, so its typed row
            ' properties do not read through the original table's column objects.
            Dim cln As eaTransactionTypesDataTable = CType(MyBase.Clone, eaTransactionTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row must come from NeweaTransactionTypesRow on this table; the Rows collection
        ''' throws if it is already attached or belongs to another table.
        ''' </summary>
        Public Sub AddeaTransactionTypesRow(ByVal row As eaTransactionTypesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The returned row is detached, with every column at DBNull, until it is passed to
        ''' AddeaTransactionTypesRow.
        ''' </summary>
        Public Function NeweaTransactionTypesRow() As eaTransactionTypesRow
            Return CType(Me.NewRow, eaTransactionTypesRow)
        End Function

        ''' <summary>
        ''' Together with GetRowType, this makes NewRow and every loading path create
        ''' eaTransactionTypesRow instances, which the casts in Item and the event overrides rely
        ''' on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaTransactionTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaTransactionTypesRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely instead of marking it Deleted,
        ''' so no pending delete is left for a later update.
        ''' </summary>
        Public Sub RemoveeaTransactionTypesRow(ByVal row As eaTransactionTypesRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Describes the table for XML schema consumers as any number of schema elements processed
        ''' laxly, followed by one required diffgram element. Two fixed attributes give the dataset
        ''' namespace and the typed table's name; a throwaway dataset supplies the schema added to
        ''' the set.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
            Dim type As Xml.Schema.XmlSchemaComplexType = New Xml.Schema.XmlSchemaComplexType
            Dim sequence As Xml.Schema.XmlSchemaSequence = New Xml.Schema.XmlSchemaSequence
            Dim ds As vwTransactionTypesDataSet = New vwTransactionTypesDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded occurrence count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaTransactionTypesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns from the serialized data; InitVars then
            ' binds the cached column fields to them by name.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property TransactionTypeIDColumn() As DataColumn
            Get
                Return Me.columnTransactionTypeID
            End Get
        End Property

        Public ReadOnly Property TransactionTypeDescriptionColumn() As DataColumn
            Get
                Return Me.columnTransactionTypeDescription
            End Get
        End Property

        Public ReadOnly Property TransactionTypeNoColumn() As DataColumn
            Get
                Return Me.columnTransactionTypeNo
            End Get
        End Property

        ''' <summary>
        ''' ItemArray assigns values by position, so the order here (ID, description, number) must
        ''' match the order in which InitClass adds the columns. For example, (7, "Refund", "R7")
        ''' sets ID 7, description "Refund" and number "R7". A string over 50 characters throws
        ''' before the row is added.
        ''' </summary>
        Public Function AddeaTransactionTypesRow(ByVal transactionTypeID As Long, ByVal transactionTypeDescription As String, ByVal transactionTypeNo As String) As eaTransactionTypesRow
            Dim rowTable As eaTransactionTypesRow = CType(Me.NewRow, eaTransactionTypesRow)
            rowTable.ItemArray = New Object() {transactionTypeID, transactionTypeDescription, transactionTypeNo}
            Me.Rows.Add(rowTable)
            Return rowTable
        End Function

        ''' <summary>
        ''' Each lookup returns Nothing if a column of that name is absent, and later typed property
        ''' access would then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnTransactionTypeID = MyBase.Columns("TransactionTypeID")
            Me.columnTransactionTypeDescription = MyBase.Columns("TransactionTypeDescription")
            Me.columnTransactionTypeNo = MyBase.Columns("TransactionTypeNo")
        End Sub

        ''' <summary>
        ''' Adds the three columns in positional order, which AddeaTransactionTypesRow depends on.
        ''' Each column defaults to DBNull, so the typed getters throw until a value is set. The
        ''' extended properties are annotations only: entries such as ReadOnly or AllowDBNulls do
        ''' not change the DataColumn's own ReadOnly or AllowDBNull.
        ''' </summary>
        Public Sub InitClass()
            Me.columnTransactionTypeID = New DataColumn("TransactionTypeID", GetType(System.Int64), "", System.Data.MappingType.Element)
            Me.columnTransactionTypeID.Caption = "Transaction Type ID"
            Me.columnTransactionTypeID.DefaultValue = Convert.DBNull
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnTransactionTypeID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("IsKey", "false")
            Me.columnTransactionTypeID.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Description", "Transaction Type ID")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Length", "12")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Decimals", "0")
            Me.columnTransactionTypeID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnTransactionTypeID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnTransactionTypeID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnTransactionTypeID.ExtendedProperties.Add("Deklarit.InternalName", "TransactionTypeID")
            MyBase.Columns.Add(Me.columnTransactionTypeID)
            Me.columnTransactionTypeDescription = New DataColumn("TransactionTypeDescription", GetType(String), "", System.Data.MappingType.Element)
            Me.columnTransactionTypeDescription.Caption = "Tranasaction Type Description"
            ' MaxLength is enforced by the DataColumn, so assigning a longer string throws.
            Me.columnTransactionTypeDescription.MaxLength = 50
            Me.columnTransactionTypeDescription.DefaultValue = Convert.DBNull
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Description", "Tranasaction Type Description")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Length", "50")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnTransactionTypeDescription.ExtendedProperties.Add("Deklarit.InternalName", "TransactionTypeDescription")
            MyBase.Columns.Add(Me.columnTransactionTypeDescription)
            Me.columnTransactionTypeNo = New DataColumn("TransactionTypeNo", GetType(String), "", System.Data.MappingType.Element)
            Me.columnTransactionTypeNo.Caption = "Transaction Type No"
            Me.columnTransactionTypeNo.MaxLength = 50
            Me.columnTransactionTypeNo.DefaultValue = Convert.DBNull
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.RelevantData", "false")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("IsKey", "false")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("ReadOnly", "true")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Description", "Transaction Type No")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Length", "50")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Decimals", "0")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("DomainType", "SearchString")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("IsInReader", "true")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnTransactionTypeNo.ExtendedProperties.Add("Deklarit.InternalName", "TransactionTypeNo")
            MyBase.Columns.Add(Me.columnTransactionTypeNo)
            ' Table-level annotations follow the same key/value pattern as the column ones and are
            ' not read by the DataTable itself.
            Me.ExtendedProperties.Add("ParentLvl", "")
            Me.ExtendedProperties.Add("LevelName", "vwTransactionTypes")
            Me.ExtendedProperties.Add("Description", "eaTransactionTypes")
            Me.ExtendedProperties.Add("HasOrder", "false")
            Me.ExtendedProperties.Add("OrderAttributes", "")
            Me.ExtendedProperties.Add("Deklarit.NumberOfRows", "0")
        End Sub

        ''' <summary>
        ''' Each override calls the base first, so untyped RowChanged handlers run before the typed
        ''' event fires with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaTransactionTypesRowChanged(Me, New eaTransactionTypesRowChangeEvent(CType(e.Row, eaTransactionTypesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaTransactionTypesRowChanging(Me, New eaTransactionTypesRowChangeEvent(CType(e.Row, eaTransactionTypesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaTransactionTypesRowDeleted(Me, New eaTransactionTypesRowChangeEvent(CType(e.Row, eaTransactionTypesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The deleting event fires before the row leaves the Unchanged or Modified state, so
        ''' handlers can still read its current values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaTransactionTypesRowDeleting(Me, New eaTransactionTypesRowChangeEvent(CType(e.Row, eaTransactionTypesRow), e.Action))
        End Sub

    End Class

    ''' <summary>
    ''' A DataRow for this table, holding a reference to its typed table so each property can reach
    ''' the cached column objects.
    ''' </summary>
    Public Class eaTransactionTypesRow
        Inherits DataRow
        Private tableeaTransactionTypes As eaTransactionTypesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Created only through the table's NewRowFromBuilder, so Me.Table is always an
            ' eaTransactionTypesDataTable and the cast holds.
            Me.tableeaTransactionTypes = CType(Me.Table, eaTransactionTypesDataTable)
        End Sub

        Public Property TransactionTypeID() As Long
            Get
                ' Casting DBNull to Long raises InvalidCastException, which is rethrown as
                ' StrongTypingException; call IsTransactionTypeIDNull first to avoid it.
                Try
                    Return CType(Me(Me.tableeaTransactionTypes.TransactionTypeIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value TransactionTypeID because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaTransactionTypes.TransactionTypeIDColumn) = value
            End Set
        End Property

        Public Function IsTransactionTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableeaTransactionTypes.TransactionTypeIDColumn)
        End Function

        Public Sub SetTransactionTypeIDNull()
            ' DBNull is the column's default, so this returns the field to the state of a freshly
            ' created row.
            Me(Me.tableeaTransactionTypes.TransactionTypeIDColumn) = Convert.DBNull
        End Sub

        Public Property TransactionTypeDescription() As String
            Get
                ' As with the ID, a DBNull value turns into StrongTypingException; an empty string
                ' is returned normally.
                Try
                    Return CType(Me(Me.tableeaTransactionTypes.TransactionTypeDescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value TransactionTypeDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Values longer than 50 characters are rejected by the column's MaxLength.
                Me(Me.tableeaTransactionTypes.TransactionTypeDescriptionColumn) = value
            End Set
        End Property

        Public Function IsTransactionTypeDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaTransactionTypes.TransactionTypeDescriptionColumn)
        End Function

        Public Sub SetTransactionTypeDescriptionNull()
            Me(Me.tableeaTransactionTypes.TransactionTypeDescriptionColumn) = Convert.DBNull
        End Sub

        Public Property TransactionTypeNo() As String
            Get
                ' Same DBNull rule as the other getters; check IsTransactionTypeNoNull before
                ' reading.
                Try
                    Return CType(Me(Me.tableeaTransactionTypes.TransactionTypeNoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value TransactionTypeNo because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaTransactionTypes.TransactionTypeNoColumn) = value
            End Set
        End Property

        Public Function IsTransactionTypeNoNull() As Boolean
            Return Me.IsNull(Me.tableeaTransactionTypes.TransactionTypeNoColumn)
        End Function

        Public Sub SetTransactionTypeNoNull()
            Me(Me.tableeaTransactionTypes.TransactionTypeNoColumn) = Convert.DBNull
        End Sub

     End Class

    ''' <summary>
    ''' Event arguments for the typed row events, pairing the row with the DataRowAction taken from
    ''' the underlying DataRowChangeEventArgs.
    ''' </summary>
    Public Class eaTransactionTypesRowChangeEvent
        Inherits EventArgs
        Private eventRow As eaTransactionTypesRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' The row and action are captured once here and exposed read-only, so handlers cannot
        ''' change what other handlers see.
        ''' </summary>
        Public Sub New(ByVal row As eaTransactionTypesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaTransactionTypesRow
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
