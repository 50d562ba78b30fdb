Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the transaction type list that vwTransactionTypesDataAdapter fills.
''' </summary>
Public Interface IvwTransactionTypesDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
