' Part of the stand-in for the generator vendor's Windows Forms runtime: the tool bar of a list
' screen or edit form, built from its command definitions. Each group drops down its entries; each
' entry invokes the work item's local command of its name; a command is enabled when its permission
' expression is met and it belongs to the form's current mode.
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services

Namespace Deklarit.Practices.CompositeUI.UIElements

    Friend Class CommandToolStrip
        Inherits ToolStrip

        Private ReadOnly m_WorkItem As WorkItem
        Private ReadOnly m_Definitions As UICommandDefinitionContainer
        Private ReadOnly m_Site As String
        Private ReadOnly m_Mode As Func(Of DeklaritMode)
        Private ReadOnly m_Commands As New List(Of KeyValuePair(Of UICommandDefinition, Command))

        ''' <summary>mode: the form's current mode (Nothing for a list: only permissions count).</summary>
        Public Sub New(ByVal workItem As WorkItem, ByVal definitions As UICommandDefinitionContainer, ByVal site As String, ByVal mode As Func(Of DeklaritMode))
            MyBase.New(New ToolStripItem() {})
            m_WorkItem = workItem
            m_Definitions = definitions
            m_Site = site
            m_Mode = mode
            Dock = DockStyle.Top
            GripStyle = ToolStripGripStyle.Hidden
            For Each definition As UICommandDefinition In definitions.GetChildren(site)
                If definition.BeginGroup AndAlso Items.Count > 0 Then Items.Add(New ToolStripSeparator())
                If definition.IsGroup OrElse definitions.HasChildren(definition) Then
                    Dim button As New ToolStripDropDownButton(definition.Text)
                    AddEntries(button.DropDownItems, definition.Path)
                    button.Visible = button.DropDownItems.Count > 0
                    Items.Add(button)
                Else
                    Dim button As New ToolStripButton(definition.Text)
                    Items.Add(button)
                    Hook(definition, button)
                End If
            Next
            RefreshStatus()
        End Sub

        Private Sub AddEntries(ByVal items As ToolStripItemCollection, ByVal parentPath As String)
            For Each definition As UICommandDefinition In m_Definitions.GetChildren(parentPath)
                If definition.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                Dim item As New ToolStripMenuItem(definition.Text)
                items.Add(item)
                If definition.IsGroup OrElse m_Definitions.HasChildren(definition) Then
                    AddEntries(item.DropDownItems, definition.Path)
                    item.Visible = item.DropDownItems.Count > 0
                Else
                    If definition.ShortcutKeys.HasValue AndAlso ToolStripManager.IsValidShortcut(definition.ShortcutKeys.Value) Then item.ShortcutKeys = definition.ShortcutKeys.Value
                    Hook(definition, item)
                End If
            Next
        End Sub

        Private Sub Hook(ByVal definition As UICommandDefinition, ByVal item As ToolStripItem)
            Dim cmd As Command = LocalCommands.Get(m_WorkItem, definition.Name)
            cmd.AddInvoker(item, "Click")
            AddHandler item.Click, AddressOf AfterCommand
            m_Commands.Add(New KeyValuePair(Of UICommandDefinition, Command)(definition, cmd))
        End Sub

        ''' <summary>A command may change the form's mode (a saved new record): enable anew.</summary>
        Private Sub AfterCommand(ByVal sender As Object, ByVal e As EventArgs)
            If Not IsDisposed Then RefreshStatus()
        End Sub

        Public Sub RefreshStatus()
            Dim permissions As IPermissionService = PermissionServices.For(m_WorkItem)
            For Each pair As KeyValuePair(Of UICommandDefinition, Command) In m_Commands
                Dim enabled As Boolean = pair.Key.IsPermitted(permissions) AndAlso (m_Mode Is Nothing OrElse pair.Key.IsEnabledInMode(m_Mode()))
                pair.Value.Status = If(enabled, CommandStatus.Enabled, CommandStatus.Disabled)
            Next
        End Sub

        ''' <summary>Unhooks the items from the work item's commands.</summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each item As ToolStripItem In AllItems(Items)
                    For Each pair As KeyValuePair(Of UICommandDefinition, Command) In m_Commands
                        pair.Value.RemoveInvoker(item, "Click")
                    Next
                Next
                m_Commands.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Shared Function AllItems(ByVal items As ToolStripItemCollection) As List(Of ToolStripItem)
            Dim result As New List(Of ToolStripItem)
            For Each item As ToolStripItem In items
                result.Add(item)
                Dim dropDown As ToolStripDropDownItem = TryCast(item, ToolStripDropDownItem)
                If dropDown IsNot Nothing Then result.AddRange(AllItems(dropDown.DropDownItems))
            Next
            Return result
        End Function

    End Class

End Namespace
