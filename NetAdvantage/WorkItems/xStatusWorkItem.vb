Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xStatus record, with the standard form commands only.
''' </summary>
Public Class xStatusWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xStatusDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xStatus property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xStatus", New FormDefinition(Me, New xStatusFormUserControl, StringResources.xStatusName, StringResources.xStatusDescription, "NetAdvantage"))
        Me.xStatus.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xStatus.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xStatus
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xStatus() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xStatus")
        End Get
    End Property

#End Region

End Class
End Namespace
