Public Class frm_Pos
    Public Connection As String = ""
    Public bIptalYapabilirmi As Boolean
    Public sKasiyerRumuzu As String = ""
    Public sMagaza As String = ""
    Public nKasaNo As Long
    Public nMusteriID As Long
    Public e_nMusteriID As Long
    Public ee_nMusteriID As Long
    Public lKodu As String = ""
    Public sAdi As String = ""
    Public sSoyadi As String = ""
    Public sAdres1 As String = ""
    Public sAdres2 As String = ""
    Public sIstihbarat As String = ""
    Public dteFisTarihi As Date
    Public nAlisVerisID As String = ""
End Class
