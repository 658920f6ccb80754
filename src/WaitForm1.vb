''' <summary>
''' The wait form SplashScreenManager.ShowForm shows while a list loads (frm_Fatura_Liste,
''' frm_Stok_Envanter): "Lütfen bekleyin..." over a running marquee bar.
''' </summary>
Public Class WaitForm1
    Sub New()
        InitializeComponent()
    End Sub
End Class
