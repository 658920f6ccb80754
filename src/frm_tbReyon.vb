Public Class frm_tbReyon
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFisTipi As String = ""
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyatA As String
    Public sFiyatM As String
End Class
