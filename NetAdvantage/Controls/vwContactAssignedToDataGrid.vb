Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwContactAssignedTo data provider. It reads the provider's rows through the
''' provider's adapter, with the parameters that the user control sets from its filter fields: all
''' of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwContactAssignedToDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterintCompanyID As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintCompanyID() As Integer
        Get
            Return m_ParameterintCompanyID
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintCompanyID = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwContactAssignedToDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwContactAssignedToDataAdapter = ZenlaRix.DataAdapterFactory.GetvwContactAssignedToDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwContactAssignedToDataSet), m_ParameterintCompanyID)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwContactAssignedToDataSet), m_ParameterintCompanyID, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwContactAssignedToDataAdapter().GetRecordCount(m_ParameterintCompanyID)
    End Function

#End Region

End Class

End Namespace
