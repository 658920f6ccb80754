''' <summary>
''' The retail customer screens, from the retail menu: the customer list, the customers with
''' pending orders, the customer card, and a customer's balance, movements and pending sales.
''' Codes and names of this file begin with 918 and "M18".
''' </summary>
<TestFixture>
Public Class MusteriTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    <OneTimeSetUp>
    Public Sub Siniflar()
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('M18', 'M18 Mağaza')")
    End Sub

    ''' <summary>A customer with its class row; returns nMusteriID.</summary>
    Private Shared Function Musteri(ByVal kod As Long, ByVal adi As String, ByVal soyadi As String, Optional ByVal gsm As String = "", Optional ByVal adres As String = "") As Long
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbMusteri (lKodu, sAdi, sSoyadi, sGSM, sEvAdresi1, sEvAdresi2, sEvSemt, sEvPostaKodu, sEvIl, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) " &
                         "VALUES (" & kod & ", '" & adi & "', '" & soyadi & "', '" & gsm & "', '" & adres & "', '', '', '', '', '', '', '', '', '')")
        Dim id As Long = CLng(TestDatabase.Scalar("SELECT nMusteriID FROM tbMusteri WHERE lKodu = " & kod))
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbMusteriSinifi (nMusteriID, sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, sSinifKodu5) VALUES (" & id & ", '', '', '', '', '')")
        Return id
    End Function

    ''' <summary>A sale of the given type (on 10/03/2020 unless told) with one order line of 2 pieces; returns nAlisVerisID.</summary>
    Private Shared Function Satis(ByVal nMusteriID As Long, ByVal stokKodu As String, ByVal fisTipi As String, ByVal tutar As Decimal, ByVal onayTarihi As String, Optional ByVal tarih As String = "20200310") As Long
        TestDatabase.Run(TestDatabase.Name, "IF NOT EXISTS (SELECT * FROM tbStok WHERE sKodu = '" & stokKodu & "') INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden, sKavala) VALUES ('" & stokKodu & "', '" & stokKodu & "', 'M18 Ürün', '', '42', '')",
                         "INSERT INTO tbAlisVeris (nMusteriID, lFaturaNo, dteFaturaTarihi, sFisTipi, sMagaza, lNetTutar) VALUES (" & nMusteriID & ", 918, '" & tarih & "', '" & fisTipi & "', 'M18', " & tutar.ToString(Globalization.CultureInfo.InvariantCulture) & ")")
        Dim id As Long = CLng(TestDatabase.Scalar("SELECT MAX(nAlisVerisID) FROM tbAlisVeris WHERE nMusteriID = " & nMusteriID))
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbAlisverisSiparis (nAlisverisID, nStokID, nGirisCikis, lGCMiktar, bEkAlan1, bEkAlan2, lBrutFiyat, lBrutTutar, lIskontoTutari, sMagazaKodu, dteTeslimEdilecek, dteOnayTarihi, dteTeslimEdilen) " &
                         "SELECT " & id & ", nStokID, 3, 2, 0, '', " & (tutar / 2).ToString(Globalization.CultureInfo.InvariantCulture) & ", " & tutar.ToString(Globalization.CultureInfo.InvariantCulture) & ", 0, 'M18', '20200320', '" & onayTarihi & "', '19000101' FROM tbStok WHERE sKodu = '" & stokKodu & "'")
        Return id
    End Function

    ''' <summary>The customers with pending orders, opened from the retail menu, until the steps are done.</summary>
    Private Shared Sub Bekleyenlerde(ByVal adimlar As Action(Of frm_Musteri_Liste_Bekleyen))
        PerakendeMenude(Sub(p) Cevapla(Sub() Tikla(p.btn_BekleyenMusteri), adim:=Sub(f) adimlar(CType(f, frm_Musteri_Liste_Bekleyen))))
    End Sub

    ''' <summary>Searches the pending list in March 2020 as a user does: field, criterion, text, Ara.</summary>
    Private Shared Function BekleyenAra(ByVal b As frm_Musteri_Liste_Bekleyen, ByVal konum As String, ByVal kriter As String, ByVal metin As String) As DataTable
        b.txt_dteFisTarihi1.Value = #3/1/2020#
        b.txt_dteFisTarihi2.Value = #3/31/2020#
        b.sec_konum.Text = konum
        b.sec_kriter.Text = kriter
        b.txt_sAra.Text = metin
        Tikla(b.Button1)
        Return CType(b.dg.DataSource, DataTable).Copy()
    End Function

    ''' <summary>Finds the named customer in the pending list and answers the window the bar item opens, after reading it.</summary>
    Private Shared Function BekleyendenAc(Of T)(ByVal ad As String, ByVal dugme As String, ByVal oku As Func(Of Form, T)) As T
        Dim sonuc As T = Nothing
        Bekleyenlerde(Sub(b)
                          Assert.AreEqual(1, BekleyenAra(b, "Adı+Soyadı", "Başlar", ad).Rows.Count)
                          Assert.AreEqual(1, Cevapla(Sub() BarTikla(b, dugme), adim:=Sub(f) sonuc = oku(f)).Count)
                      End Sub)
        Return sonuc
    End Function

    Private Shared Function Izgara(ByVal f As Form) As DataTable
        Return CType(CType(f.Controls.Find("GridControl1", True)(0), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
    End Function

    <Test>
    Public Sub MusteriListesiMusterileriListelerVeArar()
        Musteri(918001, "M18Ayşe", "Kaya")
        Musteri(918002, "M18Ayten", "Yıldız")
        Musteri(918003, "M18Burak", "Ay")
        Dim tumu As DataTable = Nothing, adla As DataTable = Nothing, kodla As DataTable = Nothing, kapandi As Boolean
        PerakendeMenude(Sub(p) Cevapla(Sub() Tikla(p.btn_Musteri), adim:=Sub(f)
                                                                          Dim l As frm_Musteri_Liste = CType(f, frm_Musteri_Liste)
                                                                          Assert.AreEqual("Adı+Soyadı", l.sec_konum.Text)
                                                                          Tikla(l.dg) ' into the grid before the first search
                                                                          Tikla(l.Button1)
                                                                          tumu = CType(l.dg.DataSource, DataTable)
                                                                          l.txt_sAra.Text = "m18ay"
                                                                          Tikla(l.Button1)
                                                                          adla = CType(l.dg.DataSource, DataTable)
                                                                          l.sec_konum.Text = "Kodu"
                                                                          l.txt_sAra.Text = "918003"
                                                                          Tikla(l.Button1)
                                                                          kodla = CType(l.dg.DataSource, DataTable)
                                                                          ' No such code: a click into the empty grid, then Ara again.
                                                                          l.txt_sAra.Text = "918009"
                                                                          Tikla(l.Button1)
                                                                          Tikla(l.dg)
                                                                          Tikla(l.Button1)
                                                                          BarTikla(l, "Vazgeç")
                                                                          kapandi = Not l.Visible
                                                                      End Sub))
        Assert.IsTrue(kapandi, "Vazgeç closes the list")
        Assert.AreEqual(3, tumu.Select("lKodu >= 918001 AND lKodu <= 918003").Length)
        CollectionAssert.AreEquivalent({"M18Ayşe Kaya", "M18Ayten Yıldız"}, adla.Rows.Cast(Of DataRow)().Select(Function(r) r("Musteri")))
        Assert.AreEqual(1, kodla.Rows.Count)
        Assert.AreEqual("M18Burak Ay", kodla.Rows(0)("Musteri"))
    End Sub

    <Test>
    Public Sub BekleyenSiparisiOlanMusteriBulunur()
        Dim ali As Long = Musteri(918101, "M18Ali", "Bekler")
        Dim veli As Long = Musteri(918102, "M18Ali", "Onayli")
        Satis(ali, "M18-STK1", "SP", 100D, "19000101")
        Satis(veli, "M18-STK1", "SK", 50D, "20200315")
        Dim bulunan As DataTable = Nothing, bilgi As String = Nothing
        Bekleyenlerde(Sub(b)
                          Tikla(b.dg) ' into the grid before the first search
                          bulunan = BekleyenAra(b, "Adı+Soyadı", "Başlar", "M18Ali")
                          bilgi = b.lbl_info.Text
                      End Sub)
        Assert.AreEqual(1, bulunan.Rows.Count)
        Assert.AreEqual(918101D, CDec(bulunan.Rows(0)("lKodu")))
        Assert.AreEqual("[Kayıt: 1]", bilgi)
    End Sub

    <Test>
    Public Sub BekleyenAramasiAdresGsmVeAralikIleSuzer()
        Satis(Musteri(918201, "M18Cem", "Bir", "05559182011", "M18Sokak 1"), "M18-STK1", "SP", 10D, "19000101")
        Satis(Musteri(918202, "M18Cem", "Iki", "05559182022", "Cadde 2"), "M18-STK1", "SP", 10D, "19000101")
        Satis(Musteri(918203, "M18Cem", "Uc", "05559182033", "Cadde 3"), "M18-STK1", "SP", 10D, "19000101")
        Dim adres As DataTable = Nothing, gsm As DataTable = Nothing, aralik As DataTable = Nothing
        Bekleyenlerde(Sub(b)
                          adres = BekleyenAra(b, "Adres", "İçerir", "M18Sokak")
                          gsm = BekleyenAra(b, "GSM", "Başlar", "05559182022")
                          aralik = BekleyenAra(b, "Kodu", "Aralık", "918202-918203")
                      End Sub)
        CollectionAssert.AreEqual({918201D}, adres.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("lKodu"))).ToArray())
        CollectionAssert.AreEqual({918202D}, gsm.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("lKodu"))).ToArray())
        CollectionAssert.AreEquivalent({918202D, 918203D}, aralik.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("lKodu"))).ToArray())
    End Sub

    <Test>
    Public Sub YeniMusteriKaydedilirVeListedeBulunur()
        Dim aranan As String = Nothing, bulunan As DataTable = Nothing
        PerakendeMenude(Sub(p)
                            Cevapla(Sub() Tikla(p.btn_BekleyenMusteri), adim:=Sub(f)
                                                                                 Dim b As frm_Musteri_Liste_Bekleyen = CType(f, frm_Musteri_Liste_Bekleyen)
                                                                                 Dim acilan = Cevapla(Sub() BarTikla(b, "Y"), DialogResult.OK, Sub(k)
                                                                                                                                                    Dim kart As frm_Musteri_Kart = CType(k, frm_Musteri_Kart)
                                                                                                                                                    Assert.IsFalse(kart.btn_sil.Enabled)
                                                                                                                                                    kart.txt_sAdi.Text = "M18Yeni"
                                                                                                                                                    kart.txt_sSoyadi.Text = "Müşteri"
                                                                                                                                                    ' A code that is no number is refused, and the card stays.
                                                                                                                                                    kart.txt_lKodu.Text = "abc"
                                                                                                                                                    Dim uyari = Cevapla(Sub() Tikla(kart.btn_kaydet))
                                                                                                                                                    StringAssert.Contains("Lütfen Sayısal Veri Giriniz...!", Metin(uyari.Single()))
                                                                                                                                                    Assert.IsTrue(kart.Visible AndAlso kart.DialogResult = DialogResult.None)
                                                                                                                                                    kart.txt_lKodu.Text = ""
                                                                                                                                                    Tikla(kart.btn_kaydet)
                                                                                                                                                    Assert.AreEqual(DialogResult.OK, kart.DialogResult)
                                                                                                                                                End Sub)
                                                                                 Assert.AreEqual(1, acilan.Count)
                                                                                 aranan = b.txt_sAra.Text
                                                                             End Sub)
                            Cevapla(Sub() Tikla(p.btn_Musteri), adim:=Sub(f)
                                                                          Dim l As frm_Musteri_Liste = CType(f, frm_Musteri_Liste)
                                                                          l.txt_sAra.Text = aranan
                                                                          Tikla(l.Button1)
                                                                          bulunan = CType(l.dg.DataSource, DataTable)
                                                                      End Sub)
                        End Sub)
        Assert.AreEqual("M18Yeni", aranan)
        Assert.AreEqual(1, bulunan.Rows.Count)
        Assert.AreEqual("M18Yeni Müşteri", bulunan.Rows(0)("Musteri"))
        ' An empty code took the next free one, and the class row the lists join is there.
        Assert.AreEqual(CDec(TestDatabase.Scalar("SELECT MAX(lKodu) FROM tbMusteri")), CDec(bulunan.Rows(0)("lKodu")))
        Assert.AreEqual(1, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbMusteriSinifi WHERE nMusteriID = " & CLng(bulunan.Rows(0)("nMusteriID")))))
        ' Once it has an order, the pending list finds it.
        Satis(CLng(bulunan.Rows(0)("nMusteriID")), "M18-STK1", "SP", 10D, "19000101")
        Dim bekleyen As DataTable = Nothing
        Bekleyenlerde(Sub(b) bekleyen = BekleyenAra(b, "Adı+Soyadı", "Başlar", "M18Yeni"))
        Assert.AreEqual(1, bekleyen.Rows.Count)
    End Sub

    <Test>
    Public Sub YetkisizKullaniciYeniMusteriKartiAcamaz()
        Dim acilan As List(Of Form) = Nothing
        AnaMenude(AdminNo() + 1000, Sub(m) Cevapla(Sub() Tikla(m.SimpleButton9), adim:=Sub(p) Cevapla(Sub() Tikla(CType(p, frm_Perakende).btn_BekleyenMusteri), adim:=Sub(b) acilan = Cevapla(Sub() BarTikla(b, "Y")))))
        Assert.AreEqual(1, acilan.Count)
        StringAssert.Contains("Üzgünüm Yetkiniz Yok!", Metin(acilan(0)))
    End Sub

    <Test>
    Public Sub DuzeltMusteriKartiniSaltOkunurAcar()
        Satis(Musteri(918401, "M18Deniz", "Kart"), "M18-STK1", "SP", 10D, "19000101")
        Dim kart As String = BekleyendenAc("M18Deniz", "D", Function(f)
                                                               Dim k As frm_Musteri_Kart = CType(f, frm_Musteri_Kart)
                                                               Return k.txt_lKodu.Text & " " & k.txt_sAdi.Text & " " & k.txt_sSoyadi.Text & " " & k.btn_kaydet.Enabled & " " & k.btn_sil.Enabled
                                                           End Function)
        Assert.AreEqual("918401 M18Deniz Kart False False", kart)
    End Sub

    <Test>
    Public Sub BekleyenSatislarMusterininOnaysizSatirlariniGosterir()
        Dim id As Long = Musteri(918501, "M18Eda", "Bekleyen")
        Satis(id, "M18-STK1", "SP", 120D, "19000101")
        Satis(id, "M18-STK2", "SK", 80D, "20200315")
        Dim satirlar As DataTable = BekleyendenAc("M18Eda", "B", AddressOf Izgara)
        Assert.AreEqual(1, satirlar.Rows.Count)
        Assert.AreEqual("M18-STK1", satirlar.Rows(0)("sKodu"))
        Assert.AreEqual(2D, CDec(satirlar.Rows(0)("Miktar")))
        Assert.AreEqual(120D, CDec(satirlar.Rows(0)("Tutar")))
    End Sub

    <Test>
    Public Sub BakiyeMusterininFisTipleriniBorcAlacakVeBakiyeyleGosterir()
        Dim id As Long = Musteri(918601, "M18Fatma", "Bakiye")
        Dim sp As Long = Satis(id, "M18-STK1", "SP", 100D, "19000101")
        Dim k As Long = Satis(id, "M18-STK1", "K", 200D, "20200315")
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (" & sp & ", 1, 30)",
                         "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (" & k & ", 1, 250)",
                         "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (" & k & ", 3, 50)")
        Dim satirlar As DataTable = BekleyendenAc("M18Fatma", "T", AddressOf Izgara)
        CollectionAssert.AreEqual({"K 200 200 0", "SP 100 30 70"}, satirlar.Rows.Cast(Of DataRow)().Select(Function(r) Trim(r("sFisTipi")) & " " & CDec(r("lBorc")).ToString("0") & " " & CDec(r("lAlacak")).ToString("0") & " " & CDec(r("lBakiye")).ToString("0")))
    End Sub

    <Test>
    Public Sub HareketlerMusterininFisleriniTarihSirasiylaGosterir()
        Dim id As Long = Musteri(918701, "M18Gül", "Hareket")
        Dim ikinci As Long = Satis(id, "M18-STK1", "SP", 40D, "19000101", "20200312")
        Dim ilk As Long = Satis(id, "M18-STK1", "P", 25D, "19000101", "20200305")
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (" & ilk & ", 1, 25)")
        Dim satirlar As DataTable = BekleyendenAc("M18Gül", "E", AddressOf Izgara)
        CollectionAssert.AreEqual({"05/03/2020 P 25 25", "12/03/2020 SP 40 0"}, satirlar.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("dteFaturaTarihi")).ToString("dd/MM/yyyy") & " " & Trim(r("sFisTipi")) & " " & CDec(r("lBorc")).ToString("0") & " " & CDec(r("lAlacak")).ToString("0")))
    End Sub
End Class
