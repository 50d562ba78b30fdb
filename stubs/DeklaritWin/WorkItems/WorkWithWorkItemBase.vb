' Stand-in for the generator vendor's list ("work with") work item (Deklarit.Practices.CompositeUI.
' WorkItems.WorkWithWorkItemBase): it builds its list smart part (TWorkWith, an IFilteredView) into
' itself, gives it a tool bar of its command definitions (site: the component's name) that runs the
' local command handlers of its smart part and controllers, and shows it in a workspace, unfiltered
' or filled by a fill method for a row. It keeps the list's data set.
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.UIElements

Namespace Deklarit.Practices.CompositeUI.WorkItems

    Public Class WorkWithWorkItemBase(Of TWorkWith As {Control, New})
        Inherits WorkItem

        Private ReadOnly m_Site As String
        Private ReadOnly m_Commands As UICommandDefinitionContainer
        Private m_SmartPart As TWorkWith
        Private m_ToolBar As CommandToolStrip
        Private m_DataSet As DataSet

        Public Sub New(ByVal siteName As String)
            MyBase.New()
            DeklaritStrategies.EnsureRegistered()
            m_Site = siteName
            m_Commands = New UICommandDefinitionContainer(Me)
        End Sub

        ''' <summary>The path of the list's command definitions (Site + ".Tasks", ...).</summary>
        Public ReadOnly Property Site() As String
            Get
                Return m_Site
            End Get
        End Property

        Public ReadOnly Property UICommandDefinitionContainer() As UICommandDefinitionContainer
            Get
                Return m_Commands
            End Get
        End Property

        ''' <summary>The data set the list shows (set by the list once it is filled).</summary>
        Public Property DataSet() As DataSet
            Get
                Return m_DataSet
            End Get
            Set(ByVal value As DataSet)
                m_DataSet = value
            End Set
        End Property

        ''' <summary>The list smart part, built into this work item on first use.</summary>
        Public ReadOnly Property SmartPart() As TWorkWith
            Get
                If m_SmartPart Is Nothing Then
                    m_SmartPart = Items.AddNew(Of TWorkWith)()
                    m_ToolBar = New CommandToolStrip(Me, m_Commands, m_Site, Nothing)
                    m_SmartPart.Controls.Add(m_ToolBar)
                End If
                Return m_SmartPart
            End Get
        End Property

        ''' <summary>Shows the unfiltered list in workspace.</summary>
        Public Overloads Sub Show(ByVal workspace As IWorkspace)
            Show(workspace, "", Nothing)
        End Sub

        ''' <summary>Shows the list filled by fillMethod for row ("" or Nothing: unfiltered). A list
        ''' already open is filled again for the new row.</summary>
        Public Overloads Sub Show(ByVal workspace As IWorkspace, ByVal fillMethod As String, ByVal row As DataRow)
            Dim created As Boolean = m_SmartPart Is Nothing
            Dim view As IFilteredView = TryCast(SmartPart, IFilteredView)
            If view IsNot Nothing Then
                view.WorkWithMode = WorkWithMode.WorkWith
                view.FillMethod = If(fillMethod, "")
                view.FillByRow = row
            End If
            If Status <> WorkItemStatus.Active Then Run()
            m_ToolBar.RefreshStatus()
            workspace.Show(m_SmartPart)
            If Not created AndAlso m_SmartPart.Created Then LocalCommands.Execute(Me, Constants.StandardCommandDefinitions.Refresh.Name)
        End Sub

    End Class

End Namespace
