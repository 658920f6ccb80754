' Stand-in for the inputpanel on-screen keyboard library, written for GalroNex. The project's files
' use only the event data of its key press.
Namespace inputpanel.Keyboard
    Public Class KeyboardEventArgs
        Inherits EventArgs

        ''' <summary>The text of the pressed key, as SendKeys takes it.</summary>
        Public ReadOnly Property KeyboardKeyPressed As String

        Public Sub New(ByVal keyPressed As String)
            KeyboardKeyPressed = keyPressed
        End Sub
    End Class
End Namespace
