Imports System.Data.SqlClient

''' <summary>
''' A new shelf slip of type sFisTipi: its date, depot and lines. A line is a stock code or barcode,
''' "quantity*code" for more than one, priced at price type sFiyat1. "Tamam" saves the lines in
''' tbReyon under the type's next slip number; "Vazgeç" leaves without saving.
''' </summary>
Public Class frm_tbReyon
    ''' <summary>
    ''' sFisTipi is stamped on every saved line and picks the number series. sFiyat1 is the price
    ''' type used for each line's price.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFisTipi As String = ""
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyatA As String
    Public sFiyatM As String

    ''' <summary>
    ''' Holds the slip being built in memory: one table, created in Load, whose columns satir_ekle
    ''' fills by position.
    ''' </summary>
    Private dataset1 As DataSet

    Private Sub dataload_Depo()
        Dim ds_depo As DataSet = sorgu(New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"), sConnection)
        sec_sDepo.DataSource = ds_depo.Tables(0)
        sec_sDepo.DisplayMember = "sDepo"
        sec_sDepo.ValueMember = "sDepo"
        ' When sDepo is not empty, the combo is preselected to that depot code.
        If sDepo <> "" Then sec_sDepo.SelectedValue = sDepo
    End Sub
    ''' <summary>
    ''' satir_ekle: The part before the first star is the quantity, read with Val. "3*ABC" gives 3
    ''' of ABC, "ABC" gives 1 of ABC, and an empty or non-numeric part before the star gives 0.
    ''' </summary>
    Private Sub satir_ekle()
        Dim sKodu As String = Trim(txt_sAra.Text)
        Dim lMiktar As Decimal = 1
        If InStr(sKodu, "*") > 0 Then
            lMiktar = CDec(Val(Strings.Left(sKodu, InStr(sKodu, "*") - 1)))
            sKodu = Trim(Mid(sKodu, InStr(sKodu, "*") + 1))
        End If
        ' Empty input, or nothing after the star, adds no line and runs no query.
        If sKodu = "" Then Exit Sub

        ' The text is matched as a stock code or as any barcode, and TOP 1 keeps one stock if
        ' several match. The price is the first price row of the price type, or 0 when the stock
        ' has none.
        Dim command As New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT TOP 1 nStokID, sKodu, sAciklama, ISNULL((SELECT TOP 1 lFiyat FROM tbStokFiyati WHERE tbStokFiyati.nStokID = tbStok.nStokID AND tbStokFiyati.sFiyatTipi = @sFiyatTipi), 0) AS lFiyat " & _
                                      "FROM tbStok WHERE sKodu = @sKodu OR nStokID IN (SELECT nStokID FROM tbStokBarkodu WHERE sBarkod = @sKodu)")
        command.Parameters.AddWithValue("@sKodu", sKodu)
        ' Appending "" turns a Nothing price type into an empty string, so the parameter always
        ' has a value.
        command.Parameters.AddWithValue("@sFiyatTipi", sFiyat1 & "")
        Dim ds As DataSet = sorgu(command, sConnection)
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Stok Bulunamadı: " & sKodu, MsgBoxStyle.Information, "Uyarı")
            Exit Sub
        End If

        Dim row As DataRow = ds.Tables(0).Rows(0)
        ' Values go in the column order built in Load. Entering the same stock twice gives two
        ' lines; they are not merged. The box is cleared for the next entry.
        dataset1.Tables(0).Rows.Add(row("nStokID"), row("sKodu"), row("sAciklama"), lMiktar, row("lFiyat"))
        txt_sAra.Text = ""
        lbl_sAciklama.Text = "[Kalem: " & dataset1.Tables(0).Rows.Count & "]"
    End Sub
    ''' <summary>
    ''' kaydet: The slip number is the highest number of this type plus one, or 1 for the first slip
    ''' of the type. Every line is inserted under that number with the form's date, depot and user,
    ''' and GETDATE as its record time.
    ''' </summary>
    Private Sub kaydet()
        Dim conn As SqlConnection = New SqlConnection(sConnection)
        conn.Open()
        Dim command As New SqlCommand("SELECT ISNULL(MAX(lFisNo), 0) + 1 FROM tbReyon WHERE sFisTipi = @sFisTipi", conn)
        command.Parameters.AddWithValue("@sFisTipi", sFisTipi)
        Dim lFisNo As Decimal = sorgu_sayi(command.ExecuteScalar(), 1)

        ' One INSERT runs per line, all on the connection opened above.
        For Each row As DataRow In dataset1.Tables(0).Rows
            command = New SqlCommand("INSERT INTO tbReyon (sFisTipi, lFisNo, dteFisTarihi, sDepo, nStokID, lMiktar, lFiyat, sKullaniciAdi, dteKayitTarihi) " & _
                                     "VALUES (@sFisTipi, @lFisNo, @dteFisTarihi, @sDepo, @nStokID, @lMiktar, @lFiyat, @sKullaniciAdi, GETDATE())", conn)
            command.Parameters.AddWithValue("@sFisTipi", sFisTipi)
            command.Parameters.AddWithValue("@lFisNo", lFisNo)
            command.Parameters.AddWithValue("@dteFisTarihi", txt_dteFisTarihi.Value.Date)
            command.Parameters.AddWithValue("@sDepo", Trim(sec_sDepo.Text))
            command.Parameters.AddWithValue("@nStokID", row("nStokID"))
            command.Parameters.AddWithValue("@lMiktar", row("lMiktar"))
            command.Parameters.AddWithValue("@lFiyat", row("lFiyat"))
            command.Parameters.AddWithValue("@sKullaniciAdi", sKullanici)
            command.ExecuteNonQuery()
        Next
        conn.Close()
    End Sub
    Private Sub frm_tbReyon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi.Value = Today
        dataload_Depo()

        ' The empty table must exist before any line is added, because satir_ekle writes into
        ' dataset1.Tables(0).
        dataset1 = New DataSet
        With dataset1.Tables.Add("TABLE1").Columns
            .Add("nStokID", GetType(Integer))
            .Add("sKodu", GetType(String))
            .Add("sAciklama", GetType(String))
            .Add("lMiktar", GetType(Decimal))
            .Add("lFiyat", GetType(Decimal))
        End With
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
    End Sub
    Private Sub btn_ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ekle.Click
        satir_ekle()
    End Sub
    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        If e.KeyCode = Keys.Enter Then satir_ekle()
    End Sub
    Private Sub txt_sAra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_sAra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAra.Validating
        InputKeyboard.HideKeyboard()
    End Sub
    Private Sub frm_tbReyon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' "Tamam" saves only when there is at least one line, then closes with OK. Bar item 4
        ' closes without saving.
        If dataset1.Tables(0).Rows.Count > 0 Then kaydet()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
