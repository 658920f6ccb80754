Imports System.Data.SqlClient

''' <summary>
''' The orders of type nSiparisTipi (1 taken from customers, 2 given to suppliers) from tbSiparis,
''' a row for each order number of the chosen dates, with its firm, its lines and whether every
''' line is closed.
''' </summary>
Public Class frm_tbSiparis_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' nSiparisTipi is held as a string and read with Val. 1 and 2 set the caption. Any other value
    ''' leaves the caption as it is and is still used as the type number, and non-numeric text
    ''' becomes 0.
    ''' </summary>
    Public nSiparisTipi As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Private dataset1 As DataSet

    Private Sub ara()
        Dim command As New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT siparis.lSiparisNo, siparis.dteSiparisTarihi, tbFirma.sKodu AS sFirmaKodu, tbFirma.sAciklama AS sFirmaAciklama, COUNT(*) AS nKalem, SUM(siparis.lMiktari) AS lMiktari, " & _
                                      "CASE WHEN MIN(CAST(ISNULL(siparis.bKapandimi, 0) AS int)) = 1 THEN 'Kapalı' ELSE 'Açık' END AS sDurum " & _
                                      "FROM tbSiparis siparis LEFT OUTER JOIN tbFirma ON siparis.nFirmaID = tbFirma.nFirmaID " & _
                                      "WHERE siparis.nSiparisTipi = @nSiparisTipi AND siparis.dteSiparisTarihi >= @dteFisTarihi1 AND siparis.dteSiparisTarihi < @dteFisTarihi2 " & _
                                      "GROUP BY siparis.lSiparisNo, siparis.dteSiparisTarihi, tbFirma.sKodu, tbFirma.sAciklama ORDER BY siparis.lSiparisNo")
        command.Parameters.AddWithValue("@nSiparisTipi", CInt(Val(nSiparisTipi)))
        command.Parameters.AddWithValue("@dteFisTarihi1", txt_dteFisTarihi1.Value.Date)
        ' The end date is made inclusive by adding a day and using <.
        command.Parameters.AddWithValue("@dteFisTarihi2", txt_dteFisTarihi2.Value.Date.AddDays(1))

        dataset1 = sorgu(command, sConnection)
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        lbl_sAciklama.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
    End Sub
    Private Sub frm_tbSiparis_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today
        ' The caption names the list: orders received for 1, orders given for 2.
        If Val(nSiparisTipi) = 1 Then
            BarButtonItem5.Caption = "Alınan Siparişler"
        ElseIf Val(nSiparisTipi) = 2 Then
            BarButtonItem5.Caption = "Verilen Siparişler"
        End If
        ara()
    End Sub
    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub
    Private Sub frm_tbSiparis_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The clock timer is stopped and disposed as the form closes.
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
