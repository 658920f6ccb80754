Imports System.Data.SqlClient

''' <summary>
''' One customer's balance per receipt type: Borç is the receipts' total, Alacak what was paid on
''' them (tbOdeme code 1 less code 3), Bakiye what is left. sKodu holds the customer's nMusteriID.
''' </summary>
Public Class frm_Musteri_Bakiye
    ''' <summary>
    ''' Every query of the form runs on this connection string, passed on by sorgu, so the caller
    ''' must set it before the form loads.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKodu As String = ""
    Dim dataset1 As DataSet

    Private Sub ara(ByVal nMusteriID As String)
        ' Each receipt first gets its paid amount, then rows are summed per sFisTipi; e.g. a
        ' receipt of 100 with code 1 payments of 80 and a code 3 payment of 10 gives lOdenen 70
        ' and a Bakiye of 30, and ISNULL keeps a receipt with no total or no payments in every sum
        ' as 0.
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT sFisTipi, SUM(lNetTutar) AS lBorc, SUM(lOdenen) AS lAlacak, SUM(lNetTutar - lOdenen) AS lBakiye " & _
                         "FROM (SELECT tbAlisVeris.sFisTipi, ISNULL(tbAlisVeris.lNetTutar, 0) AS lNetTutar, " & _
                         "(SELECT ISNULL(SUM(lOdemeTutar), 0) FROM tbOdeme WHERE nOdemeKodu = 1 AND nAlisverisID = tbAlisVeris.nAlisVerisID) - " & _
                         "(SELECT ISNULL(SUM(lOdemeTutar), 0) FROM tbOdeme WHERE nOdemeKodu = 3 AND nAlisverisID = tbAlisVeris.nAlisVerisID) AS lOdenen " & _
                         "FROM tbAlisVeris WHERE tbAlisVeris.nMusteriID = @nMusteriID) Hareket " & _
                         "GROUP BY sFisTipi ORDER BY sFisTipi", nMusteriID)
        ' One row per receipt type; a customer without receipts gives an empty grid.
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    Private Function sorgu(ByVal query As String, ByVal nMusteriID As String) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddWithValue("@nMusteriID", nMusteriID)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub frm_Musteri_Bakiye_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The balance is read once when the form loads; nothing refreshes it later.
        ara(sKodu)
    End Sub
End Class
