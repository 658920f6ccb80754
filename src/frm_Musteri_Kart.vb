Imports System.Data.SqlClient

''' <summary>
''' The customer card (tbMusteri). With yeni = True Kaydet enters a new customer and answers OK;
''' an empty code takes the next free one, a non-numeric one is refused. Otherwise the caller
''' fills the boxes to show a customer.
''' </summary>
Public Class frm_Musteri_Kart
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public yeni As Boolean = False
    Public lKodu As Long
    Public nMusteriID As Long

    Private Sub tbMusteri_kaydet_yeni()
        Using baglanti As New SqlConnection(sConnection), komut As New SqlCommand("", baglanti)
            baglanti.Open()
            If Trim(txt_lKodu.Text) = "" Then
                komut.CommandText = "SELECT ISNULL(MAX(lKodu), 0) + 1 FROM tbMusteri"
                txt_lKodu.Text = CStr(CLng(komut.ExecuteScalar()))
            End If
            lKodu = CLng(txt_lKodu.Text)
            ' The customer lists join tbMusteriSinifi, so the card enters its class row too.
            komut.CommandText = "INSERT INTO tbMusteri (lKodu, sMagaza, sAdi, sSoyadi, dteKartAcilisTarihi, dteKayitTarihi) " & _
                                "VALUES (@lKodu, @sMagaza, @sAdi, @sSoyadi, GETDATE(), GETDATE()) SELECT @@IDENTITY"
            komut.Parameters.AddWithValue("@lKodu", lKodu)
            komut.Parameters.AddWithValue("@sMagaza", KeyCode.sMagaza)
            komut.Parameters.AddWithValue("@sAdi", Trim(txt_sAdi.Text))
            komut.Parameters.AddWithValue("@sSoyadi", Trim(txt_sSoyadi.Text))
            nMusteriID = CLng(komut.ExecuteScalar())
            komut.CommandText = "INSERT INTO tbMusteriSinifi (nMusteriID, sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, sSinifKodu5) " & _
                                "VALUES (@nMusteriID, '', '', '', '', '')"
            komut.Parameters.AddWithValue("@nMusteriID", nMusteriID)
            komut.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub frm_Musteri_Kart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If yeni Then
            btn_sil.Enabled = False
        End If
    End Sub

    Private Sub btn_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kaydet.Click
        If yeni Then
            If Trim(txt_lKodu.Text) <> "" AndAlso Not IsNumeric(txt_lKodu.Text) Then
                MsgBox("Lütfen Sayısal Veri Giriniz...!", MsgBoxStyle.Critical, "Uyarı")
                Exit Sub
            End If
            tbMusteri_kaydet_yeni()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
