Imports System.Data.SqlClient

''' <summary>
''' The cashier's dialog before the receipts list: the till, the store, the receipt date and the
''' customer the sales are made for. frm_Perakende reads the choices from it after OK. It gets no
''' connection and works on the program's own (KeyCode.sConnection).
''' </summary>
Public Class frm_Kasiyer
    Public firmano As Integer
    Public donemno As Integer
    Public bIptalYapabilirmi As Boolean
    Public sKasiyerRumuzu As String = ""
    Public nMusteriID As Long
    Public lKodu As Long
    Public sAdi As String = ""
    Public sSoyadi As String = ""
    Public sAdres1 As String = ""
    Public sAdres2 As String = ""
    Public sIstihbarat As String = ""

    Dim ds_kasa, ds_magaza As DataSet

    Private Function sorgu(ByVal query As String, Optional ByVal parametreler As SqlParameter() = Nothing) As DataSet
        Dim command As New SqlCommand(query)
        If parametreler IsNot Nothing Then command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, KeyCode.sConnection)
    End Function

    ''' <summary>
    ''' The tills are numbered 1 to 9 and the first is offered; the stores are those of tbDepo, with
    ''' the store chosen at login; the date is today.
    ''' </summary>
    Private Sub frm_Kasiyer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ds_kasa = New DataSet
        ds_kasa.Tables.Add("TABLE1").Columns.Add("nKasaNo", GetType(Integer))
        For nKasa As Integer = 1 To 9
            ds_kasa.Tables(0).Rows.Add(nKasa)
        Next
        sec_kasa.Properties.DataSource = ds_kasa.Tables(0)
        sec_kasa.Properties.DisplayMember = "nKasaNo"
        sec_kasa.Properties.ValueMember = "nKasaNo"
        sec_kasa.EditValue = 1

        ds_magaza = sorgu(KeyCode.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     RTRIM(sDepo) sDepo FROM         tbDepo ORDER BY sDepo"))
        sec_magaza.Properties.DataSource = ds_magaza.Tables(0)
        sec_magaza.Properties.DisplayMember = "sDepo"
        sec_magaza.Properties.ValueMember = "sDepo"
        sec_magaza.EditValue = Trim(KeyCode.sMagaza)

        DateEdit1.EditValue = Today
    End Sub

    ''' <summary>
    ''' Finds the customer by the code typed in and shows the name. An empty code means a sale to
    ''' no customer (nMusteriID 0); an unknown code is said and gives False.
    ''' </summary>
    Private Function musteri_bul() As Boolean
        nMusteriID = 0
        lKodu = 0
        sAdi = ""
        sSoyadi = ""
        sAdres1 = ""
        sAdres2 = ""
        sIstihbarat = ""
        lbl_Musteri.Text = ""
        If Trim(txt_lKodu.Text) = "" Then Return True

        Dim ds As DataSet = Nothing
        If IsNumeric(Trim(txt_lKodu.Text)) Then
            ds = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     nMusteriID, lKodu, sAdi, sSoyadi, sEvAdresi1, sEvAdresi2, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5 FROM         tbMusteri WHERE     lKodu = @lKodu", New SqlParameter() {New SqlParameter("@lKodu", CDec(Trim(txt_lKodu.Text)))})
        End If
        If ds Is Nothing OrElse ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Müşteri Bulunamadı!", MsgBoxStyle.Information, "Uyarı")
            Return False
        End If
        Dim dr As DataRow = ds.Tables(0).Rows(0)
        nMusteriID = CLng(dr("nMusteriID"))
        lKodu = CLng(dr("lKodu"))
        sAdi = Trim(dr("sAdi").ToString)
        sSoyadi = Trim(dr("sSoyadi").ToString)
        sAdres1 = Trim(dr("sEvAdresi1").ToString)
        sAdres2 = Trim(dr("sEvAdresi2").ToString)
        sIstihbarat = Trim(dr("sAciklama1").ToString & " " & dr("sAciklama2").ToString & " " & dr("sAciklama3").ToString & " " & dr("sAciklama4").ToString & " " & dr("sAciklama5").ToString)
        lbl_Musteri.Text = sAdi & " " & sSoyadi
        Return True
    End Function

    Private Sub txt_lKodu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_lKodu.KeyDown
        If e.KeyCode = Keys.Enter Then
            musteri_bul()
        End If
    End Sub

    ''' <summary>
    ''' The cashier is the salesperson chosen at login. Whether the cashier may cancel lines of a
    ''' receipt is the user's right "frm_Pos_Iptal", asked without a message.
    ''' </summary>
    Private Sub btn_Tamam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Tamam.Click
        If Not musteri_bul() Then Exit Sub
        sKasiyerRumuzu = Trim(KeyCode.sSaticiRumuzu)
        bIptalYapabilirmi = KeyCode.yetki_kontrol(KeyCode.Kullanici, "frm_Pos_Iptal", False, 0)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_Vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vazgec.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
