Public Class frm_Stok_Etiket_Yazdir
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyat4 As String
    Public sFiyatA As String
    Public sFiyatM As String
End Class
