' Stand-in for the generator vendor's selection list work item (Deklarit.Practices.CompositeUI.
' WorkItems.SelectionListWorkItemBase): a list (an IFilteredView) shown in a dialog, filled by a
' fill method for a row, with a tool bar of its command definitions; in selection mode it returns
' the row the user picked (its Select command or a double-click), otherwise it only browses.
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.UIElements

Namespace Deklarit.Practices.CompositeUI.WorkItems

    Public Class SelectionListWorkItemBase
        Inherits WorkItem

        Private ReadOnly m_FilteredView As Control
        Private ReadOnly m_UnfilteredView As Control
        Private ReadOnly m_Site As String
        Private ReadOnly m_Commands As UICommandDefinitionContainer
        Private m_DataSet As DataSet

        ''' <summary>filteredView: the list shown when a fill method is given; unfilteredView (may be
        ''' Nothing): the one shown when none is.</summary>
        Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control)
            MyBase.New()
            DeklaritStrategies.EnsureRegistered()
            m_FilteredView = filteredView
            m_UnfilteredView = unfilteredView
            m_Site = Me.GetType().Name
            m_Commands = New UICommandDefinitionContainer(Me)
            m_Commands.Add(New UICommandDefinition(StandardCommandDefinitions.SelectCommandName, Deklarit.Resources.toolSelect, m_Site, 15, Keys.Enter, ""))
            m_Commands.Add(New UICommandDefinition(StandardCommandDefinitions.Tasks.Name, Deklarit.Resources.Tasks, m_Site, StandardCommandDefinitions.Tasks.ShowAsDropDown))
        End Sub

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

        ''' <summary>
        ''' Shows the list in a dialog, filled by fillMethod for row. selection: the user picks a
        ''' row, returned when the dialog closes with OK (else Nothing); otherwise the list is only
        ''' browsed (and Nothing is returned).
        ''' </summary>
        Public Function ShowModal(ByVal selection As Boolean, ByVal fillMethod As String, ByVal row As DataRow) As DataRow
            Dim viewControl As Control = m_FilteredView
            If String.IsNullOrEmpty(fillMethod) AndAlso m_UnfilteredView IsNot Nothing Then viewControl = m_UnfilteredView
            If Not Items.ContainsObject(viewControl) Then Items.Add(viewControl)

            Dim view As IFilteredView = TryCast(viewControl, IFilteredView)
            If view IsNot Nothing Then
                ' A list shown by a selection list work item is in Select mode, browsed or not.
                view.WorkWithMode = WorkWithMode.Select
                view.FillMethod = If(fillMethod, "")
                view.FillByRow = row
            End If

            Dim definitions As UICommandDefinitionContainer = m_Commands
            If Not selection Then
                definitions = New UICommandDefinitionContainer(Me)
                For Each definition As UICommandDefinition In m_Commands
                    If definition.Name <> StandardCommandDefinitions.SelectCommandName Then definitions.Add(definition)
                Next
            End If

            If Status <> WorkItemStatus.Active Then Run()
            Using dialog As New Form()
                Dim toolBar As New CommandToolStrip(Me, definitions, m_Site, Nothing)
                Dim info As SmartParts.ISmartPartInfo = Nothing
                Dim provider As SmartParts.ISmartPartInfoProvider = TryCast(viewControl, SmartParts.ISmartPartInfoProvider)
                If provider IsNot Nothing Then info = provider.GetSmartPartInfo(GetType(SmartParts.SmartPartInfo))
                dialog.Text = If(info IsNot Nothing AndAlso Not String.IsNullOrEmpty(info.Title), info.Title, viewControl.Text)
                dialog.StartPosition = FormStartPosition.CenterParent
                dialog.ShowInTaskbar = False
                dialog.MinimizeBox = False
                dialog.ClientSize = New Size(Math.Max(viewControl.Width, 500), Math.Max(viewControl.Height, 300) + toolBar.Height)
                viewControl.Dock = DockStyle.Fill
                dialog.Controls.Add(viewControl)
                dialog.Controls.Add(toolBar)
                Try
                    If dialog.ShowDialog(Form.ActiveForm) = DialogResult.OK AndAlso selection AndAlso view IsNot Nothing Then Return view.SelectedRow
                    Return Nothing
                Finally
                    dialog.Controls.Remove(viewControl)
                    dialog.Controls.Remove(toolBar)
                    toolBar.Dispose()
                End Try
            End Using
        End Function

    End Class

End Namespace
