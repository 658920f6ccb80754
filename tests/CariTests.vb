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

    ''' <summary>A firm with its card rows, as frm_Cari_Kart saves one; returns its nFirmaID.</summary>
    Private Shared Function Firma(ByVal kod As String, ByVal ad As String) As Integer
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirma (sKodu, sAciklama, nVadeGun, bAktif) VALUES ('" & kod & "', '" & ad & "', 0, 1)")
        Dim id As Integer = CInt(TestDatabase.Scalar("SELECT nFirmaID FROM tbFirma WHERE sKodu = '" & kod & "'"))
        TestDatabase.Run(TestDatabase.Name, "INSERT INTO tbFirmaAciklamasi (nFirmaID, sAciklama1) VALUES (" & id & ", '')",
                         "INSERT INTO tbFirmaSinifi (nFirmaID, sSinifKodu1) VALUES (" & id & ", '')")
        Return id
    End Function

    Private Shared Function Kodlar(ByVal liste As frm_Cari_Liste) As List(Of String)
        Dim k As New List(Of String)
        For i As Integer = 0 To liste.GridView1.RowCount - 1
            k.Add(CStr(liste.GridView1.GetDataRow(i)("sKodu")))
        Next
        Return k
    End Function

    ''' <summary>Main menu -> Firmalar; steps run on the firm list.</summary>
    Private Shared Sub FirmaListesinde(ByVal adimlar As Action(Of frm_Cari_Liste))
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
                            Assert.AreEqual({"CLST02"}, Kodlar(l).ToArray())
                            Assert.AreEqual("Cari Liste Iki", l.GridView1.GetDataRow(l.GridView1.FocusedRowHandle)("sAciklama"))
                            ' Names are sought too.
                            l.txt_sAra.Text = "Cari Liste B"
                            Tikla(l.Button1)
                            Assert.AreEqual({"CLST01"}, Kodlar(l).ToArray())
                        End Sub)
    End Sub
End Class
