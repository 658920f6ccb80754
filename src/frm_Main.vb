' Main menu form that keeps session values (user, firm number, period number, connection string
' and price type names) in public fields and copies them into a new child form each time a menu
' action runs. Toolbar items and buttons call a small set of launcher methods, passing fixed type
' codes and direction numbers. Each launcher builds the child form, fills its fields, shows it
' modally, then closes and disposes it. Some launchers call yetki_kontrol first; if it returns
' False, the child form is still created and disposed but never shown. Loading reads general
' parameters and creates two stock tables, and a timer keeps the date and time captions current.
Imports DevExpress.XtraBars

Public Class frm_Main
    ''' <summary>
    ''' Default user name passed to the invoice, order and request lists; the permission checks pass
    ''' Kullanici or KeyCode.Kullanici, not this field.
    ''' </summary>
    Public sKullanici As String = "Admin"
    ''' <summary>
    ''' Firm and period numbers are copied unchanged into every child form, so they must be set
    ''' before any menu action runs.
    ''' </summary>
    Public nFirmano As Integer = 100
    Public nDonemno As Integer = 0
    ''' <summary>
    ''' Connection string is passed unchanged to every child form; it must be assigned before a
    ''' launcher runs.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' Price type names are copied to the stock, invoice, order, request and retail forms;
    ''' stok_izle maps them onto sFiyat1 to sFiyat4 instead.
    ''' </summary>
    Public sFiyatTipi1, sFiyatTipi2, sFiyatTipi3, sFiyatTipi4 As String
    ''' <summary>
    ''' Only the stock list and the invoice list receive this value.
    ''' </summary>
    Public sAltFiyatTipi As String = ""
    Public sFiyatA, sFiyatM As String
    ''' <summary>
    ''' Opens the stock list with every price setting, including sAltFiyatTipi; there is no
    ''' permission check. ShowDialog blocks until the user closes the list, and only then are Close
    ''' and Dispose called.
    ''' </summary>
    Private Sub stok()
        Dim frmstok As New frm_Stok_Liste
        frmstok.nFirmaNo = nFirmano
        frmstok.nDonemNo = nDonemno
        frmstok.sConnection = sConnection
        frmstok.sFiyatTipi1 = sFiyatTipi1
        frmstok.sFiyatTipi2 = sFiyatTipi2
        frmstok.sFiyatTipi3 = sFiyatTipi3
        frmstok.sFiyatTipi4 = sFiyatTipi4
        frmstok.sAltFiyatTipi = sAltFiyatTipi
        frmstok.sFiyatA = sFiyatA
        frmstok.sFiyatM = sFiyatM
        frmstok.ShowDialog()
        frmstok.Close()
        frmstok.Dispose()
        frmstok = Nothing
    End Sub
    ''' <summary>
    ''' Opens the account list with only firm, period and connection. The permission key is the
    ''' literal "frm_firma_liste", not the form's Name, so the check is tied to that string rather
    ''' than to this form class.
    ''' </summary>
    Private Sub cari()

        Dim frmCariListe As New frm_Cari_Liste
        frmCariListe.nFirmaNo = nFirmano
        frmCariListe.nDonemNo = nDonemno
        frmCariListe.sConnection = sConnection
        If yetki_kontrol(Kullanici, "frm_firma_liste", True, 0) = True Then
            frmCariListe.ShowDialog()
        End If
        frmCariListe.Close()
        frmCariListe.Dispose()
        frmCariListe = Nothing
    End Sub
    ''' <summary>
    ''' Opens the stock viewer, renaming sFiyatTipi1..4 to its sFiyat1..4 fields; it gets no
    ''' sAltFiyatTipi and no permission check.
    ''' </summary>
    Private Sub stok_izle()
        Dim frmStokIzle As New frm_Stok_Izle
        frmStokIzle.nFirmaNo = nFirmano
        frmStokIzle.nDonemNo = nDonemno
        frmStokIzle.sConnection = sConnection
        frmStokIzle.sFiyat1 = sFiyatTipi1
        frmStokIzle.sFiyat2 = sFiyatTipi2
        frmStokIzle.sFiyat3 = sFiyatTipi3
        frmStokIzle.sFiyat4 = sFiyatTipi4
        frmStokIzle.sFiyatA = sFiyatA
        frmStokIzle.sFiyatM = sFiyatM
        frmStokIzle.ShowDialog()
        frmStokIzle.Close()
        frmStokIzle.Dispose()
        frmStokIzle = Nothing
    End Sub
    ''' <summary>
    ''' Opens the invoice list for a document code and direction. Callers pass three-character codes
    ''' with a trailing space ("FA ", "FS ", "IA ", "IS "), which reach sFisTipi unchanged. The
    ''' direction values in use are 1, 2 and 3; for example SimpleButton4 passes "FS " with 3.
    ''' </summary>
    Private Sub tbFis_liste(ByVal sFisTipi As String, ByVal nGirisCikis As Long, Optional ByVal kapla As Boolean = False)
        Dim frmFaturaListe As New frm_Fatura_Liste
        frmFaturaListe.nFirmaNo = nFirmano
        frmFaturaListe.nDonemNo = nDonemno
        frmFaturaListe.sConnection = sConnection
        frmFaturaListe.sKullanici = sKullanici
        frmFaturaListe.sFisTipi = sFisTipi
        frmFaturaListe.nGirisCikis = nGirisCikis
        frmFaturaListe.sFiyatTipi1 = sFiyatTipi1
        frmFaturaListe.sFiyatTipi2 = sFiyatTipi2
        frmFaturaListe.sFiyatTipi3 = sFiyatTipi3
        frmFaturaListe.sFiyatTipi4 = sFiyatTipi4
        frmFaturaListe.sAltFiyatTipi = sAltFiyatTipi
        frmFaturaListe.sFiyatA = sFiyatA
        frmFaturaListe.sFiyatM = sFiyatM
        ' The permission key is the child form's Name, so renaming that form changes which
        ' permission applies.
        If yetki_kontrol(KeyCode.Kullanici, frmFaturaListe.Name, True, 0) = True Then
            frmFaturaListe.ShowDialog()
        End If
        frmFaturaListe.Close()
        frmFaturaListe.Dispose()
        frmFaturaListe = Nothing
    End Sub
    Private Sub tbPaket_liste()

    End Sub
    ''' <summary>
    ''' Opens the cash desk form after a permission check keyed by its form name; it gets no price
    ''' settings.
    ''' </summary>
    Private Sub NakitKasa()
        Dim frmNakitKasa As New frm_tbNakitKasa
        frmNakitKasa.nFirmaNo = nFirmano
        frmNakitKasa.nDonemNo = nDonemno
        frmNakitKasa.sConnection = sConnection
        If yetki_kontrol(KeyCode.Kullanici, frmNakitKasa.Name, True, 0) = True Then
            frmNakitKasa.ShowDialog()
        End If
        frmNakitKasa.Close()
        frmNakitKasa.Dispose()
        frmNakitKasa = Nothing
    End Sub
    ''' <summary>
    ''' Opens the retail screen with the four price types plus sFiyatA and sFiyatM, but not
    ''' sAltFiyatTipi, and without a permission check.
    ''' </summary>
    Private Sub Perakende()
        Dim frmPerakende As New frm_Perakende
        frmPerakende.nFirmano = nFirmano
        frmPerakende.nDonemno = nDonemno
        frmPerakende.sConnection = sConnection
        frmPerakende.sFiyatTipi1 = sFiyatTipi1
        frmPerakende.sFiyatTipi2 = sFiyatTipi2
        frmPerakende.sFiyatTipi3 = sFiyatTipi3
        frmPerakende.sFiyatTipi4 = sFiyatTipi4
        frmPerakende.sFiyatA = sFiyatA
        frmPerakende.sFiyatM = sFiyatM
        frmPerakende.ShowDialog()
        frmPerakende.Close()
        frmPerakende.Dispose()
        frmPerakende = Nothing
    End Sub
    ''' <summary>
    ''' Opens the order list. Callers pass the integer 1, which VB turns into the string "1" for
    ''' this parameter before it is assigned to nSiparisTipi.
    ''' </summary>
    Private Sub tbSiparis_liste(ByVal sSiparisTipi As String)
        Dim frmSiparis As New frm_tbSiparis_Liste
        frmSiparis.nFirmaNo = nFirmano
        frmSiparis.nDonemNo = nDonemno
        frmSiparis.sConnection = sConnection
        frmSiparis.sKullanici = sKullanici
        frmSiparis.nSiparisTipi = sSiparisTipi
        frmSiparis.sFiyatTipi1 = sFiyatTipi1
        frmSiparis.sFiyatTipi2 = sFiyatTipi2
        frmSiparis.sFiyatTipi3 = sFiyatTipi3
        frmSiparis.sFiyatTipi4 = sFiyatTipi4
        frmSiparis.sFiyatA = sFiyatA
        frmSiparis.sFiyatM = sFiyatM
        If yetki_kontrol(KeyCode.Kullanici, frmSiparis.Name, True, 0) = True Then
            frmSiparis.ShowDialog()
        End If
        frmSiparis.Close()
        frmSiparis.Dispose()
        frmSiparis = Nothing
    End Sub
    ''' <summary>
    ''' Opens the request list. Callers pass integers 0, 1 or 2 as sFisTipi, which arrive as "0",
    ''' "1" or "2". Example: SimpleButton14 calls (0, 1), so sFisTipi is "0" and the sec_sIslem
    ''' control is disabled before the form is shown.
    ''' </summary>
    Private Sub tbTalep_liste(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)
        Dim frmTalep As New frm_tbTalep_Liste
        frmTalep.nFirmaNo = nFirmano
        frmTalep.nDonemNo = nDonemno
        frmTalep.sConnection = sConnection
        frmTalep.sKullanici = sKullanici
        frmTalep.sFisTipi = sFisTipi
        frmTalep.nGirisCikis = nGirisCikis
        frmTalep.sFiyatTipi1 = sFiyatTipi1
        frmTalep.sFiyatTipi2 = sFiyatTipi2
        frmTalep.sFiyatTipi3 = sFiyatTipi3
        frmTalep.sFiyatTipi4 = sFiyatTipi4
        frmTalep.sFiyatA = sFiyatA
        frmTalep.sFiyatM = sFiyatM
        ' This must run before ShowDialog, because the modal call does not return until the form
        ' is closed.
        If nGirisCikis = 1 Then
            frmTalep.sec_sIslem.Enabled = False
        End If
        frmTalep.ShowDialog()
        frmTalep.Close()
        frmTalep.Dispose()
        frmTalep = Nothing
    End Sub
    ''' <summary>
    ''' Opens the slip list; the only callers pass "CG " with direction 1, and no price settings are
    ''' passed.
    ''' </summary>
    Private Sub tbBordro_Liste(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)
        Dim frmBordroListe As New frm_Bordro_Liste
        frmBordroListe.nFirmaNo = nFirmano
        frmBordroListe.nDonemNo = nDonemno
        frmBordroListe.sFisTipi = sFisTipi
        frmBordroListe.nGirisCikis = nGirisCikis
        frmBordroListe.sConnection = sConnection
        frmBordroListe.ShowDialog()
        frmBordroListe.Close()
        frmBordroListe.Dispose()
        frmBordroListe = Nothing

    End Sub
    ''' <summary>
    ''' Each tick writes the same short date to BarButtonItem3 and BarButtonItem5 and the same long
    ''' time to BarButtonItem4 and BarButtonItem6, so the clock is only as fine as the timer
    ''' interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem3.Caption = Now.ToShortDateString
        BarButtonItem4.Caption = Now.ToLongTimeString
        BarButtonItem5.Caption = Now.ToShortDateString
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
    ''' <summary>
    ''' On close, this form is disposed, the login form is closed as well, and the timer is stopped
    ''' so no further ticks update the captions.
    ''' </summary>
    Private Sub frm_Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Dispose(True)
        frm_Login.Close()
        Timer1.Enabled = False
    End Sub
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The READ UNCOMMITTED prefix lets this read of tbParamGenel go ahead without waiting on
        ' locks, at the cost of possibly seeing uncommitted rows. The result goes into
        ' ds_tbParamGenel before anything else loads.
        ds_tbParamGenel = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED Select * from tbParamGenel", "tbParamGenel")
        ' Runs on every load with no existence test, so once the table exists the server rejects
        ' the statement, and what follows then depends on sorgula_nSayi. The column types
        ' varcharUzun and tutar are database-defined types that must exist for the statement to
        ' succeed.
        sorgula_nSayi("CREATE TABLE [tbStokEkOzellik] ([nKayitID] [int] IDENTITY (1, 1) NOT NULL ,[nStokID] [int] NOT NULL ,[sAciklama] [varcharUzun] NOT NULL ,[lFiyat] [tutar] NOT NULL ,[dteKayitTarihi] [datetime] NOT NULL ,[sKullaniciAdi] [varcharUzun] NOT NULL ,[dteSonUpdateTarihi] [datetime] NOT NULL ,[sSonKullaniciAdi] [varcharUzun] NOT NULL ,CONSTRAINT [PK__tbStokEkOzellik__7BBE725A] PRIMARY KEY  CLUSTERED ([nKayitID]) WITH  FILLFACTOR = 90  ON [PRIMARY] ) ON [PRIMARY]")
        ' Same pattern as above for the table of stock printer and file settings.
        sorgula_nSayi("CREATE TABLE [tbStokYazdir] ([nKayitID] [int] IDENTITY (1, 1) NOT NULL ,[nStokID] [int] NOT NULL ,[sPrinter] [varcharUzun] NOT NULL ,[sFile] [varcharUzun] NOT NULL ,[dteKayitTarihi] [datetime] NOT NULL ,[sKullaniciAdi] [varcharUzun] NOT NULL ,[dteSonUpdateTarihi] [datetime] NOT NULL ,[sSonKullaniciAdi] [varcharUzun] NOT NULL ,CONSTRAINT [PK__tbStokYazdir__7BBE725A] PRIMARY KEY  CLUSTERED ([nKayitID]) WITH  FILLFACTOR = 90  ON [PRIMARY] ) ON [PRIMARY]")


    End Sub
    ''' <summary>
    ''' Purchase invoices: "FA " with direction 1.
    ''' </summary>
    Private Sub mdl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("FA ", 1, True)
    End Sub
    ''' <summary>
    ''' Sales invoices: "FS " with direction 3.
    ''' </summary>
    Private Sub mdl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("FS ", 3, True)
    End Sub
    Private Sub mdl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarButtonItem7.ItemClick
        NakitKasa()
    End Sub
    ''' <summary>
    ''' Order list with order type 1.
    ''' </summary>
    Private Sub mdl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbSiparis_liste(1)
    End Sub
    ''' <summary>
    ''' Request list variants: (0,0), (0,1) with the action selector disabled, (2,0) and (1,0).
    ''' </summary>
    Private Sub mdl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbTalep_liste(0, 0)
    End Sub
    Private Sub mdl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbTalep_liste(0, 1)
    End Sub
    Private Sub mdl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbTalep_liste(2, 0)
    End Sub
    Private Sub mdl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbTalep_liste(1, 0)
    End Sub
    ''' <summary>
    ''' Same "FA " code as mdl3 but with direction 2.
    ''' </summary>
    Private Sub mdl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("FA ", 2, True)
    End Sub
    ''' <summary>
    ''' "IA " with direction 1 and "IS " with direction 3 follow the same pairing as the FA/FS
    ''' invoice buttons.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("IA ", 1, True)
    End Sub
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("IS ", 3, True)
    End Sub
    ''' <summary>
    ''' Shows a not-ready information message instead of opening a form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Hazır Değil", MsgBoxStyle.Information, "Uyarı")
    End Sub
    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Perakende()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("FA ", 1, True)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbFis_liste("IA ", 1, True)
    End Sub
    ''' <summary>
    ''' UıButton1 to UıButton15 route to the same launchers with the same arguments as the
    ''' SimpleButton row below, except that buttons 10 and 12 are swapped: UıButton12 opens the slip
    ''' list and UıButton10 opens request list (1,0).
    ''' </summary>
    Private Sub UıButton1_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        cari()
    End Sub
    Private Sub UıButton2_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        stok()
    End Sub
    Private Sub UıButton3_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbFis_liste("FA ", 1, True)
    End Sub
    Private Sub UıButton4_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbFis_liste("FS ", 3, True)
    End Sub
    Private Sub UıButton5_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbSiparis_liste(1)
    End Sub
    Private Sub UıButton6_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbTalep_liste(2, 0)
    End Sub
    Private Sub UıButton7_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbFis_liste("IA ", 1, True)
    End Sub
    Private Sub UıButton8_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbFis_liste("FA ", 1, True)
    End Sub
    Private Sub UıButton9_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        Perakende()
    End Sub
    Private Sub UıButton10_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbTalep_liste(1, 0)
    End Sub
    Private Sub UıButton11_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbFis_liste("FA ", 2, True)
    End Sub
    Private Sub UıButton12_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbBordro_Liste("CG ", 1)
    End Sub
    Private Sub UıButton13_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        stok_izle()
    End Sub
    Private Sub UıButton14_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbTalep_liste(0, 1)
    End Sub
    Private Sub UıButton15_Click(ByVal sender As System.Object, ByVal e As Resco.UIElements.UIMouseEventArgs)
        tbTalep_liste(0, 0)
    End Sub
    ''' <summary>
    ''' Closing here raises the Closing handler, which also closes the login form.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.Close()
    End Sub
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The calculator opens modally and is not explicitly disposed afterwards.
        Dim frm As New frm_Calculator
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' This version, not the one above without Handles, is bound to BarButtonItem2.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub
    ''' <summary>
    ''' This version, not the one above without Handles, is bound to BarButtonItem1.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim frm As New frm_Calculator
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' SimpleButton1 to SimpleButton15 are the wired entry points for the launchers above, each
    ''' passing the fixed codes shown.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        cari()
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        stok()
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        tbFis_liste("FA ", 1, True)
    End Sub
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        tbFis_liste("FS ", 3, True)
    End Sub
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        tbSiparis_liste(1)
    End Sub
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        tbTalep_liste(2, 0)
    End Sub
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        tbFis_liste("IA ", 1, True)
    End Sub
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        tbFis_liste("FA ", 1, True)
    End Sub
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Perakende()
    End Sub
    ''' <summary>
    ''' Here button 10 opens the slip list and button 12 opens request list (1,0), the reverse of
    ''' the UıButton numbering.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        tbBordro_Liste("CG ", 1)
    End Sub
    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        tbTalep_liste(1, 0)
    End Sub
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        tbFis_liste("FA ", 2, True)
    End Sub
    ''' <summary>
    ''' Stock viewer, which is given the price type names under its own field names.
    ''' </summary>
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        stok_izle()
    End Sub
    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        tbTalep_liste(0, 1)
    End Sub
    ''' <summary>
    ''' Request list with type "0" and direction 0, leaving sec_sIslem enabled.
    ''' </summary>
    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        tbTalep_liste(0, 0)
    End Sub
End Class
