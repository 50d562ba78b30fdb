Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileMove record. It saves the record through the eaMobileMove
''' data adapter.
''' </summary>
Public Class eaMobileMoveController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileMoveDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileMoveDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileMoveDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileMove adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileMoveDataAdapter.Update(DataSet)
    End Sub

#End Region

End Class
End Namespace
