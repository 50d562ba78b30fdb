Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwReportCheckOutCompany data provider. It reads the provider's rows through
''' the provider's adapter, with the parameters that the user control sets from its filter fields:
''' all of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwReportCheckOutCompanyDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterstrName As String = ""

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterstrName() As String
        Get
            Return m_ParameterstrName
        End Get
        Set(ByVal Value As String)
            m_ParameterstrName = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwReportCheckOutCompanyDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwReportCheckOutCompanyDataAdapter = ZenlaRix.DataAdapterFactory.GetvwReportCheckOutCompanyDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwReportCheckOutCompanyDataSet), m_ParameterstrName)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwReportCheckOutCompanyDataSet), m_ParameterstrName, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwReportCheckOutCompanyDataAdapter().GetRecordCount(m_ParameterstrName)
    End Function

#End Region

End Class

End Namespace
