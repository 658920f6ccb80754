''' <summary>
''' The firm (cari) jobs, behind the licence check: the firm list and picker, the firm card, and a
''' firm's balance, movements and contacts, each opened the way a user opens it.
''' </summary>
<TestFixture>
Public Class CariTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>A firm as frm_Cari_Kart saves one (firm 0's starting values, its class and note rows); returns its nFirmaID.</summary>
    Private Shared Function Firma(ByVal kod As String, ByVal ad As String) As Integer
        Const Kolonlar As String = "nOzelIskontosu, nOzelIskontosu2, nOzelIskontosu3, nOzelIskontosu4, lKrediLimiti, dteMutabakatTarihi, nVadeGun, sHitap, " &
            "sAdres1, sAdres2, sSemt, sIl, sUlke, sPostaKodu, sVergiDairesi, sVergiNo, nHesapID, sOzelNot, sKullaniciAdi, dteKayitTarihi, sFiyatTipi, " &
            "sSaticiRumuzu, bAktif, bSatisYapilamaz, bTahsilatYapilamaz, sDovizCinsi, nEnlem, nBoylam, nZiyaret, nPeriyod, sDepo"
        ' Each listed column takes firm 0's value, so a firm with nFirmaID = 0 must exist, or
        ' nothing is inserted; kod and ad go into the SQL text as they are, so they must hold no
        ' single quote.
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirma (sKodu, sAciklama, " & Kolonlar & ") SELECT '" & kod & "', '" & ad & "', " & Kolonlar & " FROM tbFirma WHERE nFirmaID = 0")
        ' The id is found by code, so each test uses firm codes no other test uses.
        Dim id As Integer = CInt(TestDatabase.Scalar("SELECT nFirmaID FROM tbFirma WHERE sKodu = '" & kod & "'"))
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirmaAciklamasi (nFirmaID, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) VALUES (" & id & ", '', '', '', '', '')",
                         "INSERT INTO tbFirmaSinifi (nFirmaID, sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, sSinifKodu5) VALUES (" & id & ", '', '', '', '', '')")
        Return id
    End Function

    Private Shared Sub Hareket(ByVal id As Integer, ByVal tip As String, ByVal borc As Decimal, ByVal alacak As Decimal, ByVal valor As String)
        ' Amounts are written with the invariant culture, so the decimal point is a dot whatever
        ' culture the SetUp set; valor is a yyyyMMdd date string.
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirmaHareketi (nFirmaID, sHareketTipi, lBorcTutar, lAlacakTutar, dteValorTarihi) VALUES (" & id & ", '" & tip & "', " &
                         borc.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & alacak.ToString(Globalization.CultureInfo.InvariantCulture) & ", '" & valor & "')")
    End Sub

    Private Shared Function Kodlar(ByVal liste As frm_Cari_Liste) As List(Of String)
        Dim k As New List(Of String)
        ' Rows are read through the view, so the list follows the grid's search and order rather
        ' than the table's.
        For i As Integer = 0 To liste.GridView1.RowCount - 1
            k.Add(CStr(liste.GridView1.GetDataRow(i)("sKodu")))
        Next
        Return k
    End Function

    ''' <summary>Main menu -> Firmalar; steps run on the firm list.</summary>
    Private Shared Sub FirmaListesinde(ByVal adimlar As Action(Of frm_Cari_Liste))
        ' The form SimpleButton1 opens must be a frm_Cari_Liste, or the cast throws before the
        ' steps run.
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton1), adim:=Sub(f) adimlar(CType(f, frm_Cari_Liste))))
    End Sub

    <Test>
    Public Sub FirmaListesiFirmalariGosterirVeAranir()
        Firma("CLST01", "Cari Liste Bir")
        Firma("CLST02", "Cari Liste Iki")
        FirmaListesinde(Sub(l)
                            Assert.That(Kodlar(l), Has.Member("CLST01").And.Member("CLST02"))
                            l.txt_sAra.Text = "CLST02"
                            Tikla(l.Button1)
                            ' A search on the code leaves only that firm, and that row is focused.
                            Assert.AreEqual({"CLST02"}, Kodlar(l).ToArray())
                            Assert.AreEqual("Cari Liste Iki", l.GridView1.GetDataRow(l.GridView1.FocusedRowHandle)("sAciklama"))
                            ' Names are sought too.
                            l.txt_sAra.Text = "Cari Liste B"
                            ' "Cari Liste B" is part of "Cari Liste Bir" but not of "Cari Liste
                            ' Iki", so only CLST01 is left.
                            Tikla(l.Button1)
                            Assert.AreEqual({"CLST01"}, Kodlar(l).ToArray())
                        End Sub)
    End Sub

    ''' <summary>The card's editor beside the label.</summary>
    Private Shared Function Kutu(ByVal kart As frm_Cari_Kart, ByVal etiket As String) As Control
        ' The label must match the text exactly; First throws InvalidOperationException when no
        ' such label exists.
        Dim lbl As Control = kart.DetailView1.Controls.Cast(Of Control)().First(Function(c) TypeOf c Is Label AndAlso c.Text = etiket)
        ' The editor is the first non-label control whose top edge lies inside the label's height,
        ' from Top up to but not including Bottom, taken in the order of the Controls collection.
        Return kart.DetailView1.Controls.Cast(Of Control)().First(Function(c) Not TypeOf c Is Label AndAlso c.Top >= lbl.Top AndAlso c.Top < lbl.Bottom)
    End Function

    ''' <summary>Types into the card's editor beside the label, as a user types.</summary>
    Private Shared Sub Yaz(ByVal kart As frm_Cari_Kart, ByVal etiket As String, ByVal metin As String)
        ' The text is set on the control directly, with no key events.
        Kutu(kart, etiket).Text = metin
    End Sub

    <Test>
    Public Sub YeniFirmaKaydedilirVeListedeGorunur()
        Dim liste As New List(Of String)
        FirmaListesinde(Sub(l)
                            Cevapla(Sub() BarTikla(l, "Y"), DialogResult.OK, Sub(f)
                                                                                 Dim k As frm_Cari_Kart = CType(f, frm_Cari_Kart)
                                                                                 ' The code is typed with spaces around it, and the
                                                                                 ' list below shows "CYENI01", so the save stores it
                                                                                 ' trimmed.
                                                                                 Yaz(k, "Kodu:", " CYENI01 ")
                                                                                 Yaz(k, "Açıklama:", "Cari Yeni Firma")
                                                                                 Yaz(k, "Açıklama1:", "ilk not")
                                                                                 BarTikla(k, "Tamam")
                                                                             End Sub)
                            ' Read after the card has closed, so the list shows the firm just
                            ' saved.
                            liste = Kodlar(l)
                        End Sub)
        Assert.AreEqual({"CYENI01"}, liste.ToArray())
        Dim id As Integer = CInt(TestDatabase.Scalar("SELECT nFirmaID FROM tbFirma WHERE sKodu = 'CYENI01' AND sAciklama = 'Cari Yeni Firma'"))
        ' The save also makes a ledger account whose code is the firm code, and links it through
        ' nHesapID.
        Assert.AreEqual("CYENI01", TestDatabase.Scalar("SELECT h.sKodu FROM tbHesapPlani h INNER JOIN tbFirma f ON f.nHesapID = h.nHesapID WHERE f.nFirmaID = " & id))
        ' Exactly one class row is made for the new firm.
        Assert.AreEqual(1, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirmaSinifi WHERE nFirmaID = " & id)))
        Assert.AreEqual("ilk not", TestDatabase.Scalar("SELECT sAciklama1 FROM tbFirmaAciklamasi WHERE nFirmaID = " & id))
    End Sub

    ''' <summary>The firm list sought on the code, then its card opened with D; steps run on the card.</summary>
    Private Shared Sub Kartinda(ByVal kod As String, ByVal adimlar As Action(Of frm_Cari_Kart), Optional ByVal sonra As Action(Of frm_Cari_Liste) = Nothing)
        FirmaListesinde(Sub(l)
                            l.txt_sAra.Text = kod
                            Tikla(l.Button1)
                            Cevapla(Sub() BarTikla(l, "D"), adim:=Sub(f) adimlar(CType(f, frm_Cari_Kart)))
                            If sonra IsNot Nothing Then sonra(l)
                        End Sub)
    End Sub

    <Test>
    Public Sub FirmaKartiDuzeltilir()
        Dim id As Integer = Firma("CDUZ01", "Cari Duzelt")
        ' With its ledger account, and without the note row (Load makes a blank one for the save to fill).
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbHesapPlani (sKodu, sAciklama) VALUES ('320.CDUZ01', 'Cari Duzelt')",
                         "UPDATE tbFirma SET nHesapID = (SELECT nHesapID FROM tbHesapPlani WHERE sKodu = '320.CDUZ01') WHERE nFirmaID = " & id,
                         "DELETE FROM tbFirmaAciklamasi WHERE nFirmaID = " & id)
        Dim ad As String = ""
        Kartinda("CDUZ01", Sub(k)
                               ' The card has loaded this firm, and its code editor is disabled,
                               ' so the code cannot be changed while editing.
                               Assert.AreEqual(id, k.nFirmaID)
                               Assert.IsFalse(k.colsKodu.Enabled)
                               Dim satir As DataRow = CType(k.DetailView1.DataSource, DataTable).Rows(0)
                               Assert.AreEqual("Cari Duzelt", satir("sAciklama"))
                               ' The card's row shows the ledger code reached through nHesapID.
                               Assert.AreEqual("320.CDUZ01", satir("sMuhasebeKodu"))
                               Yaz(k, "Açıklama:", "Cari Duzeltildi")
                               Yaz(k, "Adres1:", "Yeni Sokak 1")
                               Yaz(k, "PostaKodu:", "34710")
                               Yaz(k, "Açıklama2:", "ikinci not")
                               BarTikla(k, "Tamam")
                           End Sub, Sub(l) ad = CStr(l.GridView1.GetDataRow(l.GridView1.FocusedRowHandle)("sAciklama")))
        ' Reopened, the card shows the postcode saved.
        Dim posta As String = Nothing
        ' The card is opened a second time, so the postcode is read back from what was saved.
        Kartinda("CDUZ01", Sub(k) posta = Kutu(k, "PostaKodu:").Text)
        Assert.AreEqual("Cari Duzeltildi", ad)
        Assert.AreEqual("Yeni Sokak 1", TestDatabase.Scalar("SELECT sAdres1 FROM tbFirma WHERE nFirmaID = " & id))
        Assert.AreEqual("34710", TestDatabase.Scalar("SELECT sPostaKodu FROM tbFirma WHERE nFirmaID = " & id))
        ' Trimmed because the editor may show the stored value padded.
        Assert.AreEqual("34710", Trim(posta))
        Assert.AreEqual("ikinci not", TestDatabase.Scalar("SELECT sAciklama2 FROM tbFirmaAciklamasi WHERE nFirmaID = " & id))
        ' The blank note row made on load is filled by the save; no second row is added.
        Assert.AreEqual(1, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirmaAciklamasi WHERE nFirmaID = " & id)))
    End Sub

    <Test>
    Public Sub HareketsizFirmaSilinirHareketliFirmaSilinmez()
        Dim bos As Integer = Firma("CSIL01", "Cari Silinecek")
        Dim dolu As Integer = Firma("CSIL02", "Cari Hareketli")
        ' Only the second firm gets a movement, so it is the only one with history.
        Hareket(dolu, "CSH", 10, 0, "20260101")
        Dim cevaplar As New List(Of String)
        For Each kod As String In {"CSIL01", "CSIL02"}
            ' Each Sil is answered with Yes, and the texts of the forms it met are kept in order,
            ' two for each firm.
            Kartinda(kod, Sub(k) cevaplar.AddRange(Cevapla(Sub() BarTikla(k, "Sil"), DialogResult.Yes).Select(Function(f) Metin(f))))
        Next
        ' Each asks first (Evet answers it), then tells.
        Assert.AreEqual(4, cevaplar.Count)
        ' Index 1 is the first firm's second message and index 3 the second firm's, so the firm
        ' with no movement is deleted and the other is refused.
        StringAssert.Contains("Kayıt Başarıyla Silindi", cevaplar(1))
        StringAssert.Contains("Hareket Görmüş Kaydı Silemezsiniz", cevaplar(3))
        Assert.AreEqual(0, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirma WHERE nFirmaID = " & bos)))
        ' The note row goes with the deleted firm.
        Assert.AreEqual(0, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirmaAciklamasi WHERE nFirmaID = " & bos)))
        Assert.AreEqual(1, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirma WHERE nFirmaID = " & dolu)))
    End Sub

    ''' <summary>The values a grid shows, row by row, in the given columns.</summary>
    Private Shared Function Satirlar(ByVal v As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ParamArray kolonlar() As String) As String
        Dim sonuc As New List(Of String)
        For i As Integer = 0 To v.RowCount - 1
            Dim r As DataRow = v.GetDataRow(i)
            ' Decimals use "0.##" with the invariant culture, so 400.00 gives "400", 150.25 gives
            ' "150.25" and -150 gives "-150"; other values are trimmed text.
            sonuc.Add(String.Join("/", kolonlar.Select(Function(k) If(TypeOf r(k) Is Decimal, CDec(r(k)).ToString("0.##", Globalization.CultureInfo.InvariantCulture), CStr(r(k)).Trim()))))
        Next
        ' Columns are joined by "/" and rows by one space, in the grid's row order.
        Return String.Join(" ", sonuc)
    End Function

    <Test>
    Public Sub BelgeListesindenBakiyeHareketlerVeIletisimGorulur()
        Dim id As Integer = Firma("CBHI01", "CariBHI Firma")
        ' The invoice is dated today with the firm's name on it, so the purchase invoice search on
        ' "CariBHI" finds exactly that one document.
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbHareketTipi (sHareketTipi, sAciklama) VALUES ('CBH1', 'Cari fatura'), ('CBH2', 'Cari tahsilat')",
                         "INSERT INTO tbFirmaYetkilisi (nFirmaID, sAdi, sSoyadi, sGorevi) VALUES (" & id & ", 'Ayse', 'Cari', 'Muhasebe')",
                         "INSERT INTO tbFirmaIletisimi (nFirmaID, sIletisimAraci, sAdresNumara) VALUES (" & id & ", 'Telefon', '0212 555 00 01')",
                         "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, nFirmaID, dteFisTarihi, lFisNo, lNetTutar, sHareketTipi) VALUES ('FA ', 1, " & id & ", '" & Date.Today.ToString("yyyyMMdd") & "', 9140001, 10, 'CBH1')",
                         "INSERT INTO tbStokFisiAciklamasi (nStokFisiID, sAciklama1) SELECT nStokFisiID, '' FROM tbStokFisiMaster WHERE nFirmaID = " & id)
        ' Debits of 100 on 10 January and 300 on 20 January, and a credit of 150 on 15 January,
        ' all inserted out of date order.
        Hareket(id, "CBH1", 100, 0, "20260110")
        Hareket(id, "CBH1", 300, 0, "20260120")
        Hareket(id, "CBH2", 0, 150, "20260115")
        KeyCode.sMagaza = ""
        Dim bakiye, vade, hareketler, yetkililer, iletisim As String
        ' Purchase invoices (main menu), the firm's document sought by its name, then its B, H and I items.
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton3), adim:=Sub(f)
                Dim liste As frm_Fatura_Liste = CType(f, frm_Fatura_Liste)
                liste.txt_sAra.Text = "CariBHI"
                Tikla(liste.SimpleButton1)
                Assert.AreEqual(1, liste.GridView1.RowCount)
                Cevapla(Sub() BarTikla(liste, "B"), adim:=Sub(b)
                    Dim fb As frm_Cari_Bakiye = CType(b, frm_Cari_Bakiye)
                    bakiye = Satirlar(fb.GridView1, "sHareketTipi", "sAciklama", "lBorc", "lAlacak", "lBakiye")
                    vade = String.Join(" ", {fb.lbl_bVade.Text, fb.lbl_aVade.Text, fb.lbl_OrtGun.Text, fb.lbl_Valor.Text, fb.lbl_sKodu.Text})
                End Sub)
                Cevapla(Sub() BarTikla(liste, "H"), adim:=Sub(h) hareketler = Satirlar(CType(h, frm_Cari_Hareketleri).GridView1, "sHareketTipi", "lBorcTutar", "lAlacakTutar"))
                Cevapla(Sub() BarTikla(liste, "I"), adim:=Sub(i)
                    yetkililer = Satirlar(CType(i, frm_Cari_Iletisim).GridView1, "sAdi", "sSoyadi", "sGorevi")
                    iletisim = Satirlar(CType(i, frm_Cari_Iletisim).GridView2, "sIletisimAraci", "sAdresNumara")
                End Sub)
            End Sub))
        ' Each movement type is summed by itself and its balance is debit minus credit: CBH1 is
        ' 100 + 300 = 400, CBH2 is 0 - 150 = -150.
        Assert.AreEqual("CBH1/Cari fatura/400/0/400 CBH2/Cari tahsilat/0/150/-150", bakiye)
        ' Debits due on average 8 days after the first value date (100 on day 0, 300 on day 10), credits on day 5.
        StringAssert.IsMatch("^18/01/2026\S* .*15/01/2026\S* .*-3 0 CBHI01$", vade)
        ' The movements come in value-date order (10th, 15th, 20th), not in the order they were
        ' inserted.
        Assert.AreEqual("CBH1/100/0 CBH2/0/150 CBH1/300/0", hareketler)
        Assert.AreEqual("Ayse/Cari/Muhasebe", yetkililer)
        Assert.AreEqual("Telefon/0212 555 00 01", iletisim)
    End Sub

    <Test>
    Public Sub IadeEkraniFirmayiListedenSecer()
        Dim id As Integer = Firma("CSEC01", "Cari Secilen")
        Firma("CSEC02", "Cari Secilmeyen")
        ' The return screen gets the test database connection through KeyCode before the retail
        ' menu opens it.
        KeyCode.connection = TestDatabase.Connection
        Dim iade As frm_tbStokIade = Nothing
        ' Retail menu -> İadeler -> "?" beside the firm box: the list as a picker.
        PerakendeMenude(Sub(p) Cevapla(Sub() Tikla(p.btn_Iadeler), adim:=Sub(f)
                iade = CType(f, frm_tbStokIade)
                Cevapla(Sub() Tikla(iade.Button1), DialogResult.OK, Sub(g)
                    Dim l As frm_Cari_Liste = CType(g, frm_Cari_Liste)
                    ' The list knows it was opened as a picker.
                    Assert.IsTrue(l.islemstatus)
                    l.txt_sAra.Text = "CSEC"
                    Tikla(l.Button1)
                    ' Both CSEC firms match the search, and the checks below expect CSEC01, so it
                    ' must be in the first row.
                    l.GridView1.FocusedRowHandle = 0
                    BarTikla(l, "Tamam")
                    Assert.AreEqual(DialogResult.OK, l.DialogResult)
                End Sub)
            End Sub))
        ' Tamam on the picker passes the picked firm's id, code and name back to the return
        ' screen.
        Assert.AreEqual(id, iade.nFirmaID)
        Assert.AreEqual("CSEC01", iade.txt_musterino.Text)
        Assert.AreEqual("Cari Secilen", iade.sFirmaAciklama)
    End Sub

    <Test>
    Public Sub YeniKartSonKodIleOnekinSonFirmaKodunuGosterir()
        Firma("H29F01", "Son Kod Bir")
        ' Two codes share the H29F prefix; Son Kod must show H29F09, the higher of the two.
        Firma("H29F09", "Son Kod Dokuz")
        Dim gorulen As String = Nothing
        FirmaListesinde(Sub(l) Cevapla(Sub() BarTikla(l, "Y"), adim:=Sub(f) Cevapla(Sub() BarTikla(f, "Son Kod"), adim:=Sub(d)
                                                                                                                          Dim s As frm_tbSonKod = CType(d, frm_tbSonKod)
                                                                                                                          s.txt_sKodu.Text = "H29F"
                                                                                                                          Tikla(s.btn_Ara)
                                                                                                                          BarTikla(s, "Tamam")
                                                                                                                          ' Both the shown code and the dialog result are
                                                                                                                          ' kept, so the check covers the search and the
                                                                                                                          ' Tamam.
                                                                                                                          gorulen = s.lbl_kod.Text & " " & s.DialogResult.ToString
                                                                                                                      End Sub)))
        Assert.AreEqual("H29F09 OK", gorulen)
    End Sub

    <Test>
    Public Sub YeniKartKullanilmisKoduKaydetmezVazgecKapatirKlavyeAcar()
        Firma("CKUL01", "Cari Kullanilan")
        Dim mesajlar As New List(Of String)
        Dim acik As Boolean
        FirmaListesinde(Sub(l) Cevapla(Sub() BarTikla(l, "Y"), adim:=Sub(f)
                Dim k As frm_Cari_Kart = CType(f, frm_Cari_Kart)
                ' Klavye puts the input panel on the card and makes it visible.
                BarTikla(k, "Klavye")
                Assert.IsTrue(k.Controls.Contains(InputKeyboard.InputPanelInstance) AndAlso InputKeyboard.bVisible)
                Yaz(k, "Kodu:", "CKUL01")
                Yaz(k, "Açıklama:", "Cari Ikinci")
                ' The code is already used, so Tamam gives exactly one message and saves nothing.
                mesajlar.AddRange(Cevapla(Sub() BarTikla(k, "Tamam")).Select(Function(m) Metin(m)))
                ' The card stays open with what was typed; Vazgeç closes it.
                acik = k.Visible
                Yaz(k, "Kodu:", "CKUL02")
                ' Vazgeç closes the card after the code has been changed, and the check below
                ' shows that CKUL02 is not saved either.
                BarTikla(k, "Vazgeç")
                Assert.IsFalse(k.Visible)
            End Sub))
        Assert.AreEqual(1, mesajlar.Count)
        StringAssert.Contains("Kaydı Daha Önce Kullanılmış", mesajlar(0))
        Assert.IsTrue(acik)
        Assert.AreEqual(0, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbFirma WHERE sAciklama = 'Cari Ikinci' OR sKodu = 'CKUL02'")))
        ' Neither the refused save nor the closed card leaves a ledger account behind.
        Assert.AreEqual(0, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbHesapPlani WHERE sKodu IN ('CKUL01', 'CKUL02')")))
    End Sub
End Class
