' Stand-in for the Infragistics.Win.UltraWinEditors controls the client's forms use: the text editor,
' the numeric editor with its input mask and numeric type, the date editor and the check editor,
' with editor buttons at the right that raise EditorButtonClick. Each is a user control around a
' plain Windows Forms TextBox, DateTimePicker or CheckBox.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinEditors

    Public Enum NumericType
        [Integer] = 0
        [Double] = 1
        [Decimal] = 2
    End Enum

    ''' <summary>A button drawn at the edge of an editor.</summary>
    Public Class EditorButton
        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key() As String = ""
        Public Property Tag() As Object
        Public Property Text() As String = ""
        Public Property Enabled() As Boolean = True
    End Class

    Public Class EditorButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Friend Event CollectionChanged As EventHandler

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As EditorButton
            Get
                For Each b As EditorButton In Me
                    If b.Key = key Then Return b
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class EditorButtonEventArgs
        Inherits EventArgs

        Private ReadOnly m_Button As EditorButton
        Private ReadOnly m_Context As Object

        Public Sub New(ByVal button As EditorButton, ByVal context As Object)
            m_Button = button
            m_Context = context
        End Sub

        Public ReadOnly Property Button() As EditorButton
            Get
                Return m_Button
            End Get
        End Property

        Public ReadOnly Property Context() As Object
            Get
                Return m_Context
            End Get
        End Property
    End Class

    Public Delegate Sub EditorButtonEventHandler(ByVal sender As Object, ByVal e As EditorButtonEventArgs)

    ''' <summary>
    ''' Base of the editors: a user control holding the editing control, with the editor buttons
    ''' docked at its right. Mouse and key events of the inner control are raised as the editor's own.
    ''' </summary>
    Public MustInherit Class EditorControlBase
        Inherits Infragistics.Win.UltraControlBase

        Private ReadOnly m_ButtonsRight As New EditorButtonsCollection()
        Private ReadOnly m_Buttons As New List(Of Button)
        Private m_Inner As Control
        Private ReadOnly m_Watched As New List(Of Binding)

        Public Event EditorButtonClick As EditorButtonEventHandler

        Protected Sub New(ByVal inner As Control)
            m_Inner = inner
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            AddHandler inner.MouseEnter, Sub(s, e) OnMouseEnter(e)
            AddHandler inner.MouseLeave, Sub(s, e) OnMouseLeave(e)
            AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler m_ButtonsRight.CollectionChanged, AddressOf RebuildButtons
            AddHandler DataBindings.CollectionChanged, AddressOf BindingsChanged
            Size = New Size(100, 22)
        End Sub

        Protected ReadOnly Property InnerControl() As Control
            Get
                Return m_Inner
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ButtonsRight() As EditorButtonsCollection
            Get
                Return m_ButtonsRight
            End Get
        End Property

        ''' <summary>
        ''' A binding of the editor to a binding source reads its field again when the source
        ''' reports that its current item changed (BindingSource.ResetCurrentItem after code wrote
        ''' the row), which Mono's bindings don't do themselves.
        ''' </summary>
        Private Sub BindingsChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
            Dim binding As Binding = TryCast(e.Element, Binding)
            If e.Action <> CollectionChangeAction.Add OrElse binding Is Nothing OrElse m_Watched.Contains(binding) Then Return
            Dim source As BindingSource = TryCast(binding.DataSource, BindingSource)
            If source Is Nothing Then Return
            m_Watched.Add(binding)
            AddHandler source.ListChanged, Sub(s As Object, args As ListChangedEventArgs)
                                               If args.ListChangedType = ListChangedType.ItemChanged AndAlso args.NewIndex = source.Position AndAlso binding.IsBinding Then binding.ReadValue()
                                           End Sub
        End Sub

        Private Sub RebuildButtons(ByVal sender As Object, ByVal e As EventArgs)
            For Each old As Button In m_Buttons
                Controls.Remove(old)
                old.Dispose()
            Next
            m_Buttons.Clear()
            For Each eb As EditorButton In m_ButtonsRight
                Dim b As New Button()
                b.Text = eb.Text
                b.Tag = eb
                b.Enabled = eb.Enabled
                b.Dock = DockStyle.Right
                b.Width = Math.Max(24, TextRenderer.MeasureText(If(eb.Text, ""), Font).Width + 10)
                b.TabStop = False
                AddHandler b.Click, AddressOf Button_Click
                m_Buttons.Add(b)
                Controls.Add(b)
            Next
            ' The editing control is docked last, so that it fills what the buttons leave.
            m_Inner.BringToFront()
        End Sub

        Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
            OnEditorButtonClick(New EditorButtonEventArgs(DirectCast(DirectCast(sender, Control).Tag, EditorButton), Nothing))
        End Sub

        Protected Overridable Sub OnEditorButtonClick(ByVal e As EditorButtonEventArgs)
            RaiseEvent EditorButtonClick(Me, e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            m_Inner.Enabled = Enabled
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            m_Inner.Focus()
        End Sub
    End Class

    ''' <summary>Base of the editors that edit text in a text box.</summary>
    Public MustInherit Class TextBoxEditorBase
        Inherits EditorControlBase

        Protected ReadOnly TextBox As TextBox

        Protected Sub New()
            Me.New(New TextBox())
        End Sub

        Private Sub New(ByVal box As TextBox)
            MyBase.New(box)
            TextBox = box
            AddHandler box.TextChanged, Sub(s, e) OnTextChanged(e)
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), Bindable(True)>
        Public Overrides Property Text() As String
            Get
                Return TextBox.Text
            End Get
            Set(ByVal value As String)
                TextBox.Text = value
            End Set
        End Property

        Public Property [ReadOnly]() As Boolean
            Get
                Return TextBox.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                TextBox.ReadOnly = value
            End Set
        End Property

        Public Sub SelectAll()
            TextBox.SelectAll()
        End Sub

        Public Property SelectionStart() As Integer
            Get
                Return TextBox.SelectionStart
            End Get
            Set(ByVal value As Integer)
                TextBox.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength() As Integer
            Get
                Return TextBox.SelectionLength
            End Get
            Set(ByVal value As Integer)
                TextBox.SelectionLength = value
            End Set
        End Property
    End Class

    Public Class TextEditorControlBase
        Inherits TextBoxEditorBase

        Public Property MaxLength() As Integer
            Get
                Return TextBox.MaxLength
            End Get
            Set(ByVal value As Integer)
                TextBox.MaxLength = If(value <= 0, 32767, value)
            End Set
        End Property

        Public Property Multiline() As Boolean
            Get
                Return TextBox.Multiline
            End Get
            Set(ByVal value As Boolean)
                TextBox.Multiline = value
                If value Then TextBox.ScrollBars = ScrollBars.Vertical
            End Set
        End Property

        Public Property PasswordChar() As Char
            Get
                Return TextBox.PasswordChar
            End Get
            Set(ByVal value As Char)
                TextBox.PasswordChar = value
            End Set
        End Property

        ''' <summary>The text as the editor's value (bound through "Value" as well as "Text").</summary>
        <Bindable(True)>
        Public Property Value() As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
            End Set
        End Property

        Public Event ValueChanged As EventHandler

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    Public Class UltraTextEditor
        Inherits TextEditorControlBase
    End Class

    ''' <summary>
    ''' Base of the masked editors. The input mask lets through the characters it names: "n" a digit,
    ''' "-" (or "{LOC}-") a leading sign, "." a decimal separator; PromptChar fills what is not typed.
    ''' </summary>
    Public Class UltraWinEditorMaskedControlBase
        Inherits TextBoxEditorBase

        Private m_MaskInput As String = ""
        Private m_PromptChar As Char = "_"c

        Public Sub New()
            AddHandler TextBox.KeyPress, AddressOf TextBox_KeyPress
        End Sub

        Public Property MaskInput() As String
            Get
                Return m_MaskInput
            End Get
            Set(ByVal value As String)
                m_MaskInput = If(value, "")
            End Set
        End Property

        Public Property PromptChar() As Char
            Get
                Return m_PromptChar
            End Get
            Set(ByVal value As Char)
                m_PromptChar = value
            End Set
        End Property

        ''' <summary>The mask without its locale marker.</summary>
        Protected ReadOnly Property PlainMask() As String
            Get
                Return m_MaskInput.Replace("{LOC}", "")
            End Get
        End Property

        ''' <summary>
        ''' Allows a character if the mask holds a character of its kind anywhere, so "nn" lets
        ''' through any number of digits in any place; this differs from Infragistics masked
        ''' editors, which check each typed character against its own position in the mask.
        ''' </summary>
        Protected Overridable Function AllowsChar(ByVal c As Char) As Boolean
            Dim mask As String = PlainMask
            If mask = "" Then Return True
            If Char.IsDigit(c) Then Return mask.IndexOf("n"c) >= 0 OrElse mask.IndexOf("#"c) >= 0 OrElse mask.IndexOf("9"c) >= 0
            If c = "-"c Then Return mask.IndexOf("-"c) >= 0
            If c.ToString() = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return mask.IndexOf("."c) >= 0
            Return mask.IndexOf("&"c) >= 0 OrElse mask.IndexOf("a"c) >= 0 OrElse mask.IndexOf("A"c) >= 0
        End Function

        Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If Char.IsControl(e.KeyChar) Then Return
            If Not AllowsChar(e.KeyChar) Then e.Handled = True
        End Sub
    End Class

    Public Class UltraNumericEditorBase
        Inherits UltraWinEditorMaskedControlBase

        Private m_NumericType As NumericType = NumericType.Integer
        Private m_MinValue As Object
        Private m_MaxValue As Object
        Private m_Value As Object = DBNull.Value
        Private m_LastValue As Object = DBNull.Value
        Private m_Nullable As Boolean
        Private m_Setting As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            TextBox.TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property NumericType() As NumericType
            Get
                Return m_NumericType
            End Get
            Set(ByVal value As NumericType)
                m_NumericType = value
            End Set
        End Property

        Public Property MinValue() As Object
            Get
                Return m_MinValue
            End Get
            Set(ByVal value As Object)
                m_MinValue = value
            End Set
        End Property

        Public Property MaxValue() As Object
            Get
                Return m_MaxValue
            End Get
            Set(ByVal value As Object)
                m_MaxValue = value
            End Set
        End Property

        ''' <summary>True: an emptied editor's value is DBNull; False: it is zero.</summary>
        Public Property Nullable() As Boolean
            Get
                Return m_Nullable
            End Get
            Set(ByVal value As Boolean)
                m_Nullable = value
            End Set
        End Property

        ''' <summary>
        ''' The editor's value: what was set (DBNull included) until the user edits the text, then the
        ''' number typed, of the NumericType's type, within MinValue and MaxValue; an emptied editor
        ''' gives DBNull when Nullable, else zero.
        ''' </summary>
        <Bindable(True)>
        Public Property Value() As Object
            Get
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Setting = True
                Try
                    If value Is Nothing OrElse TypeOf value Is DBNull Then
                        m_Value = DBNull.Value
                        TextBox.Text = ""
                    Else
                        m_Value = value
                        If TypeOf value Is IFormattable Then
                            TextBox.Text = DirectCast(value, IFormattable).ToString(Nothing, CultureInfo.CurrentCulture)
                        Else
                            TextBox.Text = value.ToString()
                        End If
                    End If
                Finally
                    m_Setting = False
                End Try
                RaiseValueChanged()
            End Set
        End Property

        Private Function ParseText() As Object
            Dim s As String = TextBox.Text.Replace(PromptChar, "").Trim()
            Dim d As Decimal
            If s = "" OrElse s = "-" OrElse Not Decimal.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then
                If m_Nullable Then Return DBNull.Value
                d = 0
            End If
            If m_MinValue IsNot Nothing AndAlso d < Convert.ToDecimal(m_MinValue) Then d = Convert.ToDecimal(m_MinValue)
            If m_MaxValue IsNot Nothing AndAlso d > Convert.ToDecimal(m_MaxValue) Then d = Convert.ToDecimal(m_MaxValue)
            Select Case m_NumericType
                Case NumericType.Integer
                    Return CLng(Decimal.Truncate(d))
                Case NumericType.Double
                    Return CDbl(d)
                Case Else
                    Return d
            End Select
        End Function

        Private Sub RaiseValueChanged()
            If Not Object.Equals(m_Value, m_LastValue) Then
                m_LastValue = m_Value
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If m_Setting Then Return
            m_Value = ParseText()
            RaiseValueChanged()
        End Sub

        Protected Overrides Function AllowsChar(ByVal c As Char) As Boolean
            If PlainMask = "" Then
                If Char.IsDigit(c) OrElse c = "-"c Then Return True
                Return m_NumericType <> NumericType.Integer AndAlso c.ToString() = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            End If
            Return MyBase.AllowsChar(c)
        End Function

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            ' Shows a typed value as it is kept (clamped to MinValue and MaxValue); an empty editor stays empty.
            If Not (TypeOf m_Value Is DBNull) AndAlso TextBox.Text.Trim() <> "" Then Value = m_Value
            MyBase.OnValidating(e)
        End Sub
    End Class

    Public Class UltraNumericEditor
        Inherits UltraNumericEditorBase
    End Class

    ''' <summary>A date editor over a DateTimePicker; its check box off means no date (DBNull).</summary>
    Public Class UltraDateTimeEditor
        Inherits EditorControlBase

        Private ReadOnly m_Picker As DateTimePicker

        Public Event ValueChanged As EventHandler

        Public Sub New()
            Me.New(New DateTimePicker())
        End Sub

        Private Sub New(ByVal picker As DateTimePicker)
            MyBase.New(picker)
            m_Picker = picker
            m_Picker.Format = DateTimePickerFormat.Short
            m_Picker.ShowCheckBox = True
            m_Picker.Checked = False
            AddHandler m_Picker.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        <Bindable(True)>
        Public Property Value() As Object
            Get
                If Not m_Picker.Checked Then Return DBNull.Value
                Return m_Picker.Value
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    m_Picker.Checked = False
                Else
                    m_Picker.Value = Convert.ToDateTime(value)
                    m_Picker.Checked = True
                End If
            End Set
        End Property

        Public Property DateTime() As Date
            Get
                Return m_Picker.Value
            End Get
            Set(ByVal value As Date)
                m_Picker.Value = value
                m_Picker.Checked = True
            End Set
        End Property

        Public Property FormatString() As String
            Get
                Return m_Picker.CustomFormat
            End Get
            Set(ByVal value As String)
                m_Picker.CustomFormat = value
                m_Picker.Format = If(String.IsNullOrEmpty(value), DateTimePickerFormat.Short, DateTimePickerFormat.Custom)
            End Set
        End Property
    End Class

    ''' <summary>A check editor over a CheckBox.</summary>
    Public Class UltraCheckEditor
        Inherits EditorControlBase

        Private ReadOnly m_Box As CheckBox

        Public Event CheckedChanged As EventHandler
        Public Event ValueChanged As EventHandler

        Public Sub New()
            Me.New(New CheckBox())
        End Sub

        Private Sub New(ByVal box As CheckBox)
            MyBase.New(box)
            m_Box = box
            AddHandler m_Box.CheckedChanged, Sub(s, e)
                                                 RaiseEvent CheckedChanged(Me, EventArgs.Empty)
                                                 RaiseEvent ValueChanged(Me, EventArgs.Empty)
                                             End Sub
        End Sub

        <Bindable(True)>
        Public Property Checked() As Boolean
            Get
                Return m_Box.Checked
            End Get
            Set(ByVal value As Boolean)
                m_Box.Checked = value
            End Set
        End Property

        Public Property CheckState() As CheckState
            Get
                Return m_Box.CheckState
            End Get
            Set(ByVal value As CheckState)
                m_Box.CheckState = value
            End Set
        End Property

        ''' <summary>The checked state as a value: True, False, or DBNull when indeterminate.</summary>
        <Bindable(True)>
        Public Property Value() As Object
            Get
                If m_Box.CheckState = CheckState.Indeterminate Then Return DBNull.Value
                Return m_Box.Checked
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    m_Box.CheckState = CheckState.Unchecked
                Else
                    m_Box.Checked = Convert.ToBoolean(value)
                End If
            End Set
        End Property

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text() As String
            Get
                Return m_Box.Text
            End Get
            Set(ByVal value As String)
                m_Box.Text = value
            End Set
        End Property
    End Class

End Namespace
