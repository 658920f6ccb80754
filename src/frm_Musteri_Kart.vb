Public Class frm_Musteri_Kart
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public yeni As Boolean = False
    Public lKodu As Long
    Public nMusteriID As Long
End Class
