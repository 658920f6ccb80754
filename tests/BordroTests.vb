''' <summary>
''' Firm slips: the slip list that the main menu's "Çek Bordroları" opens, and the slip entry that
''' its Yeni and Düzelt items open, behind the licence check.
''' </summary>
<TestFixture>
Public Class BordroTests

    ''' <summary>
    ''' Runs before each test, so every test in the fixture starts after TestDatabase.GirisKulturu
    ''' has been called.
    ''' </summary>
    <SetUp>
    Public Sub Kultur()
        TestDatabase.GirisKulturu()
    End Sub

    ''' <summary>Opens the slip list from the main menu and runs the steps on it.</summary>
    Private Shared Sub BordroListesinde(ByVal adimlar As Action(Of frm_Bordro_Liste))
        ' The form that SimpleButton10 opens is cast to frm_Bordro_Liste before the steps get it,
        ' so if the menu button opens any other form the cast throws and the test fails there.
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton10), adim:=Sub(f) adimlar(CType(f, frm_Bordro_Liste))))
    End Sub

    ''' <summary>The list's row of the slip with the given note, or Nothing.</summary>
    Private Shared Function Satir(ByVal liste As frm_Bordro_Liste, ByVal aciklama As String) As DataRow
        ' The grid's DataSource must be a DataTable, or this cast throws; the row is sought in the
        ' whole table, not only in the rows the grid shows.
        Dim t As DataTable = CType(liste.GridControl1.DataSource, DataTable)
        ' The note is trimmed before the compare, so a padded stored value still matches; when no
        ' row matches, FirstOrDefault gives Nothing, which the callers check or pass on.
        Return t.Select().FirstOrDefault(Function(r) Trim(r("sAciklama1").ToString) = aciklama)
    End Function

    ''' <summary>Types the amounts into the slip entry and adds each as a line.</summary>
    Private Shared Sub TutarEkle(ByVal bordro As frm_Bordro, ByVal ParamArray tutarlar() As String)
        ' Each amount becomes one line, in the order given: "100" and "50.25" make two lines
        ' totalling 150.25, and an empty list adds nothing.
        For Each tutar As String In tutarlar
            bordro.txt_lTutar.Text = tutar
            Tikla(bordro.btn_ekle)
        Next
    End Sub

    <Test>
    Public Sub YeniBordroListedeToplamiylaGorunurDuzeltilirVeTarihSuzgeciyleGizlenir()
        ' The firm exists before the slip entry opens, so the picker search on BRD-1 below can
        ' find it.
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirma (sKodu, sAciklama) VALUES ('BRD-1', 'Bordro Firması')")
        ' These rows and the firm name are filled inside the form steps and are only checked after
        ' BordroListesinde returns.
        Dim yeni, duzeltilen, suzulen As DataRow
        Dim firma As String = Nothing
        BordroListesinde(Sub(liste)
                             Cevapla(Sub() BarTikla(liste, "Yeni"), adim:=Sub(f)
                                                                            Dim bordro As frm_Bordro = CType(f, frm_Bordro)
                                                                            bordro.txt_sAciklama1.Text = "bordro testi"
                                                                            ' "?" picks the firm in the firm list: sought by its code, then Tamam.
                                                                            Cevapla(Sub() Tikla(bordro.btn_firma), adim:=Sub(c)
                                                                                                                           Dim cari As frm_Cari_Liste = CType(c, frm_Cari_Liste)
                                                                                                                           cari.txt_sAra.Text = "BRD-1"
                                                                                                                           Tikla(cari.Button1)
                                                                                                                           BarTikla(cari, "Tamam")
                                                                                                                       End Sub)
                                                                            ' The label is read after the picker has closed, so
                                                                            ' it holds the name of the firm that was picked.
                                                                            firma = bordro.lbl_sFirmaAciklama.Text
                                                                            TutarEkle(bordro, "100", "50.25")
                                                                            Tikla(bordro.btn_kaydet)
                                                                        End Sub)
                             ' The list is queried again after the entry closes, so the new slip
                             ' is in the table Satir searches.
                             Tikla(liste.Button1)
                             yeni = Satir(liste, "bordro testi")
                             ' Focusing the new slip's row makes Düzelt open that slip; if yeni
                             ' were Nothing, IndexOf would give -1.
                             liste.GridView1.FocusedRowHandle = CType(liste.GridControl1.DataSource, DataTable).Rows.IndexOf(yeni)
                             Cevapla(Sub() BarTikla(liste, "Düzelt"), adim:=Sub(f)
                                                                              Dim bordro As frm_Bordro = CType(f, frm_Bordro)
                                                                              Assert.AreEqual(2, bordro.GridView1.RowCount)
                                                                              ' One more line on the two saved ones: 150.25 + 9.75
                                                                              ' = 160 in three lines, as checked below.
                                                                              TutarEkle(bordro, "9.75")
                                                                              Tikla(bordro.btn_kaydet)
                                                                          End Sub)
                             ' No Button1 click comes before this read, so the 160 total checked
                             ' later depends on the list reloading after the edit closes.
                             duzeltilen = Satir(liste, "bordro testi")
                             ' A range from tomorrow to tomorrow leaves out a slip dated today, so
                             ' after the query suzulen must be Nothing.
                             liste.txt_dteFisTarihi1.EditValue = Today.AddDays(1)
                             liste.txt_dteFisTarihi2.EditValue = Today.AddDays(1)
                             Tikla(liste.Button1)
                             suzulen = Satir(liste, "bordro testi")
                         End Sub)
        Assert.AreEqual("Bordro Firması", firma)
        Assert.IsNotNull(yeni)
        Assert.AreEqual("BRD-1", Trim(yeni("sFirmaKodu").ToString))
        ' The two lines typed on entry: 100 + 50.25.
        Assert.AreEqual(150.25D, CDec(yeni("lTutar")))
        Assert.AreEqual(2, CInt(yeni("nKayit")))
        Assert.AreEqual(160D, CDec(duzeltilen("lTutar")))
        Assert.AreEqual(3, CInt(duzeltilen("nKayit")))
        Assert.IsNull(suzulen)
        ' A Giriş slip keeps its amounts on the alacak side.
        Assert.AreEqual(160D, CDec(TestDatabase.Scalar("SELECT SUM(lAlacakTutar) FROM tbFirmaBordroDetay WHERE nBordroID = " & CInt(yeni("nBordroID")))))
    End Sub
End Class
