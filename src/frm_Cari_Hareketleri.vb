Public Class frm_Cari_Hareketleri
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKodu As String = ""
End Class
