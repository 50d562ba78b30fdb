' Stand-in for Infragistics.Win.UltraControlBase, the base of the suite's controls: a plain
' Windows Forms user control that takes the designer's initialisation calls and a style-set name.
Namespace Infragistics.Win

    Public Class UltraControlBase
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        Private m_Initializing As Boolean

        ''' <summary>The name of the style set the control takes its looks from; kept, no style library is read.</summary>
        Public Property StyleSetName() As String = ""

        Protected ReadOnly Property Initializing() As Boolean
            Get
                Return m_Initializing
            End Get
        End Property

        Public Overridable Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            m_Initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            m_Initializing = False
        End Sub
    End Class

End Namespace
