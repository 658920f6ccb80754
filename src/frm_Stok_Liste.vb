Imports System.Data.SqlClient
''' <summary>
''' The stock list. From the menu it lists tbStok; as a picker (islemstatus) "Tamam" answers OK,
''' the callers then read the focused row, or the rows of dataset1 given a quantity in lMiktar.
''' </summary>
Public Class frm_Stok_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sAltFiyatTipi As String = ""
    Public dataset1 As DataSet
    Public islemstatus As Boolean = False
    Public yeni As Boolean = False
    Public mevcut As Decimal = 0

    Private Sub frm_Stok_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The price columns carry the caller's price type codes as captions.
        collFiyat1.Caption = sFiyatTipi1
        collFiyat2.Caption = sFiyatTipi2
        collFiyat3.Caption = sFiyatTipi3
        collFiyat4.Caption = sFiyatTipi4
        ara()
        txt_sAra.Focus()
        txt_sAra.SelectAll()
    End Sub

    ''' <summary>
    ''' Stocks whose code, model, name or a barcode begins with the search text; an empty text
    ''' lists them all.
    ''' </summary>
    Private Sub ara()
        dataset1 = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                     "SELECT tbStok.nStokID, tbStok.sKodu, tbStok.sModel, tbStok.sAciklama, tbStok.sRenk, tbStok.sBeden, tbStok.sKavala, " & _
                                     "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat1), 0) AS lFiyat1, " & _
                                     "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat2), 0) AS lFiyat2, " & _
                                     "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat3), 0) AS lFiyat3, " & _
                                     "ISNULL((SELECT ISNULL(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat4), 0) AS lFiyat4, " & _
                                     "ISNULL((SELECT SUM(lGirisMiktar1 - lCikisMiktar1) FROM tbStokFisiDetayi WHERE nStokID = tbStok.nStokID), 0) AS lMevcut, " & _
                                     "CAST(0 AS MONEY) AS lMiktar " & _
                                     "FROM tbStok " & _
                                     "WHERE (tbStok.sKodu LIKE @sAra + '%') OR (tbStok.sModel LIKE @sAra + '%') OR (tbStok.sAciklama LIKE @sAra + '%') " & _
                                     "OR tbStok.nStokID IN (SELECT nStokID FROM tbStokBarkodu WHERE sBarkod LIKE @sAra + '%') " & _
                                     "ORDER BY tbStok.sKodu"), _
                         sorgu_parametre("@sAra", Trim(txt_sAra.Text)), _
                         sorgu_parametre("@sFiyat1", sFiyatTipi1), sorgu_parametre("@sFiyat2", sFiyatTipi2), _
                         sorgu_parametre("@sFiyat3", sFiyatTipi3), sorgu_parametre("@sFiyat4", sFiyatTipi4))
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    Private Function sorgu(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Function sorgu_parametre(ByVal ad As String, ByVal deger As Object) As SqlParameter
        Dim parametre As New SqlParameter(ad, SqlDbType.VarChar)
        parametre.Value = Convert.ToString(deger)
        Return parametre
    End Function

    ''' <summary>
    ''' As a picker: OK when a row is there. When no row was given a quantity, the focused row is
    ''' the pick, with a quantity of 1, for the callers that take the rows with one.
    ''' </summary>
    Private Sub tamam()
        GridView1.PostEditor()
        If Not islemstatus Then
            Me.Close()
        ElseIf GridView1.RowCount > 0 Then
            Dim secili As Boolean = False
            For Each row As DataRow In dataset1.Tables(0).Rows
                row.EndEdit()
                If row("lMiktar") <> 0 Then secili = True
            Next
            If Not secili Then GridView1.GetDataRow(GridView1.FocusedRowHandle)("lMiktar") = 1
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        If e.KeyCode = Keys.Enter Then ara()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        tamam()
    End Sub

    ''' <summary>"Yeni": as Tamam, and the caller opens the list again for more.</summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        yeni = True
        tamam()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
