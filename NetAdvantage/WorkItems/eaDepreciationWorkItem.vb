' Builds the single-form work item for depreciation records. CreateDataSet returns a new typed
' eaDepreciationDataSet. OnInitialized registers one form definition under the key
' "eaDepreciation" and attaches the standard form commands to it. The eaDepreciation and RootForm
' properties both read that same dictionary entry, so OnInitialized must run before either
' property is read.
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems

    ''' <summary>
    ''' Work Item da Depreciação
    ''' </summary>
    ''' <remarks></remarks>
    Public Class eaDepreciationWorkItem : Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

#Region "Overrides"

        ''' <summary>
        ''' Cria o dataSet tipado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Function CreateDataSet() As System.Data.DataSet
            Return New eaDepreciationDataSet()
        End Function

        ''' <summary>
        ''' Inicializa a classe
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub OnInitialized()
            ' The key string must match the one read in the eaDepreciation property.
            Me.m_FormDefinitionDictionary.Add("eaDepreciation", New FormDefinition(Me, New eaDepreciationFormUserControl, StringResources.eaDepreciationName, StringResources.eaDepreciationDescription, "NetAdvantage"))

            ' The commands are built from the Site of the definition registered just above, so
            ' this step must follow that Add.
            Me.eaDepreciation.UICommandDefinitionContainer.Add(StandardCommandDefinitions.GetFormCommands(eaDepreciation.Site))

            ' The base call comes last, once the definition and its commands are in place.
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
                ' Returns the same entry as the eaDepreciation property, the only form definition
                ' this work item registers.
                Return eaDepreciation
            End Get
        End Property

        ''' <summary>
        ''' Propriedade eaDepreciation
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property eaDepreciation() As FormDefinition
            Get
                Return MyBase.m_FormDefinitionDictionary("eaDepreciation")
            End Get
        End Property

#End Region

    End Class 'eaDepreciationWorkItem 
End Namespace
