' Builds the single-form work item for eaTransaction: a fresh typed dataset and one form
' definition wrapping an eaTransactionFormUserControl, with only the standard form commands and no
' child-form commands. The definition is stored under "eaTransaction" in
' m_FormDefinitionDictionary and read back by the eaTransaction and RootForm properties.
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.UIElements
Imports Deklarit.Resources
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class eaTransactionWorkItem
    Inherits FormWorkItemBase

#Region "Implemented abstract each FormWorkItemBase"
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' Returns a new eaTransactionDataSet on every call.
        Return New ZenlaRix.eaTransactionDataSet
    End Function

#End Region

    Protected Overrides Sub OnInitialized()
        Dim eaTransactionFormDefinition As New FormDefinition(Me, _
            New eaTransactionFormUserControl(), _
            eaTransactionName, eaTransactionDescription, "NetAdvantage")
        ' The key must match the literal in the eaTransaction property, which the next line reads.
        m_FormDefinitionDictionary.Add("eaTransaction", eaTransactionFormDefinition)
        eaTransaction.UICommandDefinitionContainer.Add( _
            StandardCommandDefinitions.GetFormCommands(eaTransaction.Site))

        ' Runs only after the form and its commands are registered.
        MyBase.OnInitialized()

    End Sub


    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return eaTransaction
        End Get
    End Property

    Public ReadOnly Property eaTransaction() As FormDefinition
        Get
            ' Looked up on each access, so it has no value before OnInitialized.
            Return m_FormDefinitionDictionary("eaTransaction")
        End Get
    End Property

End Class
End Namespace
