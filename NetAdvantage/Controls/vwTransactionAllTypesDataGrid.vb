Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwTransactionAllTypes data provider. It reads the provider's rows through
''' the provider's adapter, with the parameters that the user control sets from its filter fields:
''' all of them, or a page at a time up to the record count when the grid fills by page.
''' </summary>
Public Class vwTransactionAllTypesDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Data Provider Parameters"

    Private m_ParameterintAssetID As Integer = 0

    <Category("DeKlarit Data Provider Parameters")> _
    Public Property ParameterintAssetID() As Integer
        Get
            Return m_ParameterintAssetID
        End Get
        Set(ByVal Value As Integer)
            m_ParameterintAssetID = Value
        End Set
    End Property

#End Region

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwTransactionAllTypesDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwTransactionAllTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetvwTransactionAllTypesDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwTransactionAllTypesDataSet), m_ParameterintAssetID)
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwTransactionAllTypesDataSet), m_ParameterintAssetID, startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwTransactionAllTypesDataAdapter().GetRecordCount(m_ParameterintAssetID)
    End Function

#End Region

End Class

End Namespace
