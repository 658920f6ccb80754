Imports System.Data.SqlClient

''' <summary>
''' The customer list (tbMusteri): the text in txt_sAra is sought at the start of the field chosen
''' in sec_konum. Callers may preset both; Load seeks the preset text, or lists all. Vazgeç closes it.
''' </summary>
Public Class frm_Musteri_Liste
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Dim dataset1 As DataSet

    Private Sub ara()
        ' The base condition is always kept, so customers whose code is 0 or below never appear,
        ' even with an empty search.
        Dim kriter As String = " WHERE tbMusteri.lKodu > 0"
        If Trim(txt_sAra.Text) <> "" Then
            ' The criterion follows the caption shown in sec_konum; any text other than the three
            ' captions searches the full name.
            If sec_konum.Text = "Kodu" Then
                ' LIKE on the numeric code compares it as text, so typing 12 finds 12, 120 and
                ' 1234.
                kriter = kriter & " AND tbMusteri.lKodu LIKE @ara + '%'"
            ElseIf sec_konum.Text = "Adı" Then
                kriter = kriter & " AND tbMusteri.sAdi LIKE @ara + '%'"
            ElseIf sec_konum.Text = "Soyadı" Then
                kriter = kriter & " AND tbMusteri.sSoyadi LIKE @ara + '%'"
            Else
                ' Searching "Ali Y" finds sAdi Ali with sSoyadi Yılmaz; under SQL Server's default
                ' setting a NULL name or surname makes the whole value NULL and the customer is
                ' not matched.
                kriter = kriter & " AND tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi LIKE @ara + '%'"
            End If
        End If
        ' The search text always goes in as @ara, even when no criterion uses it; % or _ typed
        ' into it still act as LIKE wildcards.
        dataset1 = sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT tbMusteri.nMusteriID, tbMusteri.lKodu, tbMusteri.sAdi, tbMusteri.sSoyadi, " & _
                         "tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi AS Musteri, tbMusteri.sGSM, tbMusteri.sEvTelefonu " & _
                         "FROM tbMusteri" & kriter & " ORDER BY tbMusteri.lKodu", Trim(txt_sAra.Text))
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        ' Shows how many customers the current criterion found.
        lbl_info.Text = "[Kayıt: " & dataset1.Tables(0).Rows.Count & "]"
    End Sub

    Private Function sorgu(ByVal query As String, ByVal ara As String) As DataSet
        Dim command As New SqlCommand(query)
        command.Parameters.AddWithValue("@ara", ara)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub frm_Musteri_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a preset field the search defaults to the full name, which is also what the Else
        ' branch of ara uses.
        If sec_konum.Text = "" Then
            sec_konum.Text = "Adı+Soyadı"
        End If
        ara()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ara()
    End Sub

    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        If e.KeyCode = Keys.Enter Then
            ara()
        End If
    End Sub

    Private Sub txt_sAra_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        ' The on-screen keyboard opens when the box gets focus and closes in Validated below.
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAra_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.Validated
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Me.Close()
    End Sub
End Class
