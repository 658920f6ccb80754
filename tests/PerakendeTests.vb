Imports System.Globalization
Imports System.Reflection

''' <summary>
''' The retail sale, behind the licence check: the retail menu, the cashier's dialog, the cashier's
''' receipts list and the receipt entry, each driven from the retail menu as a user drives it.
''' </summary>
<TestFixture>
Public Class PerakendeTests
    ' Customers 917001 (with address and notes) and 917002, stock PRK-A at 12.50 and PRK-B at
    ' 3.25 (barcode 8690917000029), stores PRKM and PRKN; the cashier is PRK.
    Private Shared nMusteri1, nMusteri2 As Long

    ''' <summary>
    ''' Runs once for the fixture, after TestDatabase has created the database. It adds the stores,
    ''' customers, stock cards, their type-1 prices and PRK-B's barcode that the tests below look up
    ''' by code. The price type '1' matches the KeyCode.sFiyat1 value that Kultur sets before each
    ''' test.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Veriler()
        TestDatabase.Run(TestDatabase.Name,
            "INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('PRKM', 'Perakende M') INSERT INTO tbDepo (sDepo, sAciklama) VALUES ('PRKN', 'Perakende N')",
            "INSERT INTO tbMusteri (lKodu, sAdi, sSoyadi, sEvAdresi1, sEvAdresi2, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) VALUES (917001, 'Ayşe', 'Perakendeci', 'Çarşı Sk. 1', 'Merkez', 'İyi', 'müşteri', '', '', '')",
            "INSERT INTO tbMusteri (lKodu, sAdi, sSoyadi, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) VALUES (917002, 'Veli', 'Perakendeci', '', '', '', '', '')",
            "INSERT INTO tbStok (sKodu, sAciklama) VALUES ('PRK-A', 'Perakende A') INSERT INTO tbStok (sKodu, sAciklama) VALUES ('PRK-B', 'Perakende B')",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, '1', 12.50 FROM tbStok WHERE sKodu = 'PRK-A'",
            "INSERT INTO tbStokFiyati (nStokID, sFiyatTipi, lFiyat) SELECT nStokID, '1', 3.25 FROM tbStok WHERE sKodu = 'PRK-B'",
            "INSERT INTO tbStokBarkodu (nStokID, sBarkod) SELECT nStokID, '8690917000029' FROM tbStok WHERE sKodu = 'PRK-B'")
        ' The customers' internal ids are kept so that assertions can compare the nMusteriID a
        ' form or list row reports with the customer chosen by its code.
        nMusteri1 = CLng(TestDatabase.Scalar("SELECT nMusteriID FROM tbMusteri WHERE lKodu = 917001"))
        nMusteri2 = CLng(TestDatabase.Scalar("SELECT nMusteriID FROM tbMusteri WHERE lKodu = 917002"))
    End Sub

    ''' <summary>
    ''' Holds the four KeyCode globals as they were before each test, in the order Geri restores
    ''' them. This stops a test that changes them, such as the one setting the cashier to VC, from
    ''' leaking into the next test.
    ''' </summary>
    Private onceki() As String

    <SetUp>
    Public Sub Kultur()
        ' Runs per test because each test gets its own culture. The "." decimal separator is what
        ' makes expected strings such as "28.25" and Format(…, "0.00") agree.
        TestDatabase.GirisKulturu()
        ' What frm_Login sets at login: the connection, the store, the salesperson, the first price type.
        onceki = {KeyCode.connection, KeyCode.sMagaza, KeyCode.sSaticiRumuzu, KeyCode.sFiyat1}
        ' Login does not run here, so the session values it would set are put in by hand: store
        ' PRKM, cashier PRK and price type 1.
        KeyCode.connection = TestDatabase.Connection
        KeyCode.sMagaza = "PRKM"
        KeyCode.sSaticiRumuzu = "PRK"
        KeyCode.sFiyat1 = "1"
    End Sub

    <TearDown>
    Public Sub Geri()
        ' Puts back the values saved in onceki, element by element in the order Kultur stored
        ' them.
        KeyCode.connection = onceki(0) : KeyCode.sMagaza = onceki(1) : KeyCode.sSaticiRumuzu = onceki(2) : KeyCode.sFiyat1 = onceki(3)
    End Sub

    ''' <summary>
    ''' Reads a public instance field of a form, trying each name in turn. This lets one call cover
    ''' forms that spell the same value differently (nFirmaNo or firmano). It returns Nothing when
    ''' no name matches, and also when the field holds Nothing.
    ''' </summary>
    Private Shared Function Alan(ByVal f As Object, ByVal ParamArray adlar() As String) As Object
        For Each ad As String In adlar
            ' IgnoreCase lets "nFirmaNo" match fields whose case differs. Properties and
            ' non-public fields are never found.
            Dim fi As FieldInfo = f.GetType().GetField(ad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
            If fi IsNot Nothing Then Return fi.GetValue(f)
        Next
        Return Nothing
    End Function

    ''' <summary>The form's name with the slip type, direction and operation lock it was given.</summary>
    Private Shared Function Tanim(ByVal f As Object) As String
        ' Builds strings such as "frm_tbTalep_Liste 1 0 True": the type name, then the slip type
        ' and direction when the form has an sFisTipi field, then whether the operation selector
        ' is enabled for the two list forms.
        Dim s As String = f.GetType().Name
        If Alan(f, "sFisTipi") IsNot Nothing Then s &= " " & CStr(Alan(f, "sFisTipi")) & " " & CStr(Alan(f, "nGirisCikis"))
        If TypeOf f Is frm_tbTalep_Liste Then s &= " " & CType(f, frm_tbTalep_Liste).sec_sIslem.Enabled
        If TypeOf f Is frm_tbReyon_Liste Then s &= " " & CType(f, frm_tbReyon_Liste).sec_sIslem.Enabled
        Return s
    End Function

    ''' <summary>
    ''' Opens each retail-menu button's screen once. Every button must open exactly one modal form
    ''' of the expected kind, carrying the main menu's firm, period, connection, price types and
    ''' user.
    ''' </summary>
    <Test>
    Public Sub PerakendeMenusuDugmeleriEkranlariniDegerleriyleAcar()
        AnaMenude(AdminNo(), Sub(m)
                                 ' Distinct non-default values are set on the menu, so each opened
                                 ' form can be checked to have received them rather than its own
                                 ' defaults.
                                 m.nFirmano = 7 : m.nDonemno = 3
                                 m.sFiyatTipi1 = "P1" : m.sFiyatTipi4 = "P4" : m.sFiyatA = "PA" : m.sFiyatM = "PM"
                                 ' SimpleButton9 opens frm_Perakende modally. The step then runs
                                 ' inside that window's modal loop while the outer timer is
                                 ' stopped.
                                 Cevapla(Sub() Tikla(m.SimpleButton9), adim:=
                                     Sub(f)
                                         Dim p As frm_Perakende = CType(f, frm_Perakende)
                                         ' Maps each button to the Tanim string its window must
                                         ' produce. The doubled space in "PF  3" is part of that
                                         ' expected string as it stands.
                                         Dim beklenen As New Dictionary(Of Control, String) From {
                                             {p.btn_Musteri, "frm_Musteri_Liste"}, {p.btn_Stok, "frm_Stok_Liste"}, {p.btn_FiyatGor, "frm_Stok_Izle"},
                                             {p.btn_Etiket, "frm_tbTalep_Liste 0 0 True"}, {p.btn_Lojistik, "frm_tbTalep_Liste 1 0 True"},
                                             {p.btn_Transfer, "frm_tbTalep_Liste 2 0 True"}, {p.btn_ReyonFisi, "frm_tbReyon_Liste 1 0 True"},
                                             {p.btn_Sayim, "frm_Kasiyer"}, {p.btn_Paket, "frm_Paket_liste"},
                                             {p.btn_GelenStoklar, "frm_Stok_Liste_Gelen 1 0"}, {p.btn_SatisKalan, "frm_Stok_Liste_Kalan 1 0"},
                                             {p.btn_BekleyenMusteri, "frm_Musteri_Liste_Bekleyen"}, {p.btn_Teslimatlar, "frm_Fatura_Liste PF  3"},
                                             {p.btn_YazdirEtiket, "frm_Stok_Etiket_Yazdir"}, {p.btn_Iadeler, "frm_tbStokIade"}}
                                         For Each b In beklenen
                                             ' Captured by the inner step so the window can be
                                             ' inspected after Cevapla has closed it with Cancel.
                                             Dim acilan As Form = Nothing
                                             ' Vazgeç on the cashier's dialog: no receipts list follows it.
                                             Dim hepsi = Cevapla(Sub() Tikla(b.Key), adim:=Sub(c)
                                                                                             acilan = c
                                                                                             ' Answering the cashier's dialog with Vazgeç closes
                                                                                             ' it without OK, so hepsi keeps one entry.
                                                                                             If TypeOf c Is frm_Kasiyer Then Tikla(CType(c, frm_Kasiyer).btn_Vazgec)
                                                                                         End Sub)
                                             ' Exactly one modal window per button: a second one
                                             ' would mean the screen chained another dialog.
                                             Assert.AreEqual(1, hepsi.Count, b.Key.Text)
                                             Assert.AreEqual(b.Value, Tanim(acilan), b.Key.Text)
                                             ' CInt of Nothing is 0, so a form lacking both field
                                             ' names fails here instead of being skipped.
                                             Assert.AreEqual(7, CInt(Alan(acilan, "nFirmaNo", "firmano")), b.Key.Text)
                                             Assert.AreEqual(3, CInt(Alan(acilan, "nDonemNo", "donemno")), b.Key.Text)
                                             ' The cashier's dialog is left out of the connection
                                             ' check, while every other form must carry the test
                                             ' connection.
                                             If Not TypeOf acilan Is frm_Kasiyer Then Assert.AreEqual(TestDatabase.Connection, CStr(Alan(acilan, "sConnection")), b.Key.Text)
                                             ' The price-type check is made only on forms that
                                             ' have an sFiyatM field. Each of the four values must
                                             ' match what was set on the menu: P1, P4, PA and PM.
                                             If Alan(acilan, "sFiyatM") IsNot Nothing Then
                                                 Assert.AreEqual("P1 P4 PA PM", Alan(acilan, "sFiyatTipi1", "sFiyat1") & " " & Alan(acilan, "sFiyatTipi4", "sFiyat4") & " " & Alan(acilan, "sFiyatA") & " " & Alan(acilan, "sFiyatM"), b.Key.Text)
                                             End If
                                             ' The stock list and the pending customers are not handed the user.
                                             If Not TypeOf acilan Is frm_Stok_Liste AndAlso Not TypeOf acilan Is frm_Musteri_Liste_Bekleyen AndAlso Alan(acilan, "sKullanici") IsNot Nothing Then
                                                 ' "Admin" is the name of the user whose number
                                                 ' AnaMenude put in KeyCode.Kullanici.
                                                 Assert.AreEqual("Admin", CStr(Alan(acilan, "sKullanici")), b.Key.Text)
                                             End If
                                             ' The deliveries list must be opened with
                                             ' "Teslimatlar" as its only slip type and the
                                             ' selector locked, so the user cannot switch it.
                                             If TypeOf acilan Is frm_Fatura_Liste Then
                                                 Dim fl As frm_Fatura_Liste = CType(acilan, frm_Fatura_Liste)
                                                 CollectionAssert.AreEqual({"Teslimatlar"}, fl.sec_FisTipi.Properties.Items)
                                                 Assert.IsFalse(fl.sec_FisTipi.Enabled)
                                             End If
                                             ' The returns screen must be opened with bFirma off.
                                             If TypeOf acilan Is frm_tbStokIade Then Assert.IsFalse(CType(acilan, frm_tbStokIade).bFirma)
                                         Next
                                         ' BarTikla also asserts that no other control covers the
                                         ' item's middle. Each of these bar items must open
                                         ' exactly one modal window; Single throws otherwise.
                                         Dim hesap = Cevapla(Sub() BarTikla(p, "Hesap Makinası"))
                                         Assert.IsInstanceOf(Of frm_Calculator)(hesap.Single())
                                         Assert.IsInstanceOf(Of frm_tbNakitKasa)(Cevapla(Sub() BarTikla(p, "Kasa")).Single())
                                         ' Çıkış opens nothing modal and must hide the retail
                                         ' menu.
                                         BarTikla(p, "Çıkış")
                                         Assert.IsFalse(p.Visible)
                                     End Sub)
                             End Sub)
    End Sub

    ''' <summary>
    ''' From the retail menu's Satış: the cashier's dialog gets the steps, its OK opens the receipts
    ''' list, which gets the steps in turn.
    ''' </summary>
    Private Shared Sub Satista(ByVal kasiyer As Action(Of frm_Kasiyer), ByVal liste As Action(Of frm_PerakendeSatis_Liste))
        ' Every window that opens under Satış goes through one step, which branches on type.
        ' Windows the step leaves without a result get OK. The cashier's dialog is closed with OK
        ' after its step, which lets the receipts list open; the list gets OK after its own step.
        PerakendeMenude(Sub(p) Cevapla(Sub() Tikla(p.btn_Sayim), DialogResult.OK, Sub(f)
                                                                                      If TypeOf f Is frm_Kasiyer Then
                                                                                          kasiyer(CType(f, frm_Kasiyer))
                                                                                      Else
                                                                                          liste(CType(f, frm_PerakendeSatis_Liste))
                                                                                      End If
                                                                                  End Sub))
    End Sub

    ''' <summary>
    ''' Typing an empty code and pressing Tamam is how the tests below make a sale with no customer.
    ''' </summary>
    Private Shared Sub MusteriSec(ByVal k As frm_Kasiyer, ByVal kod As String)
        k.txt_lKodu.Text = kod
        Tikla(k.btn_Tamam)
    End Sub

    ''' <summary>
    ''' The cashier's dialog must start on the session store. The till, store, date and customer
    ''' picked in it must reach the receipts list, and an unknown customer code must be reported
    ''' without closing the dialog.
    ''' </summary>
    <Test>
    Public Sub KasiyerKasaMagazaTarihVeMusteriSecer()
        ' Set in the list's step and read after Satista returns, when every window has closed.
        Dim l As frm_PerakendeSatis_Liste = Nothing
        Satista(Sub(k)
                    Assert.AreEqual("PRKM", k.sec_magaza.Text)
                    ' Till 3 and store PRKN differ from the session values PRK and PRKM, so the
                    ' assertions can tell chosen values from defaults.
                    k.sec_kasa.SelectedIndex = k.sec_kasa.Items.IndexOf("3")
                    k.sec_magaza.SelectedIndex = k.sec_magaza.Items.IndexOf("PRKN")
                    k.DateEdit1.EditValue = Today.AddDays(-1)
                    ' An unknown customer code is said, and the dialog stays.
                    Dim uyari = Cevapla(Sub() MusteriSec(k, "917999"))
                    ' Single also proves that the unknown code raised exactly one message box.
                    StringAssert.Contains("Müşteri Bulunamadı!", Metin(uyari.Single()))
                    ' Still None after the message, so the failed lookup has not closed the
                    ' dialog. The outer Cevapla sets OK only after this step returns.
                    Assert.AreEqual(DialogResult.None, k.DialogResult)
                    MusteriSec(k, "917001")
                End Sub, Sub(f) l = f)
        ' Till and store come from the dialog. The cashier comes from KeyCode.sSaticiRumuzu as set
        ' in Kultur.
        Assert.AreEqual("3 PRKN PRK", l.nKasaNo & " " & l.sMagaza & " " & l.sKasiyerRumuzu)
        Assert.AreEqual(Today.AddDays(-1), l.dteFisTarihi)
        Assert.AreEqual(nMusteri1, l.nMusteriID)
        ' sIstihbarat is expected as the two non-empty notes joined by a space: "İyi" and
        ' "müşteri".
        Assert.AreEqual("917001|Ayşe|Perakendeci|Çarşı Sk. 1|Merkez|İyi müşteri", String.Join("|", l.lKodu, l.sAdi, l.sSoyadi, l.sAdres1, l.sAdres2, l.sIstihbarat))
        ' The cancel right comes from an aPersonelYetki row that only the permission test inserts,
        ' and it deletes that row in Finally.
        Assert.IsFalse(l.bIptalYapabilirmi)
    End Sub

    ''' <summary>Types a code or barcode and a quantity into the receipt entry and presses Enter.</summary>
    Private Shared Sub SatirGir(ByVal pos As frm_Pos, ByVal kod As String, ByVal miktar As String)
        ' The quantity is filled in first, so it is in place when the Enter on the code box is
        ' handled.
        pos.txt_lMiktar.Text = miktar
        pos.txt_sKodu.Text = kod
        ' Invoking the protected OnKeyDown raises the box's KeyDown as a real Enter press would.
        Cagir(pos.txt_sKodu, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The listed receipt of the given receipt id, after choosing the status and pressing Listele.</summary>
    Private Shared Function Listede(ByVal l As frm_PerakendeSatis_Liste, ByVal durum As String, ByVal nAlisVerisID As Long) As DataRow
        ' durum must be one of the list's status captions, such as "Kapalı", "Açık", "[Tümü]" or
        ' "Müşteri". SimpleButton1 is the Listele button that reloads the grid.
        l.sec_FisTipi.SelectedIndex = l.sec_FisTipi.Properties.Items.IndexOf(durum)
        Tikla(l.SimpleButton1)
        ' Callers pass 0 when they only want the list loaded: no receipt has id 0, so Nothing
        ' comes back.
        Return Satiri(l, nAlisVerisID)
    End Function

    ''' <summary>The receipt's row among those the list shows, focused.</summary>
    Private Shared Function Satiri(ByVal l As frm_PerakendeSatis_Liste, ByVal nAlisVerisID As Long) As DataRow
        ' Scans only the rows the grid currently shows, so a receipt hidden by the status, date or
        ' search returns Nothing.
        For i As Integer = 0 To l.GridView1.RowCount - 1
            If CLng(l.GridView1.GetDataRow(i)("ALISVERISNO")) = nAlisVerisID Then
                ' Focusing the row makes a following Düzelt act on this receipt.
                l.GridView1.FocusedRowHandle = i
                Return l.GridView1.GetDataRow(i)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A new receipt with two lines, one entered by stock code and one by barcode, is paid in full
    ''' on save. It must then appear in the closed list with its totals, and the database must hold
    ''' its lines and cash payment.
    ''' </summary>
    <Test>
    Public Sub FisIkiSatirlaGirilirOdenirVeListedeToplamiylaGorunur()
        ' Both are filled inside the nested modal steps and read after Satista returns.
        Dim pos As frm_Pos = Nothing
        Dim satir As DataRow = Nothing
        Satista(Sub(k) MusteriSec(k, "917002"),
                Sub(l)
                    ' Sets the list to closed receipts before the sale, so the reload after saving
                    ' must show the new receipt as closed.
                    Listede(l, "Kapalı", 0)
                    Cevapla(Sub() BarTikla(l, "Yeni"), adim:=Sub(f)
                                                                pos = CType(f, frm_Pos)
                                                                SatirGir(pos, "PRK-A", "2")
                                                                SatirGir(pos, "8690917000029", "")
                                                                ' The expected 2 × 12.50 + 3.25 = 28.25 means the
                                                                ' barcode line with an empty quantity counts as one.
                                                                Assert.AreEqual("28.25", pos.lbl_lToplam.Text)
                                                                Tikla(pos.btn_Kaydet)
                                                            End Sub)
                    ' The list has reloaded.
                    satir = Satiri(l, CLng(pos.nAlisVerisID))
                End Sub)
        ' Nothing here means the reload after saving did not list the receipt as closed.
        Assert.IsNotNull(satir, "the paid receipt is listed as closed")
        Assert.AreEqual(28.25D, CDec(satir("TUTAR")))
        Assert.AreEqual(28.25D, CDec(satir("lKapanan")))
        Assert.AreEqual(917002D, CDec(satir("FIRMAKODU")))
        ' IZAHAT carries the slip type "P". Trim drops any padding the columns return.
        Assert.AreEqual("PRK PRKM P", Trim(CStr(satir("KASIYER"))) & " " & Trim(CStr(satir("MAGAZA"))) & " " & Trim(CStr(satir("IZAHAT"))))
        ' nAlisVerisID is text: it is "" until the receipt is saved.
        Dim id As String = pos.nAlisVerisID
        ' Expects two detail lines, their quantity × gross price summed to 28.25, and a code-1
        ' payment equal to that total.
        Assert.AreEqual("2 28.25 28.25", TestDatabase.Scalar("SELECT COUNT(*) FROM tbStokFisiDetayi WHERE nAlisverisID = " & id) & " " &
                        Format(CDec(TestDatabase.Scalar("SELECT SUM(lCikisMiktar1 * lBrutFiyat) FROM tbStokFisiDetayi WHERE nAlisverisID = " & id)), "0.00") & " " &
                        Format(CDec(TestDatabase.Scalar("SELECT SUM(lOdemeTutar) FROM tbOdeme WHERE nOdemeKodu = 1 AND nAlisverisID = " & id)), "0.00"))
    End Sub

    ''' <summary>
    ''' A sale with no customer must still be listed. Düzelt on it must reopen the entry with its
    ''' single line.
    ''' </summary>
    <Test>
    Public Sub MusterisizSatisListedeBulunurVeDuzeltleAcilir()
        ' -1 marks that Düzelt never opened a form, so the last assertion can tell that apart from
        ' an empty grid.
        Dim pos As frm_Pos = Nothing, satir As DataRow = Nothing, acilan As Integer = -1
        Satista(Sub(k) MusteriSec(k, ""),
                Sub(l)
                    ' "[Tümü]" is used because this test does not rely on the receipt being listed
                    ' as closed.
                    Listede(l, "[Tümü]", 0)
                    Cevapla(Sub() BarTikla(l, "Yeni"), adim:=Sub(f)
                                                                pos = CType(f, frm_Pos)
                                                                SatirGir(pos, "PRK-A", "1")
                                                                Tikla(pos.btn_Kaydet)
                                                            End Sub)
                    satir = Satiri(l, CLng(pos.nAlisVerisID))
                    ' Düzelt is tried only when the row was found and focused. A missing row then
                    ' fails at the assertion below with its own message.
                    If satir IsNot Nothing Then Cevapla(Sub() BarTikla(l, "Düzelt"), adim:=Sub(f) acilan = CType(f, frm_Pos).GridView1.RowCount)
                End Sub)
        Assert.IsNotNull(satir, "the sale to no customer is listed")
        Assert.AreEqual(1, acilan, "Düzelt reopens it with its line")
    End Sub

    ''' <summary>Clicks a cell of the grid and types the text into it, or ticks its box when no text is given.</summary>
    Private Shared Sub Hucre(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal satir As Integer, ByVal baslik As String, Optional ByVal metin As String = Nothing)
        ' Single requires the grid control to hold exactly one DataGridView among its child
        ' controls.
        Dim dgv As DataGridView = grid.Controls.OfType(Of DataGridView)().Single()
        ' Finds the column by header text, which must be unique, and makes the cell current on the
        ' given row.
        dgv.CurrentCell = dgv(dgv.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText = baslik).Index, satir)
        If metin Is Nothing Then
            ' A box cell toggles through the grid's content-click handler, so that is raised
            ' instead of setting a value.
            Cagir(dgv, "OnCellContentClick", New DataGridViewCellEventArgs(dgv.CurrentCell.ColumnIndex, satir))
        Else
            ' EditingControl is set only while the cell is in edit mode after becoming current.
            ' EndEdit then commits the typed text to the row.
            dgv.EditingControl.Text = metin
            dgv.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Extras are added to a receipt line, one is deleted, the editor is cancelled and then
    ''' reopened. The extras picked with Tamam must be appended to the line's description and added
    ''' to its price.
    ''' </summary>
    <Test>
    Public Sub SatirinEkleriEklenirSilinirSecilenlerFiyataVeAciklamayaGecer()
        Dim pos As frm_Pos = Nothing, vazgecte As String = Nothing, ikinci As String = Nothing, satir As String = Nothing
        Satista(Sub(k) MusteriSec(k, ""),
                Sub(l) Cevapla(Sub() BarTikla(l, "Yeni"), adim:=Sub(f)
                                                                    pos = CType(f, frm_Pos)
                                                                    SatirGir(pos, "PRK-A", "2")
                                                                    ' Three extras added and filled in, the third deleted; Vazgeç changes nothing.
                                                                    Cevapla(Sub() Tikla(pos.btn_Ek), adim:=Sub(e)
                                                                                                               Dim ek As frm_Stok_EkOzellik = CType(e, frm_Stok_EkOzellik)
                                                                                                               ' Each entry holds a description and a price
                                                                                                               ' separated by a space. Ekle appends a row, so
                                                                                                               ' RowCount - 1 is the row just added.
                                                                                                               For Each x As String In {"Cam 10", "Kapak 5.5", "Kutu 1"}
                                                                                                                   BarTikla(ek, "Ekle")
                                                                                                                   Hucre(ek.GridControl1, ek.GridView1.RowCount - 1, "Açıklama", x.Split(" "c)(0))
                                                                                                                   Hucre(ek.GridControl1, ek.GridView1.RowCount - 1, "Fiyat", x.Split(" "c)(1))
                                                                                                               Next
                                                                                                               Hucre(ek.GridControl1, 0, "Seç")
                                                                                                               ' Row 2 is the third extra, "Kutu". Sil asks for
                                                                                                               ' confirmation, which Cevapla answers with Yes.
                                                                                                               ek.GridView1.FocusedRowHandle = 2
                                                                                                               Cevapla(Sub() BarTikla(ek, "Sil"), DialogResult.Yes)
                                                                                                               BarTikla(ek, "Vazgeç")
                                                                                                               ' Captured after Vazgeç. "False" means the editor
                                                                                                               ' has hidden itself.
                                                                                                               vazgecte = ek.Visible.ToString
                                                                                                           End Sub)
                                                                    ' Opened again it lists the two kept; both ticked and taken with Tamam.
                                                                    Cevapla(Sub() Tikla(pos.btn_Ek), adim:=Sub(e)
                                                                                                               Dim ek As frm_Stok_EkOzellik = CType(e, frm_Stok_EkOzellik)
                                                                                                               ' Reads the kept extras from the grid's DataTable.
                                                                                                               ' The "0.00" format with the "." culture gives
                                                                                                               ' "5.50".
                                                                                                               ikinci = String.Join(" ", CType(ek.GridControl1.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("sAciklama") & ":" & CDec(r("lFiyat")).ToString("0.00")))
                                                                                                               Hucre(ek.GridControl1, 0, "Seç")
                                                                                                               Hucre(ek.GridControl1, 1, "Seç")
                                                                                                               ' Focus goes back to the first row before Tamam
                                                                                                               ' takes the ticked rows.
                                                                                                               ek.GridView1.FocusedRowHandle = 0
                                                                                                               BarTikla(ek, "Tamam")
                                                                                                           End Sub)
                                                                    ' The first receipt line is expected as "Perakende A
                                                                    ' Cam,Kapak" at 12.50 + 10 + 5.50 = 28.00. With
                                                                    ' quantity 2 the receipt total is 56.00.
                                                                    Dim dr As DataRow = pos.GridView1.GetDataRow(0)
                                                                    satir = dr("sAciklama") & " " & CDec(dr("lFiyat")).ToString("0.00") & " " & pos.lbl_lToplam.Text
                                                                    Tikla(pos.btn_Kaydet)
                                                                End Sub))
        Assert.AreEqual("False", vazgecte)
        Assert.AreEqual("Cam:10.00 Kapak:5.50", ikinci)
        Assert.AreEqual("Perakende A Cam,Kapak 28.00 56.00", satir)
        ' The saved gross price must include the extras as well.
        Assert.AreEqual("28.00", Format(CDec(TestDatabase.Scalar("SELECT lBrutFiyat FROM tbStokFisiDetayi WHERE nAlisverisID = " & pos.nAlisVerisID)), "0.00"))
    End Sub

    ''' <summary>A receipt of store PRKM and till 1 dated days from today, with the rows given (@id is its id).</summary>
    Private Shared Function Fis(ByVal lFaturaNo As Integer, ByVal kasiyer As String, ByVal gun As Integer, ByVal nMusteriID As Long, ByVal tutar As String, ByVal ParamArray ekler() As String) As Long
        ' Each receipt is written straight to tbAlisVeris as slip type P, store PRKM, till 1 and
        ' direction 3. The yyyyMMdd date under the invariant culture keeps the literal independent
        ' of the connection's language. gun shifts the date: 0 is today and -2 is two days ago.
        TestDatabase.Run(TestDatabase.Name, String.Format("INSERT INTO tbAlisVeris (nMusteriID, lFaturaNo, dteFaturaTarihi, dteKayitTarihi, sFisTipi, sMagaza, sKasiyerRumuzu, nKasaNo, nGirisCikis, lToplamMiktar, lNetTutar, lVadeFarki, sYaziIle) VALUES ({0}, {1}, '{2}', GETDATE(), 'P', 'PRKM', '{3}', 1, 3, 1, {4}, 0, '')",
                                                          nMusteriID, lFaturaNo, Today.AddDays(gun).ToString("yyyyMMdd", CultureInfo.InvariantCulture), kasiyer, tutar))
        ' The id is found by lFaturaNo, so every receipt number used in the fixture must be
        ' unique.
        Dim id As Long = CLng(TestDatabase.Scalar("SELECT nAlisVerisID FROM tbAlisVeris WHERE lFaturaNo = " & lFaturaNo))
        ' Each extra statement has @id replaced by the new id and is run in order on one
        ' connection.
        TestDatabase.Run(TestDatabase.Name, ekler.Select(Function(e) e.Replace("@id", CStr(id))).ToArray())
        Return id
    End Function

    ''' <summary>
    ''' A saved receipt is edited through Düzelt from a session with another store, till and
    ''' cashier. The change must be saved while the receipt keeps its original store, cashier and
    ''' till.
    ''' </summary>
    <Test>
    Public Sub DuzeltFisiYukleyipDegisiklikleKaydeder()
        ' One PRK-A line at 12.50, paid with a 12.50 cash payment.
        Dim id As Long = Fis(917201, "PRK", 0, nMusteri1, "12.50",
                             "INSERT INTO tbStokFisiDetayi (nAlisverisID, nStokID, lCikisMiktar1, lBrutFiyat) SELECT @id, nStokID, 1, 12.50 FROM tbStok WHERE sKodu = 'PRK-A'",
                             "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (@id, 1, 12.50)")
        Dim once As DataRow = Nothing, sonra As DataRow = Nothing
        ' Reopened in a session of another store, till and cashier (VC sees every cashier's receipts).
        KeyCode.sSaticiRumuzu = "VC"
        ' PRKN, till 3 and cashier VC all differ from the receipt's own PRKM, 1 and PRK.
        Satista(Sub(k)
                    k.sec_magaza.SelectedIndex = k.sec_magaza.Items.IndexOf("PRKN")
                    k.sec_kasa.SelectedIndex = k.sec_kasa.Items.IndexOf("3")
                    MusteriSec(k, "")
                End Sub,
                Sub(l)
                    once = Listede(l, "Kapalı", id)
                    Cevapla(Sub() BarTikla(l, "Düzelt"), adim:=Sub(f)
                                                                  Dim pos As frm_Pos = CType(f, frm_Pos)
                                                                  ' The line count, total and payment box must come
                                                                  ' back as 1, 12.50 and 12.50.
                                                                  Assert.AreEqual("1 12.50 12.50", pos.GridView1.RowCount & " " & pos.lbl_lToplam.Text & " " & pos.txt_lOdeme.Text)
                                                                  StringAssert.Contains("Ayşe", pos.lbl_Musteri.Text)
                                                                  ' Two of PRK-B, picked in the stock list searched by the text typed.
                                                                  pos.txt_lMiktar.Text = "2"
                                                                  ' The typed code and quantity act as the search and
                                                                  ' the amount for the stock list that btn_Stok opens.
                                                                  ' Its Tamam takes the found stock, and OK closes any
                                                                  ' window left open.
                                                                  pos.txt_sKodu.Text = "PRK-B"
                                                                  Cevapla(Sub() Tikla(pos.btn_Stok), DialogResult.OK, Sub(liste) BarTikla(liste, "Tamam"))
                                                                  ' The new total is 12.50 + 2 × 3.25 = 19.00, paid in
                                                                  ' full.
                                                                  pos.txt_lOdeme.Text = "19"
                                                                  Tikla(pos.btn_Kaydet)
                                                              End Sub)
                    sonra = Satiri(l, id)
                End Sub)
        Assert.IsNotNull(once)
        Assert.IsNotNull(sonra, "the list has reloaded the changed receipt, closed")
        Assert.AreEqual(19D, CDec(sonra("TUTAR")))
        ' Quantity 3 is the first line's 1 plus the two of PRK-B.
        Assert.AreEqual(3D, CDec(sonra("MIKTAR")))
        Assert.AreEqual(917201D, CDec(sonra("BELGENO")))
        ' Two lines and a single payment row: the save must not keep the old 12.50 payment beside
        ' the new one.
        Assert.AreEqual("2 1", TestDatabase.Scalar("SELECT COUNT(*) FROM tbStokFisiDetayi WHERE nAlisverisID = " & id) & " " & TestDatabase.Scalar("SELECT COUNT(*) FROM tbOdeme WHERE nAlisverisID = " & id))
        ' The receipt and all its lines keep its own store, cashier and till.
        Assert.AreEqual("PRKM PRK 1", TestDatabase.Scalar("SELECT RTRIM(sMagaza) + ' ' + RTRIM(sKasiyerRumuzu) + ' ' + CAST(nKasaNo AS varchar(10)) FROM tbAlisVeris WHERE nAlisVerisID = " & id))
        ' Both lines, including the one added in the PRKN session, must carry store PRKM and
        ' salesperson PRK.
        Assert.AreEqual(2, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbStokFisiDetayi WHERE sDepo = 'PRKM' AND sSaticiRumuzu = 'PRK' AND nAlisverisID = " & id)))
    End Sub

    ''' <summary>The receipts of this fixture numbered 9173xx that the list shows after choosing the status and pressing Listele.</summary>
    Private Shared Function Gorunen(ByVal l As frm_PerakendeSatis_Liste, ByVal durum As String) As String
        ' Only the 9173xx numbers count, so receipts made by other tests do not change the result.
        ' Sorting makes the string independent of the grid's order.
        Listede(l, durum, 0)
        Dim belgeler As New List(Of String)
        For i As Integer = 0 To l.GridView1.RowCount - 1
            Dim no As String = CStr(l.GridView1.GetDataRow(i)("BELGENO"))
            If no.StartsWith("9173") Then belgeler.Add(no)
        Next
        belgeler.Sort()
        Return String.Join(" ", belgeler)
    End Function

    ''' <summary>
    ''' The list shows only the session cashier's receipts from the chosen date on. The status,
    ''' customer search and date narrow it further, and the row figures must be totalled from
    ''' payments, instalments and points.
    ''' </summary>
    <Test>
    Public Sub ListeKasiyerinFisleriniTarihMusteriVeDurumaGoreSuzer()
        ' Closed by a payment and an instalment, with points won; open after a refund (code 3);
        ' another cashier's; two days old.
        Dim r1 As Long = Fis(917301, "PRK", 0, nMusteri1, "15", "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (@id, 1, 10)",
                             "INSERT INTO tbTaksit (nAlisVerisID, lTutari) VALUES (@id, 5)", "INSERT INTO tbAVHediyeCeki (nAlisVerisID, sHediyeCekiTipi, lTutar) VALUES (@id, 'ParaPU_KAZ', 2)")
        ' Paid 20 but with a code-3 payment of 5, the receipt is expected to show as open with 5
        ' remaining.
        Dim r2 As Long = Fis(917302, "PRK", 0, nMusteri2, "20", "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (@id, 1, 20)",
                             "INSERT INTO tbOdeme (nAlisverisID, nOdemeKodu, lOdemeTutar) VALUES (@id, 3, 5)")
        ' Cashier PRX: never listed for the PRK session.
        Fis(917303, "PRX", 0, nMusteri1, "7")
        ' Dated two days back: hidden until the list's date is moved back.
        Fis(917304, "PRK", -2, nMusteri1, "9")
        Satista(Sub(k) MusteriSec(k, ""),
                Sub(l)
                    Assert.AreEqual("917301 917302", Gorunen(l, "[Tümü]"))
                    Assert.AreEqual("917302", Gorunen(l, "Açık"))
                    Assert.AreEqual("917301", Gorunen(l, "Kapalı"))
                    Assert.AreEqual("917301 917302", Gorunen(l, "Müşteri"))
                    Dim d1 As DataRow = Listede(l, "[Tümü]", r1)
                    ' lKapanan is expected as payment 10 plus instalment 5 = 15, and the points as
                    ' the 2 inserted for the receipt.
                    Assert.AreEqual({15D, 2D}, {CDec(d1("lKapanan")), CDec(d1("lKazanilanPuan"))})
                    Assert.AreEqual(5D, CDec(Listede(l, "[Tümü]", r2)("lKalan")))
                    ' 917002 is the second customer's code, so only 917302 matches. The box is
                    ' cleared afterwards so the date check sees every receipt.
                    l.txt_sAra.Text = "917002"
                    Assert.AreEqual("917302", Gorunen(l, "[Tümü]"))
                    l.txt_sAra.Text = ""
                    ' Moving the start date back two days brings in 917304. 917303 stays hidden
                    ' because it belongs to another cashier.
                    l.DateEdit1.EditValue = Today.AddDays(-2)
                    Assert.AreEqual("917301 917302 917304", Gorunen(l, "[Tümü]"))
                End Sub)
    End Sub

    ''' <summary>
    ''' The Y bar item must open the stock print screen. Focusing the search box must show the
    ''' on-screen keyboard inside the list, and Düzelt must open nothing while focus is on the
    ''' filter row.
    ''' </summary>
    <Test>
    Public Sub ListeYStokYazdiriAcarAramaKlavyeGosterirFiltreSatirindaDuzeltBirSeyAcmaz()
        ' Gives the list at least one row, which the RowCount check below relies on.
        Fis(917501, "PRK", 0, nMusteri1, "4")
        Satista(Sub(k) MusteriSec(k, ""),
                Sub(l)
                    Assert.IsInstanceOf(Of frm_StokYazdir)(Cevapla(Sub() BarTikla(l, "Y")).Single())
                    l.txt_sAra.Focus()
                    ' The keyboard panel must be placed inside this list and marked visible.
                    Assert.IsTrue(l.Controls.Contains(InputKeyboard.InputPanelInstance) AndAlso InputKeyboard.bVisible)
                    Assert.Greater(l.GridView1.RowCount, 0)
                    ' The filter row's editor is taken as the first visible TextBox inside a Panel
                    ' of the grid control.
                    Dim filtre As TextBox = l.gridcontrol1.Controls.OfType(Of Panel)().SelectMany(Function(pn) pn.Controls.OfType(Of TextBox)()).First(Function(t) t.Visible)
                    filtre.Focus()
                    Assert.IsTrue(l.GridView1.IsFilterRow(l.GridView1.FocusedRowHandle))
                    ' An empty list from Cevapla means no modal window opened.
                    Assert.IsEmpty(Cevapla(Sub() BarTikla(l, "Düzelt")))
                End Sub)
    End Sub

    ''' <summary>
    ''' Runs twice, without and with the frm_Pos_Iptal right. Saving an empty slip and entering an
    ''' unknown code must each be reported. Deleting a line must be refused without the right and
    ''' allowed with it.
    ''' </summary>
    <Test>
    Public Sub FisGirisiBosFisiVeBilinmeyenKoduSoylerSatirSilmekIptalYetkisiIster()
        For Each yetki As Boolean In {False, True}
            ' Grants Admin the cancel right for the second pass only.
            If yetki Then TestDatabase.Run(TestDatabase.Name, "INSERT INTO aPersonelYetki (PersonelNo, Form, Yetki) VALUES (" & AdminNo() & ", 'frm_Pos_Iptal', 1)")
            Dim pos As frm_Pos = Nothing
            Dim mesajlar As New List(Of String)
            Try
                Satista(Sub(k) MusteriSec(k, ""),
                        Sub(l) Cevapla(Sub() BarTikla(l, "Yeni"), adim:=Sub(f)
                                                                            pos = CType(f, frm_Pos)
                                                                            ' Each step runs in its own Cevapla, so the messages
                                                                            ' are gathered in the order the steps raised them.
                                                                            For Each adim As Action In {Sub() Tikla(pos.btn_Kaydet), Sub() SatirGir(pos, "PRK-YOK", "1"),
                                                                                                       Sub() SatirGir(pos, "PRK-A", "1"), Sub() Tikla(pos.btn_Sil)}
                                                                                ' Only the first line of each message text is kept,
                                                                                ' trimmed.
                                                                                mesajlar.AddRange(Cevapla(adim).Select(Function(m) Metin(m).Split(ChrW(10))(0).Trim()))
                                                                            Next
                                                                        End Sub))
            Finally
                ' The grant is removed even when an assertion inside fails, so later tests see
                ' Admin without the right.
                TestDatabase.Run(TestDatabase.Name, "DELETE FROM aPersonelYetki WHERE Form = 'frm_Pos_Iptal'")
            End Try
            ' The right must be read from the grant when the entry opens.
            Assert.AreEqual(yetki, pos.bIptalYapabilirmi)
            ' Without the right, the delete adds a third message. With it, no message appears and
            ' the line is removed.
            Assert.AreEqual("Fişte satır yok!|Stok Bulunamadı!" & If(yetki, "", "|Üzgünüm Yetkiniz Yok!"), String.Join("|", mesajlar))
            ' One line remains when the delete is refused and none when it is allowed.
            Assert.AreEqual(If(yetki, 0, 1), pos.GridView1.RowCount)
            ' Closed with Vazgeç: nothing was saved.
            Assert.AreEqual("", pos.nAlisVerisID)
        Next
    End Sub
End Class
