' Stand-in for the generator vendor's menu builders (Deklarit.Practices.CompositeUI.Services): the
' services that turn a container of command definitions into the shell's main menu or its vertical
' navigation panel. Folders become submenus (panel: tree folders); each entry invokes the command
' of its name in the given work item (its [CommandHandler] methods), enabled when its permission
' expression is met.
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands

Namespace Deklarit.Practices.CompositeUI.Services

    Public Interface IUICommandDefinitionAdapterService
        ''' <summary>Adds the definitions' entries; siteName: the path they hang from (Nothing: the
        ''' parent path of the container's top entries).</summary>
        Sub AddElements(ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal siteName As String)
    End Interface

    Public Interface IUICommandDefinitionMenuAdapterService
        Inherits IUICommandDefinitionAdapterService
    End Interface

    Public Interface IUICommandDefinitionVerticalToolPanelAdapterService
        Inherits IUICommandDefinitionAdapterService
    End Interface

    Friend Module AdapterHelpers

        ''' <summary>The entries hanging from siteName, or the container's top entries.</summary>
        Public Function TopEntries(ByVal definitions As UICommandDefinitionContainer, ByVal siteName As String) As List(Of UICommandDefinition)
            If siteName Is Nothing Then Return definitions.GetRoots()
            Return definitions.GetChildren(siteName)
        End Function

        Public Function IsFolder(ByVal definitions As UICommandDefinitionContainer, ByVal definition As UICommandDefinition) As Boolean
            Return definition.IsGroup OrElse definitions.HasChildren(definition)
        End Function

        ''' <summary>The command of the entry, enabled by its permission expression.</summary>
        Public Function CommandOf(ByVal workItem As WorkItem, ByVal definition As UICommandDefinition) As Command
            Dim cmd As Command = workItem.Commands(definition.Name)
            cmd.Status = If(definition.IsPermitted(PermissionServices.For(workItem)), CommandStatus.Enabled, CommandStatus.Disabled)
            Return cmd
        End Function

    End Module

    ''' <summary>Adds the entries as menu items to a menu (the shell's main menu strip).</summary>
    Public Class UICommandDefinitionMenuAdapterService
        Implements IUICommandDefinitionMenuAdapterService

        Private ReadOnly m_Items As ToolStripItemCollection

        Public Sub New(ByVal menu As ToolStrip)
            m_Items = menu.Items
        End Sub

        Public Sub AddElements(ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal siteName As String) Implements IUICommandDefinitionAdapterService.AddElements
            AddItems(m_Items, workItem, definitions, TopEntries(definitions, siteName))
        End Sub

        Private Shared Sub AddItems(ByVal items As ToolStripItemCollection, ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal entries As List(Of UICommandDefinition))
            For Each definition As UICommandDefinition In entries
                If definition.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                Dim item As New ToolStripMenuItem(definition.Text)
                items.Add(item)
                If IsFolder(definitions, definition) Then
                    AddItems(item.DropDownItems, workItem, definitions, definitions.GetChildren(definition.Path))
                Else
                    If definition.ShortcutKeys.HasValue AndAlso ToolStripManager.IsValidShortcut(definition.ShortcutKeys.Value) Then item.ShortcutKeys = definition.ShortcutKeys.Value
                    CommandOf(workItem, definition).AddInvoker(item, "Click")
                End If
            Next
        End Sub

    End Class

    ''' <summary>Adds the entries to a navigation tree that fills the given panel: one node per
    ''' folder, expanded, with a node per entry; clicking an entry invokes its command.</summary>
    Public Class UICommandDefinitionVerticalToolPanelAdapterService
        Implements IUICommandDefinitionVerticalToolPanelAdapterService

        Private ReadOnly m_Panel As Control
        Private m_Tree As TreeView

        Public Sub New(ByVal panel As Control)
            m_Panel = panel
        End Sub

        Public Sub AddElements(ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal siteName As String) Implements IUICommandDefinitionAdapterService.AddElements
            If m_Tree Is Nothing Then
                m_Tree = New TreeView()
                m_Tree.Dock = DockStyle.Fill
                m_Tree.HideSelection = False
                AddHandler m_Tree.NodeMouseClick, AddressOf OnNodeMouseClick
                AddHandler m_Tree.KeyDown, AddressOf OnTreeKeyDown
                m_Panel.Controls.Add(m_Tree)
            End If
            m_Tree.BeginUpdate()
            Try
                AddNodes(m_Tree.Nodes, workItem, definitions, TopEntries(definitions, siteName))
            Finally
                m_Tree.EndUpdate()
            End Try
        End Sub

        Private Sub AddNodes(ByVal nodes As TreeNodeCollection, ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal entries As List(Of UICommandDefinition))
            For Each definition As UICommandDefinition In entries
                Dim node As New TreeNode(definition.Text)
                nodes.Add(node)
                If IsFolder(definitions, definition) Then
                    AddNodes(node.Nodes, workItem, definitions, definitions.GetChildren(definition.Path))
                    node.Expand()
                Else
                    Dim cmd As Command = CommandOf(workItem, definition)
                    node.Tag = cmd
                    If cmd.Status <> CommandStatus.Enabled Then node.ForeColor = Drawing.SystemColors.GrayText
                End If
            Next
        End Sub

        Private Shared Sub Invoke(ByVal node As TreeNode)
            Dim cmd As Command = TryCast(node.Tag, Command)
            If cmd IsNot Nothing Then cmd.Execute()
        End Sub

        Private Sub OnNodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs)
            If e.Button = MouseButtons.Left Then Invoke(e.Node)
        End Sub

        Private Sub OnTreeKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso m_Tree.SelectedNode IsNot Nothing Then Invoke(m_Tree.SelectedNode)
        End Sub

    End Class

End Namespace
