Public Class frm_satis_bekleyen_onaysiz
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public lKodu As String = ""
    Public StokKodu As String = ""
    Public tarih1 As Date
    Public tarih2 As Date
End Class
