Option Strict On
Option Explicit On 

''' <summary>
''' Contract of the contacts business component: fills and writes back xContactsDataSet.
''' </summary>
Public Interface IxContactsDataAdapter

    Function Fill(ByVal dataSet As System.Data.DataSet) As Integer

    ''' <summary>
    ''' Loads the one contact with this ID; the contacts list opens a record through it.
    ''' </summary>
    Function Fill(ByVal dataSet As xContactsDataSet, ByVal contactID As Int64) As Integer

    Function Update(ByVal dataSet As System.Data.DataSet) As Integer

End Interface
