Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers

Namespace Controllers
''' <summary>
''' Edit-form controller for an eaMobileNewAsset record. It saves the record through the
''' eaMobileNewAsset data adapter.
''' </summary>
Public Class eaMobileNewAssetController
    Inherits FormControllerBase

#Region " Properties "

    ''' <summary>
    ''' The form's data set, kept in State under "InstanceDataSet" where its form work item put it.
    ''' </summary>
    Public Property DataSet() As ZenlaRix.eaMobileNewAssetDataSet
        Get
            Return CType(State("InstanceDataSet"), ZenlaRix.eaMobileNewAssetDataSet)
        End Get
        Set(ByVal Value As ZenlaRix.eaMobileNewAssetDataSet)
            State("InstanceDataSet") = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Writes the pending changes of DataSet through the eaMobileNewAsset adapter.
    ''' </summary>
    Public Overrides Sub DoUpdate()
        ZenlaRix.DataAdapterFactory.GeteaMobileNewAssetDataAdapter.Update(DataSet)
    End Sub

#End Region

End Class
End Namespace
