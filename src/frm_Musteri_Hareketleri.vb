Public Class frm_Musteri_Hareketleri
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public lKodu As String = ""
    Public nMusteriID As Long
    Public Musteri As String = ""
End Class
