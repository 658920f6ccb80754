Public Class frm_Cari_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public islemstatus As Boolean = False
End Class
