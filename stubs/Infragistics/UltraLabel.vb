' Stand-in for Infragistics.Win.Misc.ControlBase, AutoSizeControlBase and UltraLabel: a label that
' draws its text with the colours and alignment of its Appearance and, when AutoSize is on, sizes
' itself to the text.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.Misc

    Public Class ControlBase
        Inherits Infragistics.Win.UltraControlBase

        Private m_Appearance As Infragistics.Win.Appearance

        Public Property Appearance() As Infragistics.Win.Appearance
            Get
                If m_Appearance Is Nothing Then
                    m_Appearance = New Infragistics.Win.Appearance()
                    AddHandler m_Appearance.Changed, AddressOf Appearance_Changed
                End If
                Return m_Appearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                If m_Appearance IsNot Nothing Then RemoveHandler m_Appearance.Changed, AddressOf Appearance_Changed
                m_Appearance = value
                If m_Appearance IsNot Nothing Then AddHandler m_Appearance.Changed, AddressOf Appearance_Changed
                Appearance_Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub Appearance_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        Protected ReadOnly Property EffectiveForeColor() As Color
            Get
                If m_Appearance IsNot Nothing AndAlso Not m_Appearance.ForeColor.IsEmpty Then Return m_Appearance.ForeColor
                Return ForeColor
            End Get
        End Property
    End Class

    Public Class AutoSizeControlBase
        Inherits ControlBase

        Private m_AutoSize As Boolean

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property AutoSize() As Boolean
            Get
                Return m_AutoSize
            End Get
            Set(ByVal value As Boolean)
                m_AutoSize = value
                FitToContent()
            End Set
        End Property

        ''' <summary>The size the content needs; the control's own size when it has no content to measure.</summary>
        Protected Overridable Function ContentSize() As Size
            Return New Size(Width, Height)
        End Function

        Protected Sub FitToContent()
            If m_AutoSize Then SetBounds(Left, Top, 0, 0, BoundsSpecified.Size)
        End Sub

        ''' <summary>With AutoSize on, the control keeps the size of its content (at least its MinimumSize).</summary>
        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            If m_AutoSize Then
                Dim s As Size = ContentSize()
                width = Math.Max(s.Width, MinimumSize.Width)
                height = Math.Max(s.Height, MinimumSize.Height)
            End If
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub
    End Class

    Public Class UltraLabel
        Inherits AutoSizeControlBase

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        <System.ComponentModel.Browsable(True), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                FitToContent()
                Invalidate()
            End Set
        End Property

        Protected Overrides Function ContentSize() As Size
            Dim s As Size = TextRenderer.MeasureText(If(Text, ""), Font)
            Return New Size(s.Width + Padding.Horizontal + 2, s.Height + Padding.Vertical + 2)
        End Function

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            FitToContent()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' This stub always wraps text, because it has no WrapText setting; Infragistics'
            ' UltraLabel has a WrapText property that can turn wrapping off.
            Dim flags As TextFormatFlags = TextFormatFlags.WordBreak
            Select Case Appearance.ContentAlignment()
                Case ContentAlignment.TopLeft : flags = flags Or TextFormatFlags.Top Or TextFormatFlags.Left
                Case ContentAlignment.TopCenter : flags = flags Or TextFormatFlags.Top Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight : flags = flags Or TextFormatFlags.Top Or TextFormatFlags.Right
                Case ContentAlignment.MiddleLeft : flags = flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Left
                Case ContentAlignment.MiddleCenter : flags = flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.MiddleRight : flags = flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Right
                Case ContentAlignment.BottomLeft : flags = flags Or TextFormatFlags.Bottom Or TextFormatFlags.Left
                Case ContentAlignment.BottomCenter : flags = flags Or TextFormatFlags.Bottom Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Bottom Or TextFormatFlags.Right
            End Select
            If Not Appearance.BackColor.IsEmpty Then
                Using b As New SolidBrush(Appearance.BackColor)
                    e.Graphics.FillRectangle(b, ClientRectangle)
                End Using
            End If
            Dim r As Rectangle = New Rectangle(Padding.Left, Padding.Top, ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical)
            TextRenderer.DrawText(e.Graphics, If(Text, ""), Font, r, If(Enabled, EffectiveForeColor, SystemColors.GrayText), flags)
        End Sub
    End Class

End Namespace
