Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xErrorLogging record, with the standard form commands only.
''' </summary>
Public Class xErrorLoggingWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xErrorLoggingDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xErrorLogging property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xErrorLogging", New FormDefinition(Me, New xErrorLoggingFormUserControl, StringResources.xErrorLoggingName, StringResources.xErrorLoggingDescription, "NetAdvantage"))
        Me.xErrorLogging.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xErrorLogging.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xErrorLogging
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xErrorLogging() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xErrorLogging")
        End Get
    End Property

#End Region

End Class
End Namespace
