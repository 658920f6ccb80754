''' <summary>
''' The stock-flow screens behind the licence check: incoming and remaining stocks, stock per
''' depot, stock movements and labels, each opened from its button or bar item.
''' </summary>
<TestFixture>
Public Class StokAkisTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    Private Shared hazir As Boolean = False

    Private Shared Function G(ByVal gun As Integer) As String
        Return "'" & Today.AddDays(gun).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>
    ''' Two stocks (AKS-001, AKS-002), two depots (AKS1, AKS2), a supplier coded 3…, purchases five
    ''' days ago and today, sales and a pending order.
    ''' </summary>
    Private Shared Sub Veriler()
        If hazir Then Return
        hazir = True
        TestDatabase.Run(TestDatabase.Name,
            "IF NOT EXISTS (SELECT * FROM tbFisTipi WHERE sFisTipi = 'FA') INSERT INTO tbFisTipi (sFisTipi) VALUES ('FA')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('AKS1', 'Akış Depo 1')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('AKS2', 'Akış Depo 2')",
            "INSERT INTO tbRenk (sRenk, sRenkAdi) VALUES ('AKR', 'Akış Mavi')",
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('AKS-001', 'Akış Gömlek', 'AKR', 'M')",
            "INSERT INTO tbStok (sKodu, sAciklama, sRenk, sBeden) VALUES ('AKS-002', 'Akış Pantolon', 'AKR', 'L')",
            "INSERT INTO tbStokBarkodu (nStokID, sBarkod, nKisim) SELECT nStokID, '869' + sKodu, 0 FROM tbStok WHERE sKodu LIKE 'AKS-%'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK1', 25 FROM tbStok WHERE sKodu = 'AKS-001'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK2', 22.5 FROM tbStok WHERE sKodu = 'AKS-001'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, 'AK1', 40 FROM tbStok WHERE sKodu = 'AKS-002'",
            "INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('3AKS01', 'Akış Tedarik')",
            "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, dteFisTarihi, lFisNo, lToplamMiktar, lMalBedeli, lMalIskontoTutari, lDipIskontoTutari3, lEkmaliyet1, lNetTutar) VALUES ('FA', 1, " & G(-5) & ", 91901, 15, 200, 0, 0, 0, 200)",
            "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, dteFisTarihi, lFisNo, lToplamMiktar, lMalBedeli, lMalIskontoTutari, lDipIskontoTutari3, lEkmaliyet1, lNetTutar) VALUES ('FA', 1, " & G(0) & ", 91902, 12, 168, 0, 0, 0, 168)",
            Alis(-5, 91901, "AKS-001", "AKS1", 10, 10),
            Alis(-5, 91901, "AKS-002", "AKS2", 5, 20),
            Alis(0, 91902, "AKS-001", "AKS1", 8, 12),
            Alis(0, 91902, "AKS-002", "AKS2", 4, 18),
            Satis(-1, "AKS-001", "AKS1", 3),
            Satis(0, "AKS-001", "AKS2", 2),
            Satis(0, "AKS-002", "AKS2", 1),
            "INSERT INTO tbStokIade (nFirmaID, nStokID, sDepo, lMiktar, sAciklama, bIadeEdildi, dteIadeEdilecek, dteIadeEdilen, dteKayitTarihi) SELECT f.nFirmaID, s.nStokID, 'AKS2', 1, 'Akış kusurlu', 0, " & G(15) & ", '19000101', " & G(0) & " FROM tbFirma f, tbStok s WHERE f.sKodu = '3AKS01' AND s.sKodu = 'AKS-002'",
            "INSERT INTO tbAlisVeris (sFisTipi, dteFaturaTarihi, lFaturaNo) VALUES ('SP', " & G(0) & ", 91903)",
            "INSERT INTO tbAlisverisSiparis (nAlisverisID, nStokID, nGirisCikis, lGCMiktar, bEkAlan1, sMagazaKodu, dteTeslimEdilecek, dteOnayTarihi) " &
            "SELECT a.nAlisVerisID, s.nStokID, 3, 2, 0, 'AKS1', " & G(2) & ", '19000101' FROM tbAlisVeris a, tbStok s WHERE a.lFaturaNo = 91903 AND s.sKodu = 'AKS-001'")
    End Sub

    Private Shared Function Alis(ByVal gun As Integer, ByVal fisNo As Integer, ByVal kod As String, ByVal depo As String, ByVal miktar As Decimal, ByVal fiyat As Decimal) As String
        Return "INSERT INTO tbStokFisiDetayi (nStokFisiID, nStokID, nFirmaID, sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, lGirisMiktar1, lGirisMiktar2, lCikisMiktar1, lCikisMiktar2, lGirisFiyat, lBrutFiyat, lIskontoTutari, nKdvOrani, sAciklama) " &
               "SELECT m.nStokFisiID, s.nStokID, f.nFirmaID, 'FA', 1, " & fisNo & ", " & G(gun) & ", '" & depo & "', " & Str(miktar) & ", 0, 0, 0, " & Str(fiyat) & ", " & Str(fiyat) & ", 0, 0, '' " &
               "FROM tbStokFisiMaster m, tbStok s, tbFirma f WHERE m.lFisNo = " & fisNo & " AND s.sKodu = '" & kod & "' AND f.sKodu = '3AKS01'"
    End Function

    Private Shared Function Satis(ByVal gun As Integer, ByVal kod As String, ByVal depo As String, ByVal miktar As Decimal) As String
        Return "INSERT INTO tbStokFisiDetayi (nStokID, nFirmaID, sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, lGirisMiktar1, lGirisMiktar2, lCikisMiktar1, lCikisMiktar2, lGirisFiyat, nKdvOrani, sAciklama) " &
               "SELECT s.nStokID, 0, 'P', 3, 91910, " & G(gun) & ", '" & depo & "', 0, 0, " & Str(miktar) & ", 0, 25, 0, '' FROM tbStok s WHERE s.sKodu = '" & kod & "'"
    End Function

    Private Shared Function Satirlar(ByVal t As DataTable, ByVal ParamArray alanlar() As String) As String
        Return String.Join(" | ", t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", alanlar.Select(Function(a) Convert.ToString(r(a), Globalization.CultureInfo.InvariantCulture)))))
    End Function

    <Test>
    Public Sub GelenStoklarAlislariFiyatKarsilastirmasiylaListelerVeEDepoDagiliminiAcar()
        Veriler()
        Dim liste As DataTable = Nothing, depolar As DataTable = Nothing
        PerakendeMenude(Sub(p)
                            Cevapla(Sub() Tikla(p.btn_GelenStoklar), adim:=Sub(f)
                                                                               Dim g As frm_Stok_Liste_Gelen = CType(f, frm_Stok_Liste_Gelen)
                                                                               g.txt_sMusteri.Text = "AKS-"
                                                                               Tikla(g.btn_ara)
                                                                               liste = CType(g.dg.DataSource, DataTable)
                                                                               Dim ac = Cevapla(Sub() BarTikla(g, "E"), adim:=Sub(e) depolar = CType(CType(e, frm_Stok_Envanter).GridControl1.DataSource, DataTable))
                                                                           End Sub)
                        End Sub)
        Console.WriteLine(Satirlar(liste, "sKodu", "lGirisMiktar1", "lMevcut", "lBekleyen", "GERCEKFIYAT", "ONCEKIMALIYET", "Durum"))
        Console.WriteLine(Satirlar(depolar, "sDepo", "GIREN", "CIKAN", "KALAN", "BEKLEYEN"))
    End Sub

    <Test>
    Public Sub Iade()
        Veriler()
        Dim depolar As DataTable = Nothing, h As frm_Stok_Hareketleri = Nothing
        PerakendeMenude(Sub(p)
                            Cevapla(Sub() Tikla(p.btn_Iadeler), adim:=Sub(f)
                                                                          Dim i As frm_tbStokIade = CType(f, frm_tbStokIade)
                                                                          i.sec_depo.SelectedValue = "AKS2"
                                                                          Tikla(i.Button2)
                                                                          Dim ac = Cevapla(Sub() BarTikla(i, "E"), adim:=Sub(e) depolar = CType(CType(e, frm_Stok_Envanter).GridControl1.DataSource, DataTable))
                                                                          ac = Cevapla(Sub() BarTikla(i, "H"), adim:=Sub(e) h = CType(e, frm_Stok_Hareketleri))
                                                                      End Sub)
                        End Sub)
        Console.WriteLine(Satirlar(depolar, "sDepo", "STOKKODU", "GIREN", "CIKAN", "KALAN", "BEKLEYEN"))
        Console.WriteLine(h.sKodu & " " & h.lbl_sAciklama.Text & " " & h.sec_giris.Text)
    End Sub
End Class
