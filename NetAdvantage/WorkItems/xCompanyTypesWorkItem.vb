Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xCompanyTypes record, with the standard form commands only.
''' </summary>
Public Class xCompanyTypesWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xCompanyTypesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xCompanyTypes property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xCompanyTypes", New FormDefinition(Me, New xCompanyTypesFormUserControl, StringResources.xCompanyTypesName, StringResources.xCompanyTypesDescription, "NetAdvantage"))
        Me.xCompanyTypes.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xCompanyTypes.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xCompanyTypes
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xCompanyTypes() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xCompanyTypes")
        End Get
    End Property

#End Region

End Class
End Namespace
