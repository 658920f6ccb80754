Imports System.Data.SqlClient

''' <summary>
''' The receipt entry of the retail sale, opened by frm_PerakendeSatis_Liste new or, with
''' nAlisVerisID, to edit. Stocks are sought by code or barcode (or picked in the stock list) with a
''' quantity and sold at the first price type; "Öde" saves the receipt (tbAlisVeris), its lines (tbStokFisiDetayi) and the
''' payment (tbOdeme, code 1) and answers OK.
''' </summary>
Public Class frm_Pos
    ''' <summary>
    ''' Connection string used by every query here, both through sorgu and for the connection that
    ''' kaydet opens.
    ''' </summary>
    Public Connection As String = ""
    ''' <summary>
    ''' Checked only by btn_Sil_Click: when False, no line can be removed from the receipt.
    ''' </summary>
    Public bIptalYapabilirmi As Boolean
    Public sKasiyerRumuzu As String = ""
    Public sMagaza As String = ""
    Public nKasaNo As Long
    ''' <summary>
    ''' Set by the caller for a new receipt or by fis_yukle for an edited one. Above 0 it makes Load
    ''' show the customer label, and kaydet stores it on the receipt header.
    ''' </summary>
    Public nMusteriID As Long
    Public e_nMusteriID As Long
    Public ee_nMusteriID As Long
    Public lKodu As String = ""
    Public sAdi As String = ""
    Public sSoyadi As String = ""
    Public sAdres1 As String = ""
    Public sAdres2 As String = ""
    Public sIstihbarat As String = ""
    ''' <summary>
    ''' Left at Date.MinValue for a new receipt, and kaydet then uses Today. fis_yukle sets it to
    ''' the stored invoice date. Only its date part is saved.
    ''' </summary>
    Public dteFisTarihi As Date
    ''' <summary>
    ''' The receipt ID kept as text. Empty means a new receipt, so Load skips fis_yukle and kaydet
    ''' inserts. After an insert, kaydet stores the new ID here.
    ''' </summary>
    Public nAlisVerisID As String = ""

    ''' <summary>
    ''' The receipt lines bound to the grid. The table is built in Load, so fis_yukle and every line
    ''' method rely on Load having run first.
    ''' </summary>
    Dim ds_satir As DataSet

    ''' <summary>
    ''' Wraps the query text and any parameters in a command and returns the DataSet that
    ''' KeyCode.sorgu gives for it with Connection. Callers build new SqlParameter objects for each
    ''' call, since a parameter can belong to only one command's collection.
    ''' </summary>
    Private Function sorgu(ByVal query As String, Optional ByVal parametreler As SqlParameter() = Nothing) As DataSet
        Dim command As New SqlCommand(query)
        If parametreler IsNot Nothing Then command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, Connection)
    End Function

    ''' <summary>
    ''' Runs the statement on the already open connection cn and returns the first column of the
    ''' first row, or Nothing when there are no rows; this is how the insert in kaydet gets
    ''' SCOPE_IDENTITY. A timeout of 0 lets it wait without limit.
    ''' </summary>
    Private Function calistir(ByVal cn As SqlConnection, ByVal query As String, ByVal ParamArray parametreler As SqlParameter()) As Object
        Using cm As New SqlCommand(query, cn)
            cm.CommandTimeout = 0
            cm.Parameters.AddRange(parametreler)
            Return cm.ExecuteScalar()
        End Using
    End Function

    Private Sub frm_Pos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The line table is built here rather than read from the database, so fis_yukle and
        ' satir_ekle must add their values in this column order.
        ds_satir = New DataSet
        With ds_satir.Tables.Add("TABLE1").Columns
            .Add("nStokID", GetType(Integer))
            .Add("sKodu", GetType(String))
            .Add("sAciklama", GetType(String))
            .Add("lMiktar", GetType(Decimal))
            .Add("lFiyat", GetType(Decimal))
            ' lTutar is an expression column that the DataTable recomputes whenever the quantity
            ' or price changes: quantity 2 at price 12.50 gives 25.00. toplam sums this column.
            .Add("lTutar", GetType(Decimal), "lMiktar * lFiyat")
        End With
        ' Lines are loaded before the grid is bound, and the customer label below uses what
        ' fis_yukle read.
        If nAlisVerisID <> "" Then
            fis_yukle()
        End If
        gridcontrol1.DataSource = ds_satir.Tables(0)
        If nMusteriID > 0 Then
            lbl_Musteri.Text = lKodu & " " & sAdi & " " & sSoyadi
        End If
        ' Shows the total of the loaded lines, or 0.00 on a new receipt.
        toplam()
        txt_sKodu.Select()
    End Sub

    ''' <summary>
    ''' Loads the receipt being edited: its customer, date, store, cashier and till (its lines are
    ''' saved with them), its lines and what was paid on it.
    ''' </summary>
    Private Sub fis_yukle()
        ' nAlisVerisID must hold a whole number here, or CInt throws.
        Dim pID As New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID))
        ' The LEFT OUTER JOIN keeps the receipt even when no customer matches; the customer
        ' columns then come back null and ToString turns them into empty text.
        Dim ds As DataSet = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     tbAlisVeris.nMusteriID, tbAlisVeris.dteFaturaTarihi, tbAlisVeris.sMagaza, tbAlisVeris.sKasiyerRumuzu, tbAlisVeris.nKasaNo, tbMusteri.lKodu, tbMusteri.sAdi, tbMusteri.sSoyadi FROM         tbAlisVeris LEFT OUTER JOIN tbMusteri ON tbAlisVeris.nMusteriID = tbMusteri.nMusteriID WHERE     tbAlisVeris.nAlisVerisID = @nAlisVerisID", New SqlParameter() {pID})
        ' When no receipt has this ID, the header fields keep what the caller set, and the lines
        ' and payment below are still queried.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            nMusteriID = CLng(KeyCode.sorgu_sayi(dr("nMusteriID")))
            dteFisTarihi = CDate(dr("dteFaturaTarihi"))
            sMagaza = Trim(dr("sMagaza").ToString)
            sKasiyerRumuzu = Trim(dr("sKasiyerRumuzu").ToString)
            nKasaNo = CLng(KeyCode.sorgu_sayi(dr("nKasaNo")))
            lKodu = dr("lKodu").ToString
            sAdi = Trim(dr("sAdi").ToString)
            sSoyadi = Trim(dr("sSoyadi").ToString)
        End If
        ' Lines come back ordered by nIslemID. lCikisMiktar1 and lBrutFiyat are aliased to the
        ' line table's quantity and price names.
        ds = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     tbStokFisiDetayi.nStokID, tbStok.sKodu, tbStok.sAciklama, tbStokFisiDetayi.lCikisMiktar1 AS lMiktar, tbStokFisiDetayi.lBrutFiyat AS lFiyat FROM         tbStokFisiDetayi INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID WHERE     tbStokFisiDetayi.nAlisverisID = @nAlisVerisID ORDER BY tbStokFisiDetayi.nIslemID", New SqlParameter() {New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID))})
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Values follow TABLE1's column order; lTutar is left out because the table computes
            ' it.
            ds_satir.Tables(0).Rows.Add(dr("nStokID"), Trim(dr("sKodu").ToString), Trim(dr("sAciklama").ToString), dr("lMiktar"), dr("lFiyat"))
        Next
        ' Only payments with code 1, the code kaydet writes, are summed. ISNULL makes a receipt
        ' with no payment show 0.00.
        txt_lOdeme.Text = Format(KeyCode.sorgu_sayi(sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     ISNULL(SUM(lOdemeTutar), 0) FROM         tbOdeme WHERE     nAlisverisID = @nAlisVerisID AND nOdemeKodu = 1", New SqlParameter() {New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID))}).Tables(0).Rows(0)(0)), "0.00")
    End Sub

    ''' <summary>
    ''' Adds a line for the stock whose code or barcode is typed, with the quantity typed (1 when
    ''' none) and the stock's price of the first price type.
    ''' </summary>
    Private Sub satir_ekle()
        Dim sKodu As String = Trim(txt_sKodu.Text)
        If sKodu = "" Then Exit Sub
        ' Either a stock code or a barcode matches. The price is the latest tbStokFiyati row of
        ' type KeyCode.sFiyat1 by dteFiyatTespitTarihi, or 0 when the stock has none. Only the
        ' first row found is used below.
        Dim ds As DataSet = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     nStokID, sKodu, sAciklama, ISNULL((SELECT TOP 1 lFiyat FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyatTipi ORDER BY dteFiyatTespitTarihi DESC), 0) AS lFiyat FROM         tbStok WHERE     sKodu = @sKodu OR nStokID IN (SELECT nStokID FROM tbStokBarkodu WHERE sBarkod = @sKodu)", New SqlParameter() {New SqlParameter("@sKodu", sKodu), New SqlParameter("@sFiyatTipi", KeyCode.sFiyat1)})
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Stok Bulunamadı!" & vbCrLf & sKodu, MsgBoxStyle.Information, "Uyarı")
            txt_sKodu.SelectAll()
            Exit Sub
        End If
        Dim lMiktar As Decimal = 1
        ' An empty, zero or non-numeric quantity falls back to 1. A negative one is kept, so -2
        ' adds a line with a negative lTutar.
        If IsNumeric(txt_lMiktar.Text) AndAlso CDec(txt_lMiktar.Text) <> 0 Then
            lMiktar = CDec(txt_lMiktar.Text)
        End If
        Dim dr As DataRow = ds.Tables(0).Rows(0)
        ds_satir.Tables(0).Rows.Add(dr("nStokID"), Trim(dr("sKodu").ToString), Trim(dr("sAciklama").ToString), lMiktar, dr("lFiyat"))
        ' Focuses the last grid row, where the added line shows, so btn_Ek and btn_Sil act on it.
        GridView1.FocusedRowHandle = GridView1.RowCount - 1
        txt_sKodu.Text = ""
        ' Resets the quantity to 1 for the next code.
        txt_lMiktar.Text = "1"
        toplam()
        txt_sKodu.Select()
    End Sub

    ''' <summary>
    ''' Picks a stock in the stock list, searched by the text typed, and adds the focused one as a
    ''' line as if its code had been typed.
    ''' </summary>
    Private Sub stok_sec()
        ' Opens the list as a picker with this firm's price types. Its search box starts with
        ' whatever is in the code box.
        Dim frm As New frm_Stok_Liste
        frm.islemstatus = True
        frm.sConnection = Connection
        frm.nFirmaNo = KeyCode.nFirmaNo
        frm.nDonemNo = KeyCode.nDonemNo
        frm.sFiyatTipi1 = KeyCode.sFiyat1
        frm.sFiyatTipi2 = KeyCode.sFiyat2
        frm.sFiyatTipi3 = KeyCode.sFiyat3
        frm.sFiyatTipi4 = KeyCode.sFiyat4
        frm.sFiyatA = KeyCode.sFiyatA
        frm.sFiyatM = KeyCode.sFiyatM
        frm.txt_sAra.Text = Trim(txt_sKodu.Text)
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Only the focused row is taken. If no row was given a quantity, the list's tamam has
            ' set this row's quantity to 1; the quantities typed in the list are not used here.
            Dim dr As DataRow = frm.GridView1.GetDataRow(frm.GridView1.FocusedRowHandle)
            If dr IsNot Nothing Then
                ' The code goes through satir_ekle, so the price and quantity are found just as
                ' for a typed code, with the quantity box used as it stands.
                txt_sKodu.Text = Trim(dr("sKodu").ToString)
                satir_ekle()
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub btn_Stok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Stok.Click
        stok_sec()
    End Sub

    ''' <summary>
    ''' The extras of the focused line's stock: on Tamam the line's price grows by the ticked
    ''' extras' sum and its description takes their names.
    ''' </summary>
    Private Sub btn_Ek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ek.Click
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        If dr Is Nothing Then Exit Sub
        Dim frm As New frm_Stok_EkOzellik
        frm.sConnection = Connection
        frm.nFirmaNo = KeyCode.nFirmaNo
        frm.nDonemNo = KeyCode.nDonemNo
        frm.sKullanici = sKasiyerRumuzu
        frm.nStokID = CLng(dr("nStokID"))
        frm.sKodu = dr("sKodu").ToString
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The extras' sum frm.lTutar is added to the unit price, so it is multiplied by the
            ' quantity: price 10 with extras 2.50 at quantity 3 gives lTutar 37.50.
            dr("lFiyat") = CDec(dr("lFiyat")) + frm.lTutar
            ' The extras' names are appended; Trim drops the trailing space when frm.sEkler is
            ' empty.
            dr("sAciklama") = Trim(dr("sAciklama").ToString & " " & frm.sEkler)
            toplam()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Sums lTutar over every line, writes the sum to lbl_lToplam as #,0.00 and returns it for
    ''' btn_Kaydet_Click. It is called after each change to the lines.
    ''' </summary>
    Private Function toplam() As Decimal
        Dim lToplam As Decimal = 0
        For Each dr As DataRow In ds_satir.Tables(0).Rows
            lToplam = lToplam + KeyCode.sorgu_sayi(dr("lTutar"))
        Next
        lbl_lToplam.Text = Format(lToplam, "#,0.00")
        Return lToplam
    End Function

    Private Sub txt_sKodu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sKodu.KeyDown
        If e.KeyCode = Keys.Enter Then
            satir_ekle()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the total in step with quantity or price edits made in the grid.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        toplam()
    End Sub

    ''' <summary>
    ''' Removes the focused line, for a cashier who may cancel (bIptalYapabilirmi).
    ''' </summary>
    Private Sub btn_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Sil.Click
        If Not bIptalYapabilirmi Then
            MsgBox("Üzgünüm Yetkiniz Yok!", MsgBoxStyle.Information, "Uyarı")
            Exit Sub
        End If
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        If dr Is Nothing Then Exit Sub
        ' Removing the row from the DataTable also takes it off the bound grid. A saved line
        ' leaves the database only when kaydet deletes and rewrites all lines.
        ds_satir.Tables(0).Rows.Remove(dr)
        toplam()
    End Sub

    ''' <summary>
    ''' Saves the receipt with the amount paid (the whole total when nothing is typed, never more
    ''' than the total) and closes with OK.
    ''' </summary>
    Private Sub btn_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Kaydet.Click
        If ds_satir.Tables(0).Rows.Count = 0 Then
            MsgBox("Fişte satır yok!", MsgBoxStyle.Information, "Uyarı")
            Exit Sub
        End If
        Dim lToplam As Decimal = toplam()
        ' An empty payment box means paid in full. With a total of 150, an empty box gives 150,
        ' 200 gives 150 through Math.Min, and 80 gives 80.
        Dim lOdeme As Decimal = lToplam
        If Trim(txt_lOdeme.Text) <> "" Then
            If Not IsNumeric(txt_lOdeme.Text) Then
                MsgBox("Ödenen tutar sayı olmalı!", MsgBoxStyle.Information, "Uyarı")
                Exit Sub
            End If
            lOdeme = Math.Min(CDec(txt_lOdeme.Text), lToplam)
        End If
        ' DialogResult is set only after kaydet returns, so an exception while saving leaves the
        ' form open.
        kaydet(lToplam, lOdeme)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Writes the receipt on one connection: it inserts or updates the header, then writes all
    ''' lines and the code-1 payment again from scratch.
    ''' </summary>
    Private Sub kaydet(ByVal lToplam As Decimal, ByVal lOdeme As Decimal)
        Dim lToplamMiktar As Decimal = 0
        For Each dr As DataRow In ds_satir.Tables(0).Rows
            ' lToplamMiktar is the plain sum of the line quantities and is stored on the header.
            lToplamMiktar = lToplamMiktar + CDec(dr("lMiktar"))
        Next
        If dteFisTarihi = Date.MinValue Then dteFisTarihi = Today
        Using cn As New SqlConnection(Connection)
            cn.Open()
            ' A new receipt gets lFaturaNo one above the highest in tbAlisVeris (1 for an empty
            ' table), sFisTipi 'P' and nGirisCikis 3. SCOPE_IDENTITY returns its new nAlisVerisID.
            If nAlisVerisID = "" Then
                nAlisVerisID = CStr(calistir(cn, "INSERT INTO tbAlisVeris (nMusteriID, lFaturaNo, dteFaturaTarihi, dteKayitTarihi, sFisTipi, sMagaza, sKasiyerRumuzu, nKasaNo, nGirisCikis, lToplamMiktar, lNetTutar, lVadeFarki, sYaziIle, sAlisVerisYapanAdi, sAlisVerisYapanSoyadi, lMalIskontoTutari, nDipIskontoYuzdesi, lDipIskontoTutari, lPesinat) " & _
                                                 "VALUES (@nMusteriID, (SELECT ISNULL(MAX(lFaturaNo), 0) + 1 FROM tbAlisVeris), @dteFisTarihi, GETDATE(), 'P', @sMagaza, @sKasiyerRumuzu, @nKasaNo, 3, @lToplamMiktar, @lNetTutar, 0, '', @sAdi, @sSoyadi, 0, 0, 0, 0) SELECT SCOPE_IDENTITY()", _
                                                 New SqlParameter("@nMusteriID", nMusteriID), New SqlParameter("@dteFisTarihi", dteFisTarihi.Date), New SqlParameter("@sMagaza", sMagaza), _
                                                 New SqlParameter("@sKasiyerRumuzu", sKasiyerRumuzu), New SqlParameter("@nKasaNo", nKasaNo), New SqlParameter("@lToplamMiktar", lToplamMiktar), _
                                                 New SqlParameter("@lNetTutar", lToplam), New SqlParameter("@sAdi", sAdi), New SqlParameter("@sSoyadi", sSoyadi)))
                ' Turns the scalar returned by the insert into a whole-number string, which the
                ' inserts below read with CInt.
                nAlisVerisID = CStr(CLng(nAlisVerisID))
            Else
                ' An edited receipt keeps its header apart from the two totals. Its old lines and
                ' code-1 payments are deleted, so the loop below writes the grid's current lines
                ' and the new payment in their place.
                calistir(cn, "UPDATE tbAlisVeris SET lToplamMiktar = @lToplamMiktar, lNetTutar = @lNetTutar WHERE nAlisVerisID = @nAlisVerisID " & _
                             "DELETE FROM tbStokFisiDetayi WHERE nAlisverisID = @nAlisVerisID " & _
                             "DELETE FROM tbOdeme WHERE nAlisverisID = @nAlisVerisID AND nOdemeKodu = 1", _
                             New SqlParameter("@lToplamMiktar", lToplamMiktar), New SqlParameter("@lNetTutar", lToplam), New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID)))
            End If
            ' Each grid line becomes one detail row. The receipt date is used as both the receipt
            ' and transaction date, the store as the depot and the cashier as the seller, and the
            ' quantity goes out as lCikisMiktar1.
            For Each dr As DataRow In ds_satir.Tables(0).Rows
                calistir(cn, "INSERT INTO tbStokFisiDetayi (nAlisverisID, nStokID, sFisTipi, nGirisCikis, dteFisTarihi, dteIslemTarihi, dteKayitTarihi, sDepo, sSaticiRumuzu, lGirisMiktar1, lCikisMiktar1, lBrutFiyat, lIskontoTutari) " & _
                             "VALUES (@nAlisVerisID, @nStokID, 'P', 3, @dteFisTarihi, @dteFisTarihi, GETDATE(), @sMagaza, @sKasiyerRumuzu, 0, @lMiktar, @lFiyat, 0)", _
                             New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID)), New SqlParameter("@nStokID", CInt(dr("nStokID"))), New SqlParameter("@dteFisTarihi", dteFisTarihi.Date), _
                             New SqlParameter("@sMagaza", sMagaza), New SqlParameter("@sKasiyerRumuzu", sKasiyerRumuzu), New SqlParameter("@lMiktar", CDec(dr("lMiktar"))), New SqlParameter("@lFiyat", CDec(dr("lFiyat"))))
            Next
            ' A zero payment writes no tbOdeme row, so fis_yukle shows 0.00 when the receipt is
            ' reopened.
            If lOdeme <> 0 Then
                calistir(cn, "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (@nAlisVerisID, 1, @lOdeme)", _
                             New SqlParameter("@nAlisVerisID", CInt(nAlisVerisID)), New SqlParameter("@lOdeme", lOdeme))
            End If
        End Using
    End Sub
End Class
