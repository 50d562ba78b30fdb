Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
        ''' Form controller for one configuration setting record.
    ''' </summary>
    Public Class xConfigurationsController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Kept in the controller State under "InstanceDataSet", shared with the form work item.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xConfigurationsDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xConfigurationsDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xConfigurationsDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Saves every pending change in DataSet through an adapter from the factory.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xConfigurationsDataAdapter = ZenlaRix.DataAdapterFactory.GetxConfigurationsDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

    End Class
End Namespace
