Public Class frm_Fatura
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public nStokFisiID As String = ""
    Public nFirmaID As Long
    Public lFisNo As String = ""
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public dteFisTarihi As Date
    Public bHizmetFaturasimi As Boolean = False
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sAltFiyatTipi As String = ""
End Class
