''' <summary>
''' Serves as a retail menu hub: each click handler calls a private launcher that creates a child
''' form, copies this form's firm number, period number, connection string and, where the child
''' takes them, user name and price-type fields into it, shows it modally, then closes and disposes
''' it. The public fields are the only shared state, and each child receives their values at the
''' moment it opens, so the owner must set them before any button is used. tbPos works in two steps:
''' a cashier dialog must return OK before the sales list opens with the cashier's selections.
''' tbPaket_liste and analiz_Iadeler show their form only after KeyCode.yetki_kontrol returns True.
''' Many handlers reach the same launcher with fixed arguments.
''' </summary>
Public Class frm_Perakende

    ''' <summary>
    ''' Defaults to "Admin" unless the owner overwrites it; passed on as sKullanici/skullanici to
    ''' the fiş, paket, sipariş, reyon, talep, gelen, kalan and iade forms, but not to the stock,
    ''' customer, kasa, POS or nested perakende forms.
    ''' </summary>
    Public sKullanici As String = "Admin"
    ''' <summary>
    ''' Every private launcher copies this and nDonemno into its child, so the defaults 100 and 0
    ''' reach every child form unless the owner replaces them first.
    ''' </summary>
    Public nFirmano As Integer = 100
    Public nDonemno As Integer = 0
    ''' <summary>
    ''' Starts empty; every launcher except tbPos's cashier step copies it into its child, so
    ''' children opened before the owner sets it get the empty string.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' The four price-type fields and sFiyatA/sFiyatM start as Nothing; they go out as
    ''' sFiyatTipi1-4 to most lists, but as sFiyat1-4 to the fiyat gör, etiket and iade forms.
    ''' </summary>
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    ''' <summary>
    ''' The launcher pattern used throughout: the child is created fresh on each call, so nothing
    ''' from an earlier opening carries over except what is copied here from the public fields.
    ''' </summary>
    Private Sub stok()
        Dim frm As New frm_Stok_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno
        frm.sConnection = sconnection
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        ' ShowDialog blocks until the stock list is dismissed, and only then does Close and
        ' Dispose run, so the form's resources are released before the click handler returns.
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    ''' <summary>
    ''' Only firm, period and connection are copied; the customer list receives no user name or
    ''' price types.
    ''' </summary>
    Private Sub cari()
        Dim frm As New frm_Musteri_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection

        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Same three values as cari, for the waiting-customer list.
    ''' </summary>
    Private Sub cari_bekleyen()
        Dim frm As New frm_Musteri_Liste_Bekleyen
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection

        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    ''' <summary>
    ''' Same data as stok, but the receiving form names the first four price fields sFiyat1-4 rather
    ''' than sFiyatTipi1-4.
    ''' </summary>
    Private Sub stok_izle()


        Dim frm As New frm_Stok_Izle
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno
        frm.sConnection = sConnection
        frm.sFiyat1 = sFiyatTipi1
        frm.sFiyat2 = sFiyatTipi2
        frm.sFiyat3 = sFiyatTipi3
        frm.sFiyat4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    Private Sub tbPos()
        Dim frm As New frm_Kasiyer
        ' The cashier dialog gets only firm and period; no connection string or price types are
        ' passed to it.
        frm.firmano = nFirmano
        frm.donemno = nDonemno

        ' Passing Me makes this form the owner; any result other than OK skips the whole block, so
        ' no sales list opens after a cancelled login.
        If frm.ShowDialog(Me) = DialogResult.OK Then
            Dim frm1 As New frm_PerakendeSatis_Liste
            frm1.nFirmaNo = nFirmano
            frm1.nDonemNo = nDonemno
            frm1.sConnection = sconnection
            frm1.sFiyatTipi1 = sFiyatTipi1
            frm1.sFiyatTipi2 = sFiyatTipi2
            frm1.sFiyatTipi3 = sFiyatTipi3
            frm1.sFiyatTipi4 = sFiyatTipi4
            frm1.sFiyatA = sFiyatA
            frm1.sFiyatM = sFiyatM
            ' Cancel permission and cashier nickname come from the login dialog, not from this
            ' form, so each POS session carries whatever that cashier was granted.
            frm1.bIptalYapabilirmi = frm.bIptalYapabilirmi
            frm1.sKasiyerRumuzu = frm.sKasiyerRumuzu
            ' CType on the editors' EditValue: a Nothing value yields 0 for the register, Nothing
            ' for the store and the default Date for the slip date, while a value that can't be
            ' converted throws InvalidCastException before the sales list opens.
            frm1.nKasaNo = CType(frm.sec_kasa.EditValue, Long)
            frm1.sMagaza = CType(frm.sec_magaza.EditValue, String)
            ' Customer identity, code, names, addresses and note picked in the cashier dialog are
            ' handed over as they stand.
            frm1.nMusteriID = frm.nMusteriID
            frm1.lKodu = frm.lKodu
            frm1.sAdi = frm.sAdi
            frm1.sSoyadi = frm.sSoyadi
            frm1.sAdres1 = frm.sAdres1
            frm1.sAdres2 = frm.sAdres2
            frm1.sIstihbarat = frm.sIstihbarat
            frm1.dteFisTarihi = CType(frm.DateEdit1.EditValue, Date)
            frm1.ShowDialog()
            frm1.Close()
            frm1.Dispose()
            frm1 = Nothing
        End If

    End Sub
    Private Sub stok_etiket_yazdir()


        Dim frm As New frm_Stok_Etiket_Yazdir
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno
        frm.sConnection = sConnection
        frm.sFiyat1 = sFiyatTipi1
        frm.sFiyat2 = sFiyatTipi2
        frm.sFiyat3 = sFiyatTipi3
        frm.sFiyat4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    ''' <summary>
    ''' sFisTipi is passed on untrimmed, so a caller's "FA " reaches the list form with its trailing
    ''' space; only the PF check below trims it.
    ''' </summary>
    Private Sub tbFis_liste(ByVal sFisTipi As String, ByVal nGirisCikis As Long, Optional ByVal kapla As Boolean = False)


        Dim frm As New frm_Fatura_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        ' Trim lets callers pass "PF " with a space: btn_Teslimatlar sends "PF ", Trim gives "PF",
        ' and the type combo is reduced to the single "Teslimatlar" item and disabled; "FA ", "FS
        ' ", "IA " and "IS " leave the combo as the form built it.
        If Trim(sFisTipi) = "PF" Then
            frm.sec_FisTipi.Properties.Items.Clear()
            frm.sec_FisTipi.Properties.Items.Add("Teslimatlar")
            frm.sec_FisTipi.Enabled = False
        End If

        frm.ShowDialog()

        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    ''' <summary>
    ''' Unlike tbFis_liste, no fiş type or price fields are copied, only firm, period, connection
    ''' and user.
    ''' </summary>
    Private Sub tbPaket_liste()

        Dim frm As New frm_Paket_liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        ' The check uses KeyCode.Kullanici and the child form's Name, not this form's sKullanici
        ' field, so the two user values can differ.
        If KeyCode.yetki_kontrol(KeyCode.Kullanici, frm.Name, True, 0) Then
            frm.ShowDialog()

        End If

        ' The form was created before the check, so it is closed and disposed whether or not the
        ' check let it be shown.
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Cash-register form receives only firm, period and connection.
    ''' </summary>
    Private Sub NakitKasa()
        Dim frm As New frm_tbNakitKasa
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Opens another instance of this same menu; only firm, period and connection are copied, so
    ''' the new instance keeps sKullanici "Admin" and Nothing in every price field.
    ''' </summary>
    Private Sub Perakende()
        Dim frm As New frm_Perakende
        frm.nFirmano = nFirmano
        frm.nDonemno = nDonemno
        frm.sConnection = sconnection
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing
    End Sub
    ''' <summary>
    ''' The parameter is a String even though it is assigned to nSiparisTipi; mdl5_Click passes 1,
    ''' which implicit conversion turns into "1".
    ''' </summary>
    Private Sub tbSiparis_liste(ByVal sSiparisTipi As String)


        Dim frm As New frm_tbSiparis_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno
        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.nSiparisTipi = sSiparisTipi
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub
    ''' <summary>
    ''' sFisTipi is a String, yet both shown callers pass the number 1, which arrives as "1".
    ''' </summary>
    Private Sub tbReyon_liste(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)

        Dim frm As New frm_tbReyon_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        ' Only nGirisCikis = 1 locks the sec_sIslem selector; both shown callers pass 0, so for
        ' them it stays enabled.
        If nGirisCikis = 1 Then
            frm.sec_sIslem.Enabled = False
        End If

        frm.ShowDialog()

        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Same copy set as tbReyon_liste but with no control adjustments before showing.
    ''' </summary>
    Private Sub Stok_liste_Gelen(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)

        Dim frm As New frm_Stok_Liste_Gelen
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM

        frm.ShowDialog()

        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Identical setup to Stok_liste_Gelen, for the remaining-stock list.
    ''' </summary>
    Private Sub Stok_liste_Kalan(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)


        Dim frm As New frm_Stok_Liste_Kalan
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM

        frm.ShowDialog()

        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub


    ''' <summary>
    ''' Callers select the talep kind through sFisTipi values 0, 1 and 2, converted to "0", "1" and
    ''' "2", always with nGirisCikis 0.
    ''' </summary>
    Private Sub tbTalep_liste(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)


        Dim frm As New frm_tbTalep_Liste
        frm.nFirmaNo = nFirmano
        frm.nDonemNo = nDonemno

        frm.sConnection = sconnection
        frm.sKullanici = sKullanici
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis
        frm.sFiyatTipi1 = sFiyatTipi1
        frm.sFiyatTipi2 = sFiyatTipi2
        frm.sFiyatTipi3 = sFiyatTipi3
        frm.sFiyatTipi4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        ' As in tbReyon_liste, all shown callers pass 0 here, so sec_sIslem stays enabled.
        If nGirisCikis = 1 Then
            frm.sec_sIslem.Enabled = False
        End If

        frm.ShowDialog()

        frm.Close()
        frm.Dispose()
        frm = Nothing

    End Sub

    Private Sub analiz_Iadeler()

        Dim frm As New frm_tbStokIade

        frm.nfirmano = nFirmano
        frm.ndonemno = nDonemno
        frm.sconnection = sConnection
        ' Stock ID, firm ID, the customer-number box and bFirma are reset to 0, empty and False,
        ' so the return form opens unfiltered rather than tied to one stock item or customer.
        frm.nStokID = 0
        frm.nFirmaID = 0
        frm.txt_musterino.Text = ""
        frm.sFiyat1 = sFiyatTipi1
        frm.sFiyat2 = sFiyatTipi2
        frm.sFiyat3 = sFiyatTipi3
        frm.sFiyat4 = sFiyatTipi4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        frm.bFirma = False
        frm.skullanici = sKullanici
        ' Same permission gate as tbPaket_liste; the form is still closed and disposed below when
        ' the check fails.
        If KeyCode.yetki_kontrol(KeyCode.Kullanici, frm.Name, True, 0) Then
            frm.ShowDialog()
        End If
        frm.Close()
        frm.Dispose()
        frm = Nothing
    End Sub
    Private Sub frm_Perakende_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frm_Calculator
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' btn_Stok opens the stock list; the UıButton handlers further down map to these same
    ''' launchers one for one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Stok.Click
        Call stok()

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FiyatGor.Click
        Call stok_izle()
    End Sub

    Private Sub mdl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Musteri.Click
        Call cari()
    End Sub

    Private Sub frm_Perakende_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' The trailing space in "FA " is kept when tbFis_liste copies sFisTipi into the invoice list.
    ''' </summary>
    Private Sub mdl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("FA ", 1, True)
    End Sub

    Private Sub mdl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("FS ", 3, True)
    End Sub

    Private Sub mdl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarButtonItem7.ItemClick
        Call NakitKasa()
    End Sub

    Private Sub mdl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbSiparis_liste(1)
    End Sub

    ''' <summary>
    ''' btn_Etiket opens the talep list with type "0", not the label printing form; labels are
    ''' printed from btn_YazdirEtiket.
    ''' </summary>
    Private Sub mdl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Etiket.Click
        Call tbTalep_liste(0, 0)
    End Sub

    ''' <summary>
    ''' btn_Sayim starts the cashier login and POS sales flow through tbPos.
    ''' </summary>
    Private Sub mdl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Sayim.Click
        Call tbPos()
    End Sub

    Private Sub mdl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Transfer.Click
        Call tbTalep_liste(2, 0)
    End Sub

    Private Sub mdl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Lojistik.Click
        Call tbTalep_liste(1, 0)
    End Sub

    Private Sub mdl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("FA ", 2, True)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("IA ", 1, True)
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("IS ", 3, True)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows an informational message box and opens nothing.
        MsgBox("Hazır Değil", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Uyarı")

    End Sub

    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReyonFisi.Click
        Call tbReyon_liste(1, 0)
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("FA ", 1, True)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tbFis_liste("IA ", 1, True)
    End Sub


    Private Sub Panel2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.GotFocus

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Paket.Click

        Call tbPaket_liste()

    End Sub

    ''' <summary>
    ''' Passing "PF " triggers the combo lock in tbFis_liste after trimming.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Teslimatlar.Click
        Call tbFis_liste("PF ", 3, True)
    End Sub


    Private Sub Button2_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GelenStoklar.Click
        Call Stok_liste_Gelen(1, 0)
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BekleyenMusteri.Click
        Call cari_bekleyen()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SatisKalan.Click
        Call Stok_liste_Kalan(1, 0)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_YazdirEtiket.Click
        Call stok_etiket_yazdir()
    End Sub

    ''' <summary>
    ''' Refreshes the date and time captions on each tick using the local clock's short date and
    ''' long time formats; how often depends on the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem5.Caption = Now.ToShortDateString
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Iadeler.Click
        Call analiz_Iadeler()
    End Sub

    ''' <summary>
    ''' Each UıButton handler repeats an existing button's launcher call with the same arguments, so
    ''' a change to a launcher affects both entry points.
    ''' </summary>
    Private Sub UıButton1_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call cari()
    
    End Sub

    Private Sub UıButton2_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call stok()
    End Sub

    Private Sub UıButton3_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbTalep_liste(2, 0)
    End Sub

    Private Sub UıButton4_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbReyon_liste(1, 0)
    End Sub

    Private Sub UıButton5_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbTalep_liste(0, 0)
    End Sub

    Private Sub UıButton6_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbTalep_liste(1, 0)
    End Sub

    Private Sub UıButton7_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call stok_izle()
    End Sub

    Private Sub UıButton8_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbPos()
    End Sub

    Private Sub UıButton9_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbPaket_liste()
    End Sub

    Private Sub UıButton10_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call Stok_liste_Gelen(1, 0)
    End Sub

    Private Sub UıButton11_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call cari_bekleyen()
    End Sub

    Private Sub UıButton12_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call tbFis_liste("PF ", 3, True)
    End Sub

    Private Sub UıButton13_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call Stok_liste_Kalan(1, 0)
    End Sub

    Private Sub UıButton14_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call stok_etiket_yazdir()
    End Sub

    Private Sub UıButton15_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Call analiz_Iadeler()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim frm As New frm_Calculator
        frm.ShowDialog()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The calculator is shown modally and needs none of this form's fields.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim frm As New frm_Calculator
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' BarButtonItem2 closes this menu form, which ends any further launching from it.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub
End Class
