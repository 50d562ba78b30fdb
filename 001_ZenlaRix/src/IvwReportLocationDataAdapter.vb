Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the location report, which vwReportLocationDataAdapter fills by site description.
''' </summary>
Public Interface IvwReportLocationDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
