' Builds the single-form work item for eaTransactionTypes. It supplies a new typed dataset and
' registers one form definition wrapping an eaTransactionTypesFormUserControl. That form gets the
' standard form commands plus New and View commands for the child form eaTransaction. The
' definition is stored in m_FormDefinitionDictionary under "eaTransactionTypes", and the
' eaTransactionTypes and RootForm properties read it from there, so they depend on OnInitialized
' having run.
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.UIElements
Imports Deklarit.Resources
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class eaTransactionTypesWorkItem
    Inherits FormWorkItemBase

#Region "Implemented abstract each FormWorkItemBase"
    ''' <summary>
    ''' A new, empty eaTransactionTypesDataSet is created on each call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        Return New ZenlaRix.eaTransactionTypesDataSet
    End Function

#End Region

    Protected Overrides Sub OnInitialized()
        Dim eaTransactionTypesFormDefinition As New FormDefinition(Me, _
            New eaTransactionTypesFormUserControl(), _
            eaTransactionTypesName, eaTransactionTypesDescription, "NetAdvantage")
        ' This key must equal the literal in the eaTransactionTypes property, and the Add must
        ' precede the next line, which reads that property.
        m_FormDefinitionDictionary.Add("eaTransactionTypes", eaTransactionTypesFormDefinition)
        eaTransactionTypes.UICommandDefinitionContainer.Add( _
            StandardCommandDefinitions.GetFormCommands(eaTransactionTypes.Site))


        With eaTransactionTypes
            Dim childCommandDefinition As UICommandDefinition = Nothing

             'Add the creation of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("NeweaTransaction", "eaTransaction", eaTransactionTypes.Site & ".New", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaTransaction.Insert"
            eaTransactionTypes.UICommandDefinitionContainer.Add(childCommandDefinition)

            'Add the edition of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("VieweaTransaction", "eaTransaction", eaTransactionTypes.Site & ".View", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaTransaction.Select"
            eaTransactionTypes.UICommandDefinitionContainer.Add(childCommandDefinition)

        End With

        ' The base initialization is called after the definition and every command are in place.
        MyBase.OnInitialized()

    End Sub


    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return eaTransactionTypes
        End Get
    End Property

    Public ReadOnly Property eaTransactionTypes() As FormDefinition
        Get
            ' Resolved from the dictionary on each access.
            Return m_FormDefinitionDictionary("eaTransactionTypes")
        End Get
    End Property

End Class
End Namespace
