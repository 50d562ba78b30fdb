' Defines the form work item for one asset category. OnInitialized registers the eaAssetCategory
' form definition with its user control and the standard form commands. It then adds four
' fast-entry commands for eaAssetType and eaMobileNewAssetType before calling the base
' initialization. RootForm and eaAssetCategory read the definition back from the shared
' dictionary, and CreateDataSet returns a new typed data set on each call.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services

Imports DeKlarit.Resources

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports ZenlaRix

Imports NetAdvantage.SmartParts


Namespace WorkItems

  Public Class eaAssetCategoryWorkItem
      Inherits FormWorkItemBase

    #Region " Access the data (carefully) via the WorkItem "
      Public Overrides Function CreateDataSet() As System.Data.DataSet
          ' Returns a new eaAssetCategoryDataSet on every call.
          Return New eaAssetCategoryDataSet()
      End Function
    #End Region

      #Region " Root Form "


      Protected Overrides Sub OnInitialized()
          '--Define the root level Form
          Me.m_FormDefinitionDictionary.Add("eaAssetCategory", New FormDefinition(Me, _
                                                                      New NetAdvantage.SmartParts.eaAssetCategoryFormUserControl _
                                                                      , StringResources.eaAssetCategoryName, StringResources.eaAssetCategoryDescription, _
                                                                       "NetAdvantage"))


          '--Add the commands for the Form
          Me.eaAssetCategory.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(Me.eaAssetCategory.Site))

            ' BEGIN NEW FAST ENTRY MENUS
            Dim item As UICommandDefinition = Nothing

            ' Each fast-entry command is a fresh UICommandDefinition, so reassigning item does not
            ' change entries already added. All four share position 3, no shortcut and
            ' DeklaritMode.Update. They differ only in site suffix, '.New' or '.View', under the
            ' form's site.
            item = New UICommandDefinition("NeweaAssetType", "eaAssetType", Me.eaAssetCategory.Site & ".New", 3, Nothing, DeklaritMode.Update)
            ' The permission is set after construction and before the Add: Insert for the New
            ' entries and Select for the View entries.
            item.PermissionName = "eaAssetType.Insert"
            Me.eaAssetCategory.UICommandDefinitionContainer.Add(item)

            item = New UICommandDefinition("VieweaAssetType", "eaAssetType", Me.eaAssetCategory.Site & ".View", 3, Nothing, DeklaritMode.Update)
            item.PermissionName = "eaAssetType.Select"
            Me.eaAssetCategory.UICommandDefinitionContainer.Add(item)

            item = New UICommandDefinition("NeweaMobileNewAssetType", "eaMobileNewAssetType", Me.eaAssetCategory.Site & ".New", 3, Nothing, DeklaritMode.Update)
            item.PermissionName = "eaMobileNewAssetType.Insert"
            Me.eaAssetCategory.UICommandDefinitionContainer.Add(item)

            item = New UICommandDefinition("VieweaMobileNewAssetType", "eaMobileNewAssetType", Me.eaAssetCategory.Site & ".View", 3, Nothing, DeklaritMode.Update)
            item.PermissionName = "eaMobileNewAssetType.Select"
            Me.eaAssetCategory.UICommandDefinitionContainer.Add(item)


            ' END NEW FAST ENTRY MENUS
            MyBase.OnInitialized()
      End Sub

      Public Overrides ReadOnly Property RootForm() As FormDefinition
          Get
              Return Me.eaAssetCategory
          End Get
      End Property

      Public ReadOnly Property eaAssetCategory() As FormDefinition
          Get
              ' This lookup works only after OnInitialized has added the 'eaAssetCategory' key,
              ' which must match this string exactly.
              Return Me.m_FormDefinitionDictionary("eaAssetCategory")
          End Get
      End Property

#End Region
  End Class

End Namespace
