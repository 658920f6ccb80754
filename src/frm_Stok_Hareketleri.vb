Imports System.Data.SqlClient

''' <summary>
''' One stock code's movements from tbStokFisiDetayi, oldest first. The caller sets sKodu, the labels,
''' nFirmaID with sec_Firma (checked: only that firm's movements) and sec_giris ([Tümü], Giriş or
''' Çıkış) before the form loads; changing either choice lists again.
''' </summary>
Public Class frm_Stok_Hareketleri
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKodu As String = ""
    ''' <summary>
    ''' Used only when sec_Firma is checked. The parameter is always sent, so an unchecked box
    ''' simply leaves it unused.
    ''' </summary>
    Public nFirmaID As Long

    Dim dataset1 As DataSet
    ''' <summary>
    ''' Stays False during Load's first search, so the choice handlers do not search again while the
    ''' caller's settings are applied before the form is shown.
    ''' </summary>
    Dim loaded As Boolean = False

    ''' <summary>
    ''' Builds extra AND clauses from the two choices; [Tümü], or any other text, adds no direction
    ''' filter.
    ''' </summary>
    Private Sub ara()
        Dim kriter As String = ""
        If sec_Firma.Checked Then kriter = kriter & " AND hareket.nFirmaID = @nFirmaID"
        ' Giriş keeps rows with an inbound quantity and Çıkış rows with an outbound one. A row
        ' carrying both passes either filter.
        If sec_giris.Text = "Giriş" Then
            kriter = kriter & " AND hareket.lGirisMiktar1 <> 0"
        ElseIf sec_giris.Text = "Çıkış" Then
            kriter = kriter & " AND hareket.lCikisMiktar1 <> 0"
        End If

        ' The LEFT OUTER JOIN keeps movements with no firm, whose sFirma is then empty. Movements
        ' on the same date are ordered by nIslemID.
        dataset1 = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT hareket.dteFisTarihi, hareket.sFisTipi, hareket.lFisNo, hareket.sDepo, hareket.lGirisMiktar1, hareket.lCikisMiktar1, tbFirma.sAciklama AS sFirma " & _
                         "FROM tbStokFisiDetayi hareket INNER JOIN tbStok ON hareket.nStokID = tbStok.nStokID " & _
                         "LEFT OUTER JOIN tbFirma ON hareket.nFirmaID = tbFirma.nFirmaID " & _
                         "WHERE tbStok.sKodu = @sKodu" & kriter & " ORDER BY hareket.dteFisTarihi, hareket.nIslemID"), _
                         New SqlParameter("@sKodu", sKodu), New SqlParameter("@nFirmaID", nFirmaID))
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl1.DataMember = Nothing
    End Sub

    ''' <summary>
    ''' Wraps the query and its parameters in a command for KeyCode.sorgu. ara builds new
    ''' SqlParameter objects on each call.
    ''' </summary>
    Private Function sorgu(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddRange(parametreler)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub frm_Stok_Hareketleri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara()
        loaded = True
    End Sub

    Private Sub sec_Firma_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sec_Firma.CheckedChanged
        ' Until Load has run its first search, a change here does nothing.
        If loaded Then ara()
    End Sub

    Private Sub sec_giris_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sec_giris.SelectedIndexChanged
        If loaded Then ara()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub
End Class
