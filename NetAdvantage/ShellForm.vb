Imports Microsoft.Practices.CompositeUI.WinForms

''' <summary>
''' The program's window: the main menu on top, the navigation panel on the left and, filling the
''' rest, the tab workspace in which the lists open (registered as "main" by ShellApplication).
''' </summary>
Public Class ShellForm
    Inherits Form

    Private ReadOnly m_MainMenu As New MenuStrip()
    Private ReadOnly m_NavigationPanel As New Panel()
    Private ReadOnly m_MainWorkspace As New TabWorkspace()

    Public Sub New()
        Text = Application.ProductName
        ClientSize = New Size(1024, 700)
        m_NavigationPanel.Dock = DockStyle.Left
        m_NavigationPanel.Width = 260
        m_MainWorkspace.Dock = DockStyle.Fill
        Controls.Add(m_MainWorkspace)
        Controls.Add(New Splitter() With {.Dock = DockStyle.Left})
        Controls.Add(m_NavigationPanel)
        Controls.Add(m_MainMenu)
        MainMenuStrip = m_MainMenu
    End Sub

    Public ReadOnly Property MainMenu() As MenuStrip
        Get
            Return m_MainMenu
        End Get
    End Property

    Public ReadOnly Property NavigationPanel() As Panel
        Get
            Return m_NavigationPanel
        End Get
    End Property

    Public ReadOnly Property MainWorkspace() As TabWorkspace
        Get
            Return m_MainWorkspace
        End Get
    End Property

End Class
