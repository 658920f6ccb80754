Imports System.Data.SqlClient

''' <summary>
''' The packages (the box codes of tbKoliDagilimi that a scan adds line by line) whose code starts
''' with the search text, with their lines and pieces (quantity times unit quantity).
''' </summary>
Public Class frm_Paket_liste
    ''' <summary>
    ''' Connection handed to sorgu for the package query; set it before the form loads.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""

    Private dataset1 As DataSet

    Private Sub ara()
        Dim command As New SqlCommand("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT sKoliKodu, COUNT(*) AS nKalem, SUM(lMiktar * lBirimMiktar) AS lMiktar FROM tbKoliDagilimi " & _
                                      "WHERE sKoliKodu LIKE @sKoliKodu + '%' GROUP BY sKoliKodu ORDER BY sKoliKodu")
        command.Parameters.AddWithValue("@sKoliKodu", Trim(txt_sAra.Text))

        ' Runs the prepared command on the form's own connection.
        dataset1 = sorgu(command, sConnection)
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        ' The count is of packages, one grid row each, not of their lines.
        lbl_sAciklama.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
    End Sub
    Private Sub frm_Paket_liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara()
    End Sub
    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        If e.KeyCode = Keys.Enter Then ara()
    End Sub
    Private Sub txt_sAra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    ''' <summary>
    ''' Closes the keyboard opened on focus; here it happens on Validating, before the text is
    ''' validated.
    ''' </summary>
    Private Sub txt_sAra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAra.Validating
        InputKeyboard.HideKeyboard()
    End Sub
    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub
    Private Sub frm_Paket_liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The timer is stopped and released while closing so that Tick no longer writes to the bar
        ' of a form that is going away.
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar item serves as a clock, refreshed on every tick with the current time.
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' Both this button and BarButtonItem4 just close the form without returning a result.
        Me.Close()
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
