''' <summary>
''' Pricing (frm_Stok_Fiyatlandir, from the returns list's F item) and print settings
''' (frm_StokYazdir, from the receipts list's Y item), each driven from the retail menu.
''' </summary>
<TestFixture>
Public Class StokFiyatYazdirTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>Models FY23 (unpriced) and FY23B (its two items priced 10 and 11), each with two items; a supplier, a depot, a return line for an item of each and a price type of nAST 4.</summary>
    <OneTimeSetUp>
    Public Sub Veriler()
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbRenk (sRenk, sRenkAdi) VALUES ('FY23R', 'Kırmızı')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('FY23D', 'Depo FY23')",
            "INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('FY23F', 'Tedarikçi FY23')",
            "INSERT INTO tbFiyatTipi (sFiyatTipi, sAciklama, nAST) VALUES ('FY23S', 'Satış FY23', 1)",
            "INSERT INTO tbFiyatTipi (sFiyatTipi, sAciklama, nAST) VALUES ('FY23A', 'Alış FY23', 4)",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23-36', 'FY23', 'Gömlek FY23', 'FY23R', '36')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23-38', 'FY23', 'Gömlek FY23', 'FY23R', '38')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23B-1', 'FY23B', 'Etek FY23', 'FY23R', '1')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23B-2', 'FY23B', 'Etek FY23', 'FY23R', '2')",
            "INSERT INTO tbStokIade (nFirmaID, nStokID, sDepo, lMiktar, sAciklama, bIadeEdildi, dteKayitTarihi) " &
            "SELECT f.nFirmaID, s.nStokID, 'FY23D', 1, '', 0, GETDATE() FROM tbFirma f, tbStok s WHERE f.sKodu = 'FY23F' AND s.sKodu IN ('FY23-36', 'FY23B-1')",
            "INSERT INTO tbStokFiyati SELECT nStokID, 'FY23S', CASE sKodu WHEN 'FY23B-1' THEN 10 ELSE 11 END, GETDATE(), '', GETDATE() FROM tbStok WHERE sModel = 'FY23B'")
    End Sub

    ''' <summary>The return lines go again: the returns screen of other tests lists every line of the day.</summary>
    <OneTimeTearDown>
    Public Sub IadelerSilinir()
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbStokIade WHERE nFirmaID IN (SELECT nFirmaID FROM tbFirma WHERE sKodu = 'FY23F')")
    End Sub

    ''' <summary>The retail menu for Admin, with the store (depot FY23D) chosen at login and the price types login reads from the user's APERSONEL row.</summary>
    Private Shared Sub Perakendede(ByVal adimlar As Action(Of frm_Perakende))
        Dim magaza As String = KeyCode.sMagaza
        KeyCode.sMagaza = "FY23D"
        Try
            AnaMenude(AdminNo(), Sub(m)
                                     m.sFiyatA = "" : m.sFiyatM = "FY23M"
                                     Cevapla(Sub() Tikla(m.SimpleButton9), adim:=Sub(f) adimlar(CType(f, frm_Perakende)))
                                 End Sub)
        Finally
            KeyCode.sMagaza = magaza
        End Try
    End Sub

    ''' <summary>How many items of the model have a FY23S price, and the highest.</summary>
    Private Shared Function Fiyatlar(ByVal sModel As String) As String
        Dim kosul As String = " FROM tbStokFiyati f, tbStok s WHERE f.nStokID = s.nStokID AND s.sModel = '" & sModel & "' AND f.sFiyatTipi = 'FY23S'"
        Return TestDatabase.Scalar("SELECT COUNT(*)" & kosul).ToString & " " & CDec(TestDatabase.Scalar("SELECT ISNULL(MAX(lFiyat), 0)" & kosul)).ToString("0.##")
    End Function

    ''' <summary>Iadeler, Listele (on the store's depot FY23D), the return line of the stock, F: the steps run on the pricing screen, on the first FY23S row.</summary>
    Private Shared Sub Fiyatlandirda(ByVal sKodu As String, ByVal adim As Action(Of frm_Stok_Fiyatlandir))
        Perakendede(Sub(p) Cevapla(Sub() Tikla(p.btn_Iadeler), adim:=
            Sub(f)
                Dim iade As frm_tbStokIade = CType(f, frm_tbStokIade)
                Tikla(iade.Button2)
                Dim satirlar As DataTable = CType(iade.dg.DataSource, DataTable)
                iade.dg.ActiveRowIndex = satirlar.Rows.IndexOf(satirlar.Select("sKodu = '" & sKodu & "'")(0))
                Cevapla(Sub() BarTikla(iade, "F"), adim:=
                    Sub(g)
                        Dim fiyat As frm_Stok_Fiyatlandir = CType(g, frm_Stok_Fiyatlandir)
                        For i As Integer = fiyat.GridView2.RowCount - 1 To 0 Step -1
                            If fiyat.GridView2.GetDataRow(i)("sFiyatTipi") = "FY23S" Then fiyat.GridView2.FocusedRowHandle = i
                        Next
                        adim(fiyat)
                    End Sub)
            End Sub))
    End Sub

    ''' <summary>The price box sets, changes and deletes the price type's price on every item of the model.</summary>
    <Test>
    Public Sub FiyatKutusuFiyatiKoyarDegistirirVeSiler()
        Dim goruldu As New List(Of String)
        Fiyatlandirda("FY23-36", Sub(fiyat)
                                     goruldu.Add(fiyat.lbl_sFiyatTipi.Text & " " & fiyat.txt_lFiyat1.Text)
                                     For Each deger As String In {"12*5", "15", "0"}
                                         fiyat.txt_lFiyat1.Text = deger
                                         Tikla(fiyat.btn_degistir)
                                         goruldu.Add(Fiyatlar("FY23") & " / " & fiyat.txt_lFiyat1.Text)
                                     Next
                                 End Sub)
        Assert.AreEqual({"Satış FY23: 0.00", "2 12.5 / 12.50", "2 15 / 15.00", "0 0 / 0.00"}, goruldu.ToArray())
    End Sub

    ''' <summary>A text that is no number is refused; items priced apart show the type twice, a type of nAST 4 not at all, and a new price leaves them as they are.</summary>
    <Test>
    Public Sub SayiOlmayanReddedilirAyriFiyatlarDegismez()
        Dim goruldu As New List(Of String)
        Fiyatlandirda("FY23B-1", Sub(fiyat)
                                      goruldu.Add(CType(fiyat.dg.DataSource, DataTable).Select("sFiyatTipi = 'FY23S'").Length.ToString)
                                      goruldu.Add(CType(fiyat.dg.DataSource, DataTable).Select("sFiyatTipi = 'FY23A'").Length.ToString)
                                      fiyat.txt_lFiyat1.Text = "on"
                                      Dim acilan = Cevapla(Sub() Tikla(fiyat.btn_degistir))
                                      goruldu.Add(Metin(acilan(0)))
                                      fiyat.txt_lFiyat1.Text = "20"
                                      Tikla(fiyat.btn_degistir)
                                      goruldu.Add(Fiyatlar("FY23B"))
                                  End Sub)
        Assert.AreEqual("2", goruldu(0))
        Assert.AreEqual("0", goruldu(1))
        StringAssert.Contains("Lütfen Sayısal Veri Giriniz", goruldu(2))
        Assert.AreEqual("2 11", goruldu(3))
    End Sub

    ''' <summary>Clicks the button of a grid cell, at its right end, as the mouse does.</summary>
    Private Shared Sub HucreDugmesi(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal satir As Integer, ByVal baslik As String)
        Dim dgv As DataGridView = grid.Controls.OfType(Of DataGridView)().Single()
        Dim kolon As DataGridViewColumn = dgv.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText = baslik)
        dgv.CurrentCell = dgv(kolon.Index, satir)
        Cagir(dgv, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(kolon.Index, satir, kolon.Width - 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
    End Sub

    ''' <summary>The print settings screen as the receipts list (opened as the retail menu's Satış opens it) opens it with its Y item.</summary>
    Private Shared Sub StokYazdirda(ByVal adim As Action(Of frm_StokYazdir), Optional ByVal sql As String = "")
        Perakendede(Sub(p)
                        ' frm_Main has made tbStokYazdir by now.
                        TestDatabase.Run(TestDatabase.Name, sql)
                        Dim liste As New frm_PerakendeSatis_Liste With {.nFirmaNo = p.nFirmano, .nDonemNo = p.nDonemno, .sConnection = p.sConnection}
                        Cevapla(Sub() liste.ShowDialog(), adim:=Sub(l) Cevapla(Sub() BarTikla(l, "Y"), adim:=Sub(y) adim(CType(y, frm_StokYazdir))))
                    End Sub)
    End Sub

    ''' <summary>Code:file of each print setting of the model's stocks, in the order stored.</summary>
    Private Shared Function Ayarlar(Optional ByVal sModel As String = "FY23Y") As String
        Dim kodlar As New List(Of String)
        Using cn As New Data.SqlClient.SqlConnection(TestDatabase.Connection), cmd As New Data.SqlClient.SqlCommand("SELECT s.sKodu + ':' + y.sFile FROM tbStokYazdir y, tbStok s WHERE y.nStokID = s.nStokID AND s.sModel = '" & sModel & "' ORDER BY y.nKayitID", cn)
            cn.Open()
            Using r = cmd.ExecuteReader()
                While r.Read()
                    kodlar.Add(r.GetString(0))
                End While
            End Using
        End Using
        Return String.Join(" ", kodlar)
    End Function

    ''' <summary>The codes of the model's stocks in the print settings list.</summary>
    Private Shared Function Satirlar(ByVal y As frm_StokYazdir, Optional ByVal sModel As String = "FY23Y") As String
        Dim kodlar As New List(Of String)
        For i As Integer = 0 To y.GridView1.RowCount - 1
            If CStr(y.GridView1.GetDataRow(i)("sKodu")).StartsWith(sModel) Then kodlar.Add(CStr(y.GridView1.GetDataRow(i)("sKodu")))
        Next
        Return String.Join(" ", kodlar)
    End Function

    ''' <summary>Ekle adds the stocks given a quantity in the stock list (not the focused one), the format cell's button sets a row's layout file, Sil deletes the row.</summary>
    <Test>
    Public Sub YazdirmaAyariEklenirFormatiSecilirVeSilinir()
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbStok (sKodu, sModel, sAciklama) VALUES ('FY23Y-1', 'FY23Y', 'Çorap 1')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama) VALUES ('FY23Y-2', 'FY23Y', 'Çorap 2')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama) VALUES ('FY23Y-3', 'FY23Y', 'Çorap 3')")
        Dim dosya As String = IO.Path.Combine(IO.Path.GetTempPath(), "Perakende_satis_FY23.fr3")
        IO.File.WriteAllText(dosya, "")
        Dim goruldu As New List(Of String)
        StokYazdirda(Sub(y)
                         Cevapla(Sub() BarTikla(y, "Ekle"), DialogResult.OK, Sub(f)
                                                                                  Dim liste As frm_Stok_Liste = CType(f, frm_Stok_Liste)
                                                                                  liste.txt_sAra.Text = "FY23Y-"
                                                                                  Cagir(liste.txt_sAra, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                                                  liste.GridView1.GetDataRow(0)("lMiktar") = 1
                                                                                  liste.GridView1.GetDataRow(2)("lMiktar") = 1
                                                                                  liste.GridView1.FocusedRowHandle = 1
                                                                                  BarTikla(liste, "Tamam")
                                                                              End Sub)
                         goruldu.Add(Satirlar(y) & " / " & Ayarlar())
                         Dim satir As Integer = y.GridView1.RowCount - 1
                         Cevapla(Sub() HucreDugmesi(y.GridControl1, satir, "Format"), DialogResult.OK, Sub(d)
                                                                                                          d.Controls.OfType(Of ComboBox)().Single(Function(c) c.Text.EndsWith(".fr3")).Text = dosya
                                                                                                          Tikla(d.Controls.OfType(Of Button)().Single(Function(c) c.Text = "Open"))
                                                                                                      End Sub)
                         goruldu.Add(Ayarlar())
                         Dim acilan = Cevapla(Sub() BarTikla(y, "Sil"), DialogResult.Yes)
                         goruldu.Add(Metin(acilan(0)))
                         goruldu.Add(Satirlar(y) & " / " & Ayarlar())
                     End Sub)
        Assert.AreEqual({"FY23Y-1 FY23Y-3 / FY23Y-1: FY23Y-3:", "FY23Y-1: FY23Y-3:" & dosya, "Satırı Silmek İstediğinize Eminsiniz...?", "FY23Y-1 / FY23Y-1:"}, goruldu.ToArray())
    End Sub

    ''' <summary>The list shows the stored settings; Ekle leaves out a picked stock that already has one.</summary>
    <Test>
    Public Sub KayitliAyarListelenirVeTekrarEklenmez()
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbStok (sKodu, sModel, sAciklama) VALUES ('FY23Z-1', 'FY23Z', 'Kemer 1')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama) VALUES ('FY23Z-2', 'FY23Z', 'Kemer 2')")
        Dim goruldu As New List(Of String)
        StokYazdirda(Sub(y)
                         goruldu.Add(Satirlar(y, "FY23Z"))
                         Cevapla(Sub() BarTikla(y, "Ekle"), DialogResult.OK, Sub(f)
                                                                                  Dim liste As frm_Stok_Liste = CType(f, frm_Stok_Liste)
                                                                                  liste.txt_sAra.Text = "FY23Z-"
                                                                                  Cagir(liste.txt_sAra, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                                                  liste.GridView1.GetDataRow(0)("lMiktar") = 1
                                                                                  liste.GridView1.GetDataRow(1)("lMiktar") = 1
                                                                                  BarTikla(liste, "Tamam")
                                                                              End Sub)
                         goruldu.Add(Satirlar(y, "FY23Z") & " / " & Ayarlar("FY23Z"))
                     End Sub, "INSERT INTO tbStokYazdir (nStokID, sPrinter, sFile, dteKayitTarihi, sKullaniciAdi, dteSonUpdateTarihi, sSonKullaniciAdi) " &
                              "SELECT nStokID, 'Yazici', 'a.fr3', GETDATE(), '', GETDATE(), '' FROM tbStok WHERE sKodu = 'FY23Z-1'")
        Assert.AreEqual({"FY23Z-1", "FY23Z-1 FY23Z-2 / FY23Z-1:a.fr3 FY23Z-2:"}, goruldu.ToArray())
    End Sub
End Class
