Public Class frm_Musteri_Bakiye
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKodu As String = ""
End Class
