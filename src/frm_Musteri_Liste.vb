Public Class frm_Musteri_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
End Class
