' Builds the single-form work item for discrepancy records. CreateDataSet supplies a new typed
' eaDiscrepancyDataSet. OnInitialized stores one form definition under the key "eaDiscrepancy" and
' adds the standard form commands to it. RootForm and the eaDiscrepancy property return that
' stored entry, which exists only after OnInitialized has run.
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems

    ''' <summary>
    ''' Work Item da Discrepancy
    ''' </summary>
    ''' <remarks></remarks>
    Public Class eaDiscrepancyWorkItem : Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

#Region "Overrides"

        ''' <summary>
        ''' Cria o dataSet tipado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Function CreateDataSet() As System.Data.DataSet
            Return New eaDiscrepancyDataSet()
        End Function

        ''' <summary>
        ''' Inicializa a classe
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub OnInitialized()
            ' The key must be spelled exactly as the eaDiscrepancy property reads it.
            Me.m_FormDefinitionDictionary.Add("eaDiscrepancy", New FormDefinition(Me, New eaDiscrepancyFormUserControl, StringResources.eaDiscrepancyName, StringResources.eaDiscrepancyDescription, "NetAdvantage"))

            ' This step reads the Site of the definition added above, so it has to come after that
            ' Add.
            Me.eaDiscrepancy.UICommandDefinitionContainer.Add(StandardCommandDefinitions.GetFormCommands(eaDiscrepancy.Site))

            ' Base initialization runs only after the definition and its commands are registered.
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
                ' Delegates to the eaDiscrepancy property, so both return the same single
                ' definition.
                Return eaDiscrepancy
            End Get
        End Property

        ''' <summary>
        ''' Propriedade eaDiscrepancy
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property eaDiscrepancy() As FormDefinition
            Get
                Return MyBase.m_FormDefinitionDictionary("eaDiscrepancy")
            End Get
        End Property

#End Region

    End Class 'eaDiscrepancyWorkItem 

End Namespace
