' Stand-in for the generator vendor's form validator component (Deklarit.Win.ErrorProviderValidator):
' tells whether its error provider shows an error, on a control of the form or on the record that
' the provider is bound to.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Deklarit.Win

    Public Class ErrorProviderValidator
        Inherits Component

        Private m_ErrorProvider As ErrorProvider

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ErrorProvider() As ErrorProvider
            Get
                Return m_ErrorProvider
            End Get
            Set(ByVal value As ErrorProvider)
                m_ErrorProvider = value
            End Set
        End Property

        ''' <summary>True when a control of the provider's container shows an error, or the current
        ''' record of the provider's data source has row or column errors.</summary>
        <Browsable(False)> _
        Public ReadOnly Property HasErrors() As Boolean
            Get
                If m_ErrorProvider Is Nothing Then Return False
                If m_ErrorProvider.ContainerControl IsNot Nothing AndAlso ControlHasError(m_ErrorProvider.ContainerControl) Then Return True
                Dim source As BindingSource = TryCast(m_ErrorProvider.DataSource, BindingSource)
                If source IsNot Nothing AndAlso source.Position >= 0 AndAlso source.Position < source.Count Then
                    Dim view As DataRowView = TryCast(source.Current, DataRowView)
                    If view IsNot Nothing AndAlso view.Row.HasErrors Then Return True
                End If
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Mono's provider adds its error icon beside a control when first asked about it: the
        ''' children are read from a copy, and the icons themselves are not asked about.
        ''' </summary>
        Private Function ControlHasError(ByVal parent As Control) As Boolean
            For Each child As Control In parent.Controls.Cast(Of Control)().ToArray()
                If child.GetType().DeclaringType Is GetType(ErrorProvider) Then Continue For
                If m_ErrorProvider.GetError(child).Length > 0 Then Return True
                If ControlHasError(child) Then Return True
            Next
            Return False
        End Function

    End Class

End Namespace
