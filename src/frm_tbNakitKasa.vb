Public Class frm_tbNakitKasa
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
End Class
