Public Class frm_Kasiyer
    Public firmano As Integer
    Public donemno As Integer
    Public bIptalYapabilirmi As Boolean
    Public sKasiyerRumuzu As String = ""
    Public nMusteriID As Long
    Public lKodu As Long
    Public sAdi As String = ""
    Public sSoyadi As String = ""
    Public sAdres1 As String = ""
    Public sAdres2 As String = ""
    Public sIstihbarat As String = ""
End Class
