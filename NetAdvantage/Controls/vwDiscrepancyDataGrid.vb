Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwDiscrepancy data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwDiscrepancyDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterintLocationID As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintLocationID() As Integer
        Get
            Return m_ParameterintLocationID
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintLocationID = Value
        End Set
    End Property

    Private m_ParameterstrDiscrepancyAssetNo As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrDiscrepancyAssetNo() As String
        Get
            Return m_ParameterstrDiscrepancyAssetNo
        End Get
        Set(ByVal Value As String)
            m_ParameterstrDiscrepancyAssetNo = Value
        End Set
    End Property

    Private m_ParameterstrStatusDescription As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrStatusDescription() As String
        Get
            Return m_ParameterstrStatusDescription
        End Get
        Set(ByVal Value As String)
            m_ParameterstrStatusDescription = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwDiscrepancyDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwDiscrepancyDataAdapter = ZenlaRix.DataAdapterFactory.GetvwDiscrepancyDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwDiscrepancyDataSet), m_ParameterintLocationID, m_ParameterstrDiscrepancyAssetNo, m_ParameterstrStatusDescription)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwDiscrepancyDataSet), m_ParameterintLocationID, m_ParameterstrDiscrepancyAssetNo, m_ParameterstrStatusDescription, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwDiscrepancyDataAdapter().GetRecordCount(m_ParameterintLocationID, m_ParameterstrDiscrepancyAssetNo, m_ParameterstrStatusDescription)
    End Function

#End Region

End Class

End Namespace
