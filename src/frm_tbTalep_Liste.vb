Imports System.Data.SqlClient

''' <summary>
''' The requests of one type (sec_sIslem: Etiket 0, Lojistik 1, Transfer 2) and one direction
''' (nGirisCikis), a row for each request slip of the chosen dates. The caller locks the type for
''' nGirisCikis 1.
''' </summary>
Public Class frm_tbTalep_Liste
    ''' <summary>
    ''' Set from outside before the form loads; every query run by ara uses this connection.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' Holds the type's combo index as text; Load reads it with Val, so "2" selects Transfer and a
    ''' non-numeric value selects index 0, and the combo's change handler writes the new index back
    ''' here.
    ''' </summary>
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Private dataset1 As DataSet
    ''' <summary>
    ''' Stays False during Load, so setting sec_sIslem's index there neither rewrites sFisTipi nor
    ''' runs a second query before the first ara.
    ''' </summary>
    Private loaded As Boolean = False

    ''' <summary>
    ''' Groups the tbTalep lines into one row per slip (number, date, depot), with the count of
    ''' distinct stock items and the summed quantity. The date range is half-open: with both pickers
    ''' on day D, rows run from D at 00:00 up to, but not including, D+1 at 00:00, so every time on
    ''' D counts.
    ''' </summary>
    Private Sub ara()
        ' READ UNCOMMITTED keeps the list from waiting on open transactions on tbTalep, so it may
        ' show rows that are not yet committed.
        Dim command As New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT lFisNo, dteFisTarihi, sDepo, COUNT(DISTINCT nStokID) AS nKalem, SUM(lMiktar) AS lMiktar FROM tbTalep " & _
                                      "WHERE sFisTipi = @sFisTipi AND nGirisCikis = @nGirisCikis AND dteFisTarihi >= @dteFisTarihi1 AND dteFisTarihi < @dteFisTarihi2 " & _
                                      "GROUP BY lFisNo, dteFisTarihi, sDepo ORDER BY lFisNo")
        command.Parameters.AddWithValue("@sFisTipi", sFisTipi)
        command.Parameters.AddWithValue("@nGirisCikis", nGirisCikis)
        command.Parameters.AddWithValue("@dteFisTarihi1", txt_dteFisTarihi1.Value.Date)
        command.Parameters.AddWithValue("@dteFisTarihi2", txt_dteFisTarihi2.Value.Date.AddDays(1))

        ' Each search replaces the whole dataset, so the grid only ever shows the latest result.
        dataset1 = sorgu(command, sConnection)
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        ' The count is of grouped rows, so it is the number of slips, not of lines.
        lbl_sAciklama.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
    End Sub
    Private Sub frm_tbTalep_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today
        ' Fires sec_sIslem_SelectedIndexChanged, which does nothing yet because loaded is still
        ' False.
        sec_sIslem.SelectedIndex = CInt(Val(sFisTipi))
        BarButtonItem5.Caption = sec_sIslem.Text
        ara()
        loaded = True
    End Sub
    Private Sub sec_sIslem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sec_sIslem.SelectedIndexChanged
        If loaded Then
            sFisTipi = CStr(sec_sIslem.SelectedIndex)
            BarButtonItem5.Caption = sec_sIslem.Text
            ara()
        End If
    End Sub
    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub
    Private Sub frm_tbTalep_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stops the clock before the form closes, so Timer1 raises no further Tick.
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
