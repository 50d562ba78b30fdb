Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    ''' <summary>
        ''' Form controller for one company type record.
    ''' </summary>
    Public Class xCompanyTypesController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Kept in the controller State under "InstanceDataSet", shared with the form work item.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xCompanyTypesDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xCompanyTypesDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xCompanyTypesDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Saves every pending change in DataSet through an adapter from the factory.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompanyTypesDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

    End Class
End Namespace
