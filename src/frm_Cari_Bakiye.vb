' Shows the balance of one firm, chosen by its code in sKodu. On load, ara builds two
' parameterized SQL queries and passes each to sorgu, which opens its own connection, fills a
' DataSet and closes it again. The first result holds debit, credit and balance totals for each
' movement type and fills the grid. The second is a single row of amount-weighted average due
' dates that fills four labels.
Imports System.Data.SqlClient

Public Class frm_Cari_Bakiye

    ''' <summary>
    ''' The caller sets these before the form is shown, because Load reads sKodu and sorgu reads
    ''' sConnection.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sKodu As String = ""

    Dim dataset1 As DataSet
    Dim dataset2 As DataSet

    Dim loaded As Boolean = False

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ara(ByVal sKodu As String)

        Dim x As String = ""
        Dim y As String = ""
        Dim z As String = ""
        Dim Vade As String = ""

        ' Groups the firm's movements by type, so each row's lBakiye equals its lBorc minus its
        ' lAlacak. The leading SET statement returns no result set, so the SELECT's rows land in
        ' Tables(0).
        z = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT tbFirmaHareketi.sHareketTipi, tbHareketTipi.sAciklama, " & _
            "SUM(tbFirmaHareketi.lBorcTutar) AS lBorc, SUM(tbFirmaHareketi.lAlacakTutar) AS lAlacak, " & _
            "SUM(tbFirmaHareketi.lBorcTutar - tbFirmaHareketi.lAlacakTutar) AS lBakiye " & _
            "FROM tbFirmaHareketi " & _
            "INNER JOIN tbFirma ON tbFirmaHareketi.nFirmaID = tbFirma.nFirmaID " & _
            "INNER JOIN tbHareketTipi ON tbFirmaHareketi.sHareketTipi = tbHareketTipi.sHareketTipi " & _
            "WHERE (tbFirma.sKodu = @sKodu) " & _
            "GROUP BY tbFirmaHareketi.sHareketTipi, tbHareketTipi.sAciklama " & _
            "ORDER BY tbFirmaHareketi.sHareketTipi"

        ' Each movement's day offset from the firm's earliest value date is multiplied by its
        ' amount. The products are summed, divided by the total amount, rounded and added back to
        ' that earliest date. For example, debits of 100 at offset 0 and 300 at offset 4 give
        ' 1200/400 = 3, so dteVadeBorc falls three days after the earliest date. A zero total
        ' gives offset 0. nGun counts the days from the debit date to the credit date.
        Vade = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT dateadd(day, " & _
            "CASE SUM(lBorcTutar) " & _
            "WHEN 0 THEN 0 ELSE " & _
            "round(SUM(Datediff(day, " & _
            "tbTempMinTarih.MinTarih, dteValorTarihi) * " & _
            "tbFirmaHareketi.lBorcTutar) / SUM(lBorcTutar), 0) " & _
            "END, MIN(dteValorTarihi)) AS dteVadeBorc, " & _
            "dateadd(day, " & _
            "CASE SUM(lAlacakTutar) " & _
            "WHEN 0 THEN 0 ELSE " & _
            "round(SUM(Datediff(day, " & _
            "tbTempMinTarih.MinTarih, dteValorTarihi) * " & _
            "tbFirmaHareketi.lAlacakTutar) / SUM(lAlacakTutar), 0) " & _
            "END, MIN(dteValorTarihi)) AS dteVadeAlacak, " & _
            "datediff(day, dateadd(day, " & _
            "CASE SUM(lBorctutar) " & _
            "WHEN 0 THEN 0 ELSE " & _
            "round(SUM(Datediff(day, " & _
            "tbTempMinTarih.MinTarih, dteValorTarihi) * " & _
            "tbFirmaHareketi.lBorcTutar) / SUM(lBorcTutar), 0) " & _
            "END, MIN(dteValorTarihi)), " & _
            "dateadd(day, CASE SUM(lAlacakTutar) " & _
            "WHEN 0 THEN 0 ELSE " & _
            "round(SUM(Datediff(day, " & _
            "tbTempMinTarih.MinTarih, dteValorTarihi) * " & _
            "tbFirmaHareketi.lAlacakTutar) / SUM(lAlacakTutar), 0) " & _
            "END, MIN(dteValorTarihi))) AS nGun, MAX(tbFirma.nVadeGun) AS nValor " & _
            "FROM tbFirma, tbFirmaHareketi FULL JOIN " & _
            "(SELECT MIN(dteValorTarihi) AS MinTarih, tbFirmaHareketi.nFirmaID " & _
            "FROM tbFirmaHareketi " & _
            "GROUP BY tbFirmaHareketi.nFirmaID) " & _
            "AS tbTempMinTarih ON tbFirmaHareketi.nFirmaID = tbTempMinTarih.nFirmaID " & _
            "WHERE tbFirma.sKodu = @sKodu AND " & _
            "tbFirma.nFirmaID = tbFirmaHareketi.nFirmaID"

        dataset1 = sorgu(z, sKodu)
        dataset2 = sorgu(Vade, sKodu)

        'vadeli gelir ve gider

        Try
            ' With no GROUP BY, the query returns a row even for a firm with no movements, and its
            ' values are then DBNull. Assigning DBNull to a label throws, and the empty Catch
            ' leaves that label and the ones after it unchanged.
            If dataset2.Tables(0).Rows.Count > 0 Then
                With dataset2.Tables(0).Rows(0)
                    lbl_bVade.Text = .Item("dteVadeBorc")
                    lbl_aVade.Text = .Item("dteVadeAlacak")
                    lbl_OrtGun.Text = .Item("nGun")
                    lbl_Valor.Text = .Item("nValor")
                End With
            End If
        Catch ex As Exception
        End Try

        ' Clearing DataMember makes the grid bind to the table itself.
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl1.DataMember = Nothing
        GridControl1.Select()

    End Sub


    Private Function sorgu(ByVal query As String, ByVal kod As String) As DataSet
        Dim komutNesnesi As New SqlCommand
        Dim veriAdaptoru As New SqlDataAdapter
        Dim baglanti As New SqlConnection(sConnection)
        veriAdaptoru.SelectCommand = komutNesnesi
        komutNesnesi.CommandText = query
        ' A Nothing code is bound as an empty string.
        komutNesnesi.Parameters.AddWithValue("@sKodu", If(kod, ""))
        komutNesnesi.Connection = baglanti
        ' Zero lets the query run with no time limit.
        komutNesnesi.CommandTimeout = 0
        Try
            If baglanti.State = ConnectionState.Closed Then
                baglanti.Open()
            End If
            Dim dataSet As New DataSet
            Dim recordsAffected As Integer = veriAdaptoru.Fill(dataSet, "TABLE1")
            Return dataSet
        Finally
            ' This runs whether Fill succeeds or throws, and a failure still reaches ara and so
            ' the form's Load.
            baglanti.Close()
            komutNesnesi.Dispose()
            veriAdaptoru.Dispose()
        End Try

    End Function
    Private Sub frm_Cari_Bakiye_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Stopping and disposing the timer keeps Tick from touching the bar after the form closes.
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub frm_Cari_Bakiye_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara(sKodu)
        loaded = True
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick shows the current time in long format on the bar item.
        BarButtonItem4.Caption = Now.ToLongTimeString
    End Sub
End Class
