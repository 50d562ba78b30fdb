' Stand-in for the Infragistics.Win core types the client's screens use: the defaultable boolean,
' the alignment and border enumerations, and the Appearance object (colours and text alignment)
' that the controls of this stand-in apply to the plain Windows Forms controls they are built on.
Imports System.Drawing

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VAlign
        [Default] = 0
        Top = 1
        Middle = 2
        Bottom = 3
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        None = 1
        Solid = 2
        Dotted = 3
        Rounded1 = 4
    End Enum

    ''' <summary>Base of the appearance objects; raises Changed when a setting changes.</summary>
    Public MustInherit Class AppearanceBase
        Public Event Changed As EventHandler

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Colours and text alignment that a control or grid cell is drawn with.</summary>
    Public Class Appearance
        Inherits AppearanceBase

        Private m_ForeColor As Color = Color.Empty
        Private m_BackColor As Color = Color.Empty
        Private m_TextHAlign As HAlign = HAlign.Default
        Private m_TextVAlign As VAlign = VAlign.Default

        Public Sub New()
        End Sub

        Public Property ForeColor() As Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal value As Color)
                m_ForeColor = value
                OnChanged()
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                m_BackColor = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlign() As HAlign
            Get
                Return m_TextHAlign
            End Get
            Set(ByVal value As HAlign)
                m_TextHAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextVAlign() As VAlign
            Get
                Return m_TextVAlign
            End Get
            Set(ByVal value As VAlign)
                m_TextVAlign = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The content alignment that matches TextHAlign and TextVAlign (left and middle by default).</summary>
        Friend Function ContentAlignment(Optional ByVal defaultH As HAlign = HAlign.Left) As System.Drawing.ContentAlignment
            Dim h As HAlign = If(m_TextHAlign = HAlign.Default, defaultH, m_TextHAlign)
            Dim v As VAlign = If(m_TextVAlign = VAlign.Default, VAlign.Middle, m_TextVAlign)
            Select Case v
                Case VAlign.Top
                    Return If(h = HAlign.Right, System.Drawing.ContentAlignment.TopRight, If(h = HAlign.Center, System.Drawing.ContentAlignment.TopCenter, System.Drawing.ContentAlignment.TopLeft))
                Case VAlign.Bottom
                    Return If(h = HAlign.Right, System.Drawing.ContentAlignment.BottomRight, If(h = HAlign.Center, System.Drawing.ContentAlignment.BottomCenter, System.Drawing.ContentAlignment.BottomLeft))
                Case Else
                    Return If(h = HAlign.Right, System.Drawing.ContentAlignment.MiddleRight, If(h = HAlign.Center, System.Drawing.ContentAlignment.MiddleCenter, System.Drawing.ContentAlignment.MiddleLeft))
            End Select
        End Function

        ''' <summary>The horizontal alignment as a text box knows it.</summary>
        Friend Function HorizontalAlignment(ByVal defaultAlign As System.Windows.Forms.HorizontalAlignment) As System.Windows.Forms.HorizontalAlignment
            Select Case m_TextHAlign
                Case HAlign.Left
                    Return System.Windows.Forms.HorizontalAlignment.Left
                Case HAlign.Center
                    Return System.Windows.Forms.HorizontalAlignment.Center
                Case HAlign.Right
                    Return System.Windows.Forms.HorizontalAlignment.Right
                Case Else
                    Return defaultAlign
            End Select
        End Function

    End Class

End Namespace
