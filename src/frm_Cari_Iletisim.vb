Public Class frm_Cari_Iletisim
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public nFirmaID As String = ""
End Class
