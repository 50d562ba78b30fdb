' Stand-in for the Windows Forms workspaces of the composite UI block
' (Microsoft.Practices.CompositeUI.WinForms): TabWorkspace shows each smart part on a tab page,
' WindowWorkspace each in its own window (modal when its WindowSmartPartInfo asks). Written from
' the callers.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace Microsoft.Practices.CompositeUI.WinForms

    ''' <summary>Each smart part on its own tab page, titled from its smart part info.</summary>
    Public Class TabWorkspace
        Inherits TabControl
        Implements IWorkspace

        Private ReadOnly m_Shown As New List(Of Object)
        Private ReadOnly m_Pages As New Dictionary(Of Object, TabPage)
        Private m_Active As Object

        Public Event SmartPartActivated As EventHandler(Of WorkspaceEventArgs) Implements IWorkspace.SmartPartActivated
        Public Event SmartPartClosing As EventHandler(Of WorkspaceCancelEventArgs) Implements IWorkspace.SmartPartClosing
        Public Event SmartPartClosed As EventHandler(Of WorkspaceEventArgs) Implements IWorkspace.SmartPartClosed

        Public ReadOnly Property SmartParts() As ReadOnlyCollection(Of Object) Implements IWorkspace.SmartParts
            Get
                Return New ReadOnlyCollection(Of Object)(New List(Of Object)(m_Shown))
            End Get
        End Property

        Public ReadOnly Property ActiveSmartPart() As Object Implements IWorkspace.ActiveSmartPart
            Get
                Return m_Active
            End Get
        End Property

        Public Overloads Sub Show(ByVal smartPart As Object) Implements IWorkspace.Show
            Show(smartPart, Nothing)
        End Sub

        Public Overloads Sub Show(ByVal smartPart As Object, ByVal smartPartInfo As ISmartPartInfo) Implements IWorkspace.Show
            Dim info As ISmartPartInfo = SmartPartInfoHelper.Resolve(smartPart, smartPartInfo, GetType(ISmartPartInfo))
            Dim page As TabPage = Nothing
            If Not m_Pages.TryGetValue(smartPart, page) Then
                Dim ctl As Control = DirectCast(smartPart, Control)
                page = New TabPage()
                ctl.Dock = DockStyle.Fill
                page.Controls.Add(ctl)
                m_Pages.Add(smartPart, page)
                m_Shown.Add(smartPart)
                ' New pages always go last, and Show always selects the page. The composite UI
                ' block's TabWorkspace reads a TabSmartPartInfo, whose Position and ActivateTab
                ' can put the page first or leave it unselected.
                TabPages.Add(page)
            End If
            page.Text = SmartPartInfoHelper.GetTitle(smartPart, info)
            If info IsNot Nothing Then page.ToolTipText = info.Description
            Activate(smartPart)
        End Sub

        Public Sub Activate(ByVal smartPart As Object) Implements IWorkspace.Activate
            Dim page As TabPage = Nothing
            If Not m_Pages.TryGetValue(smartPart, page) Then Return
            If SelectedTab IsNot page Then SelectedTab = page
            SetActive(smartPart)
        End Sub

        Public Sub Close(ByVal smartPart As Object) Implements IWorkspace.Close
            Dim page As TabPage = Nothing
            If Not m_Pages.TryGetValue(smartPart, page) Then Return
            m_Pages.Remove(smartPart)
            m_Shown.Remove(smartPart)
            If Not IsDisposed Then
                page.Controls.Remove(DirectCast(smartPart, Control))
                TabPages.Remove(page)
                page.Dispose()
            End If
            If m_Active Is smartPart Then m_Active = Nothing
            RaiseEvent SmartPartClosed(Me, New WorkspaceEventArgs(smartPart))
            If Not IsDisposed AndAlso TabCount > 0 AndAlso SelectedTab IsNot Nothing Then SetActive(SmartPartOf(SelectedTab))
        End Sub

        ''' <summary>Asks the SmartPartClosing subscribers, then closes the smart part unless one cancels.
        ''' For the shell's own close button or menu.</summary>
        Public Sub CloseByUser(ByVal smartPart As Object)
            Dim e As New WorkspaceCancelEventArgs(smartPart)
            RaiseEvent SmartPartClosing(Me, e)
            If Not e.Cancel Then Close(smartPart)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If TabCount > 0 AndAlso SelectedTab IsNot Nothing Then SetActive(SmartPartOf(SelectedTab))
        End Sub

        Private Function SmartPartOf(ByVal page As TabPage) As Object
            For Each pair As KeyValuePair(Of Object, TabPage) In m_Pages
                If pair.Value Is page Then Return pair.Key
            Next
            Return Nothing
        End Function

        Private Sub SetActive(ByVal smartPart As Object)
            If smartPart Is Nothing OrElse smartPart Is m_Active Then Return
            m_Active = smartPart
            RaiseEvent SmartPartActivated(Me, New WorkspaceEventArgs(smartPart))
        End Sub
    End Class

    ''' <summary>Info for a WindowWorkspace: a modal window waits until it is closed.</summary>
    Public Class WindowSmartPartInfo
        Inherits SmartPartInfo

        Private m_Modal As Boolean

        Public Property Modal() As Boolean
            Get
                Return m_Modal
            End Get
            Set(ByVal value As Boolean)
                m_Modal = value
            End Set
        End Property
    End Class

    ''' <summary>Each smart part in its own window, owned by the given form.</summary>
    Public Class WindowWorkspace
        Implements IWorkspace

        Private ReadOnly m_Owner As Form
        Private ReadOnly m_Shown As New List(Of Object)
        Private ReadOnly m_Windows As New Dictionary(Of Object, Form)
        Private m_Active As Object
        Private m_Closing As Object

        Public Event SmartPartActivated As EventHandler(Of WorkspaceEventArgs) Implements IWorkspace.SmartPartActivated
        Public Event SmartPartClosing As EventHandler(Of WorkspaceCancelEventArgs) Implements IWorkspace.SmartPartClosing
        Public Event SmartPartClosed As EventHandler(Of WorkspaceEventArgs) Implements IWorkspace.SmartPartClosed

        Public Sub New()
        End Sub

        Public Sub New(ByVal owner As Form)
            m_Owner = owner
        End Sub

        Public ReadOnly Property SmartParts() As ReadOnlyCollection(Of Object) Implements IWorkspace.SmartParts
            Get
                Return New ReadOnlyCollection(Of Object)(New List(Of Object)(m_Shown))
            End Get
        End Property

        Public ReadOnly Property ActiveSmartPart() As Object Implements IWorkspace.ActiveSmartPart
            Get
                Return m_Active
            End Get
        End Property

        Public Sub Show(ByVal smartPart As Object) Implements IWorkspace.Show
            Show(smartPart, Nothing)
        End Sub

        ''' <summary>Opens the window (or brings it forward); a modal one returns once it is closed.</summary>
        Public Sub Show(ByVal smartPart As Object, ByVal smartPartInfo As ISmartPartInfo) Implements IWorkspace.Show
            Dim info As ISmartPartInfo = SmartPartInfoHelper.Resolve(smartPart, smartPartInfo, GetType(WindowSmartPartInfo))
            Dim window As Form = Nothing
            If m_Windows.TryGetValue(smartPart, window) Then
                window.Text = SmartPartInfoHelper.GetTitle(smartPart, info)
                Activate(smartPart)
                Return
            End If
            Dim ctl As Control = DirectCast(smartPart, Control)
            window = New Form()
            window.Text = SmartPartInfoHelper.GetTitle(smartPart, info)
            ' The window takes the control's size, at least 200 by 100, with the default border,
            ' icon and box buttons. The composite UI block's WindowSmartPartInfo also carries
            ' Width, Height, Location, Icon, ControlBox, MaximizeBox and MinimizeBox. This stub
            ' has none of them, so those settings cannot be given.
            window.ClientSize = New Size(Math.Max(ctl.Width, 200), Math.Max(ctl.Height, 100))
            window.StartPosition = FormStartPosition.CenterParent
            ctl.Dock = DockStyle.Fill
            window.Controls.Add(ctl)
            m_Windows.Add(smartPart, window)
            m_Shown.Add(smartPart)
            AddHandler window.Activated, Sub(sender As Object, e As EventArgs) SetActive(smartPart)
            AddHandler window.FormClosing, Sub(sender As Object, e As FormClosingEventArgs) OnWindowClosing(smartPart, e)
            AddHandler window.FormClosed, Sub(sender As Object, e As FormClosedEventArgs) OnWindowClosed(smartPart)
            Dim windowInfo As WindowSmartPartInfo = TryCast(info, WindowSmartPartInfo)
            If windowInfo IsNot Nothing AndAlso windowInfo.Modal Then
                SetActive(smartPart)
                window.ShowDialog(m_Owner)
                If m_Windows.ContainsKey(smartPart) Then OnWindowClosed(smartPart)
                window.Dispose()
            Else
                window.Show(m_Owner)
                SetActive(smartPart)
            End If
        End Sub

        Public Sub Activate(ByVal smartPart As Object) Implements IWorkspace.Activate
            Dim window As Form = Nothing
            If Not m_Windows.TryGetValue(smartPart, window) Then Return
            window.Activate()
            SetActive(smartPart)
        End Sub

        Public Sub Close(ByVal smartPart As Object) Implements IWorkspace.Close
            If m_Windows.ContainsKey(smartPart) Then CloseWindow(smartPart)
        End Sub

        Private Sub CloseWindow(ByVal smartPart As Object)
            m_Closing = smartPart
            Try
                Dim window As Form = m_Windows(smartPart)
                If window.Visible Then
                    window.Close()
                Else
                    OnWindowClosed(smartPart)
                    window.Dispose()
                End If
            Finally
                m_Closing = Nothing
            End Try
        End Sub

        Private Sub OnWindowClosing(ByVal smartPart As Object, ByVal e As FormClosingEventArgs)
            If m_Closing Is smartPart Then Return
            Dim args As New WorkspaceCancelEventArgs(smartPart)
            RaiseEvent SmartPartClosing(Me, args)
            e.Cancel = args.Cancel
        End Sub

        ''' <summary>Takes the smart part out before the window is disposed, so it can be shown again.
        ''' A modeless window disposes itself once closed; a dialog is disposed after ShowDialog.</summary>
        Private Sub OnWindowClosed(ByVal smartPart As Object)
            Dim window As Form = Nothing
            If Not m_Windows.TryGetValue(smartPart, window) Then Return
            m_Windows.Remove(smartPart)
            m_Shown.Remove(smartPart)
            window.Controls.Remove(DirectCast(smartPart, Control))
            If m_Active Is smartPart Then m_Active = Nothing
            RaiseEvent SmartPartClosed(Me, New WorkspaceEventArgs(smartPart))
        End Sub

        Private Sub SetActive(ByVal smartPart As Object)
            If smartPart Is m_Active Then Return
            m_Active = smartPart
            RaiseEvent SmartPartActivated(Me, New WorkspaceEventArgs(smartPart))
        End Sub
    End Class

End Namespace
