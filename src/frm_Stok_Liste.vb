Public Class frm_Stok_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sAltFiyatTipi As String = ""
    Public dataset1 As DataSet
    Public islemstatus As Boolean = False
    Public yeni As Boolean = False
    Public mevcut As Decimal = 0
End Class
