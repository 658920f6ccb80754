Imports System.Data.SqlClient

''' <summary>
''' One customer's receipts in date order: Borç is the receipt's total, Alacak what was paid on it
''' (tbOdeme code 1 less code 3). The caller sets nMusteriID and the labels.
''' </summary>
Public Class frm_Musteri_Hareketleri
    ''' <summary>
    ''' Connection used by sorgu for the one query; it must be set before the form is shown.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public lKodu As String = ""
    Public nMusteriID As Long
    Public Musteri As String = ""
    Dim dataset1 As DataSet

    Private Sub ara()
        ' Unlike Alacak, Borç is not wrapped in ISNULL, so a receipt with no net total shows an
        ' empty Borç; e.g. code 1 payments of 50 and 30 less a code 3 payment of 10 give Alacak
        ' 70, and receipts of the same day keep nAlisVerisID order.
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT tbAlisVeris.nAlisVerisID, tbAlisVeris.dteFaturaTarihi, tbAlisVeris.lFaturaNo, tbAlisVeris.sFisTipi, tbAlisVeris.lNetTutar AS lBorc, " & _
                         "(SELECT ISNULL(SUM(lOdemeTutar), 0) FROM tbOdeme WHERE nOdemeKodu = 1 AND nAlisverisID = tbAlisVeris.nAlisVerisID) - " & _
                         "(SELECT ISNULL(SUM(lOdemeTutar), 0) FROM tbOdeme WHERE nOdemeKodu = 3 AND nAlisverisID = tbAlisVeris.nAlisVerisID) AS lAlacak " & _
                         "FROM tbAlisVeris WHERE tbAlisVeris.nMusteriID = @nMusteriID " & _
                         "ORDER BY tbAlisVeris.dteFaturaTarihi, tbAlisVeris.nAlisVerisID")
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    Private Function sorgu(ByVal query As String) As DataSet
        Dim command As New SqlCommand(query)
        ' The parameter is taken from the field at each call rather than passed in.
        command.Parameters.AddWithValue("@nMusteriID", nMusteriID)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub frm_Musteri_Hareketleri_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled once at load; changing nMusteriID afterwards shows nothing new
        ' without another query.
        ara()
    End Sub
End Class
