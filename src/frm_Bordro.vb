Public Class frm_Bordro
    Public sconnection As String = ""
    Public firmano As Integer
    Public donemno As Integer
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public nBordroID As Integer
End Class
