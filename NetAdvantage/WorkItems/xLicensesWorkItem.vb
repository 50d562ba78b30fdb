Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xLicenses record, with the standard form commands only.
''' </summary>
Public Class xLicensesWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xLicensesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xLicenses property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xLicenses", New FormDefinition(Me, New xLicensesFormUserControl, StringResources.xLicensesName, StringResources.xLicensesDescription, "NetAdvantage"))
        Me.xLicenses.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xLicenses.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xLicenses
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xLicenses() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xLicenses")
        End Get
    End Property

#End Region

End Class
End Namespace
