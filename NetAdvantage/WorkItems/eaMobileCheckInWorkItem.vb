' Provides a single-form work item for eaMobileCheckIn. It creates the typed data set, then during
' initialization registers one form definition under the key "eaMobileCheckIn", attaches the
' standard form commands to it and lets the base initialize. RootForm and the eaMobileCheckIn
' property both read that dictionary entry, so they only resolve after OnInitialized has added it.
Option Explicit On 
Option Strict On
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix.BusinessLogicLayer
Imports System.Data
Imports System.Transactions
Imports Deklarit.Resources
Imports ZenlaRix.eaMobileCheckInCommandHandler
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaMobileCheckInWorkItem
        Inherits FormWorkItemBase
        Public Sub New()
        End Sub

        Public Overrides Function CreateDataSet() As System.Data.DataSet
            ' A new data set is built on every call and nothing is cached here.
            Return New ZenlaRix.eaMobileCheckInDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            m_FormDefinitionDictionary.Add("eaMobileCheckIn", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, New eaMobileCheckInFormUserControl, StringResources.eaMobileCheckInName, StringResources.eaMobileCheckInDescription, "NetAdvantage"))
            ' This goes through the eaMobileCheckIn property, so it must stay after the Add above.
            eaMobileCheckIn.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaMobileCheckIn.Site))
            ' Base initialization runs last, once the form and its commands are in place.
            MyBase.OnInitialized()
        End Sub

#Region " Forms "
        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return Me.eaMobileCheckIn
            End Get
        End Property
        Public ReadOnly Property eaMobileCheckIn() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return m_FormDefinitionDictionary("eaMobileCheckIn")
            End Get
        End Property
#End Region

    End Class
End Namespace
