Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwCommsAsset data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' No caller sets boolIsDisposed: the grid always passes False.
''' </summary>
Public Class vwCommsAssetDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrSiteCode As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrSiteCode() As String
        Get
            Return m_ParameterstrSiteCode
        End Get
        Set(ByVal Value As String)
            m_ParameterstrSiteCode = Value
        End Set
    End Property

    Private m_ParameterstrLocationCode As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrLocationCode() As String
        Get
            Return m_ParameterstrLocationCode
        End Get
        Set(ByVal Value As String)
            m_ParameterstrLocationCode = Value
        End Set
    End Property

    Private m_ParameterstrDepartmentCode As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrDepartmentCode() As String
        Get
            Return m_ParameterstrDepartmentCode
        End Get
        Set(ByVal Value As String)
            m_ParameterstrDepartmentCode = Value
        End Set
    End Property

    Private m_ParameterstrAssetTypeCode As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrAssetTypeCode() As String
        Get
            Return m_ParameterstrAssetTypeCode
        End Get
        Set(ByVal Value As String)
            m_ParameterstrAssetTypeCode = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwCommsAssetDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwCommsAssetDataAdapter = ZenlaRix.DataAdapterFactory.GetvwCommsAssetDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwCommsAssetDataSet), m_ParameterstrSiteCode, m_ParameterstrLocationCode, m_ParameterstrDepartmentCode, m_ParameterstrAssetTypeCode, False)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwCommsAssetDataSet), m_ParameterstrSiteCode, m_ParameterstrLocationCode, m_ParameterstrDepartmentCode, m_ParameterstrAssetTypeCode, False, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwCommsAssetDataAdapter().GetRecordCount(m_ParameterstrSiteCode, m_ParameterstrLocationCode, m_ParameterstrDepartmentCode, m_ParameterstrAssetTypeCode, False)
    End Function

#End Region

End Class

End Namespace
