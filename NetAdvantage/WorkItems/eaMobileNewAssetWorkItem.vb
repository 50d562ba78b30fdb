' Defines a form work item for eaMobileNewAsset. It returns a new eaMobileNewAssetDataSet on
' request, registers a single form definition under a string key when initialized, and serves that
' same definition as the root form.
Namespace WorkItems
Public Class eaMobileNewAssetWorkItem
    Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

    ''' <summary>
    ''' Generated code for Program flow with the form definition
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' A new dataset is built on every call, so no instance is shared through this method.
        Return New ZenlaRix.eaMobileNewAssetDataSet
    End Function
    ''' <summary>
    ''' Generated code for Program flow with the form definition
    ''' </summary>
    Protected Overrides Sub OnInitialized()
        ' This key must be spelled the same as the literal in the eaMobileNewAsset property, or
        ' the read-back will miss the entry.
        Me.m_FormDefinitionDictionary.Add("eaMobileNewAsset", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, _
                                                                                     New NetAdvantage.SmartParts.eaMobileNewAssetFormUserControl(), _
                                                                                    NetAdvantage.StringResources.eaMobileNewAssetName, _
                                                                                    NetAdvantage.StringResources.eaMobileNewAssetDescription, _
                                                                                    "NetAdvantage"))
        ' Has to come after the Add, since the property fetches the entry from the dictionary. The
        ' standard form commands are derived from that definition's Site.
        eaMobileNewAsset.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaMobileNewAsset.Site))
        ' The base is called last, so it finds the dictionary and the form commands already in
        ' place.
        MyBase.OnInitialized()
    End Sub

    Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return eaMobileNewAsset
        End Get
    End Property
    Public ReadOnly Property eaMobileNewAsset() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return Me.m_FormDefinitionDictionary.Item("eaMobileNewAsset")
        End Get
    End Property
End Class
End Namespace
