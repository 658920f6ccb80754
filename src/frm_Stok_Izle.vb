Imports System.Data.SqlClient
''' <summary>
''' The price check: a stock sought by its code or a barcode shows its prices for the price types
''' the caller hands over (sFiyat1 to sFiyat4).
''' </summary>
Public Class frm_Stok_Izle
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    ''' <summary>
    ''' The caller's price types name the four result lines and choose the prices; an empty one
    ''' hides its line. sFiyatA and sFiyatM are not used in this form.
    ''' </summary>
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyat4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Private Sub frm_Stok_Izle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the result labels so nothing shows before the first search.
        temizle()
        txt_sAra.Focus()
    End Sub

    Private Sub temizle()
        lbl_sKodu.Text = ""
        lbl_sAciklama.Text = ""
        lbl_lFiyat1.Text = ""
        lbl_lFiyat2.Text = ""
        lbl_lFiyat3.Text = ""
        lbl_lFiyat4.Text = ""
    End Sub

    Private Sub ara()
        ' Clearing first means that a search with no match leaves every label blank.
        temizle()
        ' TOP 1 makes the form show a single stock even when the text is one stock's code and
        ' another stock's barcode. Each price is 0 when the stock has none of that type.
        Dim ds As DataSet = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                              "SELECT TOP 1 tbStok.sKodu, tbStok.sAciklama, " & _
                                              "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat1), 0) AS lFiyat1, " & _
                                              "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat2), 0) AS lFiyat2, " & _
                                              "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat3), 0) AS lFiyat3, " & _
                                              "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat4), 0) AS lFiyat4 " & _
                                              "FROM tbStok " & _
                                              "WHERE (tbStok.sKodu = @sAra) OR tbStok.nStokID IN (SELECT nStokID FROM tbStokBarkodu WHERE sBarkod = @sAra)"), _
                                  sorgu_parametre("@sAra", Trim(txt_sAra.Text)), _
                                  sorgu_parametre("@sFiyat1", sFiyat1), sorgu_parametre("@sFiyat2", sFiyat2), _
                                  sorgu_parametre("@sFiyat3", sFiyat3), sorgu_parametre("@sFiyat4", sFiyat4))
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Kayıt Bulunumadı...", MsgBoxStyle.Exclamation)
        Else
            Dim row As DataRow = ds.Tables(0).Rows(0)
            lbl_sKodu.Text = row("sKodu").ToString
            lbl_sAciklama.Text = row("sAciklama").ToString
            ' A price type the user has not got shows no line.
            If Trim(sFiyat1) <> "" Then lbl_lFiyat1.Text = sFiyat1 & ": " & Format(row("lFiyat1"), "#,0.00")
            If Trim(sFiyat2) <> "" Then lbl_lFiyat2.Text = sFiyat2 & ": " & Format(row("lFiyat2"), "#,0.00")
            If Trim(sFiyat3) <> "" Then lbl_lFiyat3.Text = sFiyat3 & ": " & Format(row("lFiyat3"), "#,0.00")
            If Trim(sFiyat4) <> "" Then lbl_lFiyat4.Text = sFiyat4 & ": " & Format(row("lFiyat4"), "#,0.00")
        End If
        ' Selects the search text so the next code typed or scanned replaces it.
        txt_sAra.SelectAll()
    End Sub

    Private Function sorgu(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    ''' <summary>
    ''' Every parameter is sent as VarChar text, so the search text and price types are compared as
    ''' strings.
    ''' </summary>
    Private Function sorgu_parametre(ByVal ad As String, ByVal deger As Object) As SqlParameter
        Dim parametre As New SqlParameter(ad, SqlDbType.VarChar)
        parametre.Value = Convert.ToString(deger)
        Return parametre
    End Function

    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        ' Enter on an empty or blank box does nothing, so the previous result stays on screen.
        If e.KeyCode = Keys.Enter AndAlso Trim(txt_sAra.Text) <> "" Then ara()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub
End Class
