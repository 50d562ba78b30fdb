' Defines the form work item for a single asset attachment. OnInitialized registers the
' eaAssetAttachment form definition with its user control and the standard form commands. RootForm
' and eaAssetAttachment then read that definition back from the shared definition dictionary, and
' CreateDataSet supplies a new typed data set.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services

Imports DeKlarit.Resources

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports ZenlaRix

Imports NetAdvantage.SmartParts


Namespace WorkItems

  Public Class eaAssetAttachmentWorkItem
      Inherits FormWorkItemBase

    #Region " Access the data (carefully) via the WorkItem "
      Public Overrides Function CreateDataSet() As System.Data.DataSet
          ' Returns a new eaAssetAttachmentDataSet on every call, so two callers never receive the
          ' same instance from here.
          Return New eaAssetAttachmentDataSet()
      End Function
    #End Region

      #Region " Root Form "


      Protected Overrides Sub OnInitialized()
          '--Define the root level Form
          Me.m_FormDefinitionDictionary.Add("eaAssetAttachment", New FormDefinition(Me, _
                                                                      New NetAdvantage.SmartParts.eaAssetAttachmentFormUserControl _
                                                                      , StringResources.eaAssetAttachmentName, StringResources.eaAssetAttachmentDescription, _
                                                                       "NetAdvantage"))


          '--Add the commands for the Form
          Me.eaAssetAttachment.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(Me.eaAssetAttachment.Site))

          ' Called after the form and its commands are registered, so they are already in place
          ' when the base initialization runs.
          MyBase.OnInitialized()
      End Sub

      Public Overrides ReadOnly Property RootForm() As FormDefinition
          Get
              Return Me.eaAssetAttachment
          End Get
      End Property

      Public ReadOnly Property eaAssetAttachment() As FormDefinition
          Get
              ' This lookup works only after OnInitialized has added the 'eaAssetAttachment' key,
              ' and the two key strings must stay identical.
              Return Me.m_FormDefinitionDictionary("eaAssetAttachment")
          End Get
      End Property

#End Region
  End Class

End Namespace
