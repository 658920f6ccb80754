Imports System.Data.SqlClient

''' <summary>
''' The label list: "Ekle" picks stocks from the stock list (each with its quantity as the number
''' of labels) and lists each with its main barcode and its prices of the price types sFiyat1..4,
''' which head the price columns. "Sil" takes the focused row off the list.
''' </summary>
Public Class frm_Stok_Etiket_Yazdir
    ''' <summary>
    ''' Connection string for each label query and for the stock list that satir_ekle opens.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    ''' <summary>
    ''' sFiyat1 to sFiyat4 caption the four price columns at load and choose each stock's lFiyat1 to
    ''' lFiyat4. sFiyatA and sFiyatM are only handed on to the stock list.
    ''' </summary>
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyat4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    ''' <summary>
    ''' The label rows bound to the grid. Their columns come from sorgu_etiket, so the rows imported
    ''' later fit them.
    ''' </summary>
    Dim dataset1 As DataSet

    Private Sub frm_Stok_Etiket_Yazdir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        collFiyat1.Caption = sFiyat1
        collFiyat2.Caption = sFiyat2
        collFiyat3.Caption = sFiyat3
        collFiyat4.Caption = sFiyat4
        ' An empty list with the label columns.
        dataset1 = sorgu_etiket(0)
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    ''' <summary>One stock's label row: code, name, main barcode and the four prices.</summary>
    Private Function sorgu_etiket(ByVal nStokID As Long) As DataSet
        ' The barcode is the smallest sBarkod with nKisim 0, or empty when there is none. lMiktar
        ' starts at 0 and satir_ekle overwrites it. Each price falls back to 0 when the stock has
        ' none of that type.
        Dim command As New SqlCommand(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                "SELECT tbStok.nStokID, tbStok.sKodu, tbStok.sAciklama, " & _
                "ISNULL((SELECT MIN(sBarkod) FROM tbStokBarkodu WHERE nStokID = tbStok.nStokID AND nKisim = 0), '') AS sBarkod, " & _
                "CAST(0 AS MONEY) AS lMiktar, " & _
                "ISNULL((SELECT isnull(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat1), 0) AS lFiyat1, " & _
                "ISNULL((SELECT isnull(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat2), 0) AS lFiyat2, " & _
                "ISNULL((SELECT isnull(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat3), 0) AS lFiyat3, " & _
                "ISNULL((SELECT isnull(lFiyat, 0) FROM tbStokFiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = @sFiyat4), 0) AS lFiyat4 " & _
                "FROM tbStok WHERE tbStok.nStokID = @nStokID"))
        command.Parameters.AddWithValue("@nStokID", nStokID)
        command.Parameters.AddWithValue("@sFiyat1", sFiyat1)
        command.Parameters.AddWithValue("@sFiyat2", sFiyat2)
        command.Parameters.AddWithValue("@sFiyat3", sFiyat3)
        command.Parameters.AddWithValue("@sFiyat4", sFiyat4)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    ''' <summary>The stocks picked in the stock list with a quantity join the list.</summary>
    Private Sub satir_ekle()
        Dim frm As New frm_Stok_Liste
        frm.islemstatus = True
        frm.sConnection = sConnection
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sFiyatTipi1 = sFiyat1
        frm.sFiyatTipi2 = sFiyat2
        frm.sFiyatTipi3 = sFiyat3
        frm.sFiyatTipi4 = sFiyat4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Every row of the list's dataset1 with a nonzero lMiktar is taken, so picking several
            ' stocks adds several label rows. If none had a quantity, the list's tamam has given
            ' the focused row 1.
            For Each drRow As DataRow In frm.dataset1.Tables(0).Rows
                If drRow("lMiktar") <> 0 Then
                    ' Each picked stock is queried again here, so its row carries the label
                    ' columns rather than the list's columns.
                    Dim ds As DataSet = sorgu_etiket(drRow("nStokID"))
                    For Each dr As DataRow In ds.Tables(0).Rows
                        ' The picked quantity, which is the number of labels, replaces the 0 from
                        ' the query before ImportRow copies the row into dataset1.
                        dr("lMiktar") = drRow("lMiktar")
                        dataset1.Tables(0).ImportRow(dr)
                    Next
                End If
            Next
        End If
        frm.Dispose()
    End Sub

    Private Sub satir_sil()
        ' With no rows in the grid, nothing is removed.
        If GridView1.RowCount > 0 Then
            dataset1.Tables(0).Rows.Remove(GridView1.GetDataRow(GridView1.FocusedRowHandle))
        End If
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        satir_ekle()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        satir_sil()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both bar items only close the form.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub
End Class
