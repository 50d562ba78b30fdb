Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the sMove data provider. It reads the provider's rows through the provider's
''' adapter, with the parameters that the user control sets from its filter fields: all of them, or
''' a page at a time up to the record count when the grid fills by page.
''' No caller sets boolIsDisposed: the grid always passes False.
''' </summary>
Public Class sMoveDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    ''' <summary>
    ''' Like the other six String filter fields, this starts at "" and goes unchanged into Fill,
    ''' FillPage and GetRecordCount unless the property is set first.
    ''' </summary>
    Private m_ParameterstrLocationName As String = ""

    ''' <summary>
    ''' The Category attribute groups this property with the rest of the region under one heading in
    ''' the designer's property grid. The query does not read it.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrLocationName() As String
        Get
            Return m_ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            ' The setter stores any value, Nothing included, without checking or reloading. The
            ' value counts only from the next FillData or GetRecordCount.
            m_ParameterstrLocationName = Value
        End Set
    End Property

    Private m_ParameterstrSiteName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrSiteName() As String
        Get
            Return m_ParameterstrSiteName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrSiteName = Value
        End Set
    End Property

    Private m_ParameterstrSerialNo As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrSerialNo() As String
        Get
            Return m_ParameterstrSerialNo
        End Get
        Set(ByVal Value As String)
            m_ParameterstrSerialNo = Value
        End Set
    End Property

    Private m_ParameterstrDepartmentName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrDepartmentName() As String
        Get
            Return m_ParameterstrDepartmentName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrDepartmentName = Value
        End Set
    End Property

    Private m_ParameterstrCategoryDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrCategoryDescription() As String
        Get
            Return m_ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrCategoryDescription = Value
        End Set
    End Property

    Private m_ParameterstrAssetNo As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetNo() As String
        Get
            Return m_ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetNo = Value
        End Set
    End Property

    Private m_ParameterstrAssetTypeDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetTypeDescription() As String
        Get
            Return m_ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetTypeDescription = Value
        End Set
    End Property

#End Region

#Region "Fill"

    ''' <summary>
    ''' FillData expects the typed dataset made here, because its CType cast raises
    ''' InvalidCastException for a DataSet of any other type.
    ''' </summary>
    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.sMoveDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        ' The adapter comes from the factory on each call and is not kept between fills.
        ' GetRecordCount fetches its own.
        Dim adapter As ZenlaRix.IsMoveDataAdapter = ZenlaRix.DataAdapterFactory.GetsMoveDataAdapter()
        ' A negative maxRows such as -1 takes the Fill branch, and 0 or more goes to FillPage. For
        ' example, startRow 0 with maxRows 25 passes 0 and 25 after the filters.
        If maxRows < 0 Then
            ' The seven String filters are positional, so a swap would compile and filter on the
            ' wrong values. The False literal sits eighth here, in FillPage and in GetRecordCount,
            ' and the three argument lists must stay alike.
            adapter.Fill(CType(dataSet, ZenlaRix.sMoveDataSet), m_ParameterstrLocationName, m_ParameterstrSiteName, m_ParameterstrSerialNo, m_ParameterstrDepartmentName, m_ParameterstrCategoryDescription, m_ParameterstrAssetNo, m_ParameterstrAssetTypeDescription, False)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.sMoveDataSet), m_ParameterstrLocationName, m_ParameterstrSiteName, m_ParameterstrSerialNo, m_ParameterstrDepartmentName, m_ParameterstrCategoryDescription, m_ParameterstrAssetNo, m_ParameterstrAssetTypeDescription, False, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        ' This uses the same arguments as FillData, read at call time, so the count matches the
        ' pages only while no property changes between them.
        Return ZenlaRix.DataAdapterFactory.GetsMoveDataAdapter().GetRecordCount(m_ParameterstrLocationName, m_ParameterstrSiteName, m_ParameterstrSerialNo, m_ParameterstrDepartmentName, m_ParameterstrCategoryDescription, m_ParameterstrAssetNo, m_ParameterstrAssetTypeDescription, False)
    End Function

#End Region

End Class

End Namespace
