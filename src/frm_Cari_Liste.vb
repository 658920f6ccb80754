Imports System.Data.SqlClient

''' <summary>
''' Firm (cari) list. Callers set sConnection, nFirmaNo and nDonemNo, and may preset txt_sAra. With
''' islemstatus = True it is a picker: Tamam closes with OK and the caller reads the focused row
''' (nFirmaID, sKodu, sAciklama) from GridView1.
''' </summary>
Public Class frm_Cari_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public islemstatus As Boolean = False
    Dim dataset1 As DataSet

#Region "Ara"
    ''' <summary>
    ''' Lists the firms whose code or name begins with the search text (all firms when it is
    ''' empty) and focuses row nSatir. Firm 0 is not listed: it holds a new card's starting
    ''' values (frm_Cari_Kart's dataload(0)).
    ''' </summary>
    Private Sub ara(ByVal nSatir As Integer)
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT tbFirma.nFirmaID, tbFirma.sKodu, tbFirma.sAciklama, tbFirma.nHesapID " & _
                         "FROM tbFirma " & _
                         "WHERE tbFirma.nFirmaID > 0 AND (tbFirma.sKodu LIKE @sAra + '%' OR tbFirma.sAciklama LIKE @sAra + '%') " & _
                         "ORDER BY tbFirma.sKodu", Trim(txt_sAra.Text))
        GridControl1.DataSource = dataset1.Tables(0)
        lbl_info.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
        If GridView1.RowCount > nSatir Then
            GridView1.FocusedRowHandle = nSatir
        End If
    End Sub
#End Region

#Region "sorgu"
    Private Function sorgu(ByVal query As String, ByVal sAra As String) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddWithValue("@sAra", If(sAra, ""))
        Return KeyCode.sorgu(command, sConnection)
    End Function
#End Region

#Region "Cari_Yeni"
    ''' <summary>
    ''' Opens an empty firm card; a saved firm is then sought by its code.
    ''' </summary>
    Private Sub Cari_Yeni()
        Dim frm As New frm_Cari_Kart
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sConnection = sConnection
        frm.sKullanici = sKullanici
        frm.yeni = True
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_sAra.Text = frm.sKodu
        End If
        frm.Close()
        frm.Dispose()
        frm = Nothing
        ara(0)
        GridControl1.Focus()
    End Sub
#End Region

#Region "Cari_Duzelt"
    ''' <summary>
    ''' Opens the focused firm's card, then reloads the list on the same row.
    ''' </summary>
    Private Sub Cari_Duzelt()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim CurrentRow As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim sRowIndex As Integer = GridView1.FocusedRowHandle
            Dim frm As New frm_Cari_Kart
            frm.nFirmaNo = nFirmaNo
            frm.nDonemNo = nDonemNo
            frm.sConnection = sConnection
            frm.sKullanici = sKullanici
            frm.sKodu = CStr(CurrentRow("sKodu"))
            frm.nFirmaID = CInt(CurrentRow("nFirmaID"))
            frm.nHesapID = CInt(sorgu_sayi(CurrentRow("nHesapID"), 0))
            frm.yeni = False
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            ara(sRowIndex)
            GridControl1.Focus()
        End If
    End Sub
#End Region

#Region "sec"
    ''' <summary>
    ''' As a picker, answers OK when a row is there to be read; otherwise just closes.
    ''' </summary>
    Private Sub sec()
        If islemstatus = True AndAlso GridView1.RowCount > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.Close()
        End If
    End Sub
#End Region

    Private Sub frm_Cari_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara(0)
    End Sub

    Private Sub frm_Cari_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ara(0)
    End Sub

    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        If e.KeyCode = Keys.Enter Then
            ara(0)
        End If
    End Sub

    Private Sub txt_sAra_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAra_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.Validated
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem9.Caption = Now.ToLongTimeString
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Cari_Yeni()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Cari_Duzelt()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        sec()
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Me.Close()
    End Sub
End Class
