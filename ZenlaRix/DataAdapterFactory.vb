Option Strict On
Option Explicit On

''' <summary>
''' The one way the client reaches the data layer: ZenlaRix.DataAdapterFactory.GetXDataAdapter()
''' (or DataAdapterFactory.GetXDataAdapter() where ZenlaRix is imported). A module's members stand
''' in its namespace, so the name is the shared factory itself, handing out what
''' SimpleDataAdapterFactory hands out.
''' </summary>
Public Module DataAdapters

    Public ReadOnly DataAdapterFactory As IDataAdapterFactory = New SimpleDataAdapterFactory()

End Module
