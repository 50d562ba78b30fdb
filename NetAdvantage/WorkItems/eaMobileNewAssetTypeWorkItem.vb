' Defines a form work item for eaMobileNewAssetType. It hands out a new
' eaMobileNewAssetTypeDataSet when asked, stores one form definition under a string key during
' initialization, and exposes that same stored definition as the root form.
Namespace WorkItems
Public Class eaMobileNewAssetTypeWorkItem
    Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

    ''' <summary>
    ''' Generated code for Program flow with the form definition
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' Each call creates a separate dataset, so callers do not share an instance through this
        ' method.
        Return New ZenlaRix.eaMobileNewAssetTypeDataSet
    End Function
    ''' <summary>
    ''' Generated code for Program flow with the form definition
    ''' </summary>
    Protected Overrides Sub OnInitialized()
        ' This key has to match the literal read back in the eaMobileNewAssetType property, or
        ' that lookup will not find the entry.
        Me.m_FormDefinitionDictionary.Add("eaMobileNewAssetType", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, _
                                                                                     New NetAdvantage.SmartParts.eaMobileNewAssetTypeFormUserControl(), _
                                                                                    NetAdvantage.StringResources.eaMobileNewAssetTypeName, _
                                                                                    NetAdvantage.StringResources.eaMobileNewAssetTypeDescription, _
                                                                                    "NetAdvantage"))
        ' Must follow the Add, because the property reads the entry from the dictionary. The
        ' standard form commands are built from that definition's Site.
        eaMobileNewAssetType.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaMobileNewAssetType.Site))
        ' The base runs last, so it already sees the filled dictionary and the form commands.
        MyBase.OnInitialized()
    End Sub

    Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return eaMobileNewAssetType
        End Get
    End Property
    Public ReadOnly Property eaMobileNewAssetType() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
        Get
            Return Me.m_FormDefinitionDictionary.Item("eaMobileNewAssetType")
        End Get
    End Property
End Class
End Namespace
