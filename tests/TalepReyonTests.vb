''' <summary>
''' The document lists of requests, shelf slips, orders, packages and the cash box, each opened
''' from its button with the values its caller hands it, and the shelf-slip entry that the
''' incoming-stock list opens.
''' </summary>
<TestFixture>
Public Class TalepReyonTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>
    ''' Builds a quoted SQL date literal for today shifted by the given number of days, ready to
    ''' splice into INSERT text; for example, -1 gives yesterday as 'yyyy-MM-dd' in single quotes,
    ''' and the time part is midnight because Today has none.
    ''' </summary>
    Private Shared Function Gun(ByVal gunFarki As Integer) As String
        Return "'" & Today.AddDays(gunFarki).ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>The values of a column of the rows a list shows.</summary>
    Private Shared Function Sutun(ByVal liste As Control, ByVal ad As String) As List(Of String)
        ' Searches the whole control tree for the first control named "dg" and reads its
        ' DataSource as a DataTable; the lookup throws if no such control exists or if the source
        ' is not a DataTable.
        Dim tablo As DataTable = CType(CType(liste.Controls.Find("dg", True)(0), DataGrid).DataSource, DataTable)
        ' Invariant culture makes each cell's text independent of the thread culture, and a DBNull
        ' cell becomes an empty string; rows come in the table's order, which the ordered
        ' assertions below rely on.
        Return tablo.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(ad), Globalization.CultureInfo.InvariantCulture)).ToList()
    End Function

    ''' <summary>Request slips: type, direction and number; the last one is of yesterday.</summary>
    Private Shared Sub TalepleriGir()
        ' Clearing the 920000–920099 range first keeps reruns from piling up rows. Slip 920001 has
        ' two lines (stocks 1 and 2, quantities 2 and 3); 920002 has the same type but direction
        ' 1; 920011 is type '1' and 920021 is type '2'; 920003 is type '0' but dated yesterday.
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbTalep WHERE lFisNo BETWEEN 920000 AND 920099",
            "INSERT INTO tbTalep (sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, nStokID, lMiktar) VALUES " &
            "('0', 0, 920001, " & Gun(0) & ", 'D1', 1, 2), ('0', 0, 920001, " & Gun(0) & ", 'D1', 2, 3), " &
            "('0', 1, 920002, " & Gun(0) & ", 'D1', 1, 1), ('1', 0, 920011, " & Gun(0) & ", 'D1', 1, 1), " &
            "('2', 0, 920021, " & Gun(0) & ", 'D1', 1, 1), ('0', 0, 920003, " & Gun(-1) & ", 'D1', 1, 1)")
    End Sub

    <Test>
    Public Sub AnaMenununTalepDugmeleriTipVeYonunFisleriniListeler()
        TalepleriGir()
        ' Paired by index with the buttons below: SimpleButton6 expects the type '2' slip,
        ' SimpleButton12 the type '1' slip, SimpleButton14 the direction-1 slip, and
        ' SimpleButton15 today's direction-0 slip of type '0'.
        Dim beklenen() As String = {"920021", "920011", "920002", "920001"}
        AnaMenude(AdminNo(), Sub(m)
                                 Dim dugmeler() As Control = {m.SimpleButton6, m.SimpleButton12, m.SimpleButton14, m.SimpleButton15}
                                 For i As Integer = 0 To 3
                                     Dim fisler As List(Of String) = Nothing
                                     ' The list is read inside the callback while the form is
                                     ' open, and the assertion runs after Cevapla returns. Exactly
                                     ' one number per button means rows are grouped per slip and
                                     ' yesterday's 920003 is outside the opening date range.
                                     Cevapla(Sub() Tikla(dugmeler(i)), adim:=Sub(f) fisler = Sutun(f, "lFisNo"))
                                     ' Passing the button name as the message makes a failure show
                                     ' which button listed the wrong slips.
                                     CollectionAssert.AreEqual({beklenen(i)}, fisler, dugmeler(i).Name)
                                 Next
                                 ' The Etiket slip has two stocks, 5 pieces in all; choosing Transfer lists that type.
                                 Cevapla(Sub() Tikla(m.SimpleButton15), adim:=Sub(f)
                                                                                  Dim liste As frm_tbTalep_Liste = CType(f, frm_tbTalep_Liste)
                                                                                  ' The list opened by SimpleButton15 starts on the
                                                                                  ' Etiket type.
                                                                                  Assert.AreEqual("Etiket", liste.sec_sIslem.Text)
                                                                                  ' nKalem is 2 because 920001 has two lines, and
                                                                                  ' lMiktar is their sum, 2 + 3 = 5.
                                                                                  CollectionAssert.AreEqual({"2"}, Sutun(liste, "nKalem"))
                                                                                  Assert.AreEqual(5D, CDec(Sutun(liste, "lMiktar")(0)))
                                                                                  ' Only the selection changes here, with no Ara
                                                                                  ' click, so the list is expected to refresh on its
                                                                                  ' own to the type '2' slip.
                                                                                  liste.sec_sIslem.SelectedIndex = 2
                                                                                  CollectionAssert.AreEqual({"920021"}, Sutun(liste, "lFisNo"))
                                                                                  ' Yesterday is in the list once the first date goes back a day.
                                                                                  liste.sec_sIslem.SelectedIndex = 0
                                                                                  ' With the first date set to yesterday, Ara brings
                                                                                  ' in 920003. The expected order, 920001 before
                                                                                  ' 920003, puts today's slip first.
                                                                                  liste.txt_dteFisTarihi1.Value = Today.AddDays(-1)
                                                                                  Tikla(liste.btn_ara)
                                                                                  CollectionAssert.AreEqual({"920001", "920003"}, Sutun(liste, "lFisNo"))
                                                                                  ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                                                  liste.txt_dteFisTarihi1.Value = Today.AddDays(1)
                                                                                  Tikla(liste.btn_ara)
                                                                                  Tikla(liste.dg)
                                                                                  Tikla(liste.btn_ara)
                                                                                  ' The empty-grid click must not throw, and the
                                                                                  ' following Ara must still leave the table empty.
                                                                                  CollectionAssert.IsEmpty(Sutun(liste, "lFisNo"))
                                                                              End Sub)
                             End Sub)
    End Sub

    <Test>
    Public Sub PerakendeMenusununTalepDugmeleriTipininFisleriniListeler()
        TalepleriGir()
        ' Retail's three buttons should each list only their own type. Etiket shows 920001 but
        ' neither 920002 (direction 1) nor 920003 (yesterday).
        PerakendeMenude(Sub(p)
                            Dim dugmeler() As Control = {p.btn_Etiket, p.btn_Lojistik, p.btn_Transfer}
                            Dim beklenen() As String = {"920001", "920011", "920021"}
                            For i As Integer = 0 To 2
                                Dim fisler As List(Of String) = Nothing, acik As Boolean
                                Cevapla(Sub() Tikla(dugmeler(i)), adim:=Sub(f)
                                                                          fisler = Sutun(f, "lFisNo")
                                                                          ' Records whether the type selector is enabled in
                                                                          ' the list opened from the retail menu; each retail
                                                                          ' button expects it enabled.
                                                                          acik = CType(f, frm_tbTalep_Liste).sec_sIslem.Enabled
                                                                      End Sub)
                                CollectionAssert.AreEqual({beklenen(i)}, fisler, dugmeler(i).Name)
                                Assert.IsTrue(acik)
                            Next
                        End Sub)
    End Sub

    ''' <summary>
    ''' The retail menu, with price type 1 as login sets it, opens frm_Stok_Liste_Gelen by "Gelen
    ''' Stoklar"; its Y item opens a new shelf slip (frm_tbReyon).
    ''' </summary>
    Private Shared Sub ReyonFisiGirisinde(ByVal adimlar As Action(Of frm_tbReyon), ByVal sonra As Action(Of frm_Perakende))
        ' The stock is created only if it is missing, so reruns reuse it. Its prices are rebuilt
        ' as 12.5 for type '1' and 99 for type '2', so the total shows which price type the slip
        ' used, and the barcode H20RYNB1 is recreated to point at it.
        TestDatabase.Run(TestDatabase.Name, "IF NOT EXISTS (SELECT * FROM tbStok WHERE sKodu = 'H20RYN1') " &
            "INSERT INTO tbStok (sKodu, sAciklama) VALUES ('H20RYN1', 'Reyon Stok')",
            "DELETE FROM tbStokFiyati WHERE nStokID = (SELECT nStokID FROM tbStok WHERE sKodu = 'H20RYN1')",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, '1', 12.5 FROM tbStok WHERE sKodu = 'H20RYN1'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, '2', 99 FROM tbStok WHERE sKodu = 'H20RYN1'",
            "DELETE FROM tbStokBarkodu WHERE sBarkod = 'H20RYNB1'",
            "INSERT INTO tbStokBarkodu (nStokID, sBarkod, nKisim) SELECT nStokID, 'H20RYNB1', 0 FROM tbStok WHERE sKodu = 'H20RYN1'")
        AnaMenude(AdminNo(), Sub(m)
                                 ' Set on the main menu before retail opens, so the retail form
                                 ' gets price type 1.
                                 m.sFiyatTipi1 = "1"
                                 Cevapla(Sub() Tikla(m.SimpleButton9), adim:=Sub(p)
                                                                                 ' Nested Cevapla calls follow the chain from retail
                                                                                 ' to the incoming-stock list to the new shelf slip,
                                                                                 ' and hand the slip form to adimlar.
                                                                                 Cevapla(Sub() Tikla(CType(p, frm_Perakende).btn_GelenStoklar), adim:=Sub(g) Cevapla(Sub() BarTikla(g, "Y"), adim:=Sub(r) adimlar(CType(r, frm_tbReyon))))
                                                                                 ' Runs after the shelf-slip chain returns, while the
                                                                                 ' retail form is still open, so the caller can open
                                                                                 ' further lists from it.
                                                                                 sonra(CType(p, frm_Perakende))
                                                                             End Sub)
                             End Sub)
    End Sub

    <Test>
    Public Sub GelenStoklardanGirilenReyonFisiReyonFisleriListesindeGorunur()
        ' A type '0' slip with a high number shows that the new type '1' slip is numbered after
        ' type '1' slips only, which the onceki + 1 assertion checks.
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbReyon (sFisTipi, lFisNo, dteFisTarihi, sDepo, nStokID, lMiktar, lFiyat) VALUES ('0', 920501, " & Gun(0) & ", 'D1', 1, 1, 1)")
        ' ISNULL gives 0 when no type '1' slip exists yet, so the expected first number is 1.
        Dim onceki As Integer = CInt(TestDatabase.Scalar("SELECT ISNULL(MAX(lFisNo), 0) FROM tbReyon WHERE sFisTipi = '1'"))
        Dim tip As String = Nothing, fisler As List(Of String) = Nothing, kalem As List(Of String) = Nothing, miktar As List(Of String) = Nothing, tutar As List(Of String) = Nothing
        ReyonFisiGirisinde(Sub(r)
                               tip = r.sFisTipi
                               ' The "2*" prefix asks for 2 pieces of the stock code. The barcode
                               ' entry below adds one more piece of the same stock, and the
                               ' assertions expect these to merge into one line of 3.
                               r.txt_sAra.Text = "2*H20RYN1"
                               Tikla(r.btn_ekle)
                               r.txt_sAra.Text = "H20RYNB1"
                               Tikla(r.btn_ekle)
                               ' Tamam saves the slip, which makes it appear in the shelf-slip
                               ' list opened afterwards.
                               BarTikla(r, "Tamam")
                           End Sub,
                           Sub(p) Cevapla(Sub() Tikla(p.btn_ReyonFisi), adim:=Sub(l)
                                                                                ' The columns are read before the date is moved to
                                                                                ' tomorrow, while today's new slip is still listed.
                                                                                fisler = Sutun(l, "lFisNo")
                                                                                kalem = Sutun(l, "nKalem")
                                                                                miktar = Sutun(l, "lMiktar")
                                                                                tutar = Sutun(l, "lTutar")
                                                                                ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                                                Dim liste As frm_tbReyon_Liste = CType(l, frm_tbReyon_Liste)
                                                                                liste.txt_dteFisTarihi1.Value = Today.AddDays(1)
                                                                                Tikla(liste.btn_ara)
                                                                                Tikla(liste.dg)
                                                                                Tikla(liste.btn_ara)
                                                                            End Sub))
        ' A slip opened from the incoming-stock list carries type "1".
        Assert.AreEqual("1", tip)
        ' One slip of type 1, numbered after the last: one stock, 3 pieces at price type 1's 12.5.
        CollectionAssert.AreEqual({CStr(onceki + 1)}, fisler)
        Assert.AreEqual("1", kalem(0))
        Assert.AreEqual(3D, CDec(miktar(0)))
        ' 3 pieces × 12.5 = 37.5, which confirms price type 1 and not type 2's 99.
        Assert.AreEqual(37.5D, CDec(tutar(0)))
        ' MAX over the slip's rows reads the stored user name, which should be the admin who is
        ' logged in.
        Assert.AreEqual("Admin", TestDatabase.Scalar("SELECT MAX(sKullaniciAdi) FROM tbReyon WHERE sFisTipi = '1' AND lFisNo = " & (onceki + 1)))
    End Sub

    <Test>
    Public Sub ReyonFisiBilinmeyenStokuEklemezVeVazgecKaydetmez()
        ' Counts every shelf-slip row, so any save made during the test would show as a
        ' difference.
        Dim onceki As Integer = CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbReyon"))
        Dim mesajlar As List(Of Form) = Nothing, satir As Integer
        ReyonFisiGirisinde(Sub(r)
                               r.txt_sAra.Text = "H20YOK"
                               ' The forms that Cevapla returns during the click are kept, so the
                               ' test can check that exactly one message appeared for the unknown
                               ' code.
                               mesajlar = Cevapla(Sub() Tikla(r.btn_ekle))
                               ' A click on an empty grid must not fail or add a row.
                               Tikla(r.dg) ' into the still empty grid
                               r.txt_sAra.Text = "H20RYN1"
                               Tikla(r.btn_ekle)
                               ' One row after the known stock shows that the failed lookup added
                               ' nothing.
                               satir = CType(r.dg.DataSource, DataTable).Rows.Count
                               ' Vazgeç closes the slip without saving, and the unchanged row
                               ' count checks this.
                               BarTikla(r, "Vazgeç")
                           End Sub, Sub(p)
                                    End Sub)
        Assert.AreEqual(1, mesajlar.Count)
        StringAssert.Contains("Stok Bulunamadı: H20YOK", Metin(mesajlar(0)))
        Assert.AreEqual(1, satir)
        Assert.AreEqual(onceki, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbReyon")))
    End Sub

    <Test>
    Public Sub SiparislerDugmesiTipiBirinSiparisleriniListeler()
        ' Order 920601 has two lines, stock 1 with quantity 4 closed and stock 2 with quantity 6
        ' open. 920602 has one closed line, 920603 is type 2, and 920604 is dated yesterday. The
        ' firm is created only if it is missing.
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbSiparis WHERE lSiparisNo BETWEEN 920600 AND 920699",
            "IF NOT EXISTS (SELECT * FROM tbFirma WHERE sKodu = 'H20FRM') INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('H20FRM', 'Sipariş Firma')",
            "INSERT INTO tbSiparis (nFirmaID, nStokID, sDepo, nSiparisTipi, lMiktari, bKapandimi, lSiparisNo, dteSiparisTarihi) " &
            "SELECT nFirmaID, 1, 'D1', 1, 4, 1, 920601, CAST(" & Gun(0) & " AS datetime) FROM tbFirma WHERE sKodu = 'H20FRM' UNION ALL " &
            "SELECT nFirmaID, 2, 'D1', 1, 6, 0, 920601, CAST(" & Gun(0) & " AS datetime) FROM tbFirma WHERE sKodu = 'H20FRM' UNION ALL " &
            "SELECT nFirmaID, 1, 'D1', 1, 1, 1, 920602, CAST(" & Gun(0) & " AS datetime) FROM tbFirma WHERE sKodu = 'H20FRM' UNION ALL " &
            "SELECT nFirmaID, 1, 'D1', 2, 1, 0, 920603, CAST(" & Gun(0) & " AS datetime) FROM tbFirma WHERE sKodu = 'H20FRM' UNION ALL " &
            "SELECT nFirmaID, 1, 'D1', 1, 1, 0, 920604, CAST(" & Gun(-1) & " AS datetime) FROM tbFirma WHERE sKodu = 'H20FRM'")
        Dim satirlar As List(Of String) = Nothing, baslik As String = Nothing
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton5), adim:=Sub(f)
                                                                                   Dim tablo As DataTable = CType(CType(f, frm_tbSiparis_Liste).dg.DataSource, DataTable)
                                                                                   ' Filtering to the test's number range ignores other
                                                                                   ' orders in the database. The "0.##" format drops
                                                                                   ' trailing zeros, so a total of 10.00 becomes "10".
                                                                                   satirlar = tablo.Select("lSiparisNo >= 920600 AND lSiparisNo < 920700").Select(Function(r) r("lSiparisNo").ToString() & " " & r("sFirmaKodu").ToString() & " " & r("nKalem").ToString() & " " & CDec(r("lMiktari")).ToString("0.##") & " " & r("sDurum").ToString()).ToList()
                                                                                   baslik = CType(f, frm_tbSiparis_Liste).BarButtonItem5.Caption
                                                                                   ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                                                   Dim liste As frm_tbSiparis_Liste = CType(f, frm_tbSiparis_Liste)
                                                                                   liste.txt_dteFisTarihi1.Value = Today.AddDays(1)
                                                                                   Tikla(liste.btn_ara)
                                                                                   Tikla(liste.dg)
                                                                                   Tikla(liste.btn_ara)
                                                                               End Sub))
        ' Today's orders of type 1: the one with an open line is open, the one all closed is closed.
        CollectionAssert.AreEqual({"920601 H20FRM 2 10 Açık", "920602 H20FRM 1 1 Kapalı"}, satirlar)
        Assert.AreEqual("Alınan Siparişler", baslik)
    End Sub

    <Test>
    Public Sub PaketDugmesiAranenPaketleriListeler()
        ' H20PKT1 holds 2 pieces of stock 1 plus 3 boxes of 2 of stock 2. H20XPKT does not contain
        ' the search text "H20PKT", so the search should leave it out.
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbKoliDagilimi WHERE sKoliKodu LIKE 'H20PKT%'",
            "INSERT INTO tbKoliDagilimi (sKoliKodu, nStokID, sBirimCinsi, lBirimMiktar, lMiktar) VALUES " &
            "('H20PKT1', 1, 'AD', 1, 2), ('H20PKT1', 2, 'KL', 2, 3), ('H20PKT2', 1, 'AD', 1, 1), ('H20XPKT', 1, 'AD', 1, 1)")
        Dim ilk As List(Of String) = Nothing, paketler As List(Of String) = Nothing, adet As List(Of String) = Nothing
        PerakendeMenude(Sub(p) Cevapla(Sub() Tikla(p.btn_Paket), adim:=Sub(f)
                                                                          Dim liste As frm_Paket_liste = CType(f, frm_Paket_liste)
                                                                          ' Read before any search. The opening list already
                                                                          ' includes all three seeded boxes.
                                                                          ilk = Sutun(liste, "sKoliKodu")
                                                                          liste.txt_sAra.Text = "H20PKT"
                                                                          Tikla(liste.btn_ara)
                                                                          paketler = Sutun(liste, "sKoliKodu")
                                                                          ' Read right after the H20PKT search, before the
                                                                          ' search for a missing box empties the list.
                                                                          adet = Sutun(liste, "lMiktar")
                                                                          ' No such box: a click into the empty grid, then Ara again.
                                                                          liste.txt_sAra.Text = "H20YOK"
                                                                          Tikla(liste.btn_ara)
                                                                          Tikla(liste.dg)
                                                                          Tikla(liste.btn_ara)
                                                                      End Sub))
        ' A superset check, because other boxes in the database may also be listed.
        CollectionAssert.IsSupersetOf(ilk, {"H20PKT1", "H20PKT2", "H20XPKT"})
        ' The search keeps the two boxes whose codes contain H20PKT, one row each.
        CollectionAssert.AreEqual({"H20PKT1", "H20PKT2"}, paketler)
        ' 2 pieces, and 3 boxes of 2.
        Assert.AreEqual(8D, CDec(adet(0)))
    End Sub

    <Test>
    Public Sub NakitKasaGununHareketleriniVeBakiyesiniGosterir()
        ' Today gets 100 in and 30 out. Yesterday's 50 in must stay out of both the list and the
        ' totals.
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbNakitKasa WHERE sAciklama LIKE 'H20%'",
            "INSERT INTO tbNakitKasa (dteIslemTarihi, sAciklama, lGiris, lCikis) VALUES " &
            "(" & Gun(0) & ", 'H20 Satış', 100, 0), (" & Gun(0) & ", 'H20 Masraf', 0, 30), (" & Gun(-1) & ", 'H20 Dün', 50, 0)")
        Dim hareketler As List(Of String) = Nothing, toplam As String = Nothing
        ' The main menu's Kasa item opens the cash box behind the permission check.
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() BarTikla(m, "Kasa"), adim:=Sub(f)
                                                                                 hareketler = Sutun(f, "sAciklama")
                                                                                 ' The label holds the day's totals, read while the
                                                                                 ' form is open and before the date moves to
                                                                                 ' tomorrow.
                                                                                 toplam = CType(f, frm_tbNakitKasa).lbl_sAciklama.Text
                                                                                 ' Nothing from tomorrow on: a click into the empty grid, then Ara again.
                                                                                 Dim kasa As frm_tbNakitKasa = CType(f, frm_tbNakitKasa)
                                                                                 kasa.txt_dteFisTarihi1.Value = Today.AddDays(1)
                                                                                 Tikla(kasa.btn_ara)
                                                                                 Tikla(kasa.dg)
                                                                                 Tikla(kasa.btn_ara)
                                                                             End Sub))
        ' Only today's two movements are expected, in the order they were inserted.
        CollectionAssert.AreEqual({"H20 Satış", "H20 Masraf"}, hareketler)
        ' In 100, out 30, balance 100 − 30 = 70, each shown with two decimals and without
        ' yesterday's 50.
        Assert.AreEqual("G: 100.00  Ç: 30.00  B: 70.00", toplam)
    End Sub
End Class
