' Stand-in for DevExpress XtraSplashScreen and XtraWaitForm, written for GalroNex from its callers;
' this is not DevExpress code. Splash and wait forms are borderless WinForms forms; the manager
' shows one wait form at a time on the calling thread.
Imports DevExpress.XtraEditors

Namespace DevExpress.XtraSplashScreen

    ''' <summary>A borderless start-up form; commands sent to it arrive in ProcessCommand.</summary>
    Public Class SplashScreen
        Inherits XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
        End Sub

        Public Property SplashImage As Image

        Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
        End Sub
    End Class

    Public NotInheritable Class SplashScreenManager
        Private Shared _form As Form

        ''' <summary>Creates and shows a form of the given type, centred on the screen, until CloseForm.</summary>
        Public Shared Sub ShowForm(formType As Type, useFadeIn As Boolean, throwExceptionIfAlreadyOpened As Boolean)
            If _form IsNot Nothing AndAlso Not _form.IsDisposed Then
                If throwExceptionIfAlreadyOpened Then Throw New InvalidOperationException("A splash form is already shown.")
                Return
            End If
            _form = CType(Activator.CreateInstance(formType), Form)
            _form.StartPosition = FormStartPosition.CenterScreen
            _form.Show()
            _form.Refresh()
        End Sub

        Public Shared Sub CloseForm()
            If _form Is Nothing Then Return
            _form.Close()
            _form.Dispose()
            _form = Nothing
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraWaitForm

    ''' <summary>A small borderless form shown on top while the program works.</summary>
    Public Class WaitForm
        Inherits XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
        End Sub
    End Class

End Namespace
