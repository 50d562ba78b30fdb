Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the sNonEmployee data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class sNonEmployeeDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterintCompanyId As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintCompanyId() As Integer
        Get
            Return m_ParameterintCompanyId
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintCompanyId = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.sNonEmployeeDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IsNonEmployeeDataAdapter = ZenlaRix.DataAdapterFactory.GetsNonEmployeeDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.sNonEmployeeDataSet), m_ParameterintCompanyId)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.sNonEmployeeDataSet), m_ParameterintCompanyId, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetsNonEmployeeDataAdapter().GetRecordCount(m_ParameterintCompanyId)
    End Function

#End Region

End Class

End Namespace
