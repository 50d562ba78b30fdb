' Stand-in for the smart part types of the composite UI block (Microsoft.Practices.CompositeUI.SmartParts):
' the SmartPart attribute, the title and description a smart part shows (ISmartPartInfo, SmartPartInfo,
' the provider that hands them out) and the workspace contract with its event arguments. Written
' from the callers.
Imports System.ComponentModel

Namespace Microsoft.Practices.CompositeUI.SmartParts

    ''' <summary>Marks a class (a user control) as a view that workspaces show.</summary>
    <AttributeUsage(AttributeTargets.Class, Inherited:=True)> _
    Public Class SmartPartAttribute
        Inherits Attribute
    End Class

    ''' <summary>What a workspace shows about a smart part: its title and description.</summary>
    Public Interface ISmartPartInfo
        Property Title() As String
        Property Description() As String
    End Interface

    Public Class SmartPartInfo
        Inherits Component
        Implements ISmartPartInfo

        Private m_Title As String = ""
        Private m_Description As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal title As String, ByVal description As String)
            m_Title = title
            m_Description = description
        End Sub

        Public Property Title() As String Implements ISmartPartInfo.Title
            Get
                Return m_Title
            End Get
            Set(ByVal value As String)
                m_Title = value
            End Set
        End Property

        Public Property Description() As String Implements ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal value As String)
                m_Description = value
            End Set
        End Property
    End Class

    ''' <summary>A smart part that hands the workspace its own info of the asked type.</summary>
    Public Interface ISmartPartInfoProvider
        Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo
    End Interface

    ''' <summary>Holds infos in Items and returns the first one of the asked type.</summary>
    Public Class SmartPartInfoProvider
        Inherits Component
        Implements ISmartPartInfoProvider

        Private ReadOnly m_Items As New List(Of ISmartPartInfo)

        Public ReadOnly Property Items() As List(Of ISmartPartInfo)
            Get
                Return m_Items
            End Get
        End Property

        Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
            For Each info As ISmartPartInfo In m_Items
                If smartPartInfoType.IsInstanceOfType(info) Then Return info
            Next
            Return Nothing
        End Function
    End Class

    Public Class WorkspaceEventArgs
        Inherits EventArgs

        Private ReadOnly m_SmartPart As Object

        Public Sub New(ByVal smartPart As Object)
            m_SmartPart = smartPart
        End Sub

        Public ReadOnly Property SmartPart() As Object
            Get
                Return m_SmartPart
            End Get
        End Property
    End Class

    Public Class WorkspaceCancelEventArgs
        Inherits CancelEventArgs

        Private ReadOnly m_SmartPart As Object

        Public Sub New(ByVal smartPart As Object)
            m_SmartPart = smartPart
        End Sub

        Public ReadOnly Property SmartPart() As Object
            Get
                Return m_SmartPart
            End Get
        End Property
    End Class

    ''' <summary>A place in the shell that shows smart parts.</summary>
    Public Interface IWorkspace
        ''' <summary>The smart parts shown, in the order they were shown.</summary>
        ReadOnly Property SmartParts() As System.Collections.ObjectModel.ReadOnlyCollection(Of Object)
        ReadOnly Property ActiveSmartPart() As Object
        ''' <summary>Shows the smart part (once; a second call brings it forward) and activates it.</summary>
        Sub Show(ByVal smartPart As Object)
        Sub Show(ByVal smartPart As Object, ByVal smartPartInfo As ISmartPartInfo)
        Sub Activate(ByVal smartPart As Object)
        ''' <summary>Takes the smart part out of the workspace; the smart part itself is kept.</summary>
        Sub Close(ByVal smartPart As Object)
        Event SmartPartActivated As EventHandler(Of WorkspaceEventArgs)
        ''' <summary>Raised when the user closes a smart part; cancelling keeps it.</summary>
        Event SmartPartClosing As EventHandler(Of WorkspaceCancelEventArgs)
        ''' <summary>Raised once a smart part has left the workspace.</summary>
        Event SmartPartClosed As EventHandler(Of WorkspaceEventArgs)
    End Interface

    ''' <summary>Finds the info a workspace shows for a smart part.</summary>
    Public NotInheritable Class SmartPartInfoHelper

        Private Sub New()
        End Sub

        ''' <summary>info when given, else the smart part's own info of type preferred (or of any type),
        ''' else the smart part itself when it is an ISmartPartInfo.</summary>
        Public Shared Function Resolve(ByVal smartPart As Object, ByVal info As ISmartPartInfo, ByVal preferred As Type) As ISmartPartInfo
            If info IsNot Nothing Then Return info
            Dim provider As ISmartPartInfoProvider = TryCast(smartPart, ISmartPartInfoProvider)
            If provider IsNot Nothing Then
                info = provider.GetSmartPartInfo(preferred)
                If info Is Nothing Then info = provider.GetSmartPartInfo(GetType(ISmartPartInfo))
                If info IsNot Nothing Then Return info
            End If
            Return TryCast(smartPart, ISmartPartInfo)
        End Function

        ''' <summary>The title to show: the info's, else the control's text, else the type name.</summary>
        Public Shared Function GetTitle(ByVal smartPart As Object, ByVal info As ISmartPartInfo) As String
            If info IsNot Nothing AndAlso Not String.IsNullOrEmpty(info.Title) Then Return info.Title
            Dim ctl As System.Windows.Forms.Control = TryCast(smartPart, System.Windows.Forms.Control)
            If ctl IsNot Nothing AndAlso Not String.IsNullOrEmpty(ctl.Text) Then Return ctl.Text
            Return smartPart.GetType().Name
        End Function
    End Class

End Namespace
