' Splash screen whose skin setup runs at construction and again before each command reaches the
' base handler.
Imports DevExpress.XtraSplashScreen
Public Class SplashScreen1

#Region "Splash Screen Manager"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        InitSkins()
    End Sub
    Enum SplashScreenCommand
        SomeCommandId

    End Enum
    Public Overrides Sub ProcessCommand(ByVal cmd As System.Enum, ByVal arg As Object)
        InitSkins()
        MyBase.ProcessCommand(cmd, arg)
    End Sub
#End Region
    Sub InitSkins()
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        ' Sets the default look and feel to this style, after the bonus skins have been
        ' registered.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("McSkin")
    End Sub
End Class
