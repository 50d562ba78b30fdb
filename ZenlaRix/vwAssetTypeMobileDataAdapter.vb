' Loads entries from eaMobileNewAssetType, joined to their eaAssetCategory, into the
' eaMobileNewAssetType table of a vwAssetTypeMobileDataSet. Rows are kept only when the barcode
' contains one search text and the description contains another. Each Fill or FillPage overload
' resets state through Initialize, gets a connection from the DataStore using the current or
' thread-held transaction, and stores the search texts. It then rebuilds the ORDER BY text from
' Order and calls executePrivate, which builds the SQL, reads the rows and adds them to the
' dataset. Paging uses nested TOP and NOT IN subqueries, with a prior COUNT from
' GetInternalRecordCount deciding whether the page has any rows. The connection, the SQL text and
' the column values of the current row live in instance fields that each fill overwrites.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Threading

Imports Deklarit.Data
Imports Deklarit.Utils
Imports Microsoft.VisualBasic

Imports System
Imports System.Collections
Imports System.ComponentModel

Imports System.Data
Imports System.Resources
Imports System.Reflection

''' <summary>
''' Implements IDataAdapter, so it can stand where a generic adapter is expected; the mapping and
''' schema members return fixed values and Update is refused.
''' </summary>
Public Class vwAssetTypeMobileDataAdapter
    Implements IDataAdapter
    Implements IvwAssetTypeMobileDataAdapter

    'Local variables
    Private vwAssetTypeMobileSet As vwAssetTypeMobileDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection on each fill. If it is still Nothing when Initialize runs,
    ''' it is taken from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction

    ''' <summary>
    ''' filterCondition keeps the text given to Filter. filterString is what
    ''' QueryHelper.AddFilterString made of it, and executePrivate splices it directly after " WHERE
    ''' ".
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String

    ''' <summary>
    ''' Rebuilt from Order on every Fill and FillPage, so changes to Order between calls take
    ''' effect; orderString is appended to each SELECT in executePrivate.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String

    ''' <summary>
    ''' List of OrderAttribute items; the constructor starts it empty, which yields no ORDER BY
    ''' clause.
    ''' </summary>
    Private orderArray As ArrayList

    ''' <summary>
    ''' Created once by GetFillParameters: index 0 holds the barcode search text and index 1 the
    ''' description search text. The parameterless Fill and FillPage overloads reuse these values.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter
    ''' <summary>
    ''' Row being built in executePrivate's loop; AddRowEamobilenewassettype adds this exact row to
    ''' the table.
    ''' </summary>
    Private roweaMobileNewAssetType As vwAssetTypeMobileDataSet.eaMobileNewAssetTypeRow

    ''' <summary>
    ''' Result of the last COUNT query; 0 when the query returns a null.
    ''' </summary>
    Private m_RecordCount As Integer

    ''' <summary>
    ''' Number of rows the requested page can actually hold, computed only on the paging path.
    ''' </summary>
    Private m_TopRowCount As Integer
    Private m_NewCODuration As Integer

    ''' <summary>
    ''' Column values of the reader row being copied; each loop pass overwrites them.
    ''' </summary>
    Private m_MobileNewAssetTypeID As Long

    Private m_AssetCategoryID As Long

    ''' <summary>
    ''' SQL text of the last command built, shared by the count query and the data query.
    ''' </summary>
    Private scmdbuf As String

    ''' <summary>
    ''' WHERE clause reused verbatim by the outer, middle and inner SELECTs of the paging query.
    ''' </summary>
    Private m_WhereString As String
    Private sWhereSep As String


    ''' <summary>
    ''' Set through the out argument of each dsDefault.Db getter, then turned into DBNull when the
    ''' row is filled.
    ''' </summary>
    Private m__NewAssetTypeBarcodeIsNull As Boolean

    Private m__NewAssetTypeDescriptionIsNull As Boolean

    Private m__NewCODurationIsNull As Boolean

    Private m__AssetCategoryDescriptionIsNull As Boolean

    Private m__MobileNewAssetTypeIDIsNull As Boolean

    Private m__AssetCategoryIDIsNull As Boolean

    ''' <summary>
    ''' AV8strAsse and AV9strAsse keep the raw barcode and description search texts, so the paging
    ''' count can reuse them. lV8strAsse and lV9strAsse hold the padded forms bound to the SQL
    ''' parameters.
    ''' </summary>
    Private AV8strAsse As String
    Private AV9strAsse As String
    Private lV8strAsse As String
    Private lV9strAsse As String
    Private m_NewAssetTypeBarcode As String
    Private m_NewAssetTypeDescription As String
    Private m_AssetCategoryDescription As String


    ''' <summary>
    ''' DataStore built for SQL Server through System.Data.SqlClient; connections and commands come
    ''' from it, and Cleanup disposes it.
    ''' </summary>
    Private dsDefault As DataStore

    Private appResourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT query and Select2 runs the row query; each has its own reader field.
    ''' </summary>
    Private cmeaMobileNewAssetTypeSelect1 As ReadWriteCommand
    Private eaMobileNewAssetTypeSelect1 As IDataReader
    Private cmeaMobileNewAssetTypeSelect2 As ReadWriteCommand
    Private eaMobileNewAssetTypeSelect2 As IDataReader

    Public Sub New()
        MyBase.New()
        ' The last argument is the thread data slot name that Initialize also reads to find an
        ' ambient transaction.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Eamobilenewassettype()
        ' Order is empty at this point, so both order strings start as empty text.
        Me.orderString = vwAssetTypeMobileDataAdapter.GetOrderString(Order, True)
        Me.reverseOrderString = vwAssetTypeMobileDataAdapter.GetOrderString(Order, False)
    End Sub

    ' <summary>
    ' Defines the Transaction object to be enrolled into the connection for this command
    ' </summary> 

    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return Me.daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    ' <summary>
    ' Defines the Order object to be applied to data
    ' </summary> 


    Public Property Order() As ArrayList
        Get
            Return Me.orderArray
        End Get
        Set(ByVal Value As ArrayList)
            Me.orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds an ORDER BY clause from the list. Items whose direction matches AscendingOrder get no
    ''' suffix, and the others get " DESC", so passing False flips every item. Example: barcode
    ''' ascending, then description descending, with True gives " ORDER BY
    ''' TM1.[NewAssetTypeBarcode],  TM1.[NewAssetTypeDescription] DESC". With False it gives the
    ''' barcode with DESC and the description without it.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim innerOrder As String
        Dim separator As String
        Dim innerOrderItem As OrderAttribute
        ' Five-part buffer used only for the descending case: prior text, separator, space,
        ' column, " DESC".
        Dim orderContainer(4) As String
        innerOrder = ""
        separator = ""

        ' An empty list leaves separator empty and skips the loop, so the result is an empty
        ' string and the SELECT gets no ORDER BY.
        If ListOrder.Count > 0 Then separator = " ORDER BY "

        For Each innerOrderItem In ListOrder

            If innerOrderItem.OrderAttributeAscending = AscendingOrder Then
                innerOrder = innerOrder + separator + " " + innerOrderItem.OrderAttributeString
            Else
                orderContainer(0) = innerOrder
                orderContainer(1) = separator
                orderContainer(2) = " "
                orderContainer(3) = innerOrderItem.OrderAttributeString
                orderContainer(4) = " DESC"
                innerOrder = String.Concat(orderContainer)
            End If

            ' The first item follows " ORDER BY "; every later item follows a comma.
            separator = ", "
        Next

        Return innerOrder
    End Function

    ''' <summary>
    ''' Always reports Passthrough; the setter discards any value it is given.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new, empty collection on each call, so no table or column mappings ever apply.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Leaves the dataset untouched and returns its existing tables in order, ignoring schemaType;
    ''' the typed dataset already carries the schema.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema

        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ''' <summary>
    ''' Writes are not supported, so any call throws InvalidOperationException.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements IDataAdapter.Update
        Throw New System.InvalidOperationException()
    End Function

    ''' <summary>
    ''' Lazily creates two String parameters through the SqlClient provider factory and caches them,
    ''' so later calls return the same array.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If (Me.fillDataParameters Is Nothing) Then

            Dim __factory As Common.DbProviderFactory = Common.DbProviderFactories.GetFactory("System.Data.SqlClient")

            Dim p_strAssetTypeName As System.Data.Common.DbParameter = __factory.CreateParameter()
            p_strAssetTypeName.ParameterName = "strAssetTypeName"
            p_strAssetTypeName.DbType = System.Data.DbType.String

            Dim p_strAssetTypeDescription As System.Data.Common.DbParameter = __factory.CreateParameter()
            p_strAssetTypeDescription.ParameterName = "strAssetTypeDescription"
            p_strAssetTypeDescription.DbType = System.Data.DbType.String


            Me.fillDataParameters = New DbParameter() {p_strAssetTypeName, p_strAssetTypeDescription}
        End If

        Return Me.fillDataParameters
    End Function

    ''' <summary>
    ''' Stores the search texts in the cached parameters, creating them first if needed; the
    ''' parameterless Fill overloads read them back from here.
    ''' </summary>
    Private Overloads Sub SetFillParameters(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String)
        If (Me.fillDataParameters Is Nothing) Then
            GetFillParameters()
        End If
        Me.fillDataParameters(0).Value = strAssetTypeName
        Me.fillDataParameters(1).Value = strAssetTypeDescription

    End Sub

    ''' <summary>
    ''' Fills with every matching row. Returns 0 rather than a row count, so callers count rows in
    ''' the table.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetTypeMobileDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer Implements IvwAssetTypeMobileDataAdapter.Fill

        ' Must run before GetReadWriteConnection, because it may set Transaction from the thread
        ' slot and the connection is obtained with that transaction.
        Initialize()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwAssetTypeMobileSet = dataSet
        SetFillParameters(strAssetTypeName, strAssetTypeDescription)
        AV8strAsse = strAssetTypeName
        AV9strAsse = strAssetTypeDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)


        Try

            ' A maxRows of -1 selects the unpaged query, and the read loop never reaches i = -1,
            ' so every row is read.
            executePrivate(0, -1)

        Finally

            ' Runs even when executePrivate throws, so the DataStore is disposed on every exit
            ' path.
            Cleanup()

        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Same sequence as Fill, but asks executePrivate for at most maxRows rows after skipping
    ''' startRow rows in Order's sequence.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetTypeMobileDataSet, ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeMobileDataAdapter.FillPage

        Initialize()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwAssetTypeMobileSet = dataSet
        SetFillParameters(strAssetTypeName, strAssetTypeDescription)
        AV8strAsse = strAssetTypeName
        AV9strAsse = strAssetTypeDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)


        Try

            executePrivate(startRow, maxRows)

        Finally

            Cleanup()

        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Does not call Initialize, so it uses whatever Transaction is already set when it asks for a
    ''' connection.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer Implements IvwAssetTypeMobileDataAdapter.GetRecordCount


        Try

            SetFillParameters(strAssetTypeName, strAssetTypeDescription)

            GetRecordCount = GetInternalRecordCount(strAssetTypeName, strAssetTypeDescription)

        Finally

            Cleanup()

        End Try

    End Function

    ''' <summary>
    ''' Counts joined rows that match the two search texts. FillPage uses this count to size a page
    ''' before fetching rows.
    ''' </summary>
    Private Overloads Function GetInternalRecordCount(ByVal strAssetTypeName As String, ByVal strAssetTypeDescription As String) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim SWhereString As String = ""

        SWhereString = " WHERE (T1.[NewAssetTypeBarcode] like '%' + @strAssetTypeName + '%') AND (T1.[NewAssetTypeDescription] like '%' + @strAssetTypeDescription + '%')"

        scmdbuf = "SELECT COUNT(*) FROM ([eaMobileNewAssetType] T1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = T1.[AssetCategoryID])" & SWhereString & "  "

        cmeaMobileNewAssetTypeSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only while the command has none, so a command returned with its
        ' parameters already attached is not given duplicates.
        If cmeaMobileNewAssetTypeSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileNewAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeName", DbType.String, 50))
            cmeaMobileNewAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", DbType.String, 250))
        End If

        ' Trailing blanks are trimmed and the text is padded with '%' to the parameter length. For
        ' example, "AB" becomes "AB" followed by 48 '%', and inside LIKE '%' + @p + '%' those
        ' extra wildcards still match anything after AB. An empty text becomes 50 '%' and matches
        ' any non-null barcode.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeName), 50, "%")

        lV9strAsse = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeDescription), 250, "%")

        cmeaMobileNewAssetTypeSelect1.SetParameter(0, lV8strAsse)
        cmeaMobileNewAssetTypeSelect1.SetParameter(1, lV9strAsse)
        cmeaMobileNewAssetTypeSelect1.ErrorMask = cmeaMobileNewAssetTypeSelect1.ErrorMask Or ErrorMask.NotFound

        eaMobileNewAssetTypeSelect1 = cmeaMobileNewAssetTypeSelect1.FetchData()

        If eaMobileNewAssetTypeSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMobileNewAssetTypeSelect1.GetInt32(0)
        End If

        eaMobileNewAssetTypeSelect1.Close()

        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A typed dataset is filled directly. Any other DataSet gets a new typed set filled and merged
    ''' into it, so the caller's tables receive the rows.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAssetTypeMobileDataAdapter.Fill
        vwAssetTypeMobileSet = TryCast(dataSet, vwAssetTypeMobileDataSet)

        If (Not vwAssetTypeMobileSet Is Nothing) Then
            Return Me.Fill(vwAssetTypeMobileSet)
        Else
            vwAssetTypeMobileSet = New vwAssetTypeMobileDataSet()
            Me.Fill(vwAssetTypeMobileSet)
            dataSet.Merge(vwAssetTypeMobileSet)
            Return 0
        End If
    End Function

    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeMobileDataAdapter.FillPage

        vwAssetTypeMobileSet = TryCast(dataSet, vwAssetTypeMobileDataSet)

        If (Not vwAssetTypeMobileSet Is Nothing) Then
            Return Me.FillPage(vwAssetTypeMobileSet, startRow, maxRows)
        Else
            vwAssetTypeMobileSet = New vwAssetTypeMobileDataSet()
            Me.FillPage(vwAssetTypeMobileSet, startRow, maxRows)
            dataSet.Merge(vwAssetTypeMobileSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reuses the search texts stored by an earlier SetFillParameters call; if no parameters were
    ''' ever created, it throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetTypeMobileDataSet) As Integer Implements IvwAssetTypeMobileDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            Me.Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString)
        Else
            Throw New System.ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Paged version of the parameterless Fill: same reuse of stored search texts and the same
    ''' ArgumentException when none exist.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetTypeMobileDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetTypeMobileDataAdapter.FillPage

        If (Not Me.fillDataParameters Is Nothing) Then
            Me.FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, startRow, maxRows)
        Else
            Throw New System.ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Builds one of three SELECTs (all rows, first page or later page), binds the padded search
    ''' texts, and copies up to maxRows reader rows into the typed table. Expects connDefault,
    ''' AV8strAsse, AV9strAsse and orderString to be set by the calling Fill or FillPage.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' filterString sits between WHERE and the search conditions, so the Filter text is placed
        ' directly before them with no separator.
        m_WhereString = " WHERE " & filterString & "  (TM1.[NewAssetTypeBarcode] like '%' + @strAssetTypeName + '%') AND (TM1.[NewAssetTypeDescription] like '%' + @strAssetTypeDescription + '%')"
        Dim i As Integer
        If maxRows >= 0 Then

            If startRow = 0 Then
                ' The first page needs no skipping, so a plain TOP maxRows over the ordered result
                ' is enough.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[NewAssetTypeBarcode], TM1.[NewAssetTypeDescription], TM1.[NewCODuration], T2.[AssetCategoryDescription], TM1.[MobileNewAssetTypeID], TM1.[AssetCategoryID] FROM ([eaMobileNewAssetType] TM1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = TM1.[AssetCategoryID])" & m_WhereString & "" & orderString & ""
            Else
                ' Picks how the NOT IN condition joins the WHERE clause: AND when the clause has
                ' text, WHERE when it is blank.
                If (String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, System.Globalization.CultureInfo.CurrentCulture) = 0) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If

                ' A separate COUNT is run first so that a page starting past the last row ends
                ' without running the nested query.
                Dim rowCount As Integer = GetInternalRecordCount(AV8strAsse, AV9strAsse)
                ' Example: with 25 matches, startRow 20 and maxRows 10, 25 < 30 but 25 >= 20, so
                ' 5. With 15 matches and startRow 20, the result is 0.
                m_TopRowCount = IIf(rowCount >= startRow + maxRows, maxRows, IIf(rowCount >= startRow, rowCount - startRow, 0))

                If m_TopRowCount = 0 Then
                    ' Leaves without calling Cleanup; the Finally block of the calling FillPage
                    ' still disposes the DataStore.
                    Exit Sub
                End If

                ' The innermost SELECT takes the first startRow IDs in order. The middle SELECT
                ' takes the next maxRows IDs not among them. The outer SELECT fetches full rows
                ' for those IDs and orders them again, since IN does not keep order.
                scmdbuf = "SELECT TM1.[NewAssetTypeBarcode], TM1.[NewAssetTypeDescription], TM1.[NewCODuration], T2.[AssetCategoryDescription], TM1.[MobileNewAssetTypeID], TM1.[AssetCategoryID] FROM ([eaMobileNewAssetType] TM1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = TM1.[AssetCategoryID]) WHERE TM1.[MobileNewAssetTypeID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MobileNewAssetTypeID]  FROM ([eaMobileNewAssetType] TM1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = TM1.[AssetCategoryID])" & m_WhereString & "" & sWhereSep & "TM1.[MobileNewAssetTypeID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MobileNewAssetTypeID]  FROM ([eaMobileNewAssetType] TM1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = TM1.[AssetCategoryID])" & m_WhereString & "" & orderString & ")" & orderString & ")" & orderString & ""
            End If

        Else
            ' maxRows is negative here, so no TOP is applied and the whole filtered, ordered
            ' result is returned.
            scmdbuf = "SELECT TM1.[NewAssetTypeBarcode], TM1.[NewAssetTypeDescription], TM1.[NewCODuration], T2.[AssetCategoryDescription], TM1.[MobileNewAssetTypeID], TM1.[AssetCategoryID] FROM ([eaMobileNewAssetType] TM1 INNER JOIN [eaAssetCategory] T2 ON T2.[AssetCategoryID] = TM1.[AssetCategoryID])" & m_WhereString & "" & orderString & " "
        End If

        cmeaMobileNewAssetTypeSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmeaMobileNewAssetTypeSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileNewAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeName", DbType.String, 50))
            cmeaMobileNewAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", DbType.String, 250))
        End If

        ' Padded again from the stored raw texts, because the paging count above overwrote
        ' lV8strAsse and lV9strAsse with its own values.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(AV8strAsse), 50, "%")

        lV9strAsse = StringUtil.PadRight(StringUtil.RTrim(AV9strAsse), 250, "%")

        cmeaMobileNewAssetTypeSelect2.SetParameter(0, lV8strAsse)
        cmeaMobileNewAssetTypeSelect2.SetParameter(1, lV9strAsse)
        cmeaMobileNewAssetTypeSelect2.ErrorMask = cmeaMobileNewAssetTypeSelect2.ErrorMask Or ErrorMask.NotFound

        eaMobileNewAssetTypeSelect2 = cmeaMobileNewAssetTypeSelect2.FetchData()

        i = 0
        ' Assumes FetchData leaves the reader on its first row with HasMoreRows set. Each pass
        ' copies that row, then Read advances and updates HasMoreRows. The i <> maxRows test caps
        ' the page, and -1 never stops it.
        While cmeaMobileNewAssetTypeSelect2.HasMoreRows AndAlso i <> maxRows

            m_NewAssetTypeBarcode = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect2, 0, m__NewAssetTypeBarcodeIsNull)

            m_NewAssetTypeDescription = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect2, 1, m__NewAssetTypeDescriptionIsNull)

            m_NewCODuration = dsDefault.Db.GetInt32(eaMobileNewAssetTypeSelect2, 2, m__NewCODurationIsNull)

            m_AssetCategoryDescription = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect2, 3, m__AssetCategoryDescriptionIsNull)

            m_MobileNewAssetTypeID = dsDefault.Db.GetInt64(eaMobileNewAssetTypeSelect2, 4, m__MobileNewAssetTypeIDIsNull)

            m_AssetCategoryID = dsDefault.Db.GetInt64(eaMobileNewAssetTypeSelect2, 5, m__AssetCategoryIDIsNull)

            m_AssetCategoryDescription = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect2, 3, m__AssetCategoryDescriptionIsNull)

            ' Created from the typed table so the row carries the table's columns; it is not part
            ' of the table until AddRowEamobilenewassettype runs.
            roweaMobileNewAssetType = vwAssetTypeMobileSet.eaMobileNewAssetType.NeweaMobileNewAssetTypeRow()


            ' Each null flag from the reader maps the column to DBNull; otherwise the read value
            ' is stored. IIf evaluates both branches, which is harmless for these plain values.
            roweaMobileNewAssetType("NewAssetTypeBarcode") = IIf(m__NewAssetTypeBarcodeIsNull, Convert.DBNull, m_NewAssetTypeBarcode)

            roweaMobileNewAssetType("NewAssetTypeDescription") = IIf(m__NewAssetTypeDescriptionIsNull, Convert.DBNull, m_NewAssetTypeDescription)

            roweaMobileNewAssetType("NewCODuration") = IIf(m__NewCODurationIsNull, Convert.DBNull, m_NewCODuration)

            roweaMobileNewAssetType("AssetCategoryDescription") = IIf(m__AssetCategoryDescriptionIsNull, Convert.DBNull, m_AssetCategoryDescription)

            roweaMobileNewAssetType("MobileNewAssetTypeID") = IIf(m__MobileNewAssetTypeIDIsNull, Convert.DBNull, m_MobileNewAssetTypeID)

            AddRowEamobilenewassettype()

            i = i + 1
            cmeaMobileNewAssetTypeSelect2.HasMoreRows = eaMobileNewAssetTypeSelect2.Read()
        End While

        eaMobileNewAssetTypeSelect2.Close()

        ' Disposes the DataStore once the reader is closed; the caller's Finally calls Cleanup
        ' again.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks the new row Unchanged, so loaded data is not treated as pending inserts
    ''' by later change tracking.
    ''' </summary>
    Private Sub AddRowEamobilenewassettype()
        vwAssetTypeMobileSet.eaMobileNewAssetType.AddeaMobileNewAssetTypeRow(roweaMobileNewAssetType)
        roweaMobileNewAssetType.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Setting Filter also rebuilds filterString, which the next executePrivate places into its
    ''' WHERE clause.
    ''' </summary>
    Public Property Filter() As String Implements IvwAssetTypeMobileDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eamobilenewassettype()
        Order = New ArrayList()
    End Sub

    ''' <summary>
    ''' Each member's position indexes attributeNames, so both lists must keep the same order and
    ''' length.
    ''' </summary>
    Public Enum Attribute
        NewAssetTypeBarcode
        NewAssetTypeDescription
        NewCODuration
        AssetCategoryDescription
        MobileNewAssetTypeID
    End Enum

    Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
        Return attributeNames(attributeValue)
    End Function

    ''' <summary>
    ''' One sort key for Order: the column, its direction, and the SQL column text that
    ''' GetOrderString emits.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)
            MyBase.New()
            Me.OrderAttributeName = attributeName
            Me.OrderAttributeAscending = ascending
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Single-argument form that sorts ascending.
        ''' </summary>
        Sub New(ByVal attributeName As Attribute)
            MyBase.New()
            Me.OrderAttributeName = attributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' SQL column texts using the TM1 and T2 aliases that executePrivate uses, so these strings
    ''' only fit that query.
    ''' </summary>
    Private Shared attributeNames() As String = {"TM1.[NewAssetTypeBarcode]", "TM1.[NewAssetTypeDescription]", "TM1.[NewCODuration]", "T2.[AssetCategoryDescription]", "TM1.[MobileNewAssetTypeID]"}


    ''' <summary>
    ''' Resets every per-fill field to empty or zero and loads resource managers. When no
    ''' Transaction is set, it takes the one stored in the thread's named data slot.
    ''' </summary>
    Private Sub Initialize()

        Me.appResourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())


        AV8strAsse = ""

        AV9strAsse = ""

        scmdbuf = ""
        m_WhereString = ""

        lV8strAsse = ""

        lV9strAsse = ""

        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0

        m__NewAssetTypeBarcodeIsNull = False
        m_NewAssetTypeBarcode = ""

        m__NewAssetTypeDescriptionIsNull = False
        m_NewAssetTypeDescription = ""

        m__NewCODurationIsNull = False
        m_NewCODuration = 0

        m__AssetCategoryDescriptionIsNull = False
        m_AssetCategoryDescription = ""

        m__MobileNewAssetTypeIDIsNull = False
        m_MobileNewAssetTypeID = 0

        m__AssetCategoryIDIsNull = False
        m_AssetCategoryID = 0

        If (Me.Transaction Is Nothing) Then
            ' Reads the slot named by DeklaritTransaction.TransactionSlotName; if nothing is
            ' stored there, Transaction stays Nothing.
            Me.Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If

    End Sub
End Class
