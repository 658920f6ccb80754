Public Class frm_Stok_Hareketleri
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKodu As String = ""
    Public nFirmaID As Long
End Class
