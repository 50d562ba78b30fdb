Imports System.ComponentModel

Namespace Controls

''' <summary>
''' The list grid of the vwCommsContacts data provider. It reads the provider's rows through the
''' provider's adapter: all of them, or a page at a time up to the record count when the grid fills
''' by page.
''' </summary>
Public Class vwCommsContactsDataGrid
    Inherits Deklarit.Controls.DeklaritDataGrid

#Region "Fill"

    Protected Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.vwCommsContactsDataSet()
    End Function

    ''' <summary>
    ''' maxRows below 0 loads every row, otherwise maxRows rows from startRow.
    ''' </summary>
    Protected Overrides Sub FillData(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim adapter As ZenlaRix.IvwCommsContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetvwCommsContactsDataAdapter()
        If maxRows < 0 Then
            adapter.Fill(CType(dataSet, ZenlaRix.vwCommsContactsDataSet))
        Else
            adapter.FillPage(CType(dataSet, ZenlaRix.vwCommsContactsDataSet), startRow, maxRows)
        End If
    End Sub

    Protected Overrides Function GetRecordCount() As Integer
        Return ZenlaRix.DataAdapterFactory.GetvwCommsContactsDataAdapter().GetRecordCount()
    End Function

#End Region

End Class

End Namespace
