#Region " Imports "

Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Reflection
Imports System.Collections

Imports Deklarit.Utils


#End Region

''' <summary>
''' Data Adapter class for the vwAssetType data provider: asset types by name and description. Rows
''' are read where AssetTypeName contains strAssetTypeName and AssetTypeDescription contains
''' strAssetTypeDescription (an empty text matches every row). Only reading is supported: Update
''' always throws.
''' </summary>
Public Class vwAssetTypeDataAdapter
    Implements IDataAdapter, IvwAssetTypeDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed dataset that the Fill and FillPage overloads set before reading. executePrivate
    ''' and AddRowEaassettype add the loaded rows to its eaAssetType table.
    ''' </summary>
    Private vwAssetTypeSet As ZenlaRix.vwAssetTypeDataSet

    ''' <summary>
    ''' Passed to every GetReadWriteConnection call. When it is Nothing, Initialize fills it from
    ''' the thread's data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition keeps the raw text given to Filter. filterString is what
    ''' QueryHelper.AddFilterString made of it, and that is the text executePrivate splices into its
    ''' WHERE clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Rebuilt from Order by the constructor and at the start of each typed Fill and FillPage, so a
    ''' change to Order takes effect on the next fill.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds OrderAttribute items; GetOrderString converts each element to OrderAttribute, so an
    ''' item of any other type fails there.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AssetTypeID]", _
                                    "TM1.[AssetTypeName]", _
                                    "TM1.[AssetTypeDescription]", _
                                    "TM1.[AssetTypeModel]", _
                                    "TM1.[AssetTypeLength]", _
                                    "TM1.[AssetTypeWidth]", _
                                    "TM1.[AssetTypeHeight]", _
                                    "TM1.[AssetTypeWeight]", _
                                    "TM1.[AssetTypeCheckoutLength]", _
                                    "TM1.[AssetCategoryID]", _
                                    "TM1.[AssetManufacturerID]", _
                                    "TM1.[CompanyID]"}

    ''' <summary>
    ''' Stays Nothing until GetFillParameters first runs. The Fill and FillPage overloads without
    ''' criteria test it to see whether criteria were ever supplied.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' The row being built by the executePrivate loop, which AddRowEaassettype then adds to the
    ''' table.
    ''' </summary>
    Private roweaAssetType As vwAssetTypeDataSet.eaAssetTypeRow
    ''' <summary>
    ''' Result of the last COUNT(*) query made by GetInternalRecordCount.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Number of rows still available for the requested page, worked out in executePrivate from the
    ''' count.
    ''' </summary>
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' The AV fields hold the raw criteria saved by Fill and FillPage for executePrivate. The
    ''' matching lV fields hold the trimmed and padded forms that are bound to the command
    ''' parameters.
    ''' </summary>
    Private AV8strAsse As String
    Private lV8strAsse As String
    Private AV9strAsse As String
    Private lV9strAsse As String
    ''' <summary>
    ''' Each value field has an IsNull flag that the dsDefault.Db getters set. executePrivate stores
    ''' DBNull in the row when that flag is True.
    ''' </summary>
    Private m__AssetTypeIDIsNull As Boolean
    Private m_AssetTypeID As Long
    Private m__AssetTypeNameIsNull As Boolean
    Private m_AssetTypeName As String
    Private m__AssetTypeDescriptionIsNull As Boolean
    Private m_AssetTypeDescription As String
    Private m__AssetTypeModelIsNull As Boolean
    Private m_AssetTypeModel As String
    Private m__AssetTypeLengthIsNull As Boolean
    Private m_AssetTypeLength As Integer
    Private m__AssetTypeWidthIsNull As Boolean
    Private m_AssetTypeWidth As Integer
    Private m__AssetTypeHeightIsNull As Boolean
    Private m_AssetTypeHeight As Integer
    Private m__AssetTypeWeightIsNull As Boolean
    Private m_AssetTypeWeight As Integer
    Private m__AssetTypeCheckoutLengthIsNull As Boolean
    Private m_AssetTypeCheckoutLength As Integer
    Private m__AssetCategoryIDIsNull As Boolean
    Private m_AssetCategoryID As Long
    Private m__AssetManufacturerIDIsNull As Boolean
    Private m_AssetManufacturerID As Integer
    Private m__CompanyIDIsNull As Boolean
    Private m_CompanyID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 and its reader run the COUNT(*) query; Select2 and its reader return the data rows.
    ''' </summary>
    Dim cmeaAssetTypeSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetTypeSelect1 As System.Data.IDataReader
    Dim cmeaAssetTypeSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetTypeSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' The constructor creates the single data store that every fill and count uses, then starts
    ''' with an empty Order list, so both order strings begin as "" and queries have no ORDER BY
    ''' until OrderAttribute items are added.
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Eaassettype()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    Public Property Order() As ArrayList
        Get
            Order = Me.orderArray
        End Get
        Set(ByVal Value As ArrayList)
            Me.orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the ORDER BY clause from Order; with AscendingOrder False the direction of every
    ''' column is flipped. An empty list gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        ' Example: Order holds AssetTypeName ascending, then AssetTypeID descending.
        ' AscendingOrder True gives " ORDER BY  TM1.[AssetTypeName],  TM1.[AssetTypeID] DESC";
        ' False puts DESC on the name column and leaves it off the ID column.
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            ' Only the first column gets " ORDER BY "; every later column is joined with a comma.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The setter discards its value, so this property always reads Passthrough.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The setter discards its value, so this property always reads Ignore.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new empty collection, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database and ignores schemaType; it returns the tables already in
    ''' dataSet. With no tables the bound is -1, which gives an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tableArray, 0)
        Return tableArray
    End Function

    ''' <summary>
    ''' This adapter only reads. Writing back through Update is not supported.
    ''' </summary>
    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Created once; SetFillParameters keeps the values of the last call with criteria, which the
    ''' Fill and FillPage overloads without criteria read back.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            ' These provider parameters only carry the criteria values between calls; the commands
            ' that run get their own parameters from dsDefault.GetDbParameter.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrAssetTypeName As DbParameter
            paramstrAssetTypeName = dbProvider.CreateParameter()
            paramstrAssetTypeName.ParameterName = "strAssetTypeName"
            paramstrAssetTypeName.DbType = DbType.String
            Dim paramstrAssetTypeDescription As DbParameter
            paramstrAssetTypeDescription = dbProvider.CreateParameter()
            paramstrAssetTypeDescription.ParameterName = "strAssetTypeDescription"
            paramstrAssetTypeDescription.DbType = DbType.String

            ' Index 0 is the name and index 1 the description; SetFillParameters and the overloads
            ' without criteria rely on this order.
            fillDataParameters = {paramstrAssetTypeName, paramstrAssetTypeDescription}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Calls GetFillParameters first so the array exists before values are written into it.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String)
        GetFillParameters()
        fillDataParameters(0).Value = strAssetTypeName
        fillDataParameters(1).Value = strAssetTypeDescription
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetTypeDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer Implements IvwAssetTypeDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Must be set before executePrivate, which adds rows to this dataset.
        Me.vwAssetTypeSet = dataSet
        SetFillParameters(strAssetTypeName, strAssetTypeDescription)

        ' executePrivate builds its parameters from these two fields, not from its own arguments.
        AV8strAsse = strAssetTypeName
        AV9strAsse = strAssetTypeDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the plain SELECT branch with no TOP and reads every
            ' matching row.
            executePrivate(0, -1)


        Finally

            ' Runs even when the query throws. On a normal exit executePrivate has already called
            ' Cleanup itself.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same steps as Fill, but passes the paging bounds to executePrivate; the return value is 0
    ''' whatever was loaded.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetTypeDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAssetTypeSet = dataSet
        SetFillParameters(strAssetTypeName, strAssetTypeDescription)

        AV8strAsse = strAssetTypeName
        AV9strAsse = strAssetTypeDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer Implements IvwAssetTypeDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Stores the criteria, so a later Fill or FillPage without criteria reuses them.
            SetFillParameters(strAssetTypeName, strAssetTypeDescription)
            intReturnValue = GetInternalRecordCount(strAssetTypeName, strAssetTypeDescription)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer

        ' Counts over [eaAssetType] without the TM1 alias and without filterString, so the Filter
        ' text does not affect this count.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE ([AssetTypeName] like '%' + @strAssetTypeName + '%') AND ([AssetTypeDescription] like '%' + @strAssetTypeDescription + '%')"

        scmdbuf = "SELECT COUNT(*) FROM [eaAssetType]" & whereString & "  "
        cmeaAssetTypeSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, so a command that already carries
        ' them is not given a second pair.
        If cmeaAssetTypeSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeName", System.Data.DbType.String, 50))
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeName), 50, "%")
        lV9strAsse = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeDescription), 50, "%")

        cmeaAssetTypeSelect1.SetParameter(0, lV8strAsse)
        cmeaAssetTypeSelect1.SetParameter(1, lV9strAsse)
        cmeaAssetTypeSelect1.ErrorMask = cmeaAssetTypeSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetTypeSelect1 = cmeaAssetTypeSelect1.FetchData()

        ' A null count is read as 0.
        If eaAssetTypeSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetTypeSelect1.GetInt32(0)
        End If

        ' The reader is closed before returning. executePrivate calls this method partway through
        ' and then opens its own reader on the connection.
        eaAssetTypeSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwAssetTypeDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAssetTypeDataAdapter.Fill
        ' A typed dataset goes straight to the typed Fill without criteria, which needs criteria
        ' from an earlier call.
        Me.vwAssetTypeSet = TryCast(dataSet, vwAssetTypeDataSet)
        If Not vwAssetTypeSet Is Nothing Then
            Return Fill(vwAssetTypeSet)
        Else
            ' A temporary typed set receives the rows; Merge then copies them into the caller's
            ' DataSet, and 0 is returned.
            vwAssetTypeSet = New vwAssetTypeDataSet
            Fill(vwAssetTypeSet)
            dataSet.Merge(vwAssetTypeSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same routing as Fill(DataSet), but passes the paging bounds to the typed FillPage.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeDataAdapter.FillPage
        Me.vwAssetTypeSet = TryCast(dataSet, vwAssetTypeDataSet)
        If Not vwAssetTypeSet Is Nothing Then
            Return FillPage(vwAssetTypeSet, startRow, maxRows)
        Else
            vwAssetTypeSet = New vwAssetTypeDataSet
            FillPage(vwAssetTypeSet, startRow, maxRows)
            dataSet.Merge(vwAssetTypeSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetTypeDataSet) As Integer Implements IvwAssetTypeDataAdapter.Fill
        ' Only the array's existence is checked, so the values used are whatever the last
        ' SetFillParameters stored.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeDataAdapter.FillPage
        ' Same check as the typed Fill without criteria, then the paging bounds are passed on.
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwAssetTypeSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetTypeName] like '%' + @strAssetTypeName + '%') AND (TM1.[AssetTypeDescription] like '%' + @strAssetTypeDescription + '%')"

        ' A negative maxRows selects every matching row, sorted by orderString.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID] FROM [eaAssetType] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' Example: maxRows 10 gives "SELECT TOP 10 ...". maxRows 0 gives TOP 0, and no
                ' rows are added.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID] FROM [eaAssetType] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always starts with " WHERE " as built above, so this test is False
                ' here and the NOT IN condition is joined with " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts with the same name and description criteria but without Filter. This call
                ' also reassigns connDefault.
                lCntAux2 = GetInternalRecordCount(AV8strAsse, AV9strAsse)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: with 25 matching rows, startRow 20 and maxRows 10, 25 is under 30 but
                ' at least 20, so 5 rows remain. With startRow 30 the result is 0 and the Sub
                ' returns before any query runs.
                If m_TopRowCount = 0 Then Exit Sub
                ' Three nested queries do the paging. The innermost takes the IDs of the first
                ' startRow rows in orderString order. The middle one takes the next maxRows IDs
                ' not among them, and the outer query returns those rows in full, sorted again.
                ' Example: startRow 20 and maxRows 10 give rows 21 to 30. When Order is empty, the
                ' TOP subqueries have no ORDER BY, so which rows count as first is left to the
                ' database.
                scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID] FROM [eaAssetType] TM1" & _
                " WHERE TM1.[AssetTypeID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AssetTypeID]  FROM [eaAssetType] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AssetTypeID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AssetTypeID]  FROM [eaAssetType] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' As in the count query, the parameter pair is added only to a command that has none. Both
        ' parameters serve every occurrence of their name in the nested text.
        cmeaAssetTypeSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaAssetTypeSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeName", System.Data.DbType.String, 50))
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(AV8strAsse), 50, "%")
        lV9strAsse = StringUtil.PadRight(StringUtil.RTrim(AV9strAsse), 50, "%")

        cmeaAssetTypeSelect2.SetParameter(0, lV8strAsse)
        cmeaAssetTypeSelect2.SetParameter(1, lV9strAsse)
        cmeaAssetTypeSelect2.ErrorMask = cmeaAssetTypeSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetTypeSelect2 = cmeaAssetTypeSelect2.FetchData()

        ' Counts the rows added so far; the loop stops once it reaches maxRows.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaAssetTypeSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Indexes 0 to 11 follow the SELECT column list, which has the same order as
            ' attributeNames and the Attribute enum.
            m_AssetTypeID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 0, m__AssetTypeIDIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaAssetTypeSelect2, 1, m__AssetTypeNameIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetTypeSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_AssetTypeModel = dsDefault.Db.GetString(eaAssetTypeSelect2, 3, m__AssetTypeModelIsNull)
            m_AssetTypeLength = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 4, m__AssetTypeLengthIsNull)
            m_AssetTypeWidth = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 5, m__AssetTypeWidthIsNull)
            m_AssetTypeHeight = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 6, m__AssetTypeHeightIsNull)
            m_AssetTypeWeight = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 7, m__AssetTypeWeightIsNull)
            m_AssetTypeCheckoutLength = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 8, m__AssetTypeCheckoutLengthIsNull)
            m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 9, m__AssetCategoryIDIsNull)
            m_AssetManufacturerID = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 10, m__AssetManufacturerIDIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 11, m__CompanyIDIsNull)

            ' The new row is not in the table until AddRowEaassettype adds it, so every column is
            ' set first.
            roweaAssetType = vwAssetTypeSet.eaAssetType.NeweaAssetTypeRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaAssetType("AssetTypeID") = IIf(m__AssetTypeIDIsNull, Convert.DBNull, m_AssetTypeID)
            roweaAssetType("AssetTypeName") = IIf(m__AssetTypeNameIsNull, Convert.DBNull, m_AssetTypeName)
            roweaAssetType("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, Convert.DBNull, m_AssetTypeDescription)
            roweaAssetType("AssetTypeModel") = IIf(m__AssetTypeModelIsNull, Convert.DBNull, m_AssetTypeModel)
            roweaAssetType("AssetTypeLength") = IIf(m__AssetTypeLengthIsNull, Convert.DBNull, m_AssetTypeLength)
            roweaAssetType("AssetTypeWidth") = IIf(m__AssetTypeWidthIsNull, Convert.DBNull, m_AssetTypeWidth)
            roweaAssetType("AssetTypeHeight") = IIf(m__AssetTypeHeightIsNull, Convert.DBNull, m_AssetTypeHeight)
            roweaAssetType("AssetTypeWeight") = IIf(m__AssetTypeWeightIsNull, Convert.DBNull, m_AssetTypeWeight)
            roweaAssetType("AssetTypeCheckoutLength") = IIf(m__AssetTypeCheckoutLengthIsNull, Convert.DBNull, m_AssetTypeCheckoutLength)
            roweaAssetType("AssetCategoryID") = IIf(m__AssetCategoryIDIsNull, Convert.DBNull, m_AssetCategoryID)
            roweaAssetType("AssetManufacturerID") = IIf(m__AssetManufacturerIDIsNull, Convert.DBNull, m_AssetManufacturerID)
            roweaAssetType("CompanyID") = IIf(m__CompanyIDIsNull, Convert.DBNull, m_CompanyID)

            ' Adds the row and marks it Unchanged before the counter moves on.
            AddRowEaassettype()
            rowCount += 1
            ' Advances the reader; HasMoreRows becomes False after the last row, which ends the
            ' loop.
            cmeaAssetTypeSelect2.HasMoreRows = eaAssetTypeSelect2.Read()
        End While


        eaAssetTypeSelect2.Close()

        ' Disposes the data store once the rows are read. The calling Fill or FillPage calls
        ' Cleanup again in its Finally block.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the data store created in the constructor. Fill, FillPage, GetRecordCount and
    ''' executePrivate each call it.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaAssetType
    Private Sub AddRowEaassettype()

        vwAssetTypeSet.eaAssetType.AddeaAssetTypeRow(roweaAssetType)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaAssetType.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwAssetTypeDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The converted text is computed once here. A new value replaces it, and every later
            ' Fill or FillPage uses it.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaassettype()

        ' Assigned through the Order property, so orderArray starts as an empty list.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' There is no range check: a value outside 0 to 11 throws IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Values 0 to 11 index attributeNames, so any new member must be added at the same position in
    ''' both.
    ''' </summary>
    Public Enum Attribute
        AssetTypeID

        AssetTypeName

        AssetTypeDescription

        AssetTypeModel

        AssetTypeLength

        AssetTypeWidth

        AssetTypeHeight

        AssetTypeWeight

        AssetTypeCheckoutLength

        AssetCategoryID

        AssetManufacturerID

        CompanyID

    End Enum

    ''' <summary>
    ''' One ORDER BY column. OrderAttributeString is resolved from attributeNames in the
    ''' constructor, so changing OrderAttributeName later leaves the SQL text unchanged.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwAssetTypeDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Same as the two-argument constructor, with ascending order.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAssetTypeDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both resource managers are fetched again on every call.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' The criteria are cleared here, then Fill and FillPage assign the new values right after
        ' Initialize returns.
        AV8strAsse = ""
        AV9strAsse = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strAsse = ""
        lV9strAsse = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Resets every column value and its null flag to the same defaults before a new read.
        m__AssetTypeIDIsNull = False
        m_AssetTypeID = 0
        m__AssetTypeNameIsNull = False
        m_AssetTypeName = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__AssetTypeModelIsNull = False
        m_AssetTypeModel = ""
        m__AssetTypeLengthIsNull = False
        m_AssetTypeLength = 0
        m__AssetTypeWidthIsNull = False
        m_AssetTypeWidth = 0
        m__AssetTypeHeightIsNull = False
        m_AssetTypeHeight = 0
        m__AssetTypeWeightIsNull = False
        m_AssetTypeWeight = 0
        m__AssetTypeCheckoutLengthIsNull = False
        m_AssetTypeCheckoutLength = 0
        m__AssetCategoryIDIsNull = False
        m_AssetCategoryID = 0
        m__AssetManufacturerIDIsNull = False
        m_AssetManufacturerID = 0
        m__CompanyIDIsNull = False
        m_CompanyID = 0

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            ' Reads the named data slot of the current thread. Once found, the transaction stays
            ' in daCurrentTransaction for later calls on this adapter.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
