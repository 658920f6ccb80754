Imports System.Data.SqlClient
''' <summary>
''' Entry of a firm slip: its header (date, number, firm picked through frm_Cari_Liste, note) and
''' its lines of amounts, saved into tbFirmaBordroMaster and tbFirmaBordroDetay. A Giriş (1) slip
''' keeps its amounts in lAlacakTutar and a Çıkış (3) slip in lBorcTutar, as frm_Bordro_Liste's
''' sorgu_lBakiye reads them. nBordroID 0 is a new slip; another loads that slip to change it.
''' </summary>
Public Class frm_Bordro
    ''' <summary>
    ''' The caller sets sconnection, firmano and donemno. This form only hands firmano and donemno
    ''' on to frm_Cari_Liste when a firm is picked.
    ''' </summary>
    Public sconnection As String = ""
    Public firmano As Integer
    Public donemno As Integer
    ''' <summary>
    ''' Slip numbers run per sFisTipi: a new slip takes the next lBordroNo among slips of the same
    ''' type. The type is written only when the slip is inserted.
    ''' </summary>
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public nBordroID As Integer
    ''' <summary>
    ''' It starts as DBNull, so a slip saved without a picked firm writes NULL into nFirmaID. It
    ''' stays an Object so that a NULL read from a loaded slip passes back unchanged.
    ''' </summary>
    Dim nFirmaID As Object = DBNull.Value
    Dim dataset1 As DataSet

    Private Function komut(ByVal query As String, ByVal cn As SqlConnection, ByVal ParamArray degerler() As Object) As SqlCommand
        Dim cmd As New SqlCommand(query, cn)
        For i As Integer = 0 To degerler.Length - 1 Step 2
            cmd.Parameters.AddWithValue(CStr(degerler(i)), degerler(i + 1))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' No connection is given here; KeyCode.sorgu opens its own on sconnection and sets it on the
    ''' command. Only the first table comes back.
    ''' </summary>
    Private Function sorgu_tablo(ByVal query As String, ByVal ParamArray degerler() As Object) As DataTable
        Return sorgu(komut(query, Nothing, degerler), sconnection).Tables(0)
    End Function

    ''' <summary>The column of the slip's amounts for its direction.</summary>
    Private Function sTutarAlani() As String
        ' Direction 3 reads and writes lBorcTutar; every other value, 1 included, uses
        ' lAlacakTutar.
        Return If(nGirisCikis = 3, "lBorcTutar", "lAlacakTutar")
    End Function

    Private Sub frm_Bordro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim t As DataTable
        txt_dteBordroTarihi.EditValue = Today
        If nBordroID = 0 Then
            ' If the highest number of this type is 41, the new slip shows 42. With no slips of
            ' the type, ISNULL gives 0 and the first number is 1.
            txt_lBordroNo.Text = sorgu_tablo("SELECT ISNULL(MAX(lBordroNo), 0) + 1 FROM tbFirmaBordroMaster WHERE sFisTipi = @sFisTipi", "@sFisTipi", sFisTipi).Rows(0)(0).ToString
        Else
            ' The left join lets a slip without a firm load, with its code and name showing empty.
            ' The slip must exist, because Rows(0) is read without a check.
            t = sorgu_tablo("SELECT a.dteBordroTarihi, a.lBordroNo, a.nFirmaID, a.sAciklama1, tbFirma.sKodu, tbFirma.sAciklama FROM tbFirmaBordroMaster a LEFT OUTER JOIN tbFirma ON a.nFirmaID = tbFirma.nFirmaID WHERE a.nBordroID = @nBordroID", "@nBordroID", nBordroID)
            With t.Rows(0)
                txt_dteBordroTarihi.EditValue = .Item("dteBordroTarihi")
                txt_lBordroNo.Text = .Item("lBordroNo").ToString
                nFirmaID = .Item("nFirmaID")
                txt_sFirmaKodu.Text = .Item("sKodu").ToString
                lbl_sFirmaAciklama.Text = Trim(.Item("sAciklama").ToString)
                txt_sAciklama1.Text = Trim(.Item("sAciklama1").ToString)
            End With
        End If
        ' For a new slip nBordroID is 0, so no line comes back. The empty table still has its
        ' single lTutar column, which btn_ekle fills and btn_kaydet reads.
        dataset1 = sorgu_tablo("SELECT " & sTutarAlani() & " AS lTutar FROM tbFirmaBordroDetay WHERE nBordroID = @nBordroID", "@nBordroID", nBordroID).DataSet
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    Private Sub btn_firma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_firma.Click
        Dim frm As New frm_Cari_Liste
        frm.nFirmaNo = firmano
        frm.nDonemNo = donemno
        frm.sConnection = sconnection
        frm.islemstatus = True
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim dr As DataRow = frm.GridView1.GetDataRow(frm.GridView1.FocusedRowHandle)
            nFirmaID = dr("nFirmaID")
            txt_sFirmaKodu.Text = dr("sKodu").ToString
            lbl_sFirmaAciklama.Text = Trim(dr("sAciklama").ToString)
        End If
        frm.Dispose()
    End Sub

    Private Sub btn_ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ekle.Click
        If IsNumeric(txt_lTutar.Text) Then
            ' The table's only column is lTutar, so the value alone makes the row. Text that is
            ' not numeric is left in the box.
            dataset1.Tables(0).Rows.Add(CDec(txt_lTutar.Text))
            txt_lTutar.Text = ""
        End If
        txt_lTutar.Focus()
    End Sub

    Private Sub btn_sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sil.Click
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        ' Delete only marks the row, so the Select() in btn_kaydet, which takes current rows only,
        ' leaves it out.
        If dr IsNot Nothing Then dr.Delete()
    End Sub

    ''' <summary>
    ''' Writes the header (a new one, or over the loaded one) and puts the grid's lines in place of
    ''' the slip's lines, then closes with OK. The slip carries the logged-in salesperson, whom the
    ''' slip list filters by.
    ''' </summary>
    Private Sub btn_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kaydet.Click
        ' Commits a cell still being edited in the grid, so its value is in the table before the
        ' rows are read.
        GridView1.PostEditor()
        Using cn As New SqlConnection(sconnection)
            cn.Open()
            ' Both branches share these values; an empty slip number becomes 0 through sorgu_sayi.
            Dim degerler() As Object = {"@dteBordroTarihi", CDate(txt_dteBordroTarihi.EditValue), "@lBordroNo", sorgu_sayi(txt_lBordroNo.Text, 0), "@nFirmaID", nFirmaID,
                                        "@sAciklama1", txt_sAciklama1.Text, "@nBordroID", nBordroID}
            If nBordroID = 0 Then
                komut("INSERT INTO tbFirmaBordroMaster (dteBordroTarihi, lBordroNo, sFisTipi, nGirisCikis, sSaticiRumuzu, nFirmaID, sAciklama1, sKullanici, dteKayitTarihi, bKilitli) " &
                      "VALUES (@dteBordroTarihi, @lBordroNo, @sFisTipi, @nGirisCikis, @sSaticiRumuzu, @nFirmaID, @sAciklama1, @sKullanici, GETDATE(), 0)", cn,
                      degerler.Concat({"@sFisTipi", sFisTipi, "@nGirisCikis", nGirisCikis, "@sSaticiRumuzu", sSaticiRumuzu, "@sKullanici", Kullanici.ToString}).ToArray).ExecuteNonQuery()
                ' Read on the same open connection right after the insert, so it gives the key of
                ' the new header, which the line inserts below use.
                nBordroID = CInt(komut("SELECT @@IDENTITY", cn).ExecuteScalar())
            Else
                komut("UPDATE tbFirmaBordroMaster SET dteBordroTarihi = @dteBordroTarihi, lBordroNo = @lBordroNo, nFirmaID = @nFirmaID, sAciklama1 = @sAciklama1 WHERE nBordroID = @nBordroID", cn, degerler).ExecuteNonQuery()
                ' The old lines are removed and every current grid line is written again, so
                ' deleted and changed amounts need no separate handling.
                komut("DELETE FROM tbFirmaBordroDetay WHERE nBordroID = @nBordroID", cn, "@nBordroID", nBordroID).ExecuteNonQuery()
            End If
            For Each dr As DataRow In dataset1.Tables(0).Select()
                ' One of the two columns gets the amount and the other gets 0: a line of 150 on a
                ' Çıkış (3) slip writes lBorcTutar 150 and lAlacakTutar 0.
                komut("INSERT INTO tbFirmaBordroDetay (nBordroID, lBorcTutar, lAlacakTutar) VALUES (@nBordroID, @lBorcTutar, @lAlacakTutar)", cn,
                      "@nBordroID", nBordroID, "@lBorcTutar", If(nGirisCikis = 3, dr("lTutar"), 0), "@lAlacakTutar", If(nGirisCikis = 3, 0, dr("lTutar"))).ExecuteNonQuery()
            Next
        End Using
        ' Setting it closes the modal form; the caller sees OK only once the header and lines have
        ' been written.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
