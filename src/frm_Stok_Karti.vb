Public Class frm_Stok_Karti
    Public sConnection As String = ""
    Public kullanici As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sKodu As String = ""
    Public islem_status As Boolean = False
End Class
