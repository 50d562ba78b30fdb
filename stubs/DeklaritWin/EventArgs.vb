' Stand-in for the generator vendor's event arguments (Deklarit.Practices.CompositeUI): the
' arguments of the "business component updated" publication and of a request to open a component.
Namespace Deklarit.Practices.CompositeUI

    ''' <summary>A record of a component was saved (published on
    ''' topic://MODULE/BusinessComponentUpdated/COMPONENT).</summary>
    Public Class ComponentEventArgs
        Inherits EventArgs

        Private ReadOnly m_ComponentName As String
        Private ReadOnly m_DataSet As DataSet

        Public Sub New(ByVal componentName As String, ByVal dataSet As DataSet)
            m_ComponentName = componentName
            m_DataSet = dataSet
        End Sub

        Public ReadOnly Property ComponentName() As String
            Get
                Return m_ComponentName
            End Get
        End Property

        Public ReadOnly Property DataSet() As DataSet
            Get
                Return m_DataSet
            End Get
        End Property
    End Class

    ''' <summary>A request to open the record of a component whose key values are PrimaryKey, in
    ''' Mode (published on topic://MODULE/OpenBusinessComponent).</summary>
    Public Class OpenComponentEventArgs
        Inherits EventArgs

        Private ReadOnly m_ComponentName As String
        Private ReadOnly m_Mode As DeklaritMode
        Private ReadOnly m_PrimaryKey As IDictionary(Of String, Object)

        Public Sub New(ByVal componentName As String, ByVal mode As DeklaritMode, ByVal primaryKey As IDictionary(Of String, Object))
            m_ComponentName = componentName
            m_Mode = mode
            m_PrimaryKey = primaryKey
        End Sub

        Public ReadOnly Property ComponentName() As String
            Get
                Return m_ComponentName
            End Get
        End Property

        Public ReadOnly Property Mode() As DeklaritMode
            Get
                Return m_Mode
            End Get
        End Property

        Public ReadOnly Property PrimaryKey() As IDictionary(Of String, Object)
            Get
                Return m_PrimaryKey
            End Get
        End Property
    End Class

End Namespace
