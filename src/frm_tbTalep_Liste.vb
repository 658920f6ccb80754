Public Class frm_tbTalep_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
End Class
