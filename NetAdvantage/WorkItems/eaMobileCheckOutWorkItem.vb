' Provides a single-form work item for eaMobileCheckOut. The data set it creates is a new typed
' eaMobileCheckOut data set. Initialization adds one form definition keyed "eaMobileCheckOut",
' gives it the standard form commands and then calls the base. Both RootForm and the
' eaMobileCheckOut property look that key up, so neither can resolve before OnInitialized has run.
Option Explicit On 
Option Strict On
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix.BusinessLogicLayer
Imports System.Data
Imports System.Transactions
Imports Deklarit.Resources
Imports ZenlaRix.eaMobileCheckOutCommandHandler
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaMobileCheckOutWorkItem
        Inherits FormWorkItemBase
        Public Sub New()
        End Sub

        Public Overrides Function CreateDataSet() As System.Data.DataSet
            ' Each call returns a separate new instance.
            Return New ZenlaRix.eaMobileCheckOutDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            m_FormDefinitionDictionary.Add("eaMobileCheckOut", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, New eaMobileCheckOutFormUserControl, StringResources.eaMobileCheckOutName, StringResources.eaMobileCheckOutDescription, "NetAdvantage"))
            ' This uses the property that reads the entry just added, so the order of these two
            ' lines matters.
            eaMobileCheckOut.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaMobileCheckOut.Site))
            ' The base is initialized only after the form definition and its commands exist.
            MyBase.OnInitialized()
        End Sub

#Region " Forms "
        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return Me.eaMobileCheckOut
            End Get
        End Property
        Public ReadOnly Property eaMobileCheckOut() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return m_FormDefinitionDictionary("eaMobileCheckOut")
            End Get
        End Property
#End Region

    End Class
End Namespace
