Imports System.Data.SqlClient
''' <summary>
''' The new-stock card the returns screen opens for a code nothing matches: "Tamam" saves a stock
''' with the code (its model too), the name and the barcode, and answers OK; the caller then reads
''' txt_sKodu.
''' </summary>
Public Class frm_Stok_Karti
    Public sConnection As String = ""
    Public kullanici As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sKodu As String = ""
    Public islem_status As Boolean = False

    ''' <summary>
    ''' The unit and VAT type are the first of their tables, and the other columns the stock card
    ''' reads are empty or 0, so frm_Stok_Kart can open and save the new model.
    ''' </summary>
    Private Sub tbStok_kaydet_yeni(ByVal sKodu As String, ByVal sAciklama As String, ByVal sBarkod As String)
        Dim connection As New SqlConnection(sConnection)
        Dim command As New SqlCommand("", connection)
        command.Parameters.AddWithValue("@sKodu", sKodu)
        command.Parameters.AddWithValue("@sAciklama", sAciklama)
        command.Parameters.AddWithValue("@sBarkod", sBarkod)
        command.Parameters.AddWithValue("@sKullaniciAdi", If(kullanici, ""))
        connection.Open()
        command.CommandText = "INSERT INTO tbStok (sKodu, sModel, sAciklama, sKisaAdi, sOzelNot, nStokTipi, sBedenTipi, sKavalaTipi, sRenk, sBeden, sKavala, " & _
                              "sBirimCinsi1, sBirimCinsi2, nIskontoYuzdesi, sKdvTipi, nTeminSuresi, lAsgariMiktar, lAzamiMiktar, nFiyatlandirma, sKullaniciAdi, dteKayitTarihi, " & _
                              "bEksiyeDusulebilirmi, sDefaultAsortiTipi, bEksideUyarsinmi, bOTVVar, sOTVTipi, nIskontoYuzdesiAV, bEk1, nEk2) " & _
                              "SELECT @sKodu, @sKodu, @sAciklama, '', '', 0, '', '', '', '', '', " & _
                              "ISNULL((SELECT TOP 1 sBirimCinsi FROM tbBirimCinsi), ''), ISNULL((SELECT TOP 1 sBirimCinsi FROM tbBirimCinsi), ''), 0, " & _
                              "ISNULL((SELECT TOP 1 sKdvTipi FROM tbKdv), ''), 0, 0, 0, 0, @sKullaniciAdi, GETDATE(), 0, '', 0, 0, '', 0, 0, 0"
        command.ExecuteNonQuery()
        command.CommandText = "INSERT INTO tbStokBarkodu (nStokID, sBarkod, nKisim) SELECT nStokID, @sBarkod, 0 FROM tbStok WHERE sKodu = @sKodu"
        If Trim(sBarkod) <> "" Then command.ExecuteNonQuery()
        connection.Close()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        If Trim(txt_sKodu.Text) = "" Then
            MsgBox("Stok Kodunu Giriniz...", MsgBoxStyle.Exclamation)
            txt_sKodu.Focus()
            Exit Sub
        End If
        tbStok_kaydet_yeni(Trim(txt_sKodu.Text), Trim(txt_sAdi.Text), Trim(txt_sBarkod.Text))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub frm_Stok_Karti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_sAdi.Focus()
    End Sub
End Class
