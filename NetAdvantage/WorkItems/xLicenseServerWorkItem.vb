Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xLicenseServer record, with the standard form commands only.
''' </summary>
Public Class xLicenseServerWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xLicenseServerDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xLicenseServer property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xLicenseServer", New FormDefinition(Me, New xLicenseServerFormUserControl, StringResources.xLicenseServerName, StringResources.xLicenseServerDescription, "NetAdvantage"))
        Me.xLicenseServer.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xLicenseServer.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xLicenseServer
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xLicenseServer() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xLicenseServer")
        End Get
    End Property

#End Region

End Class
End Namespace
