Imports System.Data.SqlClient

''' <summary>
''' The cash box: the cash in and out of tbNakitKasa on the chosen dates, with their sums and the
''' balance of the listed movements.
''' </summary>
Public Class frm_tbNakitKasa
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer

    Private dataset1 As DataSet

    Private Sub ara()
        ' The end date is made inclusive by adding a day and using <, so both pickers on today
        ' cover today 00:00 up to tomorrow 00:00. nIslemID orders movements that share the same
        ' date and time.
        Dim command As New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT dteIslemTarihi, sAciklama, lGiris, lCikis FROM tbNakitKasa " & _
                                      "WHERE dteIslemTarihi >= @dteFisTarihi1 AND dteIslemTarihi < @dteFisTarihi2 ORDER BY dteIslemTarihi, nIslemID")
        command.Parameters.AddWithValue("@dteFisTarihi1", txt_dteFisTarihi1.Value.Date)
        command.Parameters.AddWithValue("@dteFisTarihi2", txt_dteFisTarihi2.Value.Date.AddDays(1))

        dataset1 = sorgu(command, sConnection)
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)

        ' Totals are kept in Decimal, and sorgu_sayi turns each cell into a number with 0 as the
        ' fallback.
        Dim lGiris As Decimal = 0
        Dim lCikis As Decimal = 0
        For Each row As DataRow In dataset1.Tables(0).Rows
            lGiris = lGiris + sorgu_sayi(row("lGiris"), 0)
            lCikis = lCikis + sorgu_sayi(row("lCikis"), 0)
        Next
        ' G is the total in, Ç the total out and B their difference: 1,500.00 in and 400.00 out
        ' give B 1,100.00. "#,0.00" always shows two decimals, so an empty list shows 0.00.
        lbl_sAciklama.Text = "G: " & Format(lGiris, "#,0.00") & "  Ç: " & Format(lCikis, "#,0.00") & "  B: " & Format(lGiris - lCikis, "#,0.00")
    End Sub
    Private Sub frm_tbNakitKasa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today
        ara()
    End Sub
    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub
    Private Sub frm_tbNakitKasa_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The clock timer is stopped and disposed as the form closes.
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
