' Stand-in for the generator vendor's command definition (Deklarit.Practices.CompositeUI.
' UICommandDefinition): one entry of a menu, navigation panel or tool bar. Its place is the dotted
' path of its parent (a site such as "MainMenu", or a group such as "eaCondition.Tasks"); an
' entry that other entries name as parent is a group. PermissionName gates it ("a;!b": every
' name without "!" granted, every name with "!" refused) and Mode ties it to a form mode.
Imports System.Windows.Forms

Namespace Deklarit.Practices.CompositeUI

    Public Class UICommandDefinition

        Private m_Name As String
        Private m_Text As String
        Private m_ParentPath As String
        Private m_ImageIndex As Integer = -1
        Private m_ShortcutKeys As Nullable(Of Keys)
        Private m_PermissionName As String = ""
        Private m_Mode As DeklaritMode = DeklaritMode.None
        Private m_ShowAsDropDown As Boolean
        Private m_BeginGroup As Boolean
        Private m_IsGroup As Boolean

        ''' <summary>A group with no further settings.</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String)
            m_Name = name
            m_Text = text
            m_ParentPath = parentPath
            m_IsGroup = True
        End Sub

        ''' <summary>A group whose entries drop down from it (Tasks).</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal showAsDropDown As Boolean)
            Me.New(name, text, parentPath)
            m_ShowAsDropDown = showAsDropDown
        End Sub

        ''' <summary>A group (Export, Relationships); beginGroup puts a separator before it.</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal showAsDropDown As Boolean, ByVal beginGroup As Boolean, Optional ByVal mode As DeklaritMode = DeklaritMode.None)
            Me.New(name, text, parentPath, showAsDropDown)
            m_BeginGroup = beginGroup
            m_Mode = mode
        End Sub

        ''' <summary>A folder with an image (the navigation panel's folders).</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal imageIndex As Integer, ByVal showAsDropDown As Boolean, ByVal beginGroup As Boolean, ByVal mode As DeklaritMode)
            Me.New(name, text, parentPath, showAsDropDown, beginGroup, mode)
            m_ImageIndex = imageIndex
        End Sub

        ''' <summary>A group at an image position (Export, Relationships), begun with a separator as
        ''' the other lists' (name, text, site, False, True) groups are.</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal position As PositionsDefaultForm)
            Me.New(name, text, parentPath, CInt(position), False, True, DeklaritMode.None)
        End Sub

        ''' <summary>A command gated by a permission expression (the shortcut may be left out).</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal imageIndex As Integer, Optional ByVal shortcutKeys As Nullable(Of Keys) = Nothing, Optional ByVal permissionName As String = "")
            Me.New(name, text, parentPath)
            m_IsGroup = False
            m_ImageIndex = imageIndex
            m_ShortcutKeys = shortcutKeys
            m_PermissionName = permissionName
        End Sub

        ''' <summary>A command enabled in one form mode (a form's New and View entries).</summary>
        Public Sub New(ByVal name As String, ByVal text As String, ByVal parentPath As String, ByVal imageIndex As Integer, Optional ByVal shortcutKeys As Nullable(Of Keys) = Nothing, Optional ByVal mode As DeklaritMode = DeklaritMode.None)
            Me.New(name, text, parentPath)
            m_IsGroup = False
            m_ImageIndex = imageIndex
            m_ShortcutKeys = shortcutKeys
            m_Mode = mode
        End Sub

        ''' <summary>The command's ID: the name of the command it invokes.</summary>
        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
            End Set
        End Property

        Public ReadOnly Property ParentPath() As String
            Get
                Return m_ParentPath
            End Get
        End Property

        ''' <summary>The path that entries under this one name as their parent.</summary>
        Public ReadOnly Property Path() As String
            Get
                If String.IsNullOrEmpty(m_ParentPath) Then Return m_Name
                Return m_ParentPath & "." & m_Name
            End Get
        End Property

        Public ReadOnly Property ImageIndex() As Integer
            Get
                Return m_ImageIndex
            End Get
        End Property

        Public ReadOnly Property ShortcutKeys() As Nullable(Of Keys)
            Get
                Return m_ShortcutKeys
            End Get
        End Property

        Public Property PermissionName() As String
            Get
                Return m_PermissionName
            End Get
            Set(ByVal value As String)
                m_PermissionName = value
            End Set
        End Property

        Public ReadOnly Property Mode() As DeklaritMode
            Get
                Return m_Mode
            End Get
        End Property

        Public ReadOnly Property ShowAsDropDown() As Boolean
            Get
                Return m_ShowAsDropDown
            End Get
        End Property

        ''' <summary>True for a definition made as a group (it invokes no command).</summary>
        Public ReadOnly Property IsGroup() As Boolean
            Get
                Return m_IsGroup
            End Get
        End Property

        Public ReadOnly Property BeginGroup() As Boolean
            Get
                Return m_BeginGroup
            End Get
        End Property

        ''' <summary>True when the permission expression is met (an empty one always is).</summary>
        Public Function IsPermitted(ByVal permissions As Services.IPermissionService) As Boolean
            If String.IsNullOrEmpty(m_PermissionName) Then Return True
            For Each term As String In m_PermissionName.Split(";"c)
                Dim name As String = term.Trim()
                If name.Length = 0 Then Continue For
                If name.StartsWith("!") Then
                    If permissions.IsGranted(name.Substring(1).Trim()) Then Return False
                ElseIf Not permissions.IsGranted(name) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>True when the command may be used in a form of the given mode.</summary>
        Public Function IsEnabledInMode(ByVal formMode As DeklaritMode) As Boolean
            Return m_Mode = DeklaritMode.None OrElse m_Mode = formMode
        End Function

    End Class

End Namespace
