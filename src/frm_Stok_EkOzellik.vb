' Shows the extra-option rows stored in tbStokEkOzellik for one stock ID, lets the user add, edit
' and delete them with each change written to the database at once, and on confirmation hands the
' ticked rows back through public fields. The caller sets the public fields, at least sConnection,
' nStokID and sKullanici, before showing the form, because Load queries straight away through ara,
' which fills dataset1 and binds it to the grid. Added rows are inserted first so their database
' key sits in the row, and later edits and deletes find the database row by that key. Confirming
' sets sEkler and lTutar from the rows whose SEC box is ticked and closes the form with
' DialogResult OK.
Imports System.Data.SqlClient

Public Class frm_Stok_EkOzellik

    ''' <summary>
    ''' Every command opens its own new SqlConnection from this string.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' Used only by sorgu_query for marker substitution, together with nDonemNo.
    ''' </summary>
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' Selects the rows loaded and is written into every new row.
    ''' </summary>
    Public nStokID As Long = 0
    Public sKodu As String = ""
    Public sModel As String = ""
    Public sRenk As String = ""
    Public sBeden As String = ""
    Public nFiyatlandirma As Integer = 0

    ''' <summary>
    ''' Holds one table bound to the grid; ara replaces it.
    ''' </summary>
    Private dataset1 As New DataSet
    ''' <summary>
    ''' Output: comma-separated descriptions of the ticked rows. tamamla appends to whatever value
    ''' is already here.
    ''' </summary>
    Public sEkler As String = ""
    Public lTutar As Decimal = 0

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        tamamla()
    End Sub

    ''' <summary>
    ''' Set by the CellValueChanged handler; tamamla and tbStokEkOzellik_hesapla use their own
    ''' locals of the same name instead.
    ''' </summary>
    Private dr As DataRow
    ''' <summary>
    ''' Example: ticked rows "A" priced 5 and "B" priced 7.5 give sEkler "A,B" and lTutar 12.5. A
    ''' comma goes in only when sEkler is already non-empty, so there is no leading comma.
    ''' </summary>
    Private Sub tamamla()
        For Each dr As DataRow In dataset1.Tables(0).Rows
            If dr("SEC") = True Then
                If sEkler <> "" Then sEkler &= ","
                sEkler += dr("sAciklama")
                lTutar += dr("lFiyat")
            End If
        Next

        ' Setting DialogResult closes the modal form so the caller can read sEkler and lTutar.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub ara(ByVal nStokID As Long)
        ' SEC is computed as a bit 0 so every row starts with an unticked box; it is not a table
        ' column, so updates never store it.
        dataset1 = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                     "SELECT CAST(0 AS BIT) AS SEC,* from tbStokEkOzellik " & _
                                     "WHERE nStokID = N'" & nStokID & "'"))
        GridControl1.DataSource = dataset1.Tables(0)
        ' DataMember is cleared because DataSource is the table itself, not the DataSet.
        GridControl1.DataMember = Nothing
        GridControl1.Select()
    End Sub

    ''' <summary>
    ''' Opens a fresh connection, fills a new DataSet with one table named TABLE1 and closes;
    ''' callers read it as Tables(0). CommandTimeout 0 means wait without limit.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet
        Dim myCMD As New SqlCommand
        Dim myadapter As New SqlDataAdapter
        Dim myConnection As New SqlConnection(sConnection)

        myadapter.SelectCommand = myCMD
        myCMD.CommandText = query
        myCMD.Connection = myConnection
        myCMD.CommandTimeout = 0

        If myConnection.State = ConnectionState.Closed Then myConnection.Open()

        Dim dataset As New DataSet
        Dim sonuc As Integer = myadapter.Fill(dataset, "TABLE1")

        myConnection.Close()

        Return dataset
    End Function

    ''' <summary>
    ''' Replaces "*!F" with "F0" plus the firm number and then "!D" with "D000" plus the period
    ''' number; e.g. firm 3, period 1 turn "*!F" into "F03" and "!D" into "D0001".
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" & Me.nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" & Me.nDonemNo.ToString)
        Return query
    End Function

    Private Function tbStokEkOzellik_kaydet_yeni(ByVal nKayitID As Long, ByVal nStokID As Long, _
                                                 ByVal sAciklama As String, ByVal lFiyat As Decimal, _
                                                 ByVal dteKayitTarihi As Date, ByVal sKullaniciAdi As String, _
                                                 ByVal dteSonUpdateTarihi As Date, ByVal sSonKullaniciAdi As String) As Long
        Dim myCMD As New SqlCommand
        Dim myConnection As New SqlConnection(sConnection)
        myCMD.Connection = myConnection
        myCMD.CommandTimeout = 0

        If myConnection.State = ConnectionState.Closed Then myConnection.Open()

        myCMD.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                        "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "INSERT INTO tbStokEkOzellik " & _
                                              "(nStokID, sAciklama, lFiyat, dteKayitTarihi, sKullaniciAdi, dteSonUpdateTarihi, sSonKullaniciAdi) " & _
                                       "VALUES " & _
                                             "(" & nStokID & ", @sAciklama, @lFiyat, @dteKayitTarihi, @sKullaniciAdi, @dteSonUpdateTarihi, @sSonKullaniciAdi) ")
        myCMD.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
        myCMD.Parameters.AddWithValue("@lFiyat", lFiyat)
        myCMD.Parameters.AddWithValue("@dteKayitTarihi", dteKayitTarihi)
        myCMD.Parameters.AddWithValue("@sKullaniciAdi", If(sKullaniciAdi, ""))
        myCMD.Parameters.AddWithValue("@dteSonUpdateTarihi", dteSonUpdateTarihi)
        myCMD.Parameters.AddWithValue("@sSonKullaniciAdi", If(sSonKullaniciAdi, ""))

        myCMD.ExecuteNonQuery()

        myCMD.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT @@identity"
        ' The scalar comes back as a numeric value and is converted implicitly to Long.
        nKayitID = myCMD.ExecuteScalar()
        myConnection.Close()
        Return nKayitID

    End Function

    ''' <summary>
    ''' Matches the row by nKayitID. dteKayitTarihi and sKullaniciAdi are accepted but not written,
    ''' so the creation stamp stays as inserted.
    ''' </summary>
    Private Sub tbStokEkOzellik_kaydet_degistir(ByVal nKayitID As Long, ByVal nStokID As Long, _
                                                ByVal sAciklama As String, ByVal lFiyat As Decimal, _
                                                ByVal dteKayitTarihi As Date, ByVal sKullaniciAdi As String, _
                                                ByVal dteSonUpdateTarihi As Date, ByVal sSonKullaniciAdi As String)

        Dim myCMD As New SqlCommand
        Dim myConnection As New SqlConnection(sConnection)
        myCMD.Connection = myConnection
        myCMD.CommandTimeout = 0

        If myConnection.State = ConnectionState.Closed Then myConnection.Open()

        myCMD.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                        "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "UPDATE tbStokEkOzellik " & _
                                        "SET " & _
                                        "nStokID = " & nStokID & ", " & _
                                        "sAciklama = @sAciklama, " & _
                                        "lFiyat = @lFiyat, " & _
                                        " dteSonUpdateTarihi = @dteSonUpdateTarihi, " & _
                                        " sSonKullaniciAdi = @sSonKullaniciAdi " & _
                                        "Where nKayitID = " & nKayitID & " ")
        myCMD.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
        myCMD.Parameters.AddWithValue("@lFiyat", lFiyat)
        myCMD.Parameters.AddWithValue("@dteSonUpdateTarihi", dteSonUpdateTarihi)
        myCMD.Parameters.AddWithValue("@sSonKullaniciAdi", If(sSonKullaniciAdi, ""))

        myCMD.ExecuteNonQuery()
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Deletes only the row with this key.
    ''' </summary>
    Private Sub tbStokEkOzellik_kaydet_sil(ByVal nKayitID As Long)
        Dim myCMD As New SqlCommand
        Dim myConnection As New SqlConnection(sConnection)
        myCMD.Connection = myConnection
        myCMD.CommandTimeout = 0

        If myConnection.State = ConnectionState.Closed Then myConnection.Open()

        myCMD.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "DELETE FROM  " & _
                                        " tbStokEkOzellik " & _
                                        " Where nKayitID = " & nKayitID & " ")

        myCMD.ExecuteNonQuery()
        myConnection.Close()
    End Sub

    Private Sub frm_Stok_EkOzellik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara(nStokID)
    End Sub

    ''' <summary>
    ''' Shows the current time on a bar item at each tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem4.Caption = Now.ToLongTimeString
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        satir_ekle()
    End Sub
    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        satir_sil()
    End Sub

    ''' <summary>
    ''' Builds a row with empty description, zero price and the current user and time. It inserts it
    ''' into the database before adding it to the table, so nKayitID holds the real key that later
    ''' updates and deletes depend on.
    ''' </summary>
    Private Sub satir_ekle()
        Dim dr As DataRow = dataset1.Tables(0).NewRow
        dr("SEC") = 0
        dr("nStokID") = nStokID
        dr("sAciklama") = ""
        dr("lFiyat") = 0
        dr("dteKayitTarihi") = Now
        dr("sKullaniciAdi") = sKullanici
        dr("dteSonUpdateTarihi") = Now
        dr("sSonKullaniciAdi") = sKullanici
        dr("nKayitID") = tbStokEkOzellik_kaydet_yeni(0, CLng(dr("nStokID")), dr("sAciklama"), CDec(dr("lFiyat")), CDate(dr("dteKayitTarihi")), dr("sKullaniciAdi"), CDate(dr("dteSonUpdateTarihi")), dr("sSonKullaniciAdi"))
        dataset1.Tables(0).Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Acts only on the focused row and only after a Yes. It deletes from the database first, then
    ''' removes the row from the bound table.
    ''' </summary>
    Private Sub satir_sil()
        If GridView1.RowCount > 0 Then
            If MsgBox("Satırı Silmek İstediğinize Eminsiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
                Dim curDR As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                tbStokEkOzellik_kaydet_sil(CLng(curDR("nKayitID")))
                dataset1.Tables(0).Rows.Remove(curDR)
                GridControl1.Select()
            End If
        End If

    End Sub

    ''' <summary>
    ''' PostEditor pushes the editor's pending value into the row and EndEdit commits it before
    ''' saving. Any column change, including ticking SEC, leads to a database update.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If GridView1.RowCount > 0 Then
            GridView1.PostEditor()
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            dr.EndEdit()
            tbStokEkOzellik_hesapla()
        End If
    End Sub

    ''' <summary>
    ''' Stamps the current time and user as last update on the focused row and sends the whole row
    ''' to tbStokEkOzellik_kaydet_degistir.
    ''' </summary>
    Private Sub tbStokEkOzellik_hesapla()
        If GridView1.RowCount > 0 Then
            GridView1.PostEditor()
            Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            dr.EndEdit()
            dr("dteSonUpdateTarihi") = Now
            dr("sSonKullaniciAdi") = sKullanici
            tbStokEkOzellik_kaydet_degistir(CLng(dr("nKayitID")), CLng(dr("nStokID")), dr("sAciklama"), CDec(dr("lFiyat")), CDate(dr("dteKayitTarihi")), dr("sKullaniciAdi"), CDate(dr("dteSonUpdateTarihi")), dr("sSonKullaniciAdi"))
        End If
    End Sub

End Class
