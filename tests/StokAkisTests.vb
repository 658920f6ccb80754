''' <summary>
''' The stock-flow screens behind the licence check: incoming and remaining stocks, stock per
''' depot, stock movements and labels, each opened from its button or bar item.
''' </summary>
<TestFixture>
Public Class StokAkisTests

    ''' <summary>
    ''' NUnit runs this before every test in the fixture, so each test starts from whatever
    ''' TestDatabase.GirisKulturu sets up, while the rows that Veriler inserts are kept across
    ''' tests.
    ''' </summary>
    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>
    ''' This flag is shared by every test in the class, so Veriler's inserts run once per test run
    ''' and later tests reuse the same rows. It is set before the inserts run.
    ''' </summary>
    Private Shared hazir As Boolean = False

    ''' <summary>
    ''' G turns a day offset from today into a quoted SQL date literal: G(0) gives today as eight
    ''' digits, and G(-5) gives five days back. The string is built with the invariant culture, so
    ''' the digits do not depend on the thread's culture.
    ''' </summary>
    Private Shared Function G(ByVal gun As Integer) As String
        Return "'" & Today.AddDays(gun).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>
    ''' Two stocks (AKS-001, AKS-002; AKS-003 is bought and sold out), depots AKS1, AKS2 and AKS3', a supplier coded 3…, purchases five
    ''' days ago and today, sales and a pending order.
    ''' </summary>
    Private Shared Sub Veriler()
        ' Only the first caller seeds the data. The tests' expected figures assume these rows are
        ' present exactly once.
        If hazir Then Return
        hazir = True
        ' The order of these statements matters. Stocks and the firm go in before the prices,
        ' masters and detail lines that look them up by code. The masters go in before Alis joins
        ' them on lFisNo. AKS-003 goes in before the barcode insert, so LIKE 'AKS-%' gives all
        ' three stocks a barcode. The master totals match the first two detail lines of each slip:
        ' 10×10+5×20=200 for 15 units, and 8×12+4×18=168 for 12 units.
        TestDatabase.Run(TestDatabase.Name,
            "IF NOT EXISTS (SELECT * FROM tbFisTipi WHERE sFisTipi = 'FA') INSERT INTO tbFisTipi (sFisTipi) VALUES ('FA')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('AKS1', 'Akış Depo 1')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('AKS2', 'Akış Depo 2')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('AKS3''', 'Akış Depo 3')",
            "INSERT INTO tbRenk (sRenk, sRenkAdi) VALUES ('AKR', 'Akış Mavi')",
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('AKS-001', 'Akış Gömlek', 'AKR', 'M')",
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('AKS-002', 'Akış Pantolon', 'AKR', 'L')",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK1', 25 FROM tbStok WHERE sKodu = 'AKS-001'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK2', 22.5 FROM tbStok WHERE sKodu = 'AKS-001'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK1', 40 FROM tbStok WHERE sKodu = 'AKS-002'",
            "INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('3AKS01', 'Akış Tedarik')",
            "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, dteFisTarihi, lFisNo, lToplamMiktar, lMalBedeli, lMalIskontoTutari, lDipIskontoTutari3, lEkmaliyet1, lNetTutar) VALUES ('FA', 1, " & G(-5) & ", 19191901, 15, 200, 0, 0, 0, 200)",
            "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, dteFisTarihi, lFisNo, lToplamMiktar, lMalBedeli, lMalIskontoTutari, lDipIskontoTutari3, lEkmaliyet1, lNetTutar) VALUES ('FA', 1, " & G(0) & ", 19191902, 12, 168, 0, 0, 0, 168)",
            Alis(-5, 19191901, "AKS-001", "AKS1", 10, 10),
            Alis(-5, 19191901, "AKS-002", "AKS2", 5, 20),
            Alis(0, 19191902, "AKS-001", "AKS1", 8, 12),
            Alis(0, 19191902, "AKS-002", "AKS2", 4, 18),
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('AKS-003', 'Akış Biten', 'AKR', 'S')",
            "INSERT INTO tbStokBarkodu (nStokID, sBarkod, nKisim) SELECT nStokID, '869' + sKodu, 0 FROM tbStok WHERE sKodu LIKE 'AKS-%'",
            Alis(-5, 19191901, "AKS-003", "AKS1", 2, 30),
            Satis(-1, "AKS-003", "AKS1", 2),
            Satis(-1, "AKS-001", "AKS1", 3),
            Satis(0, "AKS-001", "AKS2", 2),
            Satis(0, "AKS-002", "AKS2", 1),
            "INSERT INTO tbStokIade (nFirmaID, nStokID, sDepo, lMiktar, sAciklama, bIadeEdildi, dteIadeEdilecek, dteIadeEdilen, dteKayitTarihi) SELECT f.nFirmaID, s.nStokID, 'AKS2', 1, 'Akış kusurlu', 0, " & G(15) & ", '19000101', " & G(0) & " FROM tbFirma f, tbStok s WHERE f.sKodu = '3AKS01' AND s.sKodu = 'AKS-002'",
            "INSERT INTO tbAlisVeris (sFisTipi, dteFaturaTarihi, lFaturaNo) VALUES ('SP', " & G(0) & ", 19191903)",
            "INSERT INTO tbAlisverisSiparis (nAlisverisID, nStokID, nGirisCikis, lGCMiktar, bEkAlan1, sMagazaKodu, dteTeslimEdilecek, dteOnayTarihi) " &
            "SELECT a.nAlisVerisID, s.nStokID, 3, 2, 0, 'AKS1', " & G(2) & ", '19000101' FROM tbAlisVeris a, tbStok s WHERE a.lFaturaNo = 19191903 AND s.sKodu = 'AKS-001'")
    End Sub

    ''' <summary>
    ''' Alis builds an INSERT…SELECT for one purchase line: slip type FA, direction 1, with the
    ''' quantity as incoming and the price as both purchase and gross price. The line hangs on the
    ''' master with the same slip number and on firm 3AKS01. If the stock code or slip number
    ''' matches no row, the SELECT yields nothing and no line is inserted. Str writes decimals with
    ''' a period whatever the culture.
    ''' </summary>
    Private Shared Function Alis(ByVal gun As Integer, ByVal fisNo As Integer, ByVal kod As String, ByVal depo As String, ByVal miktar As Decimal, ByVal fiyat As Decimal) As String
        Return "INSERT INTO tbStokFisiDetayi (nStokFisiID, nStokID, nFirmaID, sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, lGirisMiktar1, lGirisMiktar2, lCikisMiktar1, lCikisMiktar2, lGirisFiyat, lBrutFiyat, lIskontoTutari, nKdvOrani, sAciklama) " &
               "SELECT m.nStokFisiID, s.nStokID, f.nFirmaID, 'FA', 1, " & fisNo & ", " & G(gun) & ", '" & depo & "', " & Str(miktar) & ", 0, 0, 0, " & Str(fiyat) & ", " & Str(fiyat) & ", 0, 0, '' " &
               "FROM tbStokFisiMaster m, tbStok s, tbFirma f WHERE m.lFisNo = " & fisNo & " AND s.sKodu = '" & kod & "' AND f.sKodu = '3AKS01'"
    End Function

    ''' <summary>
    ''' Satis builds a sale line: slip type P, direction 3, a fixed slip number and firm 0, with the
    ''' quantity as outgoing. It has no master, so no nStokFisiID is set. Firm 0 is what the
    ''' movement screen's firm filter later matches.
    ''' </summary>
    Private Shared Function Satis(ByVal gun As Integer, ByVal kod As String, ByVal depo As String, ByVal miktar As Decimal) As String
        Return "INSERT INTO tbStokFisiDetayi (nStokID, nFirmaID, sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, lGirisMiktar1, lGirisMiktar2, lCikisMiktar1, lCikisMiktar2, lGirisFiyat, nKdvOrani, sAciklama) " &
               "SELECT s.nStokID, 0, 'P', 3, 91910, " & G(gun) & ", '" & depo & "', 0, 0, " & Str(miktar) & ", 0, 25, 0, '' FROM tbStok s WHERE s.sKodu = '" & kod & "'"
    End Function

    ''' <summary>
    ''' Satirlar flattens a grid table into one string, with rows joined by " | " and fields by
    ''' spaces. Decimals use "0.##" in the invariant culture, so 22.50 becomes "22.5" and 25.00
    ''' becomes "25". Other values go through Convert.ToString, so DBNull gives an empty field and
    ''' dates follow the current culture. An empty table gives "", and an unknown column name
    ''' throws.
    ''' </summary>
    Private Shared Function Satirlar(ByVal t As DataTable, ByVal ParamArray alanlar() As String) As String
        Return String.Join(" | ", t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", alanlar.Select(Function(a) If(TypeOf r(a) Is Decimal, CDec(r(a)).ToString("0.##", Globalization.CultureInfo.InvariantCulture), Convert.ToString(r(a)))))))
    End Function

    ''' <summary>The retail menu's button opens its screen, which gets the steps.</summary>
    Private Shared Sub Ekraninda(Of T As Form)(ByVal dugme As Func(Of frm_Perakende, Control), ByVal adimlar As Action(Of T), Optional ByVal hazirla As Action(Of frm_Perakende) = Nothing)
        ' The seed data must exist before the retail menu opens its screen, so it is inserted
        ' first.
        Veriler()
        PerakendeMenude(Sub(p)
                            ' hazirla runs before the button is clicked, so values set on the menu
                            ' form are already in place when the screen opens.
                            If hazirla IsNot Nothing Then hazirla(p)
                            ' The form handed to the step is cast to T. If the button opens a
                            ' different form, CType throws.
                            Cevapla(Sub() Tikla(dugme(p)), adim:=Sub(f) adimlar(CType(f, T)))
                        End Sub)
    End Sub

    ''' <summary>Gelen Stoklar sought for the AKS- codes in the depot, from the given day to today.</summary>
    Private Shared Function Gelenler(ByVal g As frm_Stok_Liste_Gelen, ByVal depo As String, Optional ByVal gun As Integer = 0) As String
        ' Only the start date is set. Passing 0 lists today's purchases, and a negative offset
        ' reaches back to earlier slips.
        g.txt_dteFisTarihi1.Value = Today.AddDays(gun)
        g.txt_sMusteri.Text = "AKS-"
        g.sec_sDepo.SelectedValue = depo
        Tikla(g.btn_ara)
        ' The grid's DataSource is read as a DataTable right after the search, so the returned
        ' string reflects the search just made.
        Return Satirlar(CType(g.dg.DataSource, DataTable), "sKodu", "lGirisMiktar1", "lMevcut", "lBekleyen", "lNetMevcut", "GERCEKFIYAT", "ONCEKIMALIYET", "Durum")
    End Function

    <Test>
    Public Sub GelenStoklarDepodakiAlislariOncekiAlisFiyatiylaKarsilastirir()
        ' The results are captured into locals and asserted after Ekraninda returns, outside the
        ' screen's callback.
        Dim bir As String = Nothing, iki As String = Nothing, etiket As String = Nothing, bos As String = Nothing, tirnakli As String = Nothing
        Ekraninda(Of frm_Stok_Liste_Gelen)(Function(p) p.btn_GelenStoklar,
                                            Sub(g)
                                                ' The first search leaves AKS-001 as the row that
                                                ' the labels read below describe.
                                                bir = Gelenler(g, "AKS1")
                                                etiket = g.lbl_sKodu.Text & "|" & g.lbl_sAciklama.Text & "|" & g.lbl_Mevcut.Text & "|" & g.lbl_Bekleyen.Text & "|" & g.lbl_Net.Text
                                                iki = Gelenler(g, "AKS2")
                                                ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                bos = Gelenler(g, "AKS2", 1)
                                                ' These clicks have no assertion of their own. The
                                                ' test only needs them not to throw on an empty
                                                ' grid.
                                                Tikla(g.dg)
                                                Tikla(g.btn_ara)
                                                ' A depot whose code holds an apostrophe is sought as it is; nothing came in there.
                                                tirnakli = Gelenler(g, "AKS3'")
                                            End Sub)
        ' Today AKS-001 came in 8 at 12. Stock is 18−3 in AKS1 plus −2 in AKS2, giving 13. The
        ' pending order is 2, so net is 11. The earlier purchase cost 10, and 12 > 10 gives
        ' "Pahalı".
        Assert.AreEqual("AKS-001 8 13 2 11 12 10 Pahalı", bir)
        ' The code label keeps its padding spaces, so the expected text holds them too.
        Assert.AreEqual("AKS-001         |Akış Gömlek|M: 13|B: 2|N: 11", etiket)
        ' AKS-002 came in 4 at 18, stock is 9−1=8 with nothing pending, and the earlier cost was
        ' 20. Since 18 < 20, the result is "Ucuz".
        Assert.AreEqual("AKS-002 4 8 0 8 18 20 Ucuz", iki)
        Assert.AreEqual("", bos)
        Assert.AreEqual("", tirnakli)
    End Sub

    <Test>
    Public Sub GelenStoklarBirAlisiKendiTarihindenOncekiAlislaKarsilastirir()
        Dim liste As String = Nothing
        ' Starting five days back lists both purchases of AKS-001 in AKS1. Contains is used, so
        ' any other rows in the list do not affect the test.
        Ekraninda(Of frm_Stok_Liste_Gelen)(Function(p) p.btn_GelenStoklar, Sub(g) liste = Gelenler(g, "AKS1", -5))
        ' The first purchase has none before it; today's compares with it, not with itself.
        StringAssert.Contains("AKS-001 10 13 2 11 10 0 Yeni", liste)
        ' Today's 8 at 12 is compared with the earlier 10 at 10, which gives the same row as the
        ' same-day search.
        StringAssert.Contains("AKS-001 8 13 2 11 12 10 Pahalı", liste)
    End Sub

    <Test>
    Public Sub GelenStoklarinMaddeleriDepoDagiliminiBekleyenleriVeReyonFisiniAcar()
        Dim acilista As String = Nothing, depolar As String = Nothing, toplam As String = Nothing, satislar As String = Nothing, bekleyen As frm_satis_bekleyen_onaysiz = Nothing, reyon As frm_tbReyon = Nothing
        Ekraninda(Of frm_Stok_Liste_Gelen)(Function(p) p.btn_GelenStoklar,
                                            Sub(g)
                                                ' E and B before any search: the screen opens on today's purchases in the first depot, AKS1.
                                                Cevapla(Sub() BarTikla(g, "E"), adim:=Sub(f) acilista = CType(f, frm_Stok_Envanter).sKodu)
                                                ' Both codes are appended into one string, so a
                                                ' single assertion checks that both bar items, used
                                                ' before any search, pick AKS-001.
                                                Cevapla(Sub() BarTikla(g, "B"), adim:=Sub(f) acilista &= " " & CType(f, frm_satis_bekleyen_onaysiz).StokKodu)
                                                ' The result is discarded. The search only sets the
                                                ' grid up for the bar items that follow.
                                                Gelenler(g, "AKS1")
                                                Cevapla(Sub() BarTikla(g, "E"), adim:=Sub(f)
                                                                                         Dim e As frm_Stok_Envanter = CType(f, frm_Stok_Envanter)
                                                                                         ' The depot table is read as soon as the inventory
                                                                                         ' form opens, before Analiz changes its columns.
                                                                                         depolar = e.lbl_sKodu.Text & " " & e.lbl_sAciklama.Text & ": " & Satirlar(CType(e.GridControl1.DataSource, DataTable), "sDepo", "GIREN", "CIKAN", "KALAN", "BEKLEYEN")
                                                                                         toplam = e.lbl_Mevcut.Text & "|" & e.lbl_Bekleyen.Text & "|" & e.lbl_Net.Text
                                                                                         ' "Analiz" adds the sales figures.
                                                                                         Tikla(e.sec_bSatisli)
                                                                                         ' After Analiz, the grid is read again from the same
                                                                                         ' DataSource property, since it now holds the sales
                                                                                         ' columns.
                                                                                         satislar = Satirlar(CType(e.GridControl1.DataSource, DataTable), "sDepo", "KALAN", "BEKLEYEN", "H", "HH", "SST")
                                                                                     End Sub)
                                                Cevapla(Sub() BarTikla(g, "B"), adim:=Sub(f) bekleyen = CType(f, frm_satis_bekleyen_onaysiz))
                                                ' Y: a new shelf slip.
                                                Cevapla(Sub() BarTikla(g, "Y"), adim:=Sub(f) reyon = CType(f, frm_tbReyon))
                                            End Sub, Sub(p)
                                                         ' Everything here is set on the menu form before the
                                                         ' button click, and the bekleyen and reyon
                                                         ' assertions then check that these values were
                                                         ' passed through to the forms opened later.
                                                         p.sKullanici = "AKSKULLANICI"
                                                         KeyCode.dteSistemTarihi = Today ' the business date login sets
                                                         p.sFiyatTipi1 = "AK1" : p.sFiyatTipi2 = "AK2" : p.sFiyatTipi3 = "AK3" : p.sFiyatA = "AKA" : p.sFiyatM = "AKM"
                                                     End Sub)
        Assert.AreEqual("AKS-001 AKS-001", acilista)
        ' AKS1 has 10+8=18 in and 3 out, leaving 15, with 2 on order. AKS2 has no purchases, only
        ' the sale of 2, so it shows −2.
        Assert.AreEqual("AKS-001 Akış Gömlek: AKS1 18 3 15 2 | AKS2 0 2 -2 0", depolar)
        ' This screen writes the pending label without a space after "B:", unlike the Gelen
        ' Stoklar label checked earlier.
        Assert.AreEqual("M: 13|B:2|N: 11", toplam)
        ' Per depot, the expected figures are the remaining stock, the pending amount, units sold
        ' (3 and 2), 0, and the day of the last sale: yesterday in AKS1 and today in AKS2. Dates
        ' pass through Convert.ToString in Satirlar, hence Today.ToString() here.
        Assert.AreEqual("AKS1 15 2 3 0 " & Today.AddDays(-1).ToString() & " | AKS2 -2 0 2 0 " & Today.ToString(), satislar)
        ' The pending-orders form is expected to open on AKS-001 with an empty lKodu, the fixed
        ' date range shown, the menu's user, and the test connection.
        Assert.AreEqual(New Object() {"AKS-001", "", #1/1/1900#, #12/31/2048#, "AKSKULLANICI", "AKS-001", "Akış Gömlek", TestDatabase.Connection},
                        New Object() {bekleyen.StokKodu, bekleyen.lKodu, bekleyen.tarih1, bekleyen.tarih2, bekleyen.sKullanici, bekleyen.lbl_sKodu.Text, bekleyen.lbl_sAciklama.Text, bekleyen.sConnection})
        ' The shelf slip is expected to carry slip type "1" and the five price types set on the
        ' menu form.
        Assert.AreEqual({TestDatabase.Connection, "AKSKULLANICI", "1", "AK1", "AK2", "AK3", "AKA", "AKM"},
                        {reyon.sConnection, reyon.sKullanici, reyon.sFisTipi, reyon.sFiyat1, reyon.sFiyat2, reyon.sFiyat3, reyon.sFiyatA, reyon.sFiyatM})
    End Sub

    ''' <summary>Analiz on a stock with a minimum level and an open purchase order received in two lines: the order counts once, and the need subtracts the minimum once.</summary>
    <Test>
    Public Sub EnvanterAnaliziAcikSiparisiBirKezSayarVeIhtiyaciBulur()
        ' Veriler runs first because the rows below depend on firm 3AKS01, colour AKR and slip
        ' 19191902, which it inserts.
        Veriler()
        ' ANZ-1 has a minimum of 4 in AKS2 and an open order of 10 with firm 3AKS01. Three lines
        ' of 6, 2 and 3 are added to today's slip. The closing UPDATE links only the 2 and 3 lines
        ' of ANZ-1 to that order through nSiparisID, so the 6 stays unlinked and AKS stocks are
        ' untouched.
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('ANZ-1', 'Analiz Ceket', 'AKR', 'M')",
            "INSERT INTO tbStokBarkodu (nStokID, sBarkod, nKisim) SELECT nStokID, '869ANZ-1', 0 FROM tbStok WHERE sKodu = 'ANZ-1'",
            "INSERT INTO tbStokAsgariAzami (nStokID, sDepo, lAsgariMiktar, lAzamiMiktar, bBulunmasin) SELECT nStokID, 'AKS2', 4, 20, 0 FROM tbStok WHERE sKodu = 'ANZ-1'",
            "INSERT INTO tbSiparis (nFirmaID, nStokID, sDepo, nSiparisTipi, lMiktari, bKapandimi, lSiparisNo, dteSiparisTarihi, sSiparisiAlan) " &
            "SELECT f.nFirmaID, s.nStokID, 'AKS2', 2, 10, 0, 19191904, " & G(-1) & ", '' FROM tbFirma f, tbStok s WHERE f.sKodu = '3AKS01' AND s.sKodu = 'ANZ-1'",
            Alis(0, 19191902, "ANZ-1", "AKS2", 6, 10),
            Alis(0, 19191902, "ANZ-1", "AKS2", 2, 10),
            Alis(0, 19191902, "ANZ-1", "AKS2", 3, 10),
            "UPDATE tbStokFisiDetayi SET nSiparisID = (SELECT nSiparisID FROM tbSiparis WHERE lSiparisNo = 19191904) WHERE lGirisMiktar1 IN (2, 3) AND nStokID = (SELECT nStokID FROM tbStok WHERE sKodu = 'ANZ-1')")
        Dim analiz As String = Nothing
        Ekraninda(Of frm_Stok_Liste_Gelen)(Function(p) p.btn_GelenStoklar,
                                            Sub(g)
                                                ' The code ANZ- matches none of the AKS stocks, so
                                                ' only ANZ-1 is listed. Its lines are dated today,
                                                ' which the default start date is expected to cover.
                                                g.txt_sMusteri.Text = "ANZ-"
                                                g.sec_sDepo.SelectedValue = "AKS2"
                                                Tikla(g.btn_ara)
                                                Cevapla(Sub() BarTikla(g, "E"), adim:=Sub(f)
                                                                                         Dim e As frm_Stok_Envanter = CType(f, frm_Stok_Envanter)
                                                                                         Tikla(e.sec_bSatisli)
                                                                                         ' lVS is expected to be 10−(2+3)=5, because only the
                                                                                         ' linked lines count against the order. That holds
                                                                                         ' even though both the 2 and the 3 sit on the same
                                                                                         ' order.
                                                                                         analiz = Satirlar(CType(e.GridControl1.DataSource, DataTable), "sDepo", "KALAN", "lVS", "lAsgariMiktar", "lIHTIYAC")
                                                                                     End Sub)
                                            End Sub, Sub(p) KeyCode.dteSistemTarihi = Today)
        ' Received 6, then 2 and 3 on the order of 10: 11 in stock, 5 still to come, need 11 - 5 - 4.
        Assert.AreEqual("AKS2 11 5 4 2", analiz)
    End Sub

    <Test>
    Public Sub SatisKalanGelenlerdenSatilmayaniListelerVeDepoDagiliminiAcar()
        Dim bir As String = Nothing, iki As String = Nothing, depolar As String = Nothing, bos As String = Nothing
        Ekraninda(Of frm_Stok_Liste_Kalan)(Function(p) p.btn_SatisKalan,
                                            Sub(k)
                                                k.txt_dteFisTarihi1.Value = Today.AddDays(-5)
                                                k.txt_sMusteri.Text = "AKS-"
                                                k.sec_sDepo.SelectedValue = "AKS1"
                                                Tikla(k.btn_ara)
                                                ' lKalan is the AKS1 figure, 18 in less 3 out = 15.
                                                ' lMevcut covers every depot, 15 plus AKS2's −2 =
                                                ' 13. Net is 13−2=11, which matches the label.
                                                bir = Satirlar(CType(k.dg.DataSource, DataTable), "sKodu", "lGirisMiktar1", "lCikisMiktar1", "lKalan", "lMevcut", "lBekleyen", "lNetMevcut") & " " & k.lbl_Net.Text
                                                ' The same screen is searched again, so the AKS2
                                                ' result replaces the AKS1 grid.
                                                k.sec_sDepo.SelectedValue = "AKS2"
                                                Tikla(k.btn_ara)
                                                iki = Satirlar(CType(k.dg.DataSource, DataTable), "sKodu", "lGirisMiktar1", "lCikisMiktar1", "lKalan")
                                                ' After the AKS2 search, the distribution opens for
                                                ' AKS-002, which moved only in AKS2 and has 9−1=8
                                                ' there.
                                                Cevapla(Sub() BarTikla(k, "E"), adim:=Sub(f) depolar = Satirlar(CType(CType(f, frm_Stok_Envanter).GridControl1.DataSource, DataTable), "sDepo", "KALAN"))
                                                ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                k.txt_dteFisTarihi1.Value = Today.AddDays(1)
                                                Tikla(k.btn_ara)
                                                Tikla(k.dg)
                                                Tikla(k.btn_ara)
                                                ' On an empty search, the description label shows a
                                                ' record count of 0 instead of a stock's name.
                                                bos = k.lbl_sAciklama.Text
                                            End Sub)
        ' AKS-003 was sold out, so it is not listed.
        Assert.AreEqual("AKS-001 18 3 15 13 2 11 N: 11", bir)
        ' AKS-001 has only sales in AKS2 and no purchase there, and it does not appear.
        Assert.AreEqual("AKS-002 9 1 8", iki)
        Assert.AreEqual("AKS2 8", depolar)
        Assert.AreEqual("[Kayıt: 0]", bos)
    End Sub

    <Test>
    Public Sub IadelerinEMaddesiDepoDagiliminiHMaddesiHareketleriAcar()
        Dim depolar As String = Nothing, hepsi As String = Nothing, cikislar As String = Nothing, firmasiz As String = Nothing, baslik As String = Nothing
        ' sMagaza is shared state that hazirla changes. It is saved here and restored in Finally,
        ' so later tests see the original store even if this one fails.
        Dim magaza As String = KeyCode.sMagaza
        Try
            Ekraninda(Of frm_tbStokIade)(Function(p) p.btn_Iadeler,
                                         Sub(i)
                                             Tikla(i.Button2)
                                             ' AKS-002 moved only in AKS2: 5+4 in, 1 sold, leaving
                                             ' 8.
                                             Cevapla(Sub() BarTikla(i, "E"), adim:=Sub(f) depolar = Satirlar(CType(CType(f, frm_Stok_Envanter).GridControl1.DataSource, DataTable), "sDepo", "GIREN", "CIKAN", "KALAN"))
                                             Cevapla(Sub() BarTikla(i, "H"), adim:=Sub(f)
                                                                                      Dim h As frm_Stok_Hareketleri = CType(f, frm_Stok_Hareketleri)
                                                                                      Dim alanlar() As String = {"sFisTipi", "sDepo", "lGirisMiktar1", "lCikisMiktar1", "sFirma"}
                                                                                      ' The title is read before the filters change, so it
                                                                                      ' shows the default "[Tümü]" direction.
                                                                                      baslik = h.lbl_sKodu.Text & " " & h.lbl_sAciklama.Text & " " & h.sec_giris.Text
                                                                                      hepsi = Satirlar(CType(h.GridControl1.DataSource, DataTable), alanlar)
                                                                                      ' The grid is read again after each filter change,
                                                                                      ' because setting the combo's text refilters the
                                                                                      ' same DataSource.
                                                                                      h.sec_giris.Text = "Çıkış"
                                                                                      cikislar = Satirlar(CType(h.GridControl1.DataSource, DataTable), alanlar)
                                                                                      ' The direction goes back to all before the firm
                                                                                      ' filter is turned on, so that filter alone decides
                                                                                      ' which rows remain.
                                                                                      h.sec_giris.Text = "[Tümü]"
                                                                                      h.sec_Firma.Checked = True
                                                                                      firmasiz = Satirlar(CType(h.GridControl1.DataSource, DataTable), alanlar)
                                                                                  End Sub)
                                         End Sub, Sub(p) KeyCode.sMagaza = "AKS2") ' the store login chose
        Finally
            KeyCode.sMagaza = magaza
        End Try
        Assert.AreEqual("AKS2 9 1 8", depolar)
        Assert.AreEqual("AKS-002 Akış Pantolon [Tümü]", baslik)
        ' The slip types come back padded to four characters. The purchases carry the supplier's
        ' name, and the sale, with firm 0, carries none.
        Assert.AreEqual("FA  AKS2 5 0 Akış Tedarik | FA  AKS2 4 0 Akış Tedarik | P   AKS2 0 1 ", hepsi)
        Assert.AreEqual("P   AKS2 0 1 ", cikislar)
        ' The caller's firm is 0: checked, the movements with no firm.
        Assert.AreEqual("P   AKS2 0 1 ", firmasiz)
    End Sub

    <Test>
    Public Sub EtiketYazdirSecilenStoklariFiyatlariylaListelerVeSiler()
        Dim etiketler As String = Nothing, basliklar As String = Nothing, kalan As String = Nothing
        Ekraninda(Of frm_Stok_Etiket_Yazdir)(Function(p) p.btn_YazdirEtiket,
                                              Sub(e)
                                                  ' The stock list is answered with OK after its
                                                  ' steps. Only the rows given a quantity are expected
                                                  ' in the label grid.
                                                  Cevapla(Sub() BarTikla(e, "Ekle"), DialogResult.OK, Sub(f)
                                                                                              Dim liste As frm_Stok_Liste = CType(f, frm_Stok_Liste)
                                                                                              liste.txt_sAra.Text = "AKS-00"
                                                                                              ' The search is started as if Enter were pressed in
                                                                                              ' the search box, not by a button.
                                                                                              Cagir(liste.txt_sAra, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                                                              liste.GridView1.GetDataRow(0)("lMiktar") = 3
                                                                                              liste.GridView1.GetDataRow(1)("lMiktar") = 1
                                                                                              BarTikla(liste, "Tamam")
                                                                                          End Sub)
                                                  ' The prices follow the types set on the menu:
                                                  ' AKS-001 has AK1 25 and AK2 22.5, AKS-002 has only
                                                  ' AK1 40, and missing prices read as 0.
                                                  etiketler = Satirlar(CType(e.GridControl1.DataSource, DataTable), "sKodu", "sAciklama", "sBarkod", "lMiktar", "lFiyat1", "lFiyat2", "lFiyat3", "lFiyat4")
                                                  basliklar = e.collFiyat1.Caption & " " & e.collFiyat2.Caption
                                                  ' The first row is focused so that Sil removes
                                                  ' AKS-001, leaving only AKS-002.
                                                  e.GridView1.FocusedRowHandle = 0
                                                  BarTikla(e, "Sil")
                                                  kalan = Satirlar(CType(e.GridControl1.DataSource, DataTable), "sKodu")
                                              End Sub, Sub(p)
                                                           ' The menu's price types must be set before the
                                                           ' button opens the label screen, which takes the
                                                           ' first two as its column captions.
                                                           p.sFiyatTipi1 = "AK1" : p.sFiyatTipi2 = "AK2" : p.sFiyatTipi3 = "AK3" : p.sFiyatTipi4 = "AK4"
                                                       End Sub)
        Assert.AreEqual("AKS-001 Akış Gömlek 869AKS-001 3 25 22.5 0 0 | AKS-002 Akış Pantolon 869AKS-002 1 40 0 0 0", etiketler)
        Assert.AreEqual("AK1 AK2", basliklar)
        Assert.AreEqual("AKS-002", kalan)
    End Sub
End Class
