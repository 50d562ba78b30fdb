' Defines the form work item for a single xContactAttachment record. It supplies the typed dataset
' and registers one form, keyed xAttachment, with the standard form commands and no relationship
' commands.
Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xContactAttachmentWorkItem
    Inherits FormWorkItemBase

    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xContactAttachmentDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' The key must match the lookup in xAttachment, which RootForm returns.
        m_FormDefinitionDictionary.Add("xAttachment", New FormDefinition(Me, New xContactAttachmentFormUserControl, StringResources.xContactAttachmentName, StringResources.xContactAttachmentDescription, "NetAdvantage"))
        Me.xAttachment.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xAttachment.Site))

        ' Base initialization follows form registration.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
    Get
        Return Me.xAttachment
    End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xAttachment() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xAttachment")
        End Get
    End Property

#End Region

End Class
End Namespace
