Imports Xunit
Imports ZenlaRix

''' <summary>
''' The data providers, reached as the client reaches them (ZenlaRix.DataAdapterFactory), on the
''' database made from Schema.sql (the "Data" collection's fixture).
''' </summary>
<Collection("Data")> _
Public Class ProviderDataTests

    ''' <summary>
    ''' Writes one reason with the given description and number to the database through its adapter.
    ''' </summary>
    Private Shared Sub NewReason(ByVal description As String, ByVal number As Integer)
        Dim reasons As New eaReasonDataSet()
        Dim reason As eaReasonDataSet.eaReasonRow = reasons.eaReason.NeweaReasonRow()
        reason.ReasonDescription = description
        reason.ReasonNo = number
        reasons.eaReason.AddeaReasonRow(reason)
        Call New eaReasonDataAdapter().Update(reasons)
    End Sub

    <Fact()> _
    Public Sub ReasonProviderReadsAndCountsOnlyTheReasonsItsDescriptionMatches()
        ' Twelve hex digits unique to this run, so the filter can match only this test's reasons.
        Dim text As String = Guid.NewGuid().ToString("N").Substring(0, 12)
        NewReason("Broken " & text, 1)
        NewReason(text & " lost", 2)
        ' "Stolen" does not contain text and must be left out.
        NewReason("Stolen", 3)

        Dim reasons As New vwReasonDataSet()
        ' The match is expected whether text ends one description or starts the other.
        ZenlaRix.DataAdapterFactory.GetvwReasonDataAdapter().Fill(reasons, text)
        Dim descriptions As New List(Of String)
        For Each row As vwReasonDataSet.eaReasonRow In reasons.eaReason
            descriptions.Add(row.ReasonDescription)
        Next
        Dim expected As New List(Of String) From {"Broken " & text, text & " lost"}
        ' Both lists are sorted because the order the provider fills in is not asserted.
        expected.Sort()
        descriptions.Sort()
        Assert.Equal(expected, descriptions)
        ' The count uses the same filter and must agree with the two rows read.
        Assert.Equal(2, ZenlaRix.DataAdapterFactory.GetvwReasonDataAdapter().GetRecordCount(text))
    End Sub

End Class
