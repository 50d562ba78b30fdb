<Serializable()> _
Partial Public Class eaConditionDataSet
    Inherits DataSet

    Private tableeaCondition As eaConditionDataTable

    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property eaCondition() As eaConditionDataTable
        Get
            Return Me.tableeaCondition
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        MyBase.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        MyBase.EndInit()
    End Sub

    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.ComponentModel.DefaultValue(True)> _
    Public Overloads Property EnforceConstraints() As Boolean
        Get
            Return MyBase.EnforceConstraints
        End Get
        Set(ByVal value As Boolean)
            MyBase.EnforceConstraints = value
        End Set
    End Property

    Protected Overrides Sub InitializeDerivedDataSet()
        MyBase.BeginInit()
        Me.InitClassBase()
        MyBase.EndInit()
    End Sub

    Public Overrides Function Clone() As DataSet
        Dim cln As eaConditionDataSet = CType(MyBase.Clone, eaConditionDataSet)
        cln.InitVars()
        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeeaCondition() As Boolean
        Return False
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As New DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("eaCondition")) Is Nothing) Then
                MyBase.Tables.Add(New eaConditionDataTable(ds.Tables("eaCondition")))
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
            Me.ExtendedProperties.Clear()
            Me.ReadXml(reader)
            Me.InitVars()
        End If

    End Sub

    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableeaCondition = CType(MyBase.Tables("eaCondition"), eaConditionDataTable)
        If (initTable = True) Then
            If (Not (Me.tableeaCondition) Is Nothing) Then
                Me.tableeaCondition.InitVars()
            End If
        End If
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As New eaConditionDataSet
        Dim type As New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    Public Delegate Sub eaConditionRowChangeEventHandler(ByVal sender As Object, ByVal e As eaConditionRowChangeEvent)

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            Dim ds As New DataSet()
            Dim schemaReader As New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("eaCondition")) Is Nothing) Then
                MyBase.Tables.Add(New eaConditionDataTable(ds.Tables("eaCondition")))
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
            Dim schemaReader As New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            schemaReader.XmlResolver = Nothing
            Me.ReadXmlSchema(schemaReader)
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    Private Sub InitClass()
        Me.InitClassBase()
        ExtendedProperties.Add("DataAdapterName", "eaConditionDataAdapter")
        ExtendedProperties.Add("BigImage", " ")
        ExtendedProperties.Add("SmallImage", " ")
        ExtendedProperties.Add("Image", " ")
        ExtendedProperties.Add("Deklarit.PermissionBaseId", "2061")
        ExtendedProperties.Add("DataSetName", "eaConditionDataSet")
        ExtendedProperties.Add("DataAdapterInterfaceName", "IeaConditionDataAdapter")
        ExtendedProperties.Add("ObjectName", "eaCondition")
        ExtendedProperties.Add("ObjectDescription", "eaCondition")
        ExtendedProperties.Add("ObjectType", "BusinessComponent")
        ExtendedProperties.Add("ObjectPath", "\BusinessComponents")
        ExtendedProperties.Add("NameSpace", "ZenlaRix")
        ExtendedProperties.Add("DataChangeFrequency", "PrettyOften")
        ExtendedProperties.Add("CachePriority", "Medium")

        'Deklarit default property end values
        ExtendedProperties.Add("Deklarit.ShowGroupBy", "False")
        ExtendedProperties.Add("Deklarit.AddNewOptionToLowCardinality", "True")
        ExtendedProperties.Add("Deklarit.DescriptionAttribute", "")
        ExtendedProperties.Add("Deklarit.LowCardinality", "False")
    End Sub

    Private Sub InitClassBase()
        Me.DataSetName = "eaConditionDataSet"
        Me.Namespace = "http://www.tempuri.org/eaCondition"
        Me.tableeaCondition = New eaConditionDataTable()
        MyBase.Tables.Add(Me.tableeaCondition)
    End Sub

    <Global.System.Serializable()> _
    Public Class eaConditionDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnConditionID As DataColumn

        Private columnConditionDescription As DataColumn

        Private columnConditionIsActive As DataColumn

        Public Sub New()
            Me.TableName = "eaCondition"
            BeginInit()
            InitClass()
            EndInit()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Prefix = table.Prefix
            MinimumCapacity = table.MinimumCapacity
            DisplayExpression = table.DisplayExpression
        End Sub

        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As eaConditionRow
            Get
                Return CType(Me.Rows(index), eaConditionRow)
            End Get
        End Property

        Public Event eaConditionRowChanged As eaConditionRowChangeEventHandler
        Public Event eaConditionRowChanging As eaConditionRowChangeEventHandler
        Public Event eaConditionRowDeleted As eaConditionRowChangeEventHandler
        Public Event eaConditionRowDeleting As eaConditionRowChangeEventHandler

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As eaConditionDataTable = CType(MyBase.Clone, eaConditionDataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Sub AddeaConditionRow(ByVal row As eaConditionRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NeweaConditionRow() As eaConditionRow
            Return CType(NewRow, eaConditionRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eaConditionRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(eaConditionRow)
        End Function

        Public Sub RemoveeaConditionRow(ByVal row As eaConditionRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As New eaConditionDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "eaConditionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property ConditionIDColumn() As DataColumn
            Get
                Return Me.columnConditionID
            End Get
        End Property

        Public ReadOnly Property ConditionDescriptionColumn() As DataColumn
            Get
                Return Me.columnConditionDescription
            End Get
        End Property

        Public ReadOnly Property ConditionIsActiveColumn() As DataColumn
            Get
                Return Me.columnConditionIsActive
            End Get
        End Property

        Public Function AddeaConditionRow(ByVal conditionDescription As String, ByVal conditionIsActive As Boolean) As eaConditionRow
            Dim roweaConditionRow As eaConditionRow = CType(NewRow, eaConditionRow)
            roweaConditionRow("ConditionDescription") = conditionDescription
            roweaConditionRow("ConditionIsActive") = conditionIsActive
            Me.Rows.Add(roweaConditionRow)
            Return roweaConditionRow
        End Function

        Public Function FindByConditionID(ByVal conditionID As Long) As eaConditionRow
            Return CType(Me.Rows.Find(New Object() {conditionID}), eaConditionRow)
        End Function

        Friend Sub InitVars()
            Me.columnConditionID = MyBase.Columns("ConditionID")
            Me.columnConditionDescription = MyBase.Columns("ConditionDescription")
            Me.columnConditionIsActive = MyBase.Columns("ConditionIsActive")
        End Sub

        Public Sub InitClass()
            Me.columnConditionID = New DataColumn("ConditionID", GetType(Long), "", MappingType.Element)
            Me.columnConditionID.AllowDBNull = False
            Me.columnConditionID.Caption = "Condition ID"
            Me.columnConditionID.Unique = True
            Me.columnConditionID.AutoIncrement = True
            Me.columnConditionID.AutoIncrementSeed = -1
            Me.columnConditionID.AutoIncrementStep = -1
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnConditionID.ExtendedProperties.Add("AutoNumber", "true")
            Me.columnConditionID.ExtendedProperties.Add("IsKey", "true")
            Me.columnConditionID.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnConditionID.ExtendedProperties.Add("DeklaritType", "int")
            Me.columnConditionID.ExtendedProperties.Add("Description", "Condition ID")
            Me.columnConditionID.ExtendedProperties.Add("Length", "12")
            Me.columnConditionID.ExtendedProperties.Add("Decimals", "0")
            Me.columnConditionID.ExtendedProperties.Add("IsDomainAttribute", "true")
            Me.columnConditionID.ExtendedProperties.Add("DomainType", "AutoNumberType")
            Me.columnConditionID.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnConditionID.ExtendedProperties.Add("IsInReader", "true")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnConditionID.ExtendedProperties.Add("Deklarit.InternalName", "ConditionID")
            MyBase.Columns.Add(Me.columnConditionID)
            Me.columnConditionDescription = New DataColumn("ConditionDescription", GetType(String), "", MappingType.Element)
            Me.columnConditionDescription.AllowDBNull = False
            Me.columnConditionDescription.Caption = "Condition Description"
            Me.columnConditionDescription.MaxLength = 50
            Me.columnConditionDescription.DefaultValue = DBNull.Value
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnConditionDescription.ExtendedProperties.Add("IsKey", "false")
            Me.columnConditionDescription.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnConditionDescription.ExtendedProperties.Add("DeklaritType", "svchar")
            Me.columnConditionDescription.ExtendedProperties.Add("Description", "Condition Description")
            Me.columnConditionDescription.ExtendedProperties.Add("Length", "50")
            Me.columnConditionDescription.ExtendedProperties.Add("Decimals", "0")
            Me.columnConditionDescription.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnConditionDescription.ExtendedProperties.Add("IsInReader", "true")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnConditionDescription.ExtendedProperties.Add("Deklarit.InternalName", "ConditionDescription")
            MyBase.Columns.Add(Me.columnConditionDescription)
            Me.columnConditionIsActive = New DataColumn("ConditionIsActive", GetType(Boolean), "", MappingType.Element)
            Me.columnConditionIsActive.AllowDBNull = False
            Me.columnConditionIsActive.Caption = "Condition Is Active"
            Me.columnConditionIsActive.DefaultValue = DBNull.Value
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.IsDescription", "false")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnForm", "true")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.IsVisibleOnWorkWith", "true")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.WinGridFormat", "")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.WinInputMask", "")
            Me.columnConditionIsActive.ExtendedProperties.Add("IsKey", "false")
            Me.columnConditionIsActive.ExtendedProperties.Add("ReadOnly", "false")
            Me.columnConditionIsActive.ExtendedProperties.Add("DeklaritType", "boolean")
            Me.columnConditionIsActive.ExtendedProperties.Add("Description", "Condition Is Active")
            Me.columnConditionIsActive.ExtendedProperties.Add("Length", "1")
            Me.columnConditionIsActive.ExtendedProperties.Add("Decimals", "0")
            Me.columnConditionIsActive.ExtendedProperties.Add("AllowDBNulls", "false")
            Me.columnConditionIsActive.ExtendedProperties.Add("IsInReader", "true")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.Casing", "default")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.IsPassword", "false")
            Me.columnConditionIsActive.ExtendedProperties.Add("Deklarit.InternalName", "ConditionIsActive")
            MyBase.Columns.Add(Me.columnConditionIsActive)
            Me.PrimaryKey = New DataColumn() {Me.columnConditionID}
            ExtendedProperties.Add("ParentLvl", "")
            ExtendedProperties.Add("LevelName", "eaCondition")
            ExtendedProperties.Add("Description", "eaCondition")
            ExtendedProperties.Add("msprop:AllowInsert", "true")
            ExtendedProperties.Add("msprop:AllowUpdate", "true")
            ExtendedProperties.Add("msprop:AllowDelete", "true")
            'Deklarit default property end values
            ExtendedProperties.Add("Deklarit.DefaultSortString", "")
            ExtendedProperties.Add("Deklarit.EditInDataGrid", "True")
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent eaConditionRowChanged(Me, New eaConditionRowChangeEvent(CType(e.Row, eaConditionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent eaConditionRowChanging(Me, New eaConditionRowChangeEvent(CType(e.Row, eaConditionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent eaConditionRowDeleted(Me, New eaConditionRowChangeEvent(CType(e.Row, eaConditionRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent eaConditionRowDeleting(Me, New eaConditionRowChangeEvent(CType(e.Row, eaConditionRow), e.Action))
        End Sub

    End Class

    Public Class eaConditionRow
        Inherits DataRow

        Private tableeaCondition As eaConditionDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableeaCondition = CType(Me.Table, eaConditionDataTable)
        End Sub

        Public Property ConditionID() As Long
            Get
                Return CType(Me(Me.tableeaCondition.ConditionIDColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableeaCondition.ConditionIDColumn) = value
            End Set
        End Property

        Public Function IsConditionIDNull() As Boolean
            Return Me.IsNull(Me.tableeaCondition.ConditionIDColumn)
        End Function

        Public Property ConditionDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableeaCondition.ConditionDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value ConditionDescription because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableeaCondition.ConditionDescriptionColumn) = value
            End Set
        End Property

        Public Function IsConditionDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableeaCondition.ConditionDescriptionColumn)
        End Function

        Public Sub SetConditionDescriptionNull()
            Me(Me.tableeaCondition.ConditionDescriptionColumn) = Convert.DBNull
        End Sub

        Public Property ConditionIsActive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableeaCondition.ConditionIsActiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value ConditionIsActive because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableeaCondition.ConditionIsActiveColumn) = value
            End Set
        End Property

        Public Function IsConditionIsActiveNull() As Boolean
            Return Me.IsNull(Me.tableeaCondition.ConditionIsActiveColumn)
        End Function

        Public Sub SetConditionIsActiveNull()
            Me(Me.tableeaCondition.ConditionIsActiveColumn) = Convert.DBNull
        End Sub

    End Class

    Public Class eaConditionRowChangeEvent
        Inherits EventArgs

        Private eventRow As eaConditionRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As eaConditionRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As eaConditionRow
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
