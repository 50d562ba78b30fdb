Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwSite data provider. It reads the provider's rows through the provider's
''' adapter, with the parameters that the user control sets from its filter fields: all of them, or
''' a page at a time up to the record count when the grid fills by page.
''' No caller sets blnIsActive: the grid always passes True.
''' </summary>
Public Class vwSiteDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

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

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwSiteDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwSiteDataAdapter = ZenlaRix.DataAdapterFactory.GetvwSiteDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwSiteDataSet), m_ParameterstrSiteName, True)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwSiteDataSet), m_ParameterstrSiteName, True, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwSiteDataAdapter().GetRecordCount(m_ParameterstrSiteName, True)
    End Function

#End Region

End Class

End Namespace
