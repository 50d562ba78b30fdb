Namespace Controls
    ''' <summary>
    ''' The grid of the eaTransaction list: loads eaTransaction rows through the eaTransaction data
    ''' adapter, all of them (Fill) or those of one asset (FillByAssetID), those of one contact
    ''' (FillByContactID), those of one reason (FillByReasonID), those of one transaction type
    ''' (FillByTransactionTypeID), those of one user (FillByUserID), a page at a time when the list
    ''' pages.
    ''' </summary>
    Public Class eaTransactionDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

        ''' <summary>
        ''' Each field holds the filter value for one FillBy method, and FillData and GetRecordCount
        ''' read only the field that matches FillMethod. A Long field starts at 0, so if a FillBy
        ''' method is chosen before its property is set, it filters on ID 0.
        ''' </summary>
        Private m_FillByAssetIDAssetID As Long
        Private m_FillByContactIDContactID As Long
        Private m_FillByReasonIDReasonID As Long
        Private m_FillByTransactionTypeIDTransactionTypeID As Long
        Private m_FillByUserIDUserID As Long

#Region " Fill method parameters "

        ''' <summary>
        ''' The asset whose rows FillByAssetID loads.
        ''' </summary>
        Public Property FillByAssetIDAssetID() As Long
            Get
                Return m_FillByAssetIDAssetID
            End Get
            Set(ByVal Value As Long)
                ' The setter only stores the value and does not reload anything. The new asset
                ' takes effect on the next FillData or GetRecordCount call, and the other four
                ' setters behave the same way.
                m_FillByAssetIDAssetID = Value
            End Set
        End Property

        ''' <summary>
        ''' The contact whose rows FillByContactID loads.
        ''' </summary>
        Public Property FillByContactIDContactID() As Long
            Get
                Return m_FillByContactIDContactID
            End Get
            Set(ByVal Value As Long)
                m_FillByContactIDContactID = Value
            End Set
        End Property

        ''' <summary>
        ''' The reason whose rows FillByReasonID loads.
        ''' </summary>
        Public Property FillByReasonIDReasonID() As Long
            Get
                Return m_FillByReasonIDReasonID
            End Get
            Set(ByVal Value As Long)
                m_FillByReasonIDReasonID = Value
            End Set
        End Property

        ''' <summary>
        ''' The transaction type whose rows FillByTransactionTypeID loads.
        ''' </summary>
        Public Property FillByTransactionTypeIDTransactionTypeID() As Long
            Get
                Return m_FillByTransactionTypeIDTransactionTypeID
            End Get
            Set(ByVal Value As Long)
                m_FillByTransactionTypeIDTransactionTypeID = Value
            End Set
        End Property

        ''' <summary>
        ''' The user whose rows FillByUserID loads.
        ''' </summary>
        Public Property FillByUserIDUserID() As Long
            Get
                Return m_FillByUserIDUserID
            End Get
            Set(ByVal Value As Long)
                m_FillByUserIDUserID = Value
            End Set
        End Property

#End Region

#Region " Base Overrides "

        ''' <summary>
        ''' FillData casts the set it receives to this type, so this type and the CType target at
        ''' 802 must change together.
        ''' </summary>
        Protected Overrides Function CreateDataSet() As DataSet
            Return New ZenlaRix.eaTransactionDataSet
        End Function

        ''' <summary>
        ''' Loads the rows of FillMethod: all of them when maxRows is negative, else maxRows rows
        ''' from startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            ' The adapter is requested from the factory on every call rather than kept in a field,
            ' and GetRecordCount does the same.
            Dim adapter As ZenlaRix.IeaTransactionDataAdapter = ZenlaRix.DataAdapterFactory.GeteaTransactionDataAdapter()
            ' CType throws InvalidCastException if the set passed in is not an
            ' eaTransactionDataSet.
            Dim typedDataSet As ZenlaRix.eaTransactionDataSet = CType(dataSet, ZenlaRix.eaTransactionDataSet)
            ' FillMethod is matched against these literal names. Any name not listed falls through
            ' to Case Else and loads unfiltered rows.
            Select Case FillMethod
                Case "FillByAssetID"
                    ' The test is strictly negative, so a maxRows of 0 takes the paged branch and
                    ' asks for zero rows. For example, startRow 40 with maxRows 20 passes 40 and
                    ' 20 to FillPageByAssetID, while maxRows -1 loads every row of the asset.
                    If maxRows < 0 Then
                        adapter.FillByAssetID(typedDataSet, m_FillByAssetIDAssetID)
                    Else
                        adapter.FillPageByAssetID(typedDataSet, m_FillByAssetIDAssetID, startRow, maxRows)
                    End If
                Case "FillByContactID"
                    If maxRows < 0 Then
                        adapter.FillByContactID(typedDataSet, m_FillByContactIDContactID)
                    Else
                        adapter.FillPageByContactID(typedDataSet, m_FillByContactIDContactID, startRow, maxRows)
                    End If
                Case "FillByReasonID"
                    If maxRows < 0 Then
                        adapter.FillByReasonID(typedDataSet, m_FillByReasonIDReasonID)
                    Else
                        adapter.FillPageByReasonID(typedDataSet, m_FillByReasonIDReasonID, startRow, maxRows)
                    End If
                ' Like the other cases, this one pairs a full load with a paged load and passes
                ' the same stored ID to both.
                Case "FillByTransactionTypeID"
                    If maxRows < 0 Then
                        adapter.FillByTransactionTypeID(typedDataSet, m_FillByTransactionTypeIDTransactionTypeID)
                    Else
                        adapter.FillPageByTransactionTypeID(typedDataSet, m_FillByTransactionTypeIDTransactionTypeID, startRow, maxRows)
                    End If
                Case "FillByUserID"
                    If maxRows < 0 Then
                        adapter.FillByUserID(typedDataSet, m_FillByUserIDUserID)
                    Else
                        adapter.FillPageByUserID(typedDataSet, m_FillByUserIDUserID, startRow, maxRows)
                    End If
                ' This fallback also covers the default list with no filter, so none of the five
                ' fields is read here.
                Case Else
                    If maxRows < 0 Then
                        adapter.Fill(typedDataSet)
                    Else
                        adapter.FillPage(typedDataSet, startRow, maxRows)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Its cases mirror FillData case for case, so the count describes the same rows that
        ''' FillMethod loads. Adding a FillBy method means adding a field, a property and a case to
        ''' both Select blocks.
        ''' </summary>
        Protected Overrides Function GetRecordCount() As Integer
            Dim adapter As ZenlaRix.IeaTransactionDataAdapter = ZenlaRix.DataAdapterFactory.GeteaTransactionDataAdapter()
            Select Case FillMethod
                Case "FillByAssetID"
                    Return adapter.GetRecordCountByAssetID(m_FillByAssetIDAssetID)
                Case "FillByContactID"
                    Return adapter.GetRecordCountByContactID(m_FillByContactIDContactID)
                Case "FillByReasonID"
                    Return adapter.GetRecordCountByReasonID(m_FillByReasonIDReasonID)
                Case "FillByTransactionTypeID"
                    Return adapter.GetRecordCountByTransactionTypeID(m_FillByTransactionTypeIDTransactionTypeID)
                Case "FillByUserID"
                    Return adapter.GetRecordCountByUserID(m_FillByUserIDUserID)
                ' An unlisted FillMethod counts all rows, which matches the unfiltered Fill or
                ' FillPage that FillData runs for the same name.
                Case Else
                    Return adapter.GetRecordCount()
            End Select
        End Function

#End Region

    End Class
End Namespace
