' Stand-in for the smaller Resco pieces GalroNex uses (TouchPanel, CellEventArgs, UIMouseEventArgs
' and MessageBoxEx), written for GalroNex. Only the members the project's files use.
Namespace Resco.Controls.CommonControls

    ''' <summary>A panel that scrolls its contents, with the scroll bars or by dragging.</summary>
    Public Class TouchPanel
        Inherits Panel

        Private _dragFrom As Point?

        Public ReadOnly Property HScrollBarProperties As ScrollBarProperties
        Public ReadOnly Property VScrollBarProperties As ScrollBarProperties

        Public Sub New()
            AutoScroll = True
            HScrollBarProperties = New ScrollBarProperties(HorizontalScroll)
            VScrollBarProperties = New ScrollBarProperties(VerticalScroll)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then _dragFrom = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not _dragFrom.HasValue OrElse e.Button <> MouseButtons.Left Then Return
            Dim from As Point = _dragFrom.Value
            ' Dragging moves the contents exactly with the pointer and stops when the button is
            ' released. This stub has no kinetic coasting after a flick, unlike Resco's
            ' TouchPanel, which scrolls kinetically.
            AutoScrollPosition = New Point(-AutoScrollPosition.X - (e.X - from.X), -AutoScrollPosition.Y - (e.Y - from.Y))
            _dragFrom = e.Location
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragFrom = Nothing
        End Sub
    End Class

    Public Class ScrollBarProperties
        Private ReadOnly _bar As ScrollProperties

        Friend Sub New(ByVal bar As ScrollProperties)
            _bar = bar
        End Sub

        ''' <summary>The scroll step of the arrows; 0 keeps the default.</summary>
        Public Property SmallChange As Integer
            Get
                Return _bar.SmallChange
            End Get
            Set(ByVal value As Integer)
                If value > 0 Then _bar.SmallChange = value
            End Set
        End Property
    End Class
End Namespace

Namespace Resco.Controls.AdvancedList
    Public Class CellEventArgs
        Inherits EventArgs

        Public ReadOnly Property CellIndex As Integer

        Public Sub New(ByVal index As Integer)
            CellIndex = index
        End Sub
    End Class
End Namespace

Namespace Resco.UIElements
    ''' <summary>
    ''' This stub's UIMouseEventArgs carries no pointer data, so a handler can read nothing from it,
    ''' unlike Resco's, which reports the pointer position.
    ''' </summary>
    Public Class UIMouseEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace Resco.Controls.MessageBox
    Public Class MessageBoxEx
        Public Shared Function Show(ByVal text As String) As DialogResult
            Return Global.System.Windows.Forms.MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return Global.System.Windows.Forms.MessageBox.Show(text, caption)
        End Function

        ''' <summary>Asks with three buttons captioned buttons(0), (1) and (2): Yes, No and Cancel.</summary>
        Public Shared Function ShowYesNoCancel(ByVal text As String, ByVal buttons() As String) As DialogResult
            Dim results() As DialogResult = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Using dialog As New Form()
                dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                dialog.StartPosition = FormStartPosition.CenterParent
                dialog.MinimizeBox = False
                dialog.MaximizeBox = False
                dialog.ShowInTaskbar = False
                Dim textSize As Size = TextRenderer.MeasureText(text, dialog.Font, New Size(276, 0), TextFormatFlags.WordBreak)
                dialog.Controls.Add(New Label() With {.Text = text, .AutoSize = False, .Location = New Point(12, 12), .Size = New Size(276, textSize.Height + 4)})
                Dim top As Integer = textSize.Height + 28
                For i As Integer = 0 To 2
                    Dim button As New Button() With {.DialogResult = results(i), .Location = New Point(12 + i * 94, top), .Size = New Size(88, 26)}
                    button.Text = If(buttons IsNot Nothing AndAlso i < buttons.Length, buttons(i), results(i).ToString())
                    dialog.Controls.Add(button)
                    If i = 0 Then dialog.AcceptButton = button
                    If i = 2 Then dialog.CancelButton = button
                Next
                dialog.ClientSize = New Size(300, top + 38)
                Return dialog.ShowDialog()
            End Using
        End Function
    End Class
End Namespace
