Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the sAssetType data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class sAssetTypeDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrSupplierName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrSupplierName() As String
        Get
            Return m_ParameterstrSupplierName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrSupplierName = Value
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

    Private m_ParameterstrTypeName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrTypeName() As String
        Get
            Return m_ParameterstrTypeName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrTypeName = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.sAssetTypeDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IsAssetTypeDataAdapter = ZenlaRix.DataAdapterFactory.GetsAssetTypeDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.sAssetTypeDataSet), m_ParameterstrSupplierName, m_ParameterstrCategoryDescription, m_ParameterstrTypeName)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.sAssetTypeDataSet), m_ParameterstrSupplierName, m_ParameterstrCategoryDescription, m_ParameterstrTypeName, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetsAssetTypeDataAdapter().GetRecordCount(m_ParameterstrSupplierName, m_ParameterstrCategoryDescription, m_ParameterstrTypeName)
    End Function

#End Region

End Class

End Namespace
