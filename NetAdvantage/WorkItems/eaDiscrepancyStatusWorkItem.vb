' Builds the single-form work item for discrepancy statuses, which also offers commands that reach
' related discrepancy records. OnInitialized registers the form definition under the key
' "DiscrepancyStatus" and attaches the standard form commands. It then adds a New and a View
' command for eaDiscrepancy before the base initialization runs. The DiscrepancyStatus and
' RootForm properties both read that entry, so they depend on OnInitialized having run first.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems

    ''' <summary>
    ''' Work Item do Discrepancy Status
    ''' </summary>
    ''' <remarks></remarks>
    Public Class eaDiscrepancyStatusWorkItem : Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

#Region "Overrides"

        ''' <summary>
        ''' Cria o dataSet tipado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Function CreateDataSet() As System.Data.DataSet
            Return New eaDiscrepancyStatusDataSet()
        End Function

        ''' <summary>
        ''' Inicializa a classe
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub OnInitialized()
            ' Unlike the other work items here, this key drops the "ea" prefix, and the
            ' DiscrepancyStatus property reads it with exactly this spelling.
            Me.m_FormDefinitionDictionary.Add("DiscrepancyStatus", New FormDefinition(Me, New eaDiscrepancyStatusFormUserControl, StringResources.eaDiscrepancyStatusName, StringResources.eaDiscrepancyStatusDescription, "NetAdvantage"))

            Me.DiscrepancyStatus.UICommandDefinitionContainer.Add(StandardCommandDefinitions.GetFormCommands(DiscrepancyStatus.Site))

            ' One variable is reused for both extra commands; each command is configured and added
            ' before the variable is reassigned.
            Dim commandDefinition As UICommandDefinition = Nothing

            ' This command sits under the form's ".New" path. Both extra commands use
            ' DeklaritMode.Update instead of None.
            commandDefinition = New UICommandDefinition("NeweaDiscrepancy", "eaDiscrepancy", Me.DiscrepancyStatus.Site & ".New", 3, New Nullable(Of System.Windows.Forms.Keys), DeklaritMode.Update)
            ' The command is gated by the permission of the related eaDiscrepancy entity, not by
            ' this form's own entity.
            commandDefinition.PermissionName = "eaDiscrepancy.Insert"
            Me.DiscrepancyStatus.UICommandDefinitionContainer.Add(commandDefinition)

            ' Same shape as the New command, but placed under ".View" and requiring
            ' eaDiscrepancy.Select.
            commandDefinition = New UICommandDefinition("VieweaDiscrepancy", "eaDiscrepancy", Me.DiscrepancyStatus.Site & ".View", 3, New Nullable(Of System.Windows.Forms.Keys), DeklaritMode.Update)
            commandDefinition.PermissionName = "eaDiscrepancy.Select"
            Me.DiscrepancyStatus.UICommandDefinitionContainer.Add(commandDefinition)

            MyBase.OnInitialized()
        End Sub

#End Region

#Region "Properties"


        ''' <summary>
        ''' Propriedade RootForm
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return DiscrepancyStatus
            End Get
        End Property

        ''' <summary>
        ''' Propriedade DiscrepancyStatus
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property DiscrepancyStatus() As FormDefinition
            Get
                Return MyBase.m_FormDefinitionDictionary("DiscrepancyStatus")
            End Get
        End Property

#End Region

    End Class 'eaDiscrepancyStatusWorkItem 

End Namespace
