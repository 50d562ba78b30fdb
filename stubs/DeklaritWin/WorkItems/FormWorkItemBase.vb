' Stand-in for the generator vendor's edit form work item (Deklarit.Practices.CompositeUI.
' WorkItems.FormWorkItemBase): the work item of one record's edit form. It keeps the record's data
' set (State "InstanceDataSet", made by CreateDataSet once the work item is built), the form definitions that its subclass adds
' in OnInitialized (run once the work item is built), and its root form.
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies

Namespace Deklarit.Practices.CompositeUI.WorkItems

    Public MustInherit Class FormWorkItemBase
        Inherits WorkItem

        Friend Const InstanceDataSetKey As String = "InstanceDataSet"

        Protected m_FormDefinitionDictionary As New Dictionary(Of String, FormDefinition)
        Private m_Initialized As Boolean

        Public Sub New()
            MyBase.New()
            DeklaritStrategies.EnsureRegistered()
        End Sub

        ''' <summary>A new, empty data set of the form's component.</summary>
        Public MustOverride Function CreateDataSet() As DataSet

        ''' <summary>The form that Show opens.</summary>
        Public MustOverride ReadOnly Property RootForm() As FormDefinition

        ''' <summary>Adds the form definitions and their commands (subclasses call the base last).</summary>
        Protected Overridable Sub OnInitialized()
        End Sub

        Friend Sub InitializeOnce()
            If m_Initialized Then Return
            m_Initialized = True
            If State(InstanceDataSetKey) Is Nothing Then State(InstanceDataSetKey) = CreateDataSet()
            OnInitialized()
        End Sub

        ''' <summary>The record's data set, shared with the form's controller through State.</summary>
        Public Property DataSet() As DataSet
            Get
                Dim ds As DataSet = TryCast(State(InstanceDataSetKey), DataSet)
                If ds Is Nothing Then
                    ds = CreateDataSet()
                    State(InstanceDataSetKey) = ds
                End If
                Return ds
            End Get
            Set(ByVal value As DataSet)
                State(InstanceDataSetKey) = value
            End Set
        End Property

        Public ReadOnly Property FormDefinitions() As Dictionary(Of String, FormDefinition)
            Get
                Return m_FormDefinitionDictionary
            End Get
        End Property

    End Class

End Namespace
