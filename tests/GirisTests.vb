''' <summary>
''' The first screens, behind the licence check: login, the main menu, the calculator and the
''' on-screen keyboard, each driven as a user drives it.
''' </summary>
<TestFixture>
Public Class GirisTests

    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>The login screen as its Load fills it, with the test database and Admin chosen.</summary>
    Private Shared Function GirisEkrani() As frm_Login
        Dim f As New frm_Login
        Cagir(f, "dataload_tbUsers", "")
        f.txt_sDatabase.Text = TestDatabase.Name
        f.txt_sKullanici.Text = "Admin"
        Return f
    End Function

    Private Shared Function AcikAnaMenu() As frm_Main
        Return Application.OpenForms.OfType(Of frm_Main)().SingleOrDefault()
    End Function

    <Test>
    Public Sub DogruSifreyleGirisAnaMenuyuAcarVeCikisKapatir()
        Dim f As frm_Login = GirisEkrani()
        For Each tus As Control In {f.Button5, f.Button6, f.Button7, f.Button8}
            Tikla(tus)
        Next
        Assert.AreEqual("1234", f.txt_sSifre.Text)

        ' With its window made, the login screen also starts the licence-date check after login.
        Assert.AreNotEqual(IntPtr.Zero, f.Handle)

        Dim acilan = Cevapla(Sub() BarTikla(f, "Tamam"))

        Assert.IsEmpty(acilan)
        ' The licence server (the setting points at this machine) refuses, and the check ends quietly.
        Dim kontrol As Threading.Thread = CType(f.GetType().GetField("_searchThread", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Threading.Thread)
        Assert.IsTrue(kontrol.Join(30000))
        Assert.AreNotEqual("DEMO", KeyCode.sLicensekey)
        Dim m As frm_Main = AcikAnaMenu()
        Assert.IsNotNull(m)
        Assert.AreEqual("Admin", m.sKullanici)
        Assert.AreEqual(AdminNo(), CLng(KeyCode.Kullanici))
        StringAssert.Contains("Initial Catalog=" & TestDatabase.Name, KeyCode.sConnection)
        ' The string that frm_Pos and the returns screen's firm list get opens the same database.
        Using cn As New SqlClient.SqlConnection(KeyCode.connection)
            cn.Open()
            StringAssert.AreEqualIgnoringCase(TestDatabase.Name, cn.Database)
        End Using
        Assert.AreEqual("Admin", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\FENNOVEL\CONNECT").GetValue("sKullanici"))

        BarTikla(m, "Çıkış")
        Assert.IsNull(AcikAnaMenu())
        KeyCode.sConnection = TestDatabase.Connection
        KeyCode.connection = TestDatabase.Connection
        KeyCode.sMagaza = ""
        KeyCode.sDepo = ""
    End Sub

    <Test>
    Public Sub YanlisSifreReddedilirVeTemizleSifreyiSiler()
        Dim f As frm_Login = GirisEkrani()
        Tikla(f.Button13)
        Assert.AreEqual("9", f.txt_sSifre.Text)

        Dim acilan = Cevapla(Sub() BarTikla(f, "Tamam"))

        Assert.AreEqual(1, acilan.Count)
        StringAssert.Contains("Hatalı Kullanıcı Adı veya Şifre", Metin(acilan(0)))
        Assert.IsNull(AcikAnaMenu())
        Tikla(f.Button16)
        Assert.AreEqual("", f.txt_sSifre.Text)
    End Sub

    <Test>
    Public Sub SecilenVeritabanininKullanicilariListelenir()
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO APERSONEL (PERSONELADI, SIFRE) VALUES ('Ikinci Kasiyer', '1')")
        ' The login screen as Load fills it from the database of the settings, here BUSINESS.
        KeyCode.sConnection = TestDatabase.Connection.Replace(TestDatabase.Name, "BUSINESS")
        Dim f As New frm_Login
        Try
            Cagir(f, "dataload_tbUsers", "")
            Dim kullanicilar = Function() String.Join(",", CType(f.txt_sKullanici.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("PERSONELADI")))
            StringAssert.DoesNotContain("Ikinci Kasiyer", kullanicilar())
            ' The user picks the test database in its list.
            f.txt_sDatabase.SelectedValue = TestDatabase.Name
            Cagir(f.txt_sDatabase, "OnSelectionChangeCommitted", EventArgs.Empty)
            StringAssert.Contains("Ikinci Kasiyer", kullanicilar())
        Finally
            KeyCode.sConnection = TestDatabase.Connection
            TestDatabase.Run(TestDatabase.Name, "DELETE FROM APERSONEL WHERE PERSONELADI = 'Ikinci Kasiyer'")
        End Try
    End Sub

    <Test>
    Public Sub KlavyeDugmesiGirisEkranindaKlavyeyiAcar()
        Dim f As frm_Login = GirisEkrani()
        BarTikla(f, "Klavye")
        Assert.IsTrue(f.Controls.Contains(InputKeyboard.InputPanelInstance) AndAlso InputKeyboard.bVisible)
    End Sub

    <Test>
    Public Sub AnaMenuDugmeleriEkranlariniDegerleriyleAcar()
        Dim beklenen() As String = {"frm_Cari_Liste", "frm_Stok_Liste", "frm_Fatura_Liste FA  1", "frm_Fatura_Liste FS  3",
            "frm_tbSiparis_Liste 1", "frm_tbTalep_Liste 2 0 True", "frm_Fatura_Liste IA  1", "frm_Fatura_Liste FA  1",
            "frm_Perakende", "frm_Bordro_Liste CG 1", "frm_Fatura_Liste FA  2", "frm_tbTalep_Liste 1 0 True",
            "frm_Stok_Izle", "frm_tbTalep_Liste 0 1 False", "frm_tbTalep_Liste 0 0 True"}
        AnaMenude(AdminNo(), Sub(m)
                                 For i As Integer = 1 To 15
                                     Dim dugme As Button = CType(m.Controls.Find("SimpleButton" & i, True)(0), Button)
                                     Assert.IsNotEmpty(dugme.Text, "SimpleButton" & i)
                                     Dim acilan = Cevapla(Sub() Tikla(dugme))
                                     Assert.AreEqual(1, acilan.Count, "SimpleButton" & i)
                                     Assert.AreEqual(beklenen(i - 1), Tanim(acilan(0)), "SimpleButton" & i)
                                     Assert.AreEqual(TestDatabase.Connection, CObj(acilan(0)).sConnection)
                                 Next
                             End Sub)
        ' The tables frm_Main creates on its first start are there, and its later starts went on past them.
        Assert.AreEqual(0, CInt(TestDatabase.Scalar("SELECT COUNT(*) FROM tbStokEkOzellik")))
    End Sub

    Private Shared Function Tanim(ByVal f As Object) As String
        Select Case f.GetType().Name
            Case "frm_Fatura_Liste", "frm_Bordro_Liste" : Return f.GetType().Name & " " & f.sFisTipi & " " & f.nGirisCikis
            Case "frm_tbSiparis_Liste" : Return f.GetType().Name & " " & f.nSiparisTipi
            Case "frm_tbTalep_Liste" : Return f.GetType().Name & " " & f.sFisTipi & " " & f.nGirisCikis & " " & CType(f, frm_tbTalep_Liste).sec_sIslem.Enabled
            Case Else : Return f.GetType().Name
        End Select
    End Function

    <Test>
    Public Sub YetkisiOlmayanKullaniciFirmaListesiniAcamaz()
        AnaMenude(AdminNo() + 1000, Sub(m)
                                        Dim acilan = Cevapla(Sub() Tikla(m.SimpleButton1))
                                        Assert.AreEqual(1, acilan.Count)
                                        StringAssert.Contains("Üzgünüm Yetkiniz Yok!", Metin(acilan(0)))
                                    End Sub)
    End Sub

    ''' <summary>Opens the calculator from the main menu's bar and runs the steps on it.</summary>
    Private Shared Sub HesapMakinasinda(ByVal adimlar As Action(Of frm_Calculator))
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() BarTikla(m, "Hesap Makinası"), adim:=Sub(f) adimlar(CType(f, frm_Calculator))))
    End Sub

    ''' <summary>Presses the calculator's buttons named by their text and answers what it shows.</summary>
    Private Shared Function Hesapla(ByVal tuslar As String) As String
        Dim sonuc As String = Nothing
        HesapMakinasinda(Sub(h)
                             For Each tus As String In tuslar.Split(" "c)
                                 Tikla({h.cmd0, h.cmd1, h.cmd2, h.cmd3, h.cmd4, h.cmd5, h.cmd6, h.cmd7, h.cmd8, h.cmd9,
                                        h.cmdDecimal, h.cmdAdd, h.cmdSubtract, h.cmdMultiply, h.cmdDivide, h.cmdEqual, h.cmdSign}.First(Function(c) c.Text = tus))
                             Next
                             sonuc = h.textbox1.Text
                         End Sub)
        Return sonuc
    End Function

    <Test>
    Public Sub HesapMakinasiHesaplar()
        Assert.AreEqual("50", Hesapla("1 2 . 5 * 4 ="))
        ' The sign key changes the entry, not the pending left operand: 5 + -3 = 2.
        Assert.AreEqual("2", Hesapla("5 + 3 +/- ="))
        ' A left operand of 0 is still a left operand: 0 - 3 = -3.
        Assert.AreEqual("-3", Hesapla("5 - 5 = - 3 ="))
        ' An operator pressed while a worked-out result is shown replaces the pending one: 5 + 4 = 9.
        Assert.AreEqual("9", Hesapla("2 + 3 * + 4 ="))
        ' Division by zero ("." on an empty box gives "0.") shows infinity and does not fail.
        Assert.AreEqual(CStr(Double.PositiveInfinity), Hesapla("8 / . ="))
    End Sub

    ''' <summary>Presses, with the mouse, the key at the given place of the keyboard's active layout.</summary>
    Private Shared Sub TusaBas(ByVal klavye As Resco.Controls.Keyboard.CustomKeyboard, ByVal yer As Rectangle)
        Dim duzen As Resco.Controls.Keyboard.Layout = klavye.KeyboardLayouts(klavye.ActiveLayoutIndex)
        Dim sx As Double = If(klavye.StretchImage AndAlso duzen.Width > 0, klavye.ClientSize.Width / duzen.Width, 1)
        Dim sy As Double = If(klavye.StretchImage AndAlso duzen.Height > 0, klavye.ClientSize.Height / duzen.Height, 1)
        Dim x As Integer = CInt((yer.X + yer.Width / 2) * sx), y As Integer = CInt((yer.Y + yer.Height / 2) * sy)
        Cagir(klavye, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Cagir(klavye, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    <Test>
    Public Sub HesapMakinasiTusTakimiHesaplarVeSonucuKutuyaYazar()
        Dim ekran As String = Nothing, kutu As String = Nothing
        HesapMakinasinda(Sub(h)
                             Dim duzen As Resco.Controls.Keyboard.Layout = h.CustomKeyboard1.KeyboardLayouts(0)
                             For Each ad As String In {"2", "Plus", "3", "Plus", "4", "Enter", "Display"}
                                 TusaBas(h.CustomKeyboard1, duzen.KeyDescriptors.Cast(Of Resco.Controls.Keyboard.KeyDescriptor)().First(Function(k) If(k.IsIrregularKey, k.KeyText, k.Text) = ad).Bounds)
                             Next
                             ekran = duzen.KeyDescriptors(0).Text
                             kutu = h.textbox1.Text
                             ' The buttons go on from it: 9 + 1 = 10.
                             For Each tus As Control In {h.cmdAdd, h.cmd1, h.cmdEqual}
                                 Tikla(tus)
                             Next
                             kutu &= " " & h.textbox1.Text
                         End Sub)
        ' An operator first works out the pending one: 2 + 3 + 4 = 9.
        Assert.AreEqual("9", ekran.Trim())
        Assert.AreEqual("9 10", kutu)
    End Sub

    <Test>
    Public Sub KlavyeOdaktakiAlanaTurkceHarfRakamVeSimgeYazar()
        Dim yazilan As String = Nothing, acikKaldi As Boolean = True
        ' The cheque-slip list opens the keyboard while its search box has the focus.
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton10), adim:=Sub(f)
                                                                                     Dim liste As frm_Bordro_Liste = CType(f, frm_Bordro_Liste)
                                                                                     liste.txt_sAra.Focus()
                                                                                     Dim klavye As InputKeyboard = InputKeyboard.InputPanelInstance
                                                                                     Assert.IsTrue(liste.Controls.Contains(klavye) AndAlso klavye.Visible)
                                                                                     TusaBas(klavye, New Rectangle(1, 89, 30, 31))    ' Shift: small letters
                                                                                     TusaBas(klavye, New Rectangle(37, 48, 22, 31))   ' ş
                                                                                     TusaBas(klavye, New Rectangle(145, 8, 22, 31))   ' ü
                                                                                     TusaBas(klavye, New Rectangle(1, 129, 58, 31))   ' NumLock: digits
                                                                                     TusaBas(klavye, New Rectangle(1, 8, 22, 31))     ' 1
                                                                                     TusaBas(klavye, New Rectangle(101, 129, 39, 31)) ' @
                                                                                     TusaBas(klavye, New Rectangle(181, 129, 58, 31)) ' Enter hides the keyboard
                                                                                     yazilan = liste.txt_sAra.Text
                                                                                     acikKaldi = klavye.Visible
                                                                                 End Sub))
        Assert.AreEqual("şü1@", yazilan)
        Assert.IsFalse(acikKaldi)
    End Sub
End Class
