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

    ''' <summary>A model FY23 with two items, a supplier, a depot and a return line for the first item.</summary>
    <OneTimeSetUp>
    Public Sub Veriler()
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbRenk (sRenk, sRenkAdi) VALUES ('FY23R', 'Kırmızı')",
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('FY23D', 'Depo FY23')",
            "INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('FY23F', 'Tedarikçi FY23')",
            "INSERT INTO tbFiyatTipi (sFiyatTipi, sAciklama, nAST) VALUES ('FY23S', 'Satış FY23', 1)",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23-36', 'FY23', 'Gömlek FY23', 'FY23R', '36')",
            "INSERT INTO tbStok (sKodu, sModel, sAciklama, sRenk, sBeden) VALUES ('FY23-38', 'FY23', 'Gömlek FY23', 'FY23R', '38')",
            "INSERT INTO tbStokIade (nFirmaID, nStokID, sDepo, lMiktar, sAciklama, bIadeEdildi, dteKayitTarihi) " &
            "SELECT f.nFirmaID, s.nStokID, 'FY23D', 1, '', 0, GETDATE() FROM tbFirma f, tbStok s WHERE f.sKodu = 'FY23F' AND s.sKodu = 'FY23-36'")
    End Sub

    ''' <summary>The retail menu for Admin, with the price types login reads from the user's APERSONEL row.</summary>
    Private Shared Sub Perakendede(ByVal adimlar As Action(Of frm_Perakende))
        AnaMenude(AdminNo(), Sub(m)
                                 m.sFiyatA = "" : m.sFiyatM = "FY23M"
                                 Cevapla(Sub() Tikla(m.SimpleButton9), adim:=Sub(f) adimlar(CType(f, frm_Perakende)))
                             End Sub)
    End Sub

    ''' <summary>How many items of FY23 have a FY23S price, and the highest.</summary>
    Private Shared Function Fiyatlar() As String
        Dim kosul As String = " FROM tbStokFiyati f, tbStok s WHERE f.nStokID = s.nStokID AND s.sModel = 'FY23' AND f.sFiyatTipi = 'FY23S'"
        Return TestDatabase.Scalar("SELECT COUNT(*)" & kosul).ToString & " " & CDec(TestDatabase.Scalar("SELECT ISNULL(MAX(lFiyat), 0)" & kosul)).ToString("0.##")
    End Function

    ''' <summary>Iadeler, Listele, the line of FY23-36, F: the price box sets, changes and deletes the price type's price for the model.</summary>
    <Test>
    Public Sub FiyatKutusuFiyatiKoyarDegistirirVeSiler()
        Dim goruldu As New List(Of String)
        Perakendede(Sub(p) Cevapla(Sub() Tikla(p.btn_Iadeler), adim:=
            Sub(f)
                Dim iade As frm_tbStokIade = CType(f, frm_tbStokIade)
                iade.sec_depo.SelectedValue = "FY23D"
                Tikla(iade.Button2)
                Dim satirlar As DataTable = CType(iade.dg.DataSource, DataTable)
                iade.dg.ActiveRowIndex = satirlar.Rows.IndexOf(satirlar.Select("sKodu = 'FY23-36'")(0))
                Cevapla(Sub() BarTikla(iade, "F"), adim:=
                    Sub(g)
                        Dim fiyat As frm_Stok_Fiyatlandir = CType(g, frm_Stok_Fiyatlandir)
                        For i As Integer = 0 To fiyat.GridView2.RowCount - 1
                            If fiyat.GridView2.GetDataRow(i)("sFiyatTipi") = "FY23S" Then fiyat.GridView2.FocusedRowHandle = i
                        Next
                        goruldu.Add(fiyat.lbl_sFiyatTipi.Text & " " & fiyat.txt_lFiyat1.Text)
                        For Each deger As String In {"12*5", "15", "0"}
                            fiyat.txt_lFiyat1.Text = deger
                            Tikla(fiyat.btn_degistir)
                            goruldu.Add(Fiyatlar() & " / " & fiyat.txt_lFiyat1.Text)
                        Next
                    End Sub)
            End Sub))
        Assert.AreEqual({"Satış FY23: 0.00", "2 12.5 / 12.50", "2 15 / 15.00", "0 0 / 0.00"}, goruldu.ToArray())
    End Sub

End Class
