Imports System.Data.SqlClient

''' <summary>
''' Shows one firm's contacts: its people (tbFirmaYetkilisi) and its phone numbers and addresses
''' (tbFirmaIletisimi). sConnection and nFirmaID must be set before Load; callers also fill
''' lbl_sKodu and lbl_sAciklama.
''' </summary>
Public Class frm_Cari_Iletisim
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    ''' <summary>
    ''' Kept as text; sorgu turns it into a number with Val, so "" gives 0 and "12x" gives 12.
    ''' </summary>
    Public nFirmaID As String = ""

    Dim dataset1 As DataSet
    Dim dataset2 As DataSet

    Private Sub ara(ByVal nFirmaID As String)
        ' Both grids are filled from the same firm key, each by its own query and its own
        ' connection.
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT sAdi, sSoyadi, sGorevi FROM tbFirmaYetkilisi WHERE nFirmaID = @nFirmaID ORDER BY sAdi, sSoyadi", nFirmaID)
        dataset2 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT sIletisimAraci, sAdresNumara FROM tbFirmaIletisimi WHERE nFirmaID = @nFirmaID ORDER BY sIletisimAraci", nFirmaID)
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl2.DataSource = dataset2.Tables(0)
        GridControl1.Select()
    End Sub

    Private Function sorgu(ByVal query As String, ByVal nFirmaID As String) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddWithValue("@nFirmaID", CInt(Val(nFirmaID)))
        Return KeyCode.sorgu(command, sConnection)
    End Function

    ''' <summary>
    ''' The clock timer is stopped and released as the form closes.
    ''' </summary>
    Private Sub frm_Cari_Iletisim_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub frm_Cari_Iletisim_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loaded once at Load; nothing later reloads either list.
        ara(nFirmaID)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar shows the current time at each tick.
        BarButtonItem4.Caption = Now.ToLongTimeString
    End Sub
End Class
