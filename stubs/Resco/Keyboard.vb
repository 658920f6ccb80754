' Stand-in for the Resco Keyboard control (Resco.Controls.Keyboard), written for GalroNex.
' It has only the members that InputKeyboard and frm_Calculator use. The keyboard draws the active
' layout, finds the key under a click, types it into the focused field of its form and raises
' KeyboardKeyDown and KeyboardKeyUp.
Namespace Resco.Controls.Keyboard

    Public Enum Alignment
        Center = 0
        Right = 1
    End Enum

    Public Enum FillDirection
        ToRight = 0
    End Enum

    Public Enum SkinType
        All = 0
        AllKeys = 1
    End Enum

    ''' <summary>Two colours for a key's background, blended from left to right.</summary>
    Public Class GradientColor
        Friend ReadOnly FromColor As Color
        Friend ReadOnly ToColor As Color

        Public Sub New(ByVal startColor As Color, ByVal endColor As Color, ByVal direction As FillDirection)
            FromColor = startColor
            ToColor = endColor
        End Sub
    End Class

    ''' <summary>One key: where it is in the layout, what it sends and how it looks.</summary>
    Public Class KeyDescriptor
        Public Enum KeyDataSource
            KeyText = 0
            Keys = 1
            Text = 2
        End Enum

        Private _text As String

        Public Property Name As String
        Public Property Bounds As Rectangle
        Public Property Keys As System.Windows.Forms.Keys
        Public Property KeyText As String
        Public Property KeyValueSource As KeyDataSource
        Public Property IsIrregularKey As Boolean
        Public Property Enabled As Boolean = True
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Single = 1
        Public Property SelectedBackColor As Color
        Public Property SelectedForeColor As Color
        Public Property GradientBackColor As GradientColor
        Public Property DisabledGradientBackColor As GradientColor
        Public Property TextAlignment As Alignment

        ''' <summary>The caption drawn on the key; KeyText when none is set.</summary>
        Public Property Text As String
            Get
                If String.IsNullOrEmpty(_text) Then Return KeyText
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property
    End Class

    Public Class KeyDescriptorCollection
        Inherits List(Of KeyDescriptor)

        Public Overloads Sub Remove(ByVal index As Integer)
            RemoveAt(index)
        End Sub
    End Class

    ''' <summary>A set of keys. Key bounds are in a Width x Height design area.</summary>
    Public Class Layout
        Public Property Name As String
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property Skin As Image
        Public Property SkinSelected As Image
        Public Property SkinDisabled As Image
        Public Property UseSkin As SkinType
        Public ReadOnly Property KeyDescriptors As New KeyDescriptorCollection()
    End Class

    Public Class KeyPressedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Key As KeyDescriptor

        Public Sub New(ByVal pressed As KeyDescriptor)
            Key = pressed
        End Sub
    End Class

    Public Class CustomKeyboard
        Inherits ContainerControl

        Public Event KeyboardKeyDown As EventHandler(Of KeyPressedEventArgs)
        Public Event KeyboardKeyUp As EventHandler(Of KeyPressedEventArgs)

        Private _activeLayoutIndex As Integer
        Private _pressed As KeyDescriptor

        Public ReadOnly Property KeyboardLayouts As New List(Of Layout)()
        ''' <summary>Scales the layout (image and key bounds) to the control's size.</summary>
        Public Property StretchImage As Boolean
        Public Property DebugMode As Boolean

        Public Sub New()
            ' The keyboard never takes the focus, so keys go to the field the user was in.
            SetStyle(ControlStyles.Selectable Or ControlStyles.StandardDoubleClick, False)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            TabStop = False
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(240, 162)
            End Get
        End Property

        Public Property ActiveLayoutIndex As Integer
            Get
                Return _activeLayoutIndex
            End Get
            Set(ByVal value As Integer)
                _activeLayoutIndex = value
                _pressed = Nothing
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property ActiveLayout As Layout
            Get
                If _activeLayoutIndex < 0 OrElse _activeLayoutIndex >= KeyboardLayouts.Count Then Return Nothing
                Return KeyboardLayouts(_activeLayoutIndex)
            End Get
        End Property

        Private Function KeyRectangle(ByVal layout As Layout, ByVal key As KeyDescriptor) As RectangleF
            Dim sx As Single = 1, sy As Single = 1
            If StretchImage AndAlso layout.Width > 0 AndAlso layout.Height > 0 Then
                sx = CSng(ClientSize.Width / layout.Width)
                sy = CSng(ClientSize.Height / layout.Height)
            End If
            Dim b As Rectangle = key.Bounds
            Return New RectangleF(b.X * sx, b.Y * sy, b.Width * sx, b.Height * sy)
        End Function

        Private Function KeyAt(ByVal point As Point) As KeyDescriptor
            Dim layout As Layout = ActiveLayout
            If layout Is Nothing Then Return Nothing
            ' Later keys are drawn on top, so they are tested first.
            For i As Integer = layout.KeyDescriptors.Count - 1 To 0 Step -1
                Dim key As KeyDescriptor = layout.KeyDescriptors(i)
                If key IsNot Nothing AndAlso key.Enabled AndAlso KeyRectangle(layout, key).Contains(point) Then Return key
            Next
            Return Nothing
        End Function

        ''' <summary>The text a Keys value types: letters (capital with Shift), digits and space.</summary>
        Private Shared Function KeyChars(ByVal value As Keys) As String
            Dim code As Keys = value And Keys.KeyCode
            Select Case code
                Case Keys.A To Keys.Z
                    If (value And Keys.Shift) = Keys.Shift Then Return ChrW(code)
                    Return Char.ToLowerInvariant(ChrW(code))
                Case Keys.D0 To Keys.D9
                    Return ChrW(code)
                Case Keys.NumPad0 To Keys.NumPad9
                    Return ChrW(code - Keys.NumPad0 + AscW("0"c))
                Case Keys.Space
                    Return " "
            End Select
            Return ""
        End Function

        Private Shared Function Caption(ByVal key As KeyDescriptor) As String
            If Not String.IsNullOrEmpty(key.Text) Then Return key.Text
            Dim chars As String = KeyChars(key.Keys)
            If chars.Trim() <> "" Then Return chars
            ' ShiftKey shows as Shift, ControlKey as Control.
            Dim name As String = key.Keys.ToString()
            If name.EndsWith("Key") Then name = name.Substring(0, name.Length - 3)
            Return name
        End Function

        ''' <summary>The control that has the focus on this keyboard's form.</summary>
        Private Function FocusedField() As Control
            Dim c As Control = FindForm()
            Do While c IsNot Nothing AndAlso Not c.Focused
                Dim inner As Control = Nothing
                For Each child As Control In c.Controls
                    If child.ContainsFocus Then inner = child : Exit For
                Next
                c = inner
            Loop
            Return c
        End Function

        ''' <summary>
        ''' Types the key into the focused field: text goes into a text box at the caret, Back
        ''' deletes there, and Back, Enter, Tab, Escape and Delete go to other fields as key
        ''' presses. Irregular keys are function keys that only the KeyboardKeyDown and
        ''' KeyboardKeyUp handlers act on.
        ''' </summary>
        Private Sub SendKey(ByVal key As KeyDescriptor)
            If key.IsIrregularKey Then Return
            Dim field As Control = FocusedField()
            If field Is Nothing Then Return
            Dim box As TextBoxBase = TryCast(field, TextBoxBase)
            Dim text As String
            Select Case key.KeyValueSource
                Case KeyDescriptor.KeyDataSource.Keys
                    text = KeyChars(key.Keys)
                Case KeyDescriptor.KeyDataSource.Text
                    text = key.Text
                Case Else
                    text = key.KeyText
            End Select

            If Not String.IsNullOrEmpty(text) Then
                If box Is Nothing OrElse box.ReadOnly Then Return
                If box.MaxLength > 0 AndAlso box.TextLength - box.SelectionLength + text.Length > box.MaxLength Then Return
                box.SelectedText = text
                Return
            End If
            If key.KeyValueSource <> KeyDescriptor.KeyDataSource.Keys Then Return

            Dim code As Keys = key.Keys And Keys.KeyCode
            If code = Keys.Back AndAlso box IsNot Nothing Then
                If box.ReadOnly Then Return
                If box.SelectionLength = 0 AndAlso box.SelectionStart > 0 Then box.Select(box.SelectionStart - 1, 1)
                box.SelectedText = ""
            ElseIf code = Keys.Back OrElse code = Keys.Enter OrElse code = Keys.Tab OrElse code = Keys.Escape OrElse code = Keys.Delete Then
                PressKey(field, code)
            End If
        End Sub

        ''' <summary>
        ''' Hands a key press to the field the way the message loop does: the form's key handling
        ''' first (e.g. its AcceptButton on Enter), then the field's KeyDown, KeyPress and KeyUp.
        ''' </summary>
        Private Shared Sub PressKey(ByVal field As Control, ByVal code As Keys)
            Const WM_KEYDOWN As Integer = &H100, WM_KEYUP As Integer = &H101, WM_CHAR As Integer = &H102
            Dim down As Message = Message.Create(field.Handle, WM_KEYDOWN, New IntPtr(code), IntPtr.Zero)
            If field.PreProcessControlMessage(down) = PreProcessControlState.MessageProcessed Then Return
            Dim messages As New List(Of Message) From {down}
            If code <> Keys.Delete Then messages.Add(Message.Create(field.Handle, WM_CHAR, New IntPtr(code), IntPtr.Zero))
            messages.Add(Message.Create(field.Handle, WM_KEYUP, New IntPtr(code), IntPtr.Zero))
            Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each m As Message In messages
                If field.IsDisposed Then Return
                wndProc.Invoke(field, New Object() {m})
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim key As KeyDescriptor = KeyAt(e.Location)
            If key Is Nothing Then Return
            _pressed = key
            Invalidate()
            SendKey(key)
            RaiseEvent KeyboardKeyDown(Me, New KeyPressedEventArgs(key))
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            ' A key whose press hid the keyboard (Enter) is not still down when it shows again.
            _pressed = Nothing
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim key As KeyDescriptor = _pressed
            If key Is Nothing Then Return
            _pressed = Nothing
            RaiseEvent KeyboardKeyUp(Me, New KeyPressedEventArgs(key))
            ' A handler may have changed a caption (the calculator's display) or the layout.
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim layout As Layout = ActiveLayout
            If layout Is Nothing Then Return
            If layout.Skin IsNot Nothing Then
                If StretchImage Then
                    e.Graphics.DrawImage(layout.Skin, ClientRectangle)
                Else
                    e.Graphics.DrawImage(layout.Skin, 0, 0)
                End If
            End If
            For Each key As KeyDescriptor In layout.KeyDescriptors
                If key IsNot Nothing Then DrawKey(e.Graphics, layout, key)
            Next
        End Sub

        Private Sub DrawKey(ByVal g As Graphics, ByVal layout As Layout, ByVal key As KeyDescriptor)
            Dim r As RectangleF = KeyRectangle(layout, key)
            If r.Width < 1 OrElse r.Height < 1 Then Return
            Dim pressed As Boolean = key Is _pressed
            Dim gradient As GradientColor = If(key.Enabled, key.GradientBackColor, key.DisabledGradientBackColor)

            If pressed Then
                Using b As New SolidBrush(If(key.SelectedBackColor.IsEmpty, SystemColors.Highlight, key.SelectedBackColor))
                    g.FillRectangle(b, r)
                End Using
            ElseIf gradient IsNot Nothing Then
                Using b As New Drawing2D.LinearGradientBrush(r, gradient.FromColor, gradient.ToColor, Drawing2D.LinearGradientMode.Horizontal)
                    g.FillRectangle(b, r)
                End Using
            ElseIf Not key.BackColor.IsEmpty Then
                Using b As New SolidBrush(key.BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If

            Using p As New Pen(If(key.BorderColor.IsEmpty, SystemColors.ControlDark, key.BorderColor), Math.Max(1.0F, key.BorderWidth))
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
            End Using

            Dim color As Color = If(pressed AndAlso Not key.SelectedForeColor.IsEmpty, key.SelectedForeColor, key.ForeColor)
            If color.IsEmpty Then color = If(pressed, SystemColors.HighlightText, ForeColor)
            If Not key.Enabled Then color = SystemColors.GrayText
            Using format As New StringFormat(StringFormatFlags.NoWrap)
                format.Alignment = If(key.TextAlignment = Alignment.Right, StringAlignment.Far, StringAlignment.Center)
                format.LineAlignment = StringAlignment.Center
                Dim text As String = Caption(key)
                Dim keyFont As Font = If(key.Font, Font)
                ' A caption wider than its key is drawn in a smaller font.
                Dim width As Single = g.MeasureString(text, keyFont).Width
                Dim fitted As Font = If(width > r.Width - 2 AndAlso r.Width > 4, New Font(keyFont.FontFamily, keyFont.Size * (r.Width - 2) / width, keyFont.Style), Nothing)
                Using b As New SolidBrush(color)
                    g.DrawString(text, If(fitted, keyFont), b, r, format)
                End Using
                If fitted IsNot Nothing Then fitted.Dispose()
            End Using
        End Sub
    End Class
End Namespace
