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

    Private Shared Function Gun(ByVal gunFarki As Integer) As String
        Return "'" & Today.AddDays(gunFarki).ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>The values of a column of the rows a list shows.</summary>
    Private Shared Function Sutun(ByVal liste As Control, ByVal ad As String) As List(Of String)
        Dim tablo As DataTable = CType(CType(liste.Controls.Find("dg", True)(0), DataGrid).DataSource, DataTable)
        Return tablo.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(ad), Globalization.CultureInfo.InvariantCulture)).ToList()
    End Function

    ''' <summary>Request slips: type, direction and number; the last one is of yesterday.</summary>
    Private Shared Sub TalepleriGir()
        TestDatabase.Run(TestDatabase.Name, "DELETE FROM tbTalep WHERE lFisNo BETWEEN 920000 AND 920099",
            "INSERT INTO tbTalep (sFisTipi, nGirisCikis, lFisNo, dteFisTarihi, sDepo, nStokID, lMiktar) VALUES " &
            "('0', 0, 920001, " & Gun(0) & ", 'D1', 1, 2), ('0', 0, 920001, " & Gun(0) & ", 'D1', 2, 3), " &
            "('0', 1, 920002, " & Gun(0) & ", 'D1', 1, 1), ('1', 0, 920011, " & Gun(0) & ", 'D1', 1, 1), " &
            "('2', 0, 920021, " & Gun(0) & ", 'D1', 1, 1), ('0', 0, 920003, " & Gun(-1) & ", 'D1', 1, 1)")
    End Sub

    <Test>
    Public Sub AnaMenununTalepDugmeleriTipVeYonunFisleriniListeler()
        TalepleriGir()
        Dim beklenen() As String = {"920021", "920011", "920002", "920001"}
        AnaMenude(AdminNo(), Sub(m)
                                 Dim dugmeler() As Control = {m.SimpleButton6, m.SimpleButton12, m.SimpleButton14, m.SimpleButton15}
                                 For i As Integer = 0 To 3
                                     Dim fisler As List(Of String) = Nothing
                                     Cevapla(Sub() Tikla(dugmeler(i)), adim:=Sub(f) fisler = Sutun(f, "lFisNo"))
                                     CollectionAssert.AreEqual({beklenen(i)}, fisler, dugmeler(i).Name)
                                 Next
                                 ' The Etiket slip has two stocks, 5 pieces in all; choosing Transfer lists that type.
                                 Cevapla(Sub() Tikla(m.SimpleButton15), adim:=Sub(f)
                                                                                  Dim liste As frm_tbTalep_Liste = CType(f, frm_tbTalep_Liste)
                                                                                  Assert.AreEqual("Etiket", liste.sec_sIslem.Text)
                                                                                  CollectionAssert.AreEqual({"2"}, Sutun(liste, "nKalem"))
                                                                                  Assert.AreEqual(5D, CDec(Sutun(liste, "lMiktar")(0)))
                                                                                  liste.sec_sIslem.SelectedIndex = 2
                                                                                  CollectionAssert.AreEqual({"920021"}, Sutun(liste, "lFisNo"))
                                                                                  ' Yesterday is in the list once the first date goes back a day.
                                                                                  liste.sec_sIslem.SelectedIndex = 0
                                                                                  liste.txt_dteFisTarihi1.Value = Today.AddDays(-1)
                                                                                  Tikla(liste.btn_ara)
                                                                                  CollectionAssert.AreEqual({"920001", "920003"}, Sutun(liste, "lFisNo"))
                                                                              End Sub)
                             End Sub)
    End Sub

    <Test>
    Public Sub PerakendeMenusununTalepDugmeleriTipininFisleriniListeler()
        TalepleriGir()
        PerakendeMenude(Sub(p)
                            Dim dugmeler() As Control = {p.btn_Etiket, p.btn_Lojistik, p.btn_Transfer}
                            Dim beklenen() As String = {"920001", "920011", "920021"}
                            For i As Integer = 0 To 2
                                Dim fisler As List(Of String) = Nothing, acik As Boolean
                                Cevapla(Sub() Tikla(dugmeler(i)), adim:=Sub(f)
                                                                          fisler = Sutun(f, "lFisNo")
                                                                          acik = CType(f, frm_tbTalep_Liste).sec_sIslem.Enabled
                                                                      End Sub)
                                CollectionAssert.AreEqual({beklenen(i)}, fisler, dugmeler(i).Name)
                                Assert.IsTrue(acik)
                            Next
                        End Sub)
    End Sub
End Class
