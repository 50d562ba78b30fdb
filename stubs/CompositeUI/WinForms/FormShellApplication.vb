' Stand-in for the shell application base of the composite UI block
' (Microsoft.Practices.CompositeUI.WinForms.FormShellApplication): the program's start creates the
' root work item, its services and the shell form, builds the root work item up, runs it and runs
' the message loop on the shell. Written from the callers.
Imports System.Windows.Forms
Imports Microsoft.Practices.ObjectBuilder

Namespace Microsoft.Practices.CompositeUI.WinForms

    Public MustInherit Class FormShellApplication(Of TWorkItem As {WorkItem, New}, TShell As Form)

        Private m_RootWorkItem As TWorkItem
        Private m_Shell As TShell

        Public ReadOnly Property RootWorkItem() As TWorkItem
            Get
                Return m_RootWorkItem
            End Get
        End Property

        Public ReadOnly Property Shell() As TShell
            Get
                Return m_Shell
            End Get
        End Property

        ''' <summary>
        ''' Order: AddServices (root services), the shell form built into the root's Items as
        ''' "Shell", AfterShellCreated (workspaces, UI sites), the root work item's own injections,
        ''' Run, then the message loop until the shell closes, and Terminate.
        ''' </summary>
        Public Sub Run()
            m_RootWorkItem = New TWorkItem()
            AddServices()
            m_Shell = m_RootWorkItem.Items.AddNew(Of TShell)("Shell")
            AfterShellCreated()
            Builder.Default.BuildUp(m_RootWorkItem, m_RootWorkItem.GetType(), m_RootWorkItem, m_RootWorkItem.ID)
            m_RootWorkItem.Run()
            Application.Run(m_Shell)
            m_RootWorkItem.Terminate()
        End Sub

        Protected Overridable Sub AddServices()
        End Sub

        Protected Overridable Sub AfterShellCreated()
        End Sub
    End Class

End Namespace
