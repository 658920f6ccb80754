Imports System.Data.SqlClient

''' <summary>
''' The twin of frm_Stok_Liste_Gelen for what remains unsold: the stocks that came in ('FA' purchase
''' lines) in the date range and depot, with what came in, what was sold from the first day on
''' (slip types K, P, FS, PF), and what remains. Only stocks with something left are listed.
''' </summary>
Public Class frm_Stok_Liste_Kalan
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Private dataset1 As DataSet
    Private ds_depo As DataSet

    ''' <summary>
    ''' Both date pickers start at today, so the first list covers only today's purchases. The depot
    ''' list is filled before ara runs because ara reads sec_sDepo.Text as its depot filter.
    ''' </summary>
    Private Sub frm_Stok_Liste_Kalan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today
        sec_sKriter.Text = "Kodu"
        dataload_Depo()
        ara()
    End Sub

    Private Sub dataload_Depo()
        ' The value and the display are both sDepo, so sec_sDepo.Text is the depot code. ara
        ' matches it as a prefix, and an empty text matches every depot.
        ds_depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"))
        sec_sDepo.DataSource = ds_depo.Tables(0)
        sec_sDepo.DisplayMember = "sDepo"
        sec_sDepo.ValueMember = "sDepo"
    End Sub

    Private Sub ara()
        ' kriter adds an optional prefix match on the stock code, the name or any barcode of the
        ' stock, depending on sec_sKriter. An empty search text or an unrecognised criterion adds
        ' nothing. The typed text always goes in as @sMusteri and is never spliced into the SQL.
        Dim kriter As String = ""
        If txt_sMusteri.Text <> "" Then
            If sec_sKriter.Text = "Kodu" Then
                kriter = " AND tbStok.sKodu like @sMusteri + '%'"
            ElseIf sec_sKriter.Text = "Adı" Then
                kriter = " AND tbStok.sAciklama like @sMusteri + '%'"
            ElseIf sec_sKriter.Text = "Barkodu" Then
                kriter = " AND tbStok.nStokID IN (Select nStokID from tbStokBarkodu where sBarkod like @sMusteri + '%' )"
            End If
        End If

        ' Each result row is one stock. lGirisMiktar1 sums its FA entry lines in the date range
        ' and depot. lCikisMiktar1 sums its sales of the listed types in that depot from the start
        ' date, with no end date. lMevcut is its balance over all depots and dates. lBekleyen is
        ' the quantity its unconfirmed SP/SK order lines still lack. lKalan and lNetMevcut come
        ' back as MONEY zeros so the loop below has columns to write into. The end date is made
        ' inclusive by adding a day and using <: 05/03 to 05/03 becomes from 05/03 00:00 up to but
        ' not including 06/03 00:00.
        dataset1 = sorgu(sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT tbStok.sKodu, tbStok.sAciklama, tbRenk.sRenkAdi, SUM(tbStokFisiDetayi.lGirisMiktar1) AS lGirisMiktar1, " & _
                         "ISNULL((SELECT SUM(satis.lCikisMiktar1) FROM tbStokFisiDetayi satis WHERE satis.nStokID = tbStok.nStokID AND satis.sFisTipi IN ('K', 'P', 'FS', 'PF') AND satis.dteFisTarihi >= @dteFisTarihi1 AND satis.sDepo LIKE @sDepo + '%'), 0) AS lCikisMiktar1, " & _
                         "CAST(0 AS MONEY) AS lKalan, " & _
                         "(SELECT SUM(lGirisMiktar1 - lCikismiktar1) FROM tbStokFisiDetayi WHERE nStokID = tbStok.nStokID) AS lMevcut, " & _
                         "(SELECT ISNULL(SUM(tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1), 0) FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID" & _
                         " WHERE (tbAlisverisSiparis.nGirisCikis = 3) AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) AND (tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND (tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') AND tbAlisverisSiparis.nStokID = tbStok.nStokID) AS lBekleyen, " & _
                         "CAST(0 AS MONEY) AS lNetMevcut " & _
                         "FROM tbStokFisiDetayi INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID INNER JOIN tbRenk ON tbStok.sRenk = tbRenk.sRenk " & _
                         "WHERE (tbStokFisiDetayi.sFisTipi = 'FA') AND tbStokFisiDetayi.nGirisCikis = 1 AND tbStokFisiDetayi.dteFisTarihi >= @dteFisTarihi1 AND tbStokFisiDetayi.dteFisTarihi < @dteFisTarihi2 " & _
                         "AND tbStokFisiDetayi.sDepo LIKE @sDepo + '%'" & kriter & _
                         " GROUP BY tbStok.nStokID, tbStok.sKodu, tbStok.sAciklama, tbRenk.sRenkAdi ORDER BY tbStok.sKodu"), _
                         New SqlParameter("@dteFisTarihi1", txt_dteFisTarihi1.Value.Date), _
                         New SqlParameter("@dteFisTarihi2", txt_dteFisTarihi2.Value.Date.AddDays(1)), _
                         New SqlParameter("@sDepo", Trim(sec_sDepo.Text)), _
                         New SqlParameter("@sMusteri", txt_sMusteri.Text))

        ' sorgu_sayi gives lMevcut a numeric value, with 0 as the fallback, before it is used in
        ' the subtraction below.
        For Each row As DataRow In dataset1.Tables(0).Rows
            row("lMevcut") = sorgu_sayi(row("lMevcut"), 0)
            ' For example, 10 in and 7 sold gives lKalan 3 and the row stays. 10 in and 12 sold
            ' gives -2 and the row is removed. Sales can exceed entries because they have no end
            ' date and are not tied to the entry lines.
            row("lKalan") = row("lGirisMiktar1") - row("lCikisMiktar1")
            ' With lMevcut 20 and lBekleyen 5, lNetMevcut is 15.
            row("lNetMevcut") = row("lMevcut") - row("lBekleyen")
            ' Delete on these loaded rows only marks them, so the For Each over Rows can go on.
            ' AcceptChanges below is what takes them out.
            If row("lKalan") <= 0 Then row.Delete()
        Next
        ' After AcceptChanges, the deleted rows are gone from Rows. Rows.Count and the grid
        ' indexes then see only the stocks that have something left.
        dataset1.AcceptChanges()
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        ' The count is written first, and satir_goster then replaces it with the current row's
        ' name when there is a current row. On an empty list the count stays.
        lbl_sAciklama.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
        satir_goster()
    End Sub

    ''' <summary>The current row's code, stock and pending quantities in the labels.</summary>
    Private Sub satir_goster()
        ' This guard covers the call before any search, an empty list and an index past the
        ' table's end. The grid index is used directly as the row index.
        If dataset1 Is Nothing OrElse dg.CurrentRowIndex < 0 OrElse dg.CurrentRowIndex >= dataset1.Tables(0).Rows.Count Then Exit Sub
        Dim row As DataRow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
        ' The code is trimmed, cut to 16 characters and passed to degeruzunlukkontrol with 16. The
        ' name is cut to 50. With "#,#.##", 1234.5 shows as 1,234.5 in the current culture.
        lbl_sKodu.Text = degeruzunlukkontrol(Strings.Left(Trim(row("sKodu")), 16), 16)
        lbl_Mevcut.Text = "M: " & Format(row("lMevcut"), "#,#.##")
        lbl_Bekleyen.Text = "B: " & Format(row("lBekleyen"), "#,#.##")
        lbl_Net.Text = "N: " & Format(row("lNetMevcut"), "#,#.##")
        lbl_sAciklama.Text = Strings.Left(Trim(row("sAciklama")), 50)
    End Sub

    ''' <summary>
    ''' Wraps the query text and its parameters in a command and runs it through KeyCode.sorgu on
    ''' this form's connection. The ParamArray lets ara pass four parameters and dataload_Depo none.
    ''' </summary>
    Private Function sorgu(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    ''' <summary>
    ''' Opens the inventory form for the stock in the current grid row, passing the firm, period and
    ''' connection. Nothing happens when the list is empty. The form is disposed after ShowDialog
    ''' returns, because a modal form is not disposed when it closes.
    ''' </summary>
    Private Sub Stok_Envanter()
        If dataset1 IsNot Nothing AndAlso dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            Dim frmEnvanter As New frm_Stok_Envanter
            frmEnvanter.nFirmaNo = nFirmaNo
            frmEnvanter.nDonemNo = nDonemNo
            frmEnvanter.sConnection = sConnection
            frmEnvanter.sKodu = row("sKodu")
            frmEnvanter.lbl_sKodu.Text = row("sKodu")
            frmEnvanter.lbl_sAciklama.Text = row("sAciklama")
            frmEnvanter.ShowDialog()
            frmEnvanter.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the pending-order detail for the current stock. lKodu is empty, so that form applies
    ''' no customer filter, and the two dates span 1900 to 2048, so only the stock code narrows its
    ''' list.
    ''' </summary>
    Private Sub analiz_bekleyen()
        If dataset1 IsNot Nothing AndAlso dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            Dim frmAnaliz As New frm_satis_bekleyen_onaysiz
            frmAnaliz.nFirmaNo = nFirmaNo
            frmAnaliz.nDonemNo = nDonemNo
            frmAnaliz.sConnection = sConnection
            frmAnaliz.StokKodu = row("sKodu")
            frmAnaliz.lKodu = ""
            frmAnaliz.tarih1 = "01/01/1900"
            frmAnaliz.tarih2 = "31/12/2048"
            frmAnaliz.sKullanici = sKullanici
            frmAnaliz.lbl_sKodu.Text = row("sKodu")
            frmAnaliz.lbl_sAciklama.Text = row("sAciklama")
            frmAnaliz.ShowDialog()
            frmAnaliz.Dispose()
        End If
    End Sub

    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub

    Private Sub dg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.CurrentCellChanged
        satir_goster()
    End Sub

    Private Sub frm_Stok_Liste_Kalan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the clock timer so it no longer ticks while the form closes.
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub

    Private Sub txt_sMusteri_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sMusteri.GotFocus
        ' The on-screen keyboard is shown while the search box has focus, and Validating hides it
        ' when focus leaves.
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sMusteri_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sMusteri.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Stok_Envanter()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        analiz_bekleyen()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' Both bar items 3 and 4 just close the form.
        Me.Close()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
