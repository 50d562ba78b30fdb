' Stand-in for the generator vendor's form definition (Deklarit.Practices.CompositeUI.WorkItems.
' FormDefinition): one edit form of a form work item: its user control (built into the work item
' when the definition is made), its texts and module, and the commands of its tool bar (site: the
' form's name). Show opens it as a dialog in a mode and returns how it was closed.
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.UIElements

Namespace Deklarit.Practices.CompositeUI.WorkItems

    Public Class FormDefinition

        Private ReadOnly m_WorkItem As WorkItem
        Private ReadOnly m_UserControl As Control
        Private ReadOnly m_Name As String
        Private ReadOnly m_Description As String
        Private ReadOnly m_ModuleName As String
        Private ReadOnly m_Commands As UICommandDefinitionContainer

        Public Sub New(ByVal workItem As WorkItem, ByVal userControl As Control, ByVal name As String, ByVal description As String, ByVal moduleName As String)
            m_WorkItem = workItem
            m_UserControl = userControl
            m_Name = name
            m_Description = description
            m_ModuleName = moduleName
            m_Commands = New UICommandDefinitionContainer(Me)
            If Not workItem.Items.ContainsObject(userControl) Then workItem.Items.Add(userControl)
        End Sub

        Public ReadOnly Property WorkItem() As WorkItem
            Get
                Return m_WorkItem
            End Get
        End Property

        Public ReadOnly Property UserControl() As Control
            Get
                Return m_UserControl
            End Get
        End Property

        ''' <summary>The component's name (also the last part of its update topic).</summary>
        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return m_Description
            End Get
        End Property

        Public ReadOnly Property ModuleName() As String
            Get
                Return m_ModuleName
            End Get
        End Property

        ''' <summary>The path of the form's tool bar entries (Site + ".New", Site + ".View").</summary>
        Public ReadOnly Property Site() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property UICommandDefinitionContainer() As UICommandDefinitionContainer
            Get
                Return m_Commands
            End Get
        End Property

        ''' <summary>The topic that the form's controller publishes a saved record on.</summary>
        Public ReadOnly Property UpdatedTopic() As String
            Get
                Return "topic://" & m_ModuleName & "/BusinessComponentUpdated/" & m_Name
            End Get
        End Property

        ''' <summary>
        ''' Opens the form as a dialog: the user control is initialized for mode (foreignKeys: the
        ''' parent record whose keys a new record takes; isCopy: a copy of the record in the data
        ''' set) and the tool bar follows the form's mode. Returns once the dialog is closed.
        ''' </summary>
        Public Function Show(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, Optional ByVal isCopy As Boolean = False) As DialogResult
            Dim formControl As IBusinessComponentUserControl = TryCast(m_UserControl, IBusinessComponentUserControl)
            If formControl IsNot Nothing Then formControl.Initialize(mode, foreignKeys, isCopy)

            Dim currentMode As Func(Of DeklaritMode) = Function() If(formControl IsNot Nothing, formControl.Mode, mode)
            Dim owner As Form = Form.ActiveForm
            Using dialog As New Form()
                Dim toolBar As New CommandToolStrip(m_WorkItem, m_Commands, Site, currentMode)
                dialog.Text = m_Description
                ' With no active form to centre on (no window manager gave the shell the focus) the
                ' dialog centres on the screen, so one as tall as the working area stays on it.
                dialog.StartPosition = If(owner IsNot Nothing, FormStartPosition.CenterParent, FormStartPosition.CenterScreen)
                dialog.ShowInTaskbar = False
                dialog.MinimizeBox = False
                ' The dialog takes the size that the form's layout asks for, with the tool bar, as far
                ' as the screen's working area allows; the form scrolls to what is beyond it.
                Dim preferred As Size = m_UserControl.GetPreferredSize(Size.Empty)
                Dim width As Integer = Math.Max(Math.Max(preferred.Width, toolBar.PreferredSize.Width), 300)
                Dim height As Integer = Math.Max(preferred.Height, 150) + toolBar.Height
                Dim area As Rectangle = If(owner IsNot Nothing, Screen.FromControl(owner), Screen.PrimaryScreen).WorkingArea
                Dim frame As Size = dialog.Size - dialog.ClientSize
                dialog.ClientSize = New Size(Math.Min(width, area.Width - frame.Width), Math.Min(height, area.Height - frame.Height))
                Dim scrolling As ScrollableControl = TryCast(m_UserControl, ScrollableControl)
                If scrolling IsNot Nothing Then scrolling.AutoScrollMinSize = preferred
                m_UserControl.Dock = DockStyle.Fill
                dialog.Controls.Add(m_UserControl)
                dialog.Controls.Add(toolBar)
                dialog.KeyPreview = True

                ' The form's work item holds the focus while its dialog is open: the form's
                ' commands act on an active work item.
                m_WorkItem.Activate()
                Try
                    Return dialog.ShowDialog(owner)
                Finally
                    dialog.Controls.Remove(m_UserControl)
                    dialog.Controls.Remove(toolBar)
                    toolBar.Dispose()
                End Try
            End Using
        End Function

    End Class

End Namespace
