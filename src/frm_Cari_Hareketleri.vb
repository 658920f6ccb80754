Imports System.Data.SqlClient

''' <summary>
''' Shows one firm's account movements (tbFirmaHareketi) by value date. sConnection and sKodu (the
''' firm code) must be set before Load; callers also fill lbl_sKodu and lbl_sAciklama.
''' </summary>
Public Class frm_Cari_Hareketleri
    ''' <summary>
    ''' ara uses the connection through this form's sorgu for the single query it runs.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    ''' <summary>
    ''' Matched exactly against tbFirma.sKodu, so an unknown or empty code shows an empty grid.
    ''' </summary>
    Public sKodu As String = ""

    Dim dataset1 As DataSet

    Private Sub ara(ByVal sKodu As String)
        ' The left join keeps a movement whose type has no tbHareketTipi row.
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT tbFirmaHareketi.dteValorTarihi, tbFirmaHareketi.sHareketTipi, tbHareketTipi.sAciklama, " & _
            "tbFirmaHareketi.lBorcTutar, tbFirmaHareketi.lAlacakTutar " & _
            "FROM tbFirmaHareketi " & _
            "INNER JOIN tbFirma ON tbFirmaHareketi.nFirmaID = tbFirma.nFirmaID " & _
            "LEFT OUTER JOIN tbHareketTipi ON tbFirmaHareketi.sHareketTipi = tbHareketTipi.sHareketTipi " & _
            "WHERE (tbFirma.sKodu = @sKodu) " & _
            "ORDER BY tbFirmaHareketi.dteValorTarihi", sKodu)
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl1.Select()
    End Sub

    ''' <summary>
    ''' Shadows KeyCode.sorgu inside this form, which is why the shared helper is called by its
    ''' module name. A Nothing code is sent as an empty text.
    ''' </summary>
    Private Function sorgu(ByVal query As String, ByVal kod As String) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddWithValue("@sKodu", If(kod, ""))
        Return KeyCode.sorgu(command, sConnection)
    End Function

    ''' <summary>
    ''' Stops and releases the clock timer as the form closes, so no tick reaches the bar of a
    ''' closed form.
    ''' </summary>
    Private Sub frm_Cari_Hareketleri_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub frm_Cari_Hareketleri_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The movements are read once, at Load; nothing in the form reads them again.
        ara(sKodu)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' This button and BarButtonItem2 both just close the form.
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar shows the current time at each tick of the timer.
        BarButtonItem4.Caption = Now.ToLongTimeString
    End Sub
End Class
