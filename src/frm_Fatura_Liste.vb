''' <summary>
''' Lists stock documents (invoices, returns, dispatch notes, internal movements and deliveries) for
''' one type, date range, depot and salesperson, and opens the forms that create or edit them or
''' show the linked account. The type combo drives everything: ara turns its text into a type code
''' and direction, dataload builds the SQL and binds the result to the grid, and each action reads
''' the focused grid row. Deliveries (Teslimatlar) run a customer query with different columns, so
''' the row actions branch on the combo text to choose customer or firm forms. The caller sets the
''' public connection, company, period, user, type, direction and price-type fields before showing
''' the form. Load then fills the lookups and runs the first search, which every row action relies
''' on because each one reads dataset1.
''' </summary>
Public Class frm_Fatura_Liste

    ''' <summary>
    ''' In this class the connection, company and period numbers and user name are only copied to
    ''' the child forms opened from the list.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' Type code with a trailing space (e.g. "FA ") and direction 1–4. The caller sets them to
    ''' preselect the combo in Load, and ara then overwrites them from the combo. Fis_ekle uses them
    ''' for new documents, and Timer1_Tick trims the code to choose the title.
    ''' </summary>
    Public sFisTipi As String = ""
    Public nGirisCikis As Long = 1

    ''' <summary>
    ''' Holds the last search result. The row actions test its first table's row count, so ara must
    ''' have filled it (Load does this) before any of them run.
    ''' </summary>
    Private dataset1 As DataSet
    Dim loaded As Boolean = False

    ''' <summary>
    ''' Price-type settings that are only handed on to frm_Fatura when a document is created or
    ''' edited, with sFiyatTipi1–4 going to its sFiyat1–4.
    ''' </summary>
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sAltFiyatTipi As String = ""

    ''' <summary>
    ''' Data sources for the depot and salesperson pickers, filled by dataload_Depo.
    ''' </summary>
    Private ds_depo As DataSet
    Private ds_Satici As DataSet
    ''' <summary>
    ''' Maps the combo text to a type code and direction: entries use 1, exits 3, returns from
    ''' purchase 2 and returns from sales 4. For example, "Satıştanİade" gives "FS " and 4. Text
    ''' that matches no branch leaves the previous values in place. Deliveries also relabel btn_I
    ''' and btn_H for their customer actions.
    ''' </summary>
    Private Sub ara(Optional ByVal sSatir As Integer = 0)
        If (sec_FisTipi.Text = "AlışFaturası") Then
            sFisTipi = "FA "
            nGirisCikis = 1
        ElseIf (sec_FisTipi.Text = "SatışFaturası") Then
            sFisTipi = "FS "
            nGirisCikis = 3
        ElseIf (sec_FisTipi.Text = "Alıştanİade") Then
            sFisTipi = "FA "
            nGirisCikis = 2
        ElseIf (sec_FisTipi.Text = "Satıştanİade") Then
            sFisTipi = "FS "
            nGirisCikis = 4
        ElseIf (sec_FisTipi.Text = "Alışİrsaliyesi") Then
            sFisTipi = "IA "
            nGirisCikis = 1
        ElseIf (sec_FisTipi.Text = "Satışİrsaliyesi") Then
            sFisTipi = "IS "
            nGirisCikis = 3
        ElseIf (sec_FisTipi.Text = "DahiliGiriş") Then
            sFisTipi = "DG "
            nGirisCikis = 1
        ElseIf (sec_FisTipi.Text = "DahiliÇıkış") Then
            sFisTipi = "DC "
            nGirisCikis = 3
        ElseIf (sec_FisTipi.Text = "Teslimatlar") Then
            sFisTipi = "PF "
            nGirisCikis = 3
            btn_I.Caption = "&T"
            btn_H.Caption = "&E"
        End If

        ' The wait cursor and splash form stay up while dataload runs and are put back only after
        ' it returns.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Cursor.Show()
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitForm1), False, True)

        ' The search always matches on name with starts-with, uses wide fixed bounds for document
        ' number and net amount, and sets no movement-type filter. Depot and salesperson come
        ' trimmed from the pickers.
        dataload(txt_sAra.Text, "Adı", "Başlar", sFisTipi, nGirisCikis, txt_dteFisTarihi1.EditValue, txt_dteFisTarihi2.EditValue, 0, 999999999, -999999999, 999999999, Trim(sec_sDepo.EditValue), Trim(sec_sSaticiRumuzu.EditValue), "", sSatir)

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Cursor.Hide()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
    End Sub
    ''' <summary>
    ''' Fills the depot and salesperson pickers, each showing and returning its code. Only active
    ''' salespeople (bAktif = 1) are offered, described by first name and surname. READ UNCOMMITTED
    ''' lets these reads go ahead without waiting on other transactions' locks, so they can see
    ''' uncommitted rows.
    ''' </summary>
    Private Sub dataload_Depo()
        ds_depo = KeyCode.sorgu(KeyCode.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & "SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"), "TABLE1")
        ds_Satici = KeyCode.sorgu(KeyCode.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & "SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama FROM         tbSatici Where bAktif =1 ORDER BY sSaticiRumuzu"), "TABLE1")
        sec_sDepo.Properties.DataSource = ds_depo.Tables(0)
        sec_sDepo.Properties.DisplayMember = "sDepo"
        sec_sDepo.Properties.ValueMember = "sDepo"

        sec_sSaticiRumuzu.Properties.DataSource = ds_Satici.Tables(0)
        sec_sSaticiRumuzu.Properties.DisplayMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.Properties.ValueMember = "sSaticiRumuzu"
    End Sub
    ''' <summary>
    ''' Builds one WHERE clause, kriter, from the filters and runs one of two SELECTs over
    ''' tbStokFisiMaster: deliveries (PF) join customers, and all other types join firms. Values are
    ''' concatenated into the SQL text, and single quotes are doubled in the search text, depot and
    ''' salesperson. The result replaces dataset1 and is bound to the grid, ordered by date and then
    ''' number.
    ''' </summary>
    Private Sub dataload(ByVal ara As String, ByVal konum As String, ByVal ara_kriter As String, ByVal sFisTipi As String, ByVal nGirisCikis As String, ByVal dteFisTarihi1 As Date, ByVal dteFisTarihi2 As Date, ByVal lFisNo1 As Long, ByVal lFisNo2 As Long, ByVal lNetTutar1 As Decimal, ByVal lNetTutar2 As Decimal, ByVal sDepo As String, ByVal sSaticiRumuzu As String, ByVal sHareketTipi As String, Optional ByVal sSatir As Integer = 0)
        Dim sorgu As String = ""
        Dim kriter As String = "WHERE (tbStokFisiMaster.sFisTipi = '" & sFisTipi & "')"
        ' Dates are joined in as text, and the query's SET DATEFORMAT DMY makes the server read
        ' them day first.
        kriter = kriter & " AND tbStokFisiMaster.dteFisTarihi between '" & dteFisTarihi1 & "' and '" & dteFisTarihi2 & "' "
        ' Number and amount bounds are quoted as well, so the server converts them for the
        ' comparison.
        kriter = kriter & " and tbStokFisiMaster.lFisNo between '" & lFisNo1 & "' and '" & lFisNo2 & "'"
        kriter = kriter & " and tbStokFisiMaster.lNetTutar between '" & lNetTutar1 & "' and '" & lNetTutar2 & "'"
        ' An empty movement type, which ara always passes, adds no condition.
        If Trim(sHareketTipi) <> "" Then kriter &= " And tbStokFisiMaster.sHareketTipi = '" & sHareketTipi & "' "
        ' nGirisCikis arrives as text and is compared numerically. A value of 0 or less skips the
        ' direction filter, but ara never sends one.
        If nGirisCikis > 0 Then kriter &= " and tbStokFisiMaster.nGirisCikis =" & nGirisCikis & " "

        Dim sDepoStr As String = ""
        ' Deliveries search the customer code or name, and other types search the firm code or
        ' name. konum picks the column and ara_kriter the operator: "Ah" with "Adı" and "Başlar"
        ' adds AND (tbFirma.sAciklama LIKE 'Ah%' ).
        If Trim(sFisTipi) = "PF" Then
            If Trim(ara.ToString) <> "" Then
                If konum = "Kodu" Then
                    kriter &= " AND   (tbMusteri.lKodu " & sorgu_kriter_string(ara, ara_kriter) & " )"
                ElseIf konum = "Adı" Then
                    kriter &= " AND  (tbMusteri.sAdi " & sorgu_kriter_string(ara, ara_kriter) & " )"
                End If
            End If
        Else
            If Trim(ara.ToString) <> "" Then
                If konum = "Kodu" Then
                    kriter &= " AND   (tbFirma.sKodu " & sorgu_kriter_string(ara, ara_kriter) & " )"
                ElseIf konum = "Adı" Then
                    kriter &= " AND  (tbFirma.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
                End If
            End If
        End If
        ' Doubling single quotes keeps a code that contains an apostrophe inside its SQL literal.
        sSaticiRumuzu = Replace(sSaticiRumuzu, "'", "''")
        sDepo = Replace(sDepo, "'", "''")
        ' The salesperson is kept on detail lines, so a document matches when any of its lines has
        ' that salesperson. The subquery repeats the type, direction and number range, and its
        ' date range applies to the lines' dteFisTarihi, as the warehouse's does (the moment of
        ' recording, dteKayitTarihi, missed documents recorded after their own date).
        If Trim(sSaticiRumuzu) <> "" Then kriter &= " And tbStokFisiMaster.nStokFisiID IN  (SELECT DISTINCT nStokFisiID FROM         tbStokFisiDetayi WHERE     (sSaticiRumuzu IN ('" & sSaticiRumuzu & "')) and (dteFisTarihi between '" & dteFisTarihi1 & "' and '" & dteFisTarihi2 & "') and (sFisTipi ='" & sFisTipi & "') and (nGirisCikis =" & nGirisCikis & ") and (lFisNo between '" & lFisNo1 & "' and '" & lFisNo2 & "') )"
        ' As with the salesperson, the depot is matched on detail lines, so a document qualifies
        ' when any of its lines uses that depot, whatever its master sDepo is. Only one depot can
        ' be given, because it fills a single IN literal.
        If Trim(sDepo) <> "" Then
            kriter &= " And tbStokFisiMaster.nStokFisiID IN  (SELECT DISTINCT nStokFisiID FROM         tbStokFisiDetayi WHERE     (sDepo IN ('" & sDepo & "')) and (dteFisTarihi between '" & dteFisTarihi1 & "' and '" & dteFisTarihi2 & "') and (sFisTipi ='" & sFisTipi & "') and (nGirisCikis =" & nGirisCikis & ") and (lFisNo between '" & lFisNo1 & "' and '" & lFisNo2 & "') " & sDepoStr & " )"
        End If

        ' Deliveries find their customer by document number, since tbMusteri.lKodu must equal
        ' lFisNo. The LEFT JOIN keeps documents with no such customer, leaving their customer
        ' columns empty. This branch returns nMusteriID but not nHesapID or lOTV2, fixes ISKONTO
        ' and EkOran at 0, and names the footer discount total lDipIskontoTutari3. Code that reads
        ' grid columns must match the branch that loaded them. In both branches FATURATUTARI is
        ' gross less line discount only, e.g. 1000 − 50 = 950, before footer discounts.
        If Trim(sFisTipi) = "PF" Then
            sorgu = KeyCode.sorgu_query("SET DATEFORMAT DMY " & "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & "SELECT tbStokFisiMaster.dteFisTarihi, tbStokFisiMaster.lFisNo, tbStokFisiMaster.nGirisCikis, tbStokFisiMaster.lToplamMiktar, " & "tbStokFisiMaster.lNetTutar, tbStokFisiMaster.sDepo, (SELECT sAciklama FROM tbDepo WHERE sDepo = tbStokFisiMaster.sDepo) AS Depo, tbStokFisiMaster.lTransferFisiID,tbStokFisiMaster.sTransferDepo, (SELECT sAciklama FROM tbDepo WHERE sDepo = tbStokFisiMaster.sTransferDepo) AS tDepo, " & "tbStokFisiMaster.bFaturayaDonustumu AS sFaturalasti, tbStokFisiMaster.bPesinmi,tbStokFisiMaster.bMuhasebeyeIslendimi AS Muhasebelesti, tbStokFisiMaster.sHareketTipi, " & "RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama1, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama2, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama3, '')) " & "+ ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama4, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama5, '')) AS sNot, " & "tbStokFisiMaster.bFisTamamlandimi AS Tamamlandi, tbStokFisiMaster.lTevkifatKdvMatrahi, tbStokFisiMaster.lTevkifatKdv, tbStokFisiMaster.lNetTutar AS lNetTutar, CONVERT (char(1), tbStokFisiMaster.bHizmetFaturasimi) AS Hizmet, tbStokFisiMaster.nFirmaID, tbStokFisiMaster.sFisTipi, tbStokFisiMaster.nStokFisiID, tbStokFisiMaster.lKdv1 + tbStokFisiMaster.lKdv2 + tbStokFisiMaster.lKdv3 + tbStokFisiMaster.lKdv4 + tbStokFisiMaster.lKdv5 AS KdvTutari, tbStokFisiMaster.lKdvMatrahi1 + tbStokFisiMaster.lKdvMatrahi2 + tbStokFisiMaster.lKdvMatrahi3 + tbStokFisiMaster.lKdvMatrahi4 + tbStokFisiMaster.lKdvMatrahi5 AS KdvMatrahi, tbStokFisiMaster.lEkmaliyet1 + tbStokFisiMaster.lEkmaliyet2 + tbStokFisiMaster.lEkmaliyet3 AS EkMaliyet, tbStokFisiMaster.lMalIskontoTutari, tbStokFisiMaster.lMalIskontoTutari+tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3 as lIskontoTutari,tbStokFisiMaster.lMalBedeli, CAST(0 AS MONEY) AS ISKONTO, tbStokFisiMaster.lMalBedeli - tbStokFisiMaster.lMalIskontoTutari AS FATURATUTARI, CAST(0 AS MONEY) AS EkOran, tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3 AS lDipIskontoTutari3, tbStokFisiMaster.lOTVMatrahi2," & "tbMusteri.nMusteriID, tbMusteri.lKodu AS sKodu, tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi AS sAciklama,'' as sFiyatTipi," & "tbStokFisiMaster.sKullaniciAdi,tbStokFisiMaster.dteKayitTarihi,tbStokFisiMaster.bKilitli " & "FROM tbStokFisiMaster INNER JOIN " & "tbHareketTipi ON tbStokFisiMaster.sHareketTipi = tbHareketTipi.sHareketTipi INNER JOIN " & "tbStokFisiAciklamasi ON tbStokFisiMaster.nStokFisiID = tbStokFisiAciklamasi.nStokFisiID LEFT OUTER JOIN " & "tbMusteri ON tbStokFisiMaster.lFisNo = tbMusteri.lKodu " & kriter & " ORDER BY tbStokFisiMaster.dteFisTarihi, tbStokFisiMaster.lFisNo")
        Else
            ' ISKONTO is total discount over gross, and 0 when either is 0. Gross 1000 with 50
            ' line discount and 50 footer discount gives 0.10, shown as %10. EkOran is extra cost
            ' over gross less all discounts, and 0 when that is 0, so an extra cost of 45 on that
            ' document gives 45 / 900 = 0.05, shown as 5 % by the "P" format. The INNER JOINs on
            ' tbHareketTipi and tbStokFisiAciklamasi list only documents that have both rows.
            sorgu = KeyCode.sorgu_query("SET DATEFORMAT DMY " & "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & "SELECT tbStokFisiMaster.dteFisTarihi, tbStokFisiMaster.lFisNo, tbStokFisiMaster.nGirisCikis, tbStokFisiMaster.lToplamMiktar, " & "tbStokFisiMaster.lNetTutar, tbStokFisiMaster.sDepo, (SELECT sAciklama FROM tbDepo WHERE sDepo = tbStokFisiMaster.sDepo) AS Depo, tbStokFisiMaster.lTransferFisiID," & "tbFirma.sKodu, tbFirma.sAciklama, tbFirma.sFiyatTipi, ISNULL(tbFirma.nHesapID, 0) AS nHesapID,tbStokFisiMaster.sTransferDepo, (SELECT sAciklama FROM tbDepo WHERE sDepo = tbStokFisiMaster.sTransferDepo) AS tDepo, " & "tbStokFisiMaster.bFaturayaDonustumu AS sFaturalasti,tbStokFisiMaster.bPesinmi, tbStokFisiMaster.bMuhasebeyeIslendimi AS Muhasebelesti, tbStokFisiMaster.sHareketTipi, " & "RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama1, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama2, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama3, '')) " & "+ ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama4, '')) + ' ' + RTRIM(ISNULL(tbStokFisiAciklamasi.sAciklama5, '')) AS sNot, " & " tbStokFisiMaster.bFisTamamlandimi AS Tamamlandi, " & "tbStokFisiMaster.lTevkifatKdvMatrahi, tbStokFisiMaster.lTevkifatKdv, tbStokFisiMaster.lNetTutar AS lNetTutar, CONVERT (char(1), tbStokFisiMaster.bHizmetFaturasimi) AS Hizmet, tbStokFisiMaster.nFirmaID, tbStokFisiMaster.sFisTipi, tbStokFisiMaster.nStokFisiID, tbStokFisiMaster.lKdv1+" & " tbStokFisiMaster.lKdv2+ tbStokFisiMaster.lKdv3+ tbStokFisiMaster.lKdv4+ tbStokFisiMaster.lKdv5 as KdvTutari,tbStokFisiMaster.lKdvMatrahi1+tbStokFisiMaster.lKdvMatrahi2+" & "tbStokFisiMaster.lKdvMatrahi3+tbStokFisiMaster.lKdvMatrahi4+tbStokFisiMaster.lKdvMatrahi5 as KdvMatrahi,tbStokFisiMaster.lEkmaliyet1+tbStokFisiMaster.lEkmaliyet2+tbStokFisiMaster.lEkmaliyet3 as EkMaliyet, tbStokFisiMaster.lMalIskontoTutari," & "tbStokFisiMaster.lMalIskontoTutari+tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3 as lIskontoTutari,tbStokFisiMaster.lMalBedeli,tbStokFisiMaster.lOTVMatrahi2," & "ISKONTO = CASE WHEN (tbStokFisiMaster.lMalIskontoTutari + tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3) = 0 OR tbStokFisiMaster.lMalBedeli = 0 " & "THEN 0 ELSE (tbStokFisiMaster.lMalIskontoTutari + tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3) / tbStokFisiMaster.lMalBedeli " & "END, " & "EkOran = CASE WHEN tbStokFisiMaster.lEkmaliyet1 + tbStokFisiMaster.lEkmaliyet2 + tbStokFisiMaster.lEkmaliyet3 = 0 OR tbStokFisiMaster.lMalBedeli = 0 OR tbStokFisiMaster.lMalBedeli - tbStokFisiMaster.lMalIskontoTutari - tbStokFisiMaster.lDipIskontoTutari1 - tbStokFisiMaster.lDipIskontoTutari2 - tbStokFisiMaster.lDipIskontoTutari3 = 0 " & "THEN 0 ELSE (tbStokFisiMaster.lEkmaliyet1 + tbStokFisiMaster.lEkmaliyet2 + tbStokFisiMaster.lEkmaliyet3) / (tbStokFisiMaster.lMalBedeli - tbStokFisiMaster.lMalIskontoTutari - tbStokFisiMaster.lDipIskontoTutari1 - tbStokFisiMaster.lDipIskontoTutari2 - tbStokFisiMaster.lDipIskontoTutari3) END," & "tbStokFisiMaster.lMalBedeli - tbStokFisiMaster.lMalIskontoTutari AS FATURATUTARI," & "tbStokFisiMaster.lDipIskontoTutari1 + tbStokFisiMaster.lDipIskontoTutari2 + tbStokFisiMaster.lDipIskontoTutari3 AS lDipIskontoTutari,tbStokFisiMaster.lOTV2,tbStokFisiMaster.sKullaniciAdi,tbStokFisiMaster.dteKayitTarihi,tbStokFisiMaster.bKilitli  " & " FROM tbFirma INNER JOIN " & "tbStokFisiMaster ON tbFirma.nFirmaID = tbStokFisiMaster.nFirmaID INNER JOIN " & "tbHareketTipi ON tbStokFisiMaster.sHareketTipi = tbHareketTipi.sHareketTipi INNER JOIN " & "tbStokFisiAciklamasi ON tbStokFisiMaster.nStokFisiID = tbStokFisiAciklamasi.nStokFisiID " & kriter & " ORDER BY tbStokFisiMaster.dteFisTarihi, tbStokFisiMaster.lFisNo")
        End If

        ' The new table replaces the earlier binding. Clearing DataMember makes the grid show that
        ' table directly, and Select moves focus to the grid.
        dataset1 = KeyCode.sorgu(sorgu, "TABLE1")
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl1.DataMember = Nothing
        GridControl1.Select()

    End Sub
    ''' <summary>
    ''' Turns a criterion name into the operator-and-value part of a condition, with the value's
    ''' quotes doubled; "Ah" with "İçerir" gives LIKE '%Ah%'. "Boş" and "Dolu" ignore the value, and
    ''' "Büyük" and "Küçük" compare against a quoted literal. Any name outside this list returns an
    ''' empty string, so callers must pass one of these names.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        Dim sonuc As String = ""
        deger = Replace(deger, "'", "''")
        If kriter = "Başlar" Then
            sonuc = " LIKE '" & deger & "%' "
        ElseIf kriter = "Biter" Then
            sonuc = " LIKE '%" & deger & "' "
        ElseIf kriter = "İçerir" Then
            sonuc = " LIKE '%" & deger & "%' "
        ElseIf kriter = "Boş" Then
            sonuc = " IS NULL "
        ElseIf kriter = "Dolu" Then
            sonuc = " <> '' "
        ElseIf kriter = "Farklı" Then
            sonuc = " <> '" & deger & "' "
        ElseIf kriter = "Büyük" Then
            sonuc = " >  '" & deger & "' "
        ElseIf kriter = "Küçük" Then
            sonuc = " < '" & deger & "' "
        ElseIf kriter = "Eşittir" Then
            sonuc = " = '" & deger & "' "
        End If


        Return sonuc
    End Function
    ''' <summary>
    ''' Creating a document starts with picking a firm: frm_Cari_Liste opens with islemstatus set,
    ''' and its focused row is read for nFirmaID, code and name only on OK. The new frm_Fatura gets
    ''' today's date and the given type and direction. After it closes the list reloads whether or
    ''' not anything was saved, and the focus position is not kept.
    ''' </summary>
    Private Sub Fis_ekle(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)
        Dim CurrentRow As DataRow
        Dim frm_musteri As New frm_Cari_Liste
        With frm_musteri
            .nFirmaNo = nFirmaNo
            .nDonemNo = nDonemNo
            .sConnection = sConnection
            .islemstatus = True
            .sKullanici = sKullanici
            If .ShowDialog() = DialogResult.OK Then
                CurrentRow = .GridView1.GetDataRow(.GridView1.FocusedRowHandle)
                Dim FisEkleForm As New frm_Fatura

                FisEkleForm.nFirmaNo = nFirmaNo
                FisEkleForm.nDonemNo = nDonemNo
                FisEkleForm.sConnection = sConnection
                FisEkleForm.sKullanici = sKullanici
                ' Unlike fis_duzelt, this passes no existing document ID.
                FisEkleForm.nStokFisiID = ""

                FisEkleForm.nFirmaID = CurrentRow.Item("nFirmaID")
                FisEkleForm.lbl_sAciklama.Text = Trim(CurrentRow.Item("sKodu")) & "\" & Trim(CurrentRow.Item("sAciklama"))
                FisEkleForm.txt_dteFisTarihi.Value = Date.Today
                FisEkleForm.sFisTipi = sFisTipi
                FisEkleForm.sFiyat1 = sFiyatTipi1
                FisEkleForm.sFiyat2 = sFiyatTipi2
                FisEkleForm.sFiyat3 = sFiyatTipi3
                FisEkleForm.sFiyat4 = sFiyatTipi4
                FisEkleForm.sFiyatA = sFiyatA
                FisEkleForm.sFiyatM = sFiyatM
                FisEkleForm.sAltFiyatTipi = sAltFiyatTipi

                ' Only the service codes, written with their trailing space as "HS " and "HA ",
                ' set the service-invoice flag. ara itself never produces these codes.
                If (sFisTipi = "HS " Or sFisTipi = "HA ") Then
                    FisEkleForm.bHizmetFaturasimi = True
                End If

                FisEkleForm.nGirisCikis = nGirisCikis
                FisEkleForm.dteFisTarihi = Date.Today
                FisEkleForm.ShowDialog()
                FisEkleForm.Close()
                FisEkleForm.Dispose()
                FisEkleForm = Nothing
                ara()
            End If
        End With

    End Sub
    ''' <summary>
    ''' Opens the focused document in frm_Fatura, identified by the row's number, date, type, firm,
    ''' direction and nStokFisiID, then reloads and returns focus to the same position. The position
    ''' is a row handle, so after reload it points at the same document only if the rows before it
    ''' are unchanged. Editing the fifth row (handle 4) refocuses handle 4.
    ''' </summary>
    Private Sub fis_duzelt()
        ' dataset1 must already be loaded, and an empty list does nothing.
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim EditForm As New frm_Fatura

            EditForm.nFirmaNo = nFirmaNo
            EditForm.nDonemNo = nDonemNo
            EditForm.sConnection = sConnection
            EditForm.lFisNo = CurrentRow.Item("lFisNo")
            EditForm.dteFisTarihi = CurrentRow.Item("dteFisTarihi")
            EditForm.sFisTipi = CurrentRow.Item("sFisTipi")
            EditForm.nFirmaID = CurrentRow.Item("nFirmaID")
            EditForm.nGirisCikis = CurrentRow.Item("nGirisCikis")
            EditForm.nStokFisiID = CurrentRow.Item("nStokFisiID")
            EditForm.sKullanici = sKullanici
            EditForm.sFiyat1 = sFiyatTipi1
            EditForm.sFiyat2 = sFiyatTipi2
            EditForm.sFiyat3 = sFiyatTipi3
            EditForm.sFiyat4 = sFiyatTipi4
            EditForm.sFiyatA = sFiyatA
            EditForm.sFiyatM = sFiyatM
            EditForm.sAltFiyatTipi = sAltFiyatTipi

            Dim sRowIndex As Integer = GridView1.FocusedRowHandle
            EditForm.ShowDialog()
            EditForm.Close()
            EditForm = Nothing
            CurrentRow = Nothing
            ara(sRowIndex)

            ' Setting the handle can fail when the reloaded list is shorter, and that exception is
            ' ignored.
            Try
                GridView1.FocusedRowHandle = sRowIndex
            Catch ex As Exception

            End Try


            sRowIndex = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Shows the movements of the focused row's firm, looked up by its code. For deliveries, btn_H
    ''' and cell 14 go to musteri_hareketleri instead.
    ''' </summary>
    Private Sub Cari_hareketleri()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Cari_Hareketleri

            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.sKodu = CurrentRow.Item("sKodu")
            CariForm.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            CariForm.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing

            GridControl1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shows the focused firm's balance, looked up by code, following the same pattern as
    ''' Cari_hareketleri.
    ''' </summary>
    Private Sub Cari_bakiye()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Cari_Bakiye

            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.sKodu = CurrentRow.Item("sKodu")
            CariForm.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            CariForm.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing

            GridControl1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Contact details are looked up by nFirmaID rather than by code.
    ''' </summary>
    Private Sub Cari_Iletisim()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Cari_Iletisim

            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.nFirmaID = CurrentRow.Item("nFirmaID")
            CariForm.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            CariForm.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing

            GridControl1.Focus()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ara()
    End Sub

    ''' <summary>
    ''' Stopping and disposing the timer keeps Timer1_Tick from updating captions while the form
    ''' closes.
    ''' </summary>
    Private Sub frm_Fatura_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    ''' <summary>
    ''' The combo is set from the caller's type and direction before ara runs, because ara reads
    ''' them back from the combo text. A pair with no match, e.g. "FA " with 3, leaves the combo as
    ''' it was, and ara then keeps the caller's values if that text matches no branch. Both dates
    ''' default to today, so the first list shows today's documents.
    ''' </summary>
    Private Sub frm_Fatura_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.EditValue = Date.Today
        txt_dteFisTarihi2.EditValue = Date.Today
        If (sFisTipi = "FA " And nGirisCikis = 1) Then
            sec_FisTipi.Text = "AlışFaturası"
        ElseIf (sFisTipi = "FA " And nGirisCikis = 2) Then
            sec_FisTipi.Text = "Alıştanİade"
        ElseIf (sFisTipi = "FS " And nGirisCikis = 3) Then
            sec_FisTipi.Text = "SatışFaturası"
        ElseIf (sFisTipi = "FS " And nGirisCikis = 4) Then
            sec_FisTipi.Text = "Satıştanİade"
        ElseIf (sFisTipi = "IA " And nGirisCikis = 1) Then
            sec_FisTipi.Text = "Alışİrsaliyesi"
        ElseIf (sFisTipi = "IS " And nGirisCikis = 3) Then
            sec_FisTipi.Text = "Satışİrsaliyesi"
        ElseIf (sFisTipi = "DG " And nGirisCikis = 1) Then
            sec_FisTipi.Text = "DahiliGiriş"
        ElseIf (sFisTipi = "DC " And nGirisCikis = 3) Then
            sec_FisTipi.Text = "DahiliÇıkış"
        ElseIf (sFisTipi = "PF " And nGirisCikis = 3) Then
            sec_FisTipi.Text = "Teslimatlar"
        End If

        ' The pickers get their data sources before values are assigned. The depot starts at
        ' KeyCode.sMagaza, so the first list is limited to that depot until the picker is cleared.
        dataload_Depo()
        sec_sDepo.EditValue = KeyCode.sMagaza
        sec_sSaticiRumuzu.EditValue = ""
        ara()
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        fis_duzelt()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fis_ekle(sFisTipi, nGirisCikis)
    End Sub
    ''' <summary>
    ''' Handles btn_I: deliveries show the customer balance, and other types show the firm's contact
    ''' details.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri_bakiye()
        Else
            Cari_Iletisim()
        End If

    End Sub
    ''' <summary>
    ''' Reads nMusteriID, which only delivery results carry. The form's sKodu receives that ID while
    ''' its label shows the customer code.
    ''' </summary>
    Private Sub musteri_bakiye()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Musteri_Bakiye

            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.sKodu = CurrentRow.Item("nMusteriID")
            CariForm.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            CariForm.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing

            GridControl1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Handles btn_B: deliveries open frm_satis_bekleyen_onaysiz, and other types show the firm
    ''' balance.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            analiz_bekleyen()
        Else
            Cari_bakiye()
        End If
    End Sub
    ''' <summary>
    ''' The row's customer code fills lKodu. The fixed day-first range 01/01/1900–31/12/2048 covers
    ''' every date up to its end, so this list chooses no period.
    ''' </summary>
    Private Sub analiz_bekleyen()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim sbform As New frm_satis_bekleyen_onaysiz
            sbform.nFirmaNo = nFirmaNo
            sbform.nDonemNo = nDonemNo
            sbform.sConnection = sConnection
            sbform.lKodu = CurrentRow.Item("sKodu")
            sbform.tarih1 = "01/01/1900"
            sbform.tarih2 = "31/12/2048"
            sbform.sKullanici = sKullanici
            sbform.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            sbform.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")
            sbform.ShowDialog()
            CurrentRow = Nothing
            sbform = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Handles btn_H: deliveries show customer movements, and other types show firm movements.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri_hareketleri()
        Else
            Cari_hareketleri()
        End If
    End Sub
    ''' <summary>
    ''' Reads nMusteriID, a column present only in delivery results, so it is reached only through
    ''' the Teslimatlar branches.
    ''' </summary>
    Private Sub musteri_hareketleri()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Musteri_Hareketleri
            frm.nFirmaNo = nFirmaNo
            frm.nDonemNo = nDonemNo
            frm.sConnection = sConnection
            frm.lKodu = CurrentRow.Item("sKodu")
            frm.nMusteriID = CurrentRow.Item("nMusteriID")
            frm.Musteri = CurrentRow.Item("sAciklama")
            frm.lbl_sKodu.Text = CurrentRow.Item("sKodu")
            frm.lbl_sAciklama.Text = CurrentRow.Item("sAciklama")

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            GridControl1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each tick refreshes the clock and sets the title from the trimmed type code. btn_Y, which
    ''' creates documents, is disabled for deliveries only. Because this runs on the timer, a type
    ''' change reaches the title and button only at the next tick, and a code outside the list
    ''' leaves both unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem2.Caption = Now.ToLongTimeString()
        If (Trim(sFisTipi) = "FA") Then
            m_appTitle.Caption = "Alış Faturaları"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "FS") Then
            m_appTitle.Caption = "Satış Faturaları"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "IA") Then
            m_appTitle.Caption = "Alış İrsaliyeleri"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "IS") Then
            m_appTitle.Caption = "Satış İrsaliyeleri"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "DG") Then
            m_appTitle.Caption = "Dahili Giriş"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "DC") Then
            m_appTitle.Caption = "Dahili Çıkışlar"
            btn_Y.Enabled = True
        ElseIf (Trim(sFisTipi) = "PF") Then
            m_appTitle.Caption = "Teslimatlar"
            btn_Y.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Forwards the on-screen keyboard's key text to the focused control through SendKeys.
    ''' </summary>
    Private Sub Keyboard1_keypress(ByVal sender As Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)
        SendKeys.Send(e.KeyboardKeyPressed)
    End Sub
    Private Sub lbl_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub
    Private Sub txt_sAra_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_sAra_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub
    ''' <summary>
    ''' Deliveries open the customer list and other types the firm list, each prefilled with the
    ''' row's code.
    ''' </summary>
    Private Sub btn_M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri()
        Else
            cari()
        End If

    End Sub
    ''' <summary>
    ''' Prefills the customer list's search box with the code and sets its position to "Kodu". The
    ''' firm list opened by cari gets only the code.
    ''' </summary>
    Private Sub musteri()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Musteri_Liste

            CariForm.txt_sAra.Text = CurrentRow.Item("sKodu")
            CariForm.sec_konum.Text = "Kodu"
            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing
        End If
    End Sub
    Private Sub cari()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim CariForm As New frm_Cari_Liste

            CariForm.txt_sAra.Text = CurrentRow.Item("sKodu")
            CariForm.nFirmaNo = nFirmaNo
            CariForm.nDonemNo = nDonemNo
            CariForm.sConnection = sConnection
            CariForm.ShowDialog()
            CariForm.Close()
            CariForm.Dispose()
            CariForm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Opens the focused firm's card for editing (yeni = False) with its code, nFirmaID and
    ''' nHesapID. nHesapID exists only in non-delivery results, where ISNULL turns a missing account
    ''' into 0. After reloading it focuses the grid but, unlike fis_duzelt, doesn't reassign
    ''' FocusedRowHandle.
    ''' </summary>
    Private Sub Cari_Duzelt()
        If dataset1.Tables(0).Rows.Count > 0 Then

            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            Dim sRowIndex As Integer = GridView1.FocusedRowHandle
            Dim EditForm As New frm_Cari_Kart
            EditForm.nFirmaNo = nFirmaNo
            EditForm.nDonemNo = nDonemNo
            EditForm.sConnection = sConnection
            EditForm.sKodu = CurrentRow.Item("sKodu")
            EditForm.nFirmaID = CurrentRow.Item("nFirmaID")
            EditForm.nHesapID = CurrentRow.Item("nHesapID")
            EditForm.yeni = False
            EditForm.ShowDialog()
            EditForm.Close()
            EditForm.Dispose()
            EditForm = Nothing

            ara(sRowIndex)

            GridControl1.Focus()
        End If
    End Sub
    Private Sub ımageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ara()
    End Sub
    Private Sub txt_sAra_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_sAra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        InputKeyboard.HideKeyboard()
    End Sub
    ''' <summary>
    ''' Maps button cells to actions. Cell 9 edits the document, and cells 12–14 run the same
    ''' branches as btn_I, btn_B and btn_H. Cell 15 opens the customer list for deliveries and the
    ''' firm card otherwise, and other cells do nothing.
    ''' </summary>
    Private Sub dg_ButtonClick(ByVal sender As System.Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs)
        Select Case e.CellIndex
            Case 9
                fis_duzelt()
            Case 12
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri_bakiye()
                Else
                    Cari_Iletisim()
                End If
            Case 13
                If sec_FisTipi.Text = "Teslimatlar" Then
                    analiz_bekleyen()
                Else
                    Cari_bakiye()
                End If
            Case 14
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri_hareketleri()
                Else
                    Cari_hareketleri()
                End If
            Case 15
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri()
                Else
                    Cari_Duzelt()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Reruns the search with the current combo, dates, depot and salesperson.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ara()
    End Sub
    ''' <summary>
    ''' btn_Y creates a document of the type and direction that ara last set from the combo.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Y.ItemClick
        Fis_ekle(sFisTipi, nGirisCikis)
    End Sub
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_D.ItemClick
        fis_duzelt()
    End Sub
    ''' <summary>
    ''' These toolbar buttons reuse the Button handlers, so they share the same delivery/firm
    ''' branching.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_I.ItemClick
        Button7_Click(sender, e)
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_B.ItemClick
        Button5_Click(sender, e)
    End Sub
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_H.ItemClick
        Button6_Click(sender, e)
    End Sub
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Me.Close()
    End Sub
    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Me.Close()
    End Sub
    ''' <summary>
    ''' The search box shows the on-screen keyboard while it has focus and hides it once its content
    ''' is validated. These two handlers are the ones wired by Handles clauses.
    ''' </summary>
    Private Sub txt_sAra_GotFocus2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_sAra_Validating1(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAra.Validating
        InputKeyboard.HideKeyboard()
    End Sub
End Class
