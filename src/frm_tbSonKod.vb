' Looks up the highest existing code that starts with a typed prefix, so the user can see what a
' new code should follow. The caller sets sConnection and islem before showing the form, and islem
' chooses which table and column are searched. The search button runs ara, which trims the input
' and calls sorgu_sKodu_kontrol, and the result is written to lbl_kod.
Imports DevExpress.XtraEditors

Public Class frm_tbSonKod
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""

    'FİYAT TİPLERİ
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String

    'Hangi Tablonun Kod Seçiminin Yapılacağını Belirliyor
    Public islem As String

    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then ara()
    End Sub

    Private Sub frm_tbSonKod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'SİSTEMDE ARANMAK İSTENEN KELİMEYİ GİR
        txt_sKodu.Text = "" : txt_sKodu.Focus() : txt_sKodu.SelectAll()
    End Sub

    Private Sub btn_Ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ara.Click
        ara()
    End Sub

   
    Private Sub ara()
        ' Whitespace-only input trims to "" and is skipped, like empty input.
        If Trim(txt_sKodu.Text) <> "" Then sorgu_sKodu_kontrol(Trim(txt_sKodu.Text))
    End Sub

    'Kisaltma isimlendirmesinin kullanildigi SQL cumlerin icerisindeki kisaltmayi try eden function...
    Private Function sorgu_query(ByVal query As String) As String
        ' The markers are replaced in this order, so with nFirmaNo 12 and nDonemNo 3, "*!F"
        ' becomes "F012" and "!D" becomes "D0003".
        query = Replace(query, "*!F", "F0" + nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" + nDonemNo.ToString)
        Return query
    End Function

    Sub sorgu_sKodu_kontrol(ByVal kod As String)
        'TBFİRMA SORGUSU
        Dim sql_cmd As New SqlClient.SqlCommand
        Dim sql_da As New SqlClient.SqlDataAdapter
        Dim conn As New SqlClient.SqlConnection(sConnection)

        sql_da.SelectCommand = sql_cmd : sql_cmd.Connection = conn
        Try
        ' The connection is newly created on each call, so it is always closed here and is always
        ' opened.
        If conn.State = ConnectionState.Closed Then conn.Open()

        If islem = "tbFirma" Then
            ' MAX is a string comparison over the rows that match the prefix. With the prefix "AB"
            ' and the codes AB01, AB09 and AB10, it returns "AB10". ISNULL turns the no-match case
            ' into "" instead of NULL.
            sql_cmd.CommandText = (sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                        "SELECT     ISNULL(MAX(sKodu), '') AS sKod " & _
                                                        "FROM         tbFirma " & _
                                                        "WHERE     (sKodu LIKE @kod + '%') "))
        ElseIf islem = "tbStok" Then
            sql_cmd.CommandText = (sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                        "SELECT     ISNULL(MAX(sModel), '') AS sKod " & _
                                                        "FROM         tbStok " & _
                                                        "WHERE     (sModel LIKE @kod + '%') "))
        ElseIf islem = "sKisaAdi" Then
            sql_cmd.CommandText = (sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                        "SELECT     ISNULL(MAX(sKisaAdi), '') AS sKod " & _
                                                        "FROM         tbStok " & _
                                                        "WHERE     (sKisaAdi LIKE @kod + '%') "))
        End If
        ' Each branch uses the same @kod parameter, so the prefix is bound once here. LIKE then
        ' appends the % wildcard on the server side.
        sql_cmd.Parameters.AddWithValue("@kod", kod)

        ' The ISNULL in every query means CStr gets a string, and an empty label means no code
        ' matched.
        lbl_kod.Text = CStr(sql_cmd.ExecuteScalar)
        Finally
            ' The connection closes even when the query throws, and the exception still reaches
            ' the click handler.
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarButtonItem1.ItemClick
        ' Setting OK before closing tells a ShowDialog caller that the user accepted the result.
        ' The Close button at BarButtonItem2 does not set it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem4.Caption = Now.ToLongTimeString
    End Sub
End Class
