' Stand-in for the generator vendor's selected-rows services (Deklarit.Practices.CompositeUI.
' Services.ISelectedRowsProviderService and its grid implementation in .NetAdvantage.Services): a
' list registers its grid in its work item's services, and the work item's parts read the records
' selected in it (the active one when none is selected).
Imports Infragistics.Win.UltraWinGrid

Namespace Deklarit.Practices.CompositeUI.Services

    Public Interface ISelectedRowsProviderService
        ''' <summary>The records selected in the list, in list order.</summary>
        Function GetSelectedRows() As DataRow()
    End Interface

End Namespace

Namespace Deklarit.Practices.CompositeUI.NetAdvantage.Services

    Public Class UltraGridSelectedRowsProviderService
        Implements Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService

        Private ReadOnly m_Grid As UltraGrid

        Public Sub New(ByVal grid As UltraGrid)
            m_Grid = grid
        End Sub

        Public ReadOnly Property Grid() As UltraGrid
            Get
                Return m_Grid
            End Get
        End Property

        Public Function GetSelectedRows() As DataRow() Implements Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService.GetSelectedRows
            Dim rows As New List(Of DataRow)
            For Each gridRow As UltraGridRow In m_Grid.Selected.Rows
                AddRow(rows, gridRow)
            Next
            If rows.Count = 0 AndAlso m_Grid.ActiveRow IsNot Nothing Then AddRow(rows, m_Grid.ActiveRow)
            Return rows.ToArray()
        End Function

        Private Shared Sub AddRow(ByVal rows As List(Of DataRow), ByVal gridRow As UltraGridRow)
            Dim view As DataRowView = TryCast(gridRow.ListObject, DataRowView)
            If view IsNot Nothing Then
                rows.Add(view.Row)
            ElseIf TypeOf gridRow.ListObject Is DataRow Then
                rows.Add(DirectCast(gridRow.ListObject, DataRow))
            End If
        End Sub

    End Class

    ''' <summary>The same for a grid whose records are rows of a TDataSet.</summary>
    Public Class UltraGridSelectedRowsProviderService(Of TDataSet As DataSet)
        Inherits UltraGridSelectedRowsProviderService

        Public Sub New(ByVal grid As UltraGrid)
            MyBase.New(grid)
        End Sub

    End Class

End Namespace
