Namespace Controls
    ''' <summary>
    ''' The grid of the eaAsset list: loads eaAsset rows through the eaAsset data adapter, all of
    ''' them (Fill) or those of one asset type (FillByAssetTypeID), those of one condition
    ''' (FillByConditionID), those of one department (FillByDepartmentID), those of one location
    ''' (FillByLocationID), those of one maintenance (FillByMaintenanceID), a page at a time when
    ''' the list pages.
    ''' </summary>
    Public Class eaAssetDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        ''' <summary>
        ''' Holds the filter value for the FillByAssetTypeID fill method; it and the four fields
        ''' below start at 0 until set. FillData and GetRecordCount read only the one field that
        ''' matches FillMethod, so the other four are ignored.
        ''' </summary>
        Private m_FillByAssetTypeIDAssetTypeID As Long
        Private m_FillByConditionIDConditionID As Long
        Private m_FillByDepartmentIDDepartmentID As Long
        Private m_FillByLocationIDLocationID As Long
        Private m_FillByMaintenanceIDMaintenanceID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The asset type whose rows FillByAssetTypeID loads.
        ''' </summary>
        Public Property FillByAssetTypeIDAssetTypeID() As Long
            Get
                Return m_FillByAssetTypeIDAssetTypeID
            End Get
            Set(ByVal Value As Long)
                ' The setter only stores the value. Nothing here reloads the grid, so a new ID
                ' takes effect on the next FillData or GetRecordCount call.
                m_FillByAssetTypeIDAssetTypeID = Value
            End Set
        End Property

        ''' <summary>
        ''' The condition whose rows FillByConditionID loads.
        ''' </summary>
        Public Property FillByConditionIDConditionID() As Long
            Get
                Return m_FillByConditionIDConditionID
            End Get
            Set(ByVal Value As Long)
                m_FillByConditionIDConditionID = Value
            End Set
        End Property

        ''' <summary>
        ''' The department whose rows FillByDepartmentID loads.
        ''' </summary>
        Public Property FillByDepartmentIDDepartmentID() As Long
            Get
                Return m_FillByDepartmentIDDepartmentID
            End Get
            Set(ByVal Value As Long)
                m_FillByDepartmentIDDepartmentID = Value
            End Set
        End Property

        ''' <summary>
        ''' The location whose rows FillByLocationID loads.
        ''' </summary>
        Public Property FillByLocationIDLocationID() As Long
            Get
                Return m_FillByLocationIDLocationID
            End Get
            Set(ByVal Value As Long)
                m_FillByLocationIDLocationID = Value
            End Set
        End Property

        ''' <summary>
        ''' The maintenance whose rows FillByMaintenanceID loads.
        ''' </summary>
        Public Property FillByMaintenanceIDMaintenanceID() As Long
            Get
                Return m_FillByMaintenanceIDMaintenanceID
            End Get
            Set(ByVal Value As Long)
                m_FillByMaintenanceIDMaintenanceID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        ''' <summary>
        ''' FillData casts the DataSet it receives to eaAssetDataSet, so this must keep returning
        ''' that type, or the CType cast there fails.
        ''' </summary>
        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaAssetDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            ' The adapter is fetched from the factory on each call. It is not kept between
            ' FillData and GetRecordCount.
            Dim adapter As ZenlaRix.IeaAssetDataAdapter = ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter()
            Dim typedDataSet As ZenlaRix.eaAssetDataSet = CType(dataSet, ZenlaRix.eaAssetDataSet)
            ' FillMethod picks both the adapter call and the filter field. Any name not listed
            ' below, such as "Fill" or an empty string, falls to Case Else and loads unfiltered
            ' rows. For example, with FillMethod "FillByLocationID", startRow 40 and maxRows 20,
            ' the call is FillPageByLocationID(typedDataSet, m_FillByLocationIDLocationID, 40,
            ' 20).
            Select Case FillMethod
                Case "FillByAssetTypeID"
                    ' A negative maxRows means no paging, so every matching row is loaded and
                    ' startRow is not used. Zero is not negative, so it takes the paged branch and
                    ' asks FillPage for 0 rows.
                    If maxRows < 0 Then
                        adapter.FillByAssetTypeID(typedDataSet, m_FillByAssetTypeIDAssetTypeID)
                    Else
                        adapter.FillPageByAssetTypeID(typedDataSet, m_FillByAssetTypeIDAssetTypeID, startRow, maxRows)
                    End If
                Case "FillByConditionID"
                    If maxRows < 0 Then
                        adapter.FillByConditionID(typedDataSet, m_FillByConditionIDConditionID)
                    Else
                        adapter.FillPageByConditionID(typedDataSet, m_FillByConditionIDConditionID, startRow, maxRows)
                    End If
                Case "FillByDepartmentID"
                    If maxRows < 0 Then
                        adapter.FillByDepartmentID(typedDataSet, m_FillByDepartmentIDDepartmentID)
                    Else
                        adapter.FillPageByDepartmentID(typedDataSet, m_FillByDepartmentIDDepartmentID, startRow, maxRows)
                    End If
                Case "FillByLocationID"
                    If maxRows < 0 Then
                        adapter.FillByLocationID(typedDataSet, m_FillByLocationIDLocationID)
                    Else
                        adapter.FillPageByLocationID(typedDataSet, m_FillByLocationIDLocationID, startRow, maxRows)
                    End If
                Case "FillByMaintenanceID"
                    If maxRows < 0 Then
                        adapter.FillByMaintenanceID(typedDataSet, m_FillByMaintenanceIDMaintenanceID)
                    Else
                        adapter.FillPageByMaintenanceID(typedDataSet, m_FillByMaintenanceIDMaintenanceID, startRow, maxRows)
                    End If
                ' This branch is the unfiltered default. Paging works as in the filtered cases:
                ' startRow and maxRows are passed through unchanged.
                Case Else
                    If maxRows < 0 Then
                        adapter.Fill(typedDataSet)
                    Else
                        adapter.FillPage(typedDataSet, startRow, maxRows)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' This must branch on FillMethod exactly as FillData does, so the count describes the same
        ''' filtered set the pages come from. A fill method added to one Select Case but not the
        ''' other would give a total that does not match the rows loaded.
        ''' </summary>
        Protected Overrides Function GetRecordCount() As Integer
            Dim adapter As ZenlaRix.IeaAssetDataAdapter = ZenlaRix.DataAdapterFactory.GeteaAssetDataAdapter()
            Select Case FillMethod
                Case "FillByAssetTypeID"
                    ' The count uses the same field value that FillData passes to
                    ' FillByAssetTypeID. Changing the property between a count and a fill gives
                    ' figures for two different asset types.
                    Return adapter.GetRecordCountByAssetTypeID(m_FillByAssetTypeIDAssetTypeID)
                Case "FillByConditionID"
                    Return adapter.GetRecordCountByConditionID(m_FillByConditionIDConditionID)
                Case "FillByDepartmentID"
                    Return adapter.GetRecordCountByDepartmentID(m_FillByDepartmentIDDepartmentID)
                Case "FillByLocationID"
                    Return adapter.GetRecordCountByLocationID(m_FillByLocationIDLocationID)
                Case "FillByMaintenanceID"
                    Return adapter.GetRecordCountByMaintenanceID(m_FillByMaintenanceIDMaintenanceID)
                Case Else
                    ' Unmatched FillMethod names count all rows, just as FillData loads all rows
                    ' for them.
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
