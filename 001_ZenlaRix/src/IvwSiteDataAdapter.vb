Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the site list, which vwSiteDataAdapter fills by site name and active flag.
''' </summary>
Public Interface IvwSiteDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
