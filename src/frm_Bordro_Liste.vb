' Shows a filterable grid of tbFirmaBordroMaster records, each joined with the count and absolute
' net total of its tbFirmaBordroDetay rows and with its firm's code and description. The slip-type
' choice sets the shared sFisTipi and nGirisCikis fields. ara passes them, together with the date,
' search and salesperson filters, to dataload, which builds the SQL and rebinds GridControl1 to
' dataset1. On load the salesperson lookup is filled before the first search, so the filter editor
' has its source. Toolbar items open frm_Bordro to add or edit a record, helpers open account
' views for the focused row's firm, and a timer keeps the clock and title current.
Imports System.ComponentModel
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports Resco.CustomKeyboard
Public Class frm_Bordro_Liste
    ''' <summary>
    ''' Handed to every child form, and used by sorgu_lBakiye and sorgu_nKayit to open their own
    ''' connection on each call.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' Kept as padded text and converted with CInt before being passed to child forms, so "001"
    ''' reaches them as 1.
    ''' </summary>
    Public nFirmaNo As String = "001"
    Public nDonemNo As String = "01"
    Public sKullanici As String = ""
    ''' <summary>
    ''' The slip type code, always set together with nGirisCikis: CG and TCG pair with 1, CC and TCC
    ''' pair with 3.
    ''' </summary>
    Public sFisTipi As String = ""
    Public nGirisCikis As Long = 1
    ''' <summary>
    ''' Holds the result of the last dataload and stays Nothing until the first search. The edit and
    ''' account helpers read its row count, so they rely on Load having run ara first.
    ''' </summary>
    Dim dataset1 As DataSet
    Dim loaded As Boolean = False
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Dim ds_depo As DataSet
    Dim ds_Satici As DataSet
    ''' <summary>
    ''' Maps the slip-type text to a code and direction, then searches. If the text matches none of
    ''' the four choices, the previous sFisTipi and nGirisCikis stay in effect. The bordro number
    ''' range is fixed at 0 to 999999999.
    ''' </summary>
    Private Sub ara(Optional ByVal sSatir As Integer = 0)
        If sec_FisTipi.Text = "CariGiriş" Then
            sFisTipi = "CG"
            nGirisCikis = 1
        ElseIf sec_FisTipi.Text = "CariÇıkış" Then
            sFisTipi = "CC"
            nGirisCikis = 3
        ElseIf sec_FisTipi.Text = "TopluGiriş" Then
            sFisTipi = "TCG"
            nGirisCikis = 1
        ElseIf sec_FisTipi.Text = "TopluÇıkış" Then
            sFisTipi = "TCC"
            nGirisCikis = 3
        End If
        dataload(txt_sAra.Text, sec_konum.Text, sec_kriter.Text, txt_dteFisTarihi1.EditValue, txt_dteFisTarihi2.EditValue, 0, 999999999, sFisTipi, nGirisCikis, sec_sSaticiRumuzu.Text)

    End Sub
    Private Sub dataload_Depo()
        ' The READ UNCOMMITTED prefix lets both lookups read without waiting on other
        ' transactions' locks, at the cost of possibly seeing uncommitted rows.
        ds_depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"), "TABLE1")
        ' Rows with a blank rumuz are excluded, and the description joins first and last name with
        ' a space.
        ds_Satici = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama FROM         tbSatici Where sSaticiRumuzu <> '' ORDER BY sSaticiRumuzu"), "TABLE1")
        sec_sSaticiRumuzu.Properties.DataSource = ds_Satici.Tables(0)
        ' Display and value member are both the rumuz, so the editor's Text is the code that ara
        ' hands to dataload.
        sec_sSaticiRumuzu.Properties.DisplayMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.Properties.ValueMember = "sSaticiRumuzu"
    End Sub
    ''' <summary>
    ''' Builds the WHERE clause from the filters, appends it to the joined master/detail query, and
    ''' rebinds the grid to the new dataset1.
    ''' </summary>
    Private Sub dataload(ByVal ara As String, ByVal konum As String, ByVal ara_kriter As String, ByVal tarih1 As String, ByVal tarih2 As String, ByVal lFisBaslangic As Long, ByVal lFisBitis As Long, ByVal sFisTipi As String, ByVal nGirisCikis As Integer, ByVal sSaticiRumuzu As String)
        Dim sSelect As String
        Dim sWhere As String
        sSelect = ""
        ' The dates go in as the editors' text, so the server's parsing of that text decides the
        ' range. BETWEEN includes both ends.
        sWhere = " Where  a.dteBordroTarihi between '" & tarih1 & "' and '" & tarih2 & "'"
        sWhere = sWhere & " AND a.lBordroNo Between '" & lFisBaslangic & "' and '" & lFisBitis & "' "
        ' The firm filter is added only for non-blank search text. The column comes from
        ' sec_konum, and any value other than Kodu or Adı adds no firm filter.
        If Not Trim(ara.ToString) = "" Then
            If sec_konum.Text = "Kodu" Then
                sWhere = sWhere + " AND (tbFirma.sKodu " + sorgu_kriter_string(ara, ara_kriter) + ")"
            ElseIf sec_konum.Text = "Adı" Then
                sWhere = sWhere + " AND  (tbFirma.sAciklama " + sorgu_kriter_string(ara, ara_kriter) + ")"
            End If
        End If

        ' The type pair narrows the sFisTipi values, and the equality on nGirisCikis below is
        ' always applied. A direction other than 1 or 3 skips only the IN filter.
        If nGirisCikis = 1 Then
            sWhere = sWhere & " And a.sFisTipi IN('TCG','CG')"
        ElseIf nGirisCikis = 3 Then
            sWhere = sWhere & " And a.sFisTipi IN('TCC','CC')"
        End If

        sWhere = sWhere & " And a.nGirisCikis =" & nGirisCikis & ""
        ' An empty value or "[Tümü]" means all salespeople. Quotes are doubled, so O'Neil becomes
        ' 'O''Neil'.
        If Not sSaticiRumuzu.ToString = "" And Not sSaticiRumuzu = "[Tümü]" Then
            sWhere = sWhere & " AND (a.sSaticiRumuzu IN ('" & Replace(sSaticiRumuzu, "'", "''") & "' ))"
        End If
        ' The INNER JOIN to the grouped detail drops master rows that have no detail rows. lTutar
        ' is the absolute net: debit 100 and credit 30 give 70, and debit 0 with credit 50 gives
        ' 50. nKayit is the number of detail rows.
        sSelect = sorgu_query("SELECT a.nBordroID, a.dteBordroTarihi, a.lBordroNo, a.sFisTipi, " & _
                 "a.nGirisCikis, a.sSaticiRumuzu, a.nFirmaID, a.sAciklama1, a.sAciklama2, a.sAciklama3, " & _
                 "a.sAciklama4, a.sAciklama5, a.sKullanici, a.dteKayitTarihi, tbFirma.sKodu AS sFirmaKodu, " & _
                 "tbFirma.sAciklama AS sFirmaAciklama, b.lTutar, b.nKayit, a.bKilitli " & _
                 "FROM tbFirmaBordroMaster a INNER JOIN (SELECT nBordroID , COUNT(*) AS nKayit,ABS(SUM(lBorcTutar - lAlacakTutar)) AS lTutar " & _
                 "FROM tbFirmaBordroDetay GROUP BY nBordroID) b " & _
                 "ON a.nBordroID = b.nBordroID LEFT OUTER JOIN tbFirma ON a.nFirmaID = tbFirma.nFirmaID " & sWhere & " ")

        dataset1 = sorgu(sSelect, "TABLE1")
        GridControl1.DataSource = dataset1.Tables(0)
        ' DataMember is cleared because the source is already a single DataTable.
        GridControl1.DataMember = Nothing

    End Sub
    ''' <summary>
    ''' Returns the comparison fragment that follows a column name, with quotes in the value
    ''' doubled. For example, "Başlar" with AB gives " LIKE 'AB%' ". "Boş" and "Dolu" ignore the
    ''' value, and any other criterion text returns an empty string.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        sorgu_kriter_string = ""
        deger = Replace(deger, "'", "''")

        If kriter = "Başlar" Then
            sorgu_kriter_string = " LIKE '" & deger & "%' "
        ElseIf kriter = "Biter" Then
            sorgu_kriter_string = " LIKE '%" & deger & "' "
        ElseIf kriter = "İçerir" Then
            sorgu_kriter_string = " LIKE '%" & deger & "%' "
        ElseIf kriter = "Boş" Then
            sorgu_kriter_string = " IS NULL "
        ElseIf kriter = "Dolu" Then
            sorgu_kriter_string = " <> '' "
        ElseIf kriter = "Farklı" Then
            sorgu_kriter_string = " <> '" & deger & "' "
        ElseIf kriter = "Büyük" Then
            sorgu_kriter_string = " >  '" & deger & "' "
        ElseIf kriter = "Küçük" Then
            sorgu_kriter_string = " < '" & deger & "' "
        ElseIf kriter = "Eşittir" Then
            sorgu_kriter_string = " = '" & deger & "' "
        End If

    End Function
    ''' <summary>
    ''' Opens frm_Bordro modally for a new record of the given type and direction.
    ''' </summary>
    Private Sub Fis_ekle(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)
        Dim frm As New frm_Bordro
        frm.firmano = CInt(nFirmaNo)
        frm.donemno = CInt(nDonemNo)
        frm.sconnection = sConnection
        frm.sFisTipi = sFisTipi
        frm.nGirisCikis = nGirisCikis

        ' ShowDialog blocks until the editor closes, so Dispose runs only after the user is done.
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Opens the focused record in frm_Bordro with its own ID, type and direction. It then reloads
    ''' the list and tries to refocus the same row.
    ''' </summary>
    Private Sub fis_duzelt()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Bordro
            Dim satir As Integer
            frm.firmano = CInt(nFirmaNo)
            frm.donemno = CInt(nDonemNo)
            frm.sconnection = sConnection
            frm.nBordroID = CInt(row("nBordroID"))
            frm.sFisTipi = CStr(row("sFisTipi"))
            frm.nGirisCikis = CInt(row("nGirisCikis"))
            ' The handle is a row position, so after the reload the focus returns to the same
            ' position, which may hold a different record if the rows changed.
            satir = GridView1.FocusedRowHandle
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            row = Nothing
            ara(satir)
            ' Setting the handle can throw when the reload returns fewer rows. The exception is
            ' swallowed so the edit flow still finishes.
            Try
                GridView1.FocusedRowHandle = satir
            Catch ex As Exception

            End Try
            satir = 0
        End If
    End Sub
    ''' <summary>
    ''' Opens the account movements view for the focused row's firm, identified by its code.
    ''' </summary>
    Private Sub Cari_hareketleri()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Hareketleri
            frm.nFirmaNo = CInt(nFirmaNo)
            frm.nDonemNo = CInt(nDonemNo)
            frm.sConnection = sConnection

            frm.sKodu = row("sFirmaKodu").ToString()
            frm.lbl_sKodu.Text = row("sFirmaKodu").ToString()
            frm.lbl_sAciklama.Text = row("sFirmaAciklama").ToString()

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Cari_hareketleri but opens the balance view.
    ''' </summary>
    Private Sub Cari_bakiye()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Bakiye
            frm.nFirmaNo = CInt(nFirmaNo)
            frm.nDonemNo = CInt(nDonemNo)
            frm.sConnection = sConnection

            frm.sKodu = row("sFirmaKodu").ToString()
            frm.lbl_sKodu.Text = row("sFirmaKodu").ToString()
            frm.lbl_sAciklama.Text = row("sFirmaAciklama").ToString()

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other two account views, this one identifies the firm by nFirmaID, passed as
    ''' text, rather than by code.
    ''' </summary>
    Private Sub Cari_Iletisim()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Iletisim
            frm.nFirmaNo = CInt(nFirmaNo)
            frm.nDonemNo = CInt(nDonemNo)
            frm.sConnection = sConnection
            frm.nFirmaID = CStr(row("nFirmaID"))
            frm.lbl_sKodu.Text = row("sFirmaKodu").ToString()
            frm.lbl_sAciklama.Text = row("sFirmaAciklama").ToString()

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sums the credit column for direction 1, and for any value other than 3, and sums the debit
    ''' column for 3. A connection is opened for each call. CommandTimeout 0 makes the command wait
    ''' without limit. SUM yields NULL for a slip with no detail rows, and that is what sorgu_sayi
    ''' receives along with the 0 fallback.
    ''' </summary>
    Public Function sorgu_lBakiye(ByVal nBordroID As Long, ByVal nGirisCikis As Integer) As Decimal
        Dim sqlComm As SqlCommand
        Dim sqlconn As SqlConnection
        Dim sWhere As Object
        sWhere = "WHERE nBordroID =" & nBordroID & " "
        sqlconn = New SqlConnection(sConnection)
        sqlComm = New SqlCommand
        sqlComm.CommandTimeout = 0
        sqlComm.Connection = sqlconn
        If sqlconn.State = ConnectionState.Closed Then
            sqlconn.Open()
        End If
        If nGirisCikis = 1 Then
            sqlComm.CommandText = sorgu_query(" SELECT     SUM(lAlacakTutar) AS lBakiye " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        ElseIf nGirisCikis = 3 Then
            sqlComm.CommandText = sorgu_query(" SELECT     SUM(lBorcTutar) AS lBakiye " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        Else
            sqlComm.CommandText = sorgu_query(" SELECT     SUM(lAlacakTutar) AS lBakiye " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        End If
        sorgu_lBakiye = 0
        sorgu_lBakiye = sorgu_sayi(sqlComm.ExecuteScalar(), 0)
        sqlconn.Close()
        sqlconn = Nothing
        sqlComm = Nothing
    End Function
    ''' <summary>
    ''' All three branches run the same COUNT, so the direction argument does not change the result.
    ''' </summary>
    Public Function sorgu_nKayit(ByVal nBordroID As Long, ByVal nGirisCikis As Integer) As Decimal
        Dim sqlComm As SqlCommand
        Dim sqlconn As SqlConnection
        Dim sWhere As Object
        sWhere = "WHERE nBordroID =" & nBordroID & " "
        sqlconn = New SqlConnection(sConnection)
        sqlComm = New SqlCommand
        sqlComm.CommandTimeout = 0
        sqlComm.Connection = sqlconn
        If sqlconn.State = ConnectionState.Closed Then
            sqlconn.Open()
        End If
        If nGirisCikis = 1 Then
            sqlComm.CommandText = sorgu_query(" SELECT     COUNT(*) " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        ElseIf nGirisCikis = 3 Then
            sqlComm.CommandText = sorgu_query(" SELECT     COUNT(*) " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        Else
            sqlComm.CommandText = sorgu_query(" SELECT     COUNT(*) " & _
                                              "FROM         tbFirmaBordroDetay " & sWhere & "")
        End If
        sorgu_nKayit = 0
        sorgu_nKayit = sorgu_sayi(sqlComm.ExecuteScalar(), 0)
        sqlconn.Close()
        sqlconn = Nothing
        sqlComm = Nothing
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ara()
    End Sub

    ''' <summary>
    ''' Stopping and disposing the timer here keeps Tick from touching controls while the form is
    ''' closing.
    ''' </summary>
    Private Sub frm_Bordro_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub frm_Bordro_Liste_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

    End Sub

    ''' <summary>
    ''' Order matters here. The lookup is loaded before its EditValue is set, and the first search
    ''' runs only after all filters have values.
    ''' </summary>
    Private Sub frm_Bordro_Liste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        sec_konum.Text = "Adı"
        sec_kriter.Text = "Başlar"

        txt_dteFisTarihi1.EditValue = Today
        txt_dteFisTarihi2.EditValue = Today
        ' The comparisons include a trailing space, so only a caller value such as "CG "
        ' preselects a type. Otherwise sec_FisTipi keeps its existing text.
        If sFisTipi = "CG " And nGirisCikis = 1 Then
            sec_FisTipi.Text = "CariGiriş"
        ElseIf sFisTipi = "CC " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "CariÇıkış"
        ElseIf sFisTipi = "TCG " And nGirisCikis = 1 Then
            sec_FisTipi.Text = "TopluGiriş"
        ElseIf sFisTipi = "TCC " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "TopluÇıkış"
        End If

        dataload_Depo()
        ' sSaticiRumuzu is not a field of this form; it is read as it stands to preselect the
        ' salesperson filter.
        sec_sSaticiRumuzu.EditValue = sSaticiRumuzu
        ara()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        fis_duzelt()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Fis_ekle(sFisTipi, nGirisCikis)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_Iletisim()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_bakiye()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_hareketleri()
    End Sub
    ''' <summary>
    ''' Trim makes "CG" and "CG " give the same title. An unknown code leaves the caption unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
        If Trim(sFisTipi) = "CG" Then
            m_appTitle.Caption = "Cari Giriş Bordroları"
        ElseIf Trim(sFisTipi) = "CC" Then
            m_appTitle.Caption = "Cari Çıkış Bordroları"
        ElseIf Trim(sFisTipi) = "TCG" Then
            m_appTitle.Caption = "Toplu Cari Giriş"
        ElseIf Trim(sFisTipi) = "TCC" Then
            m_appTitle.Caption = "Toplu Cari Çıkış"
        End If
    End Sub

    ''' <summary>
    ''' The on-screen keyboard is shown while the search box has focus and hidden when it validates.
    ''' </summary>
    Private Sub txt_sAra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAra.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' Uses the same mapping as ara, except that unmatched text falls back to CG with direction 1,
    ''' so a new record always gets a type.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        If sec_FisTipi.Text = "CariGiriş" Then
            sFisTipi = "CG"
            nGirisCikis = 1
        ElseIf sec_FisTipi.Text = "CariÇıkış" Then
            sFisTipi = "CC"
            nGirisCikis = 3
        ElseIf sec_FisTipi.Text = "TopluGiriş" Then
            sFisTipi = "TCG"
            nGirisCikis = 1
        ElseIf sec_FisTipi.Text = "TopluÇıkış" Then
            sFisTipi = "TCC"
            nGirisCikis = 3
        Else
            sFisTipi = "CG"
            nGirisCikis = 1
        End If
        Fis_ekle(sFisTipi, nGirisCikis)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        fis_duzelt()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
