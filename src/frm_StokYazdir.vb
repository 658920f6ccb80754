' Keeps a list of stock items, each tied to a printer and a report file, in the tbStokYazdir
' table. The list is shown in a grid bound to table 0 of dataset1. Load fills the grid. Adding
' picks items in a stock list dialog. Editing a cell, or choosing a file or printer, saves the
' focused row. Deleting asks first, removes the record from the database, then removes the row
' from the grid. Every change is written to the database at once, with no separate save step.
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class frm_StokYazdir
    ''' <summary>
    ''' The caller must set the connection string, company, period and user before the form loads.
    ''' Load queries at once, and the child dialog and sorgu_query read these values.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' Passed to ara when the form loads.
    ''' </summary>
    Public nStokID As Int64 = 0
    Public sKodu As String = ""
    Public sModel As String = ""
    Public sRenk As String = ""
    Public sBeden As String = ""
    Public nFiyatlandirma As Integer = 0
    ''' <summary>
    ''' Table 0 backs the grid. Inserts, updates and deletes go to the database first and are then
    ''' mirrored here, so rows match records by nKayitID.
    ''' </summary>
    Dim dataset1 As New DataSet
    ''' <summary>
    ''' Filled by tamamla and read by the caller after an OK result. Neither value is reset there,
    ''' so a second pass adds onto the first.
    ''' </summary>
    Public sEkler As String = ""
    Public lTutar As Decimal = 0
    ''' <summary>
    ''' The row most recently committed from a grid cell edit.
    ''' </summary>
    Dim dr As DataRow
    '------------------------------------------------------------------------------------------
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        satir_ekle()
    End Sub
    Private Sub tamamla()


        ' Appends one description line and adds one price for each ticked row. For example, ticked
        ' rows priced 10 and 2.5 add 12.5 to lTutar.
        For Each drRow As DataRow In dataset1.Tables(0).Rows
            If drRow("SEC") = True Then
                sEkler += drRow("sAciklama") & vbCrLf
                lTutar += drRow("lFiyat")
            End If
        Next drRow

        ' Setting DialogResult closes a modal form, which hands sEkler and lTutar back to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub ara(ByVal nStokID As Long)


        ' The query has no WHERE clause, so every tbStokYazdir record is listed in nKayitID order,
        ' with its stock code and description joined in.
        dataset1 = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
              "SELECT     tbStokYazdir.*, tbStok.sKodu, tbStok.sAciklama FROM         tbStokYazdir INNER JOIN                       " & _
              "tbStok ON tbStokYazdir.nStokID = tbStok.nStokID Order by tbStokYazdir.nKayitID "))

        GridControl1.DataSource = dataset1.Tables(0)
        ' No member name is needed because the data source is the DataTable itself.
        GridControl1.DataMember = Nothing
        GridControl1.Select()

    End Sub
    Private Function sorgu(ByVal query As String) As DataSet
        Dim sqlComm As New SqlCommand
        Dim sqlDa As New SqlDataAdapter
        Dim sqlConnection As New SqlConnection(sConnection)
        Dim Ds As DataSet
        sqlDa.SelectCommand = sqlComm
        sqlComm.CommandText = query
        sqlComm.Connection = sqlConnection
        ' A timeout of 0 lets the command wait with no time limit.
        sqlComm.CommandTimeout = 0
        If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
        Ds = New DataSet
        ' The table is filled under the name TABLE1, but callers reach it as Tables(0).
        Dim n As Integer = sqlDa.Fill(Ds, "TABLE1")
        sqlConnection.Close()
        Return Ds
    End Function
    Private Function sorgu_query(ByVal query As String) As String
        ' Replaces every occurrence of each token. With nFirmaNo = 12, "*!F" becomes "F012". With
        ' nDonemNo = 3, "!D" becomes "D0003". The queries in this form contain neither token, so
        ' they pass through unchanged.
        query = Strings.Replace(query, "*!F", "F0" & nFirmaNo.ToString, 1, -1)
        query = Strings.Replace(query, "!D", "D000" & nDonemNo.ToString, 1, -1)
        Return query
    End Function

    Private Function tbStokYazdir_kaydet_yeni(ByVal nKayitID As Long, ByVal nStokID As Long, ByVal sPrinter As String, ByVal sFile As String, ByVal dteKayitTarihi As Date, ByVal sKullaniciAdi As String, ByVal dteSonUpdateTarihi As Date, ByVal sSonKullaniciAdi As String) As Long
        Dim sqlComm As New SqlCommand
        Dim sqlConnection As New SqlConnection(sConnection) 'Connection oluşturuyor.

        sqlComm.Connection = sqlConnection
        sqlComm.CommandTimeout = 0

        If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open() ' Bağlantıyı açıyoruz.
        ' The stock ID is put into the text directly. The other values are parameters, and If(x,
        ' "") turns a Nothing string into an empty one.
        sqlComm.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED INSERT INTO tbStokYazdir " & _
                      "                      ( nStokID, sPrinter, sFile, dteKayitTarihi, sKullaniciAdi, dteSonUpdateTarihi, sSonKullaniciAdi) VALUES " & _
                      "    ( " & nStokID & ", @sPrinter, @sFile, @dteKayitTarihi, @sKullaniciAdi, @dteSonUpdateTarihi, @sSonKullaniciAdi) ")
        sqlComm.Parameters.AddWithValue("@sPrinter", If(sPrinter, ""))
        sqlComm.Parameters.AddWithValue("@sFile", If(sFile, ""))
        sqlComm.Parameters.AddWithValue("@dteKayitTarihi", dteKayitTarihi)
        sqlComm.Parameters.AddWithValue("@sKullaniciAdi", If(sKullaniciAdi, ""))
        sqlComm.Parameters.AddWithValue("@dteSonUpdateTarihi", dteSonUpdateTarihi)
        sqlComm.Parameters.AddWithValue("@sSonKullaniciAdi", If(sSonKullaniciAdi, ""))

        sqlComm.ExecuteNonQuery()


        ' Runs on the same open connection right after the insert, so it returns the identity that
        ' insert generated. That value replaces the nKayitID argument, so the 0 the callers pass
        ' has no effect.
        sqlComm.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT @@identity"
        nKayitID = sqlComm.ExecuteScalar()

        sqlConnection.Close()
        Return nKayitID
    End Function
    Private Sub tbStokYazdir_kaydet_degistir(ByVal nKayitID As Long, ByVal nStokID As Long, ByVal sPrinter As String, ByVal sFile As String, ByVal dteKayitTarihi As Date, ByVal sKullaniciAdi As String, ByVal dteSonUpdateTarihi As Date, ByVal sSonKullaniciAdi As String)
        Dim sqlComm As New SqlCommand
        Dim sqlConnection As New SqlConnection(sConnection) 'Connection oluşturuyor.

        sqlComm.Connection = sqlConnection
        sqlComm.CommandTimeout = 0
        If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open() 'Bağlantıyı açıyoruz.

        ' Changes only the stock, printer, file and last-update fields. The creation date and
        ' creating user are accepted but left untouched.
        sqlComm.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED UPDATE    tbStokYazdir SET " & _
                      "             nStokID = " & nStokID & ", sPrinter = @sPrinter, sFile = @sFile, dteSonUpdateTarihi = @dteSonUpdateTarihi,  sSonKullaniciAdi = @sSonKullaniciAdi Where nKayitID = " & nKayitID & " ")
        sqlComm.Parameters.AddWithValue("@sPrinter", If(sPrinter, ""))
        sqlComm.Parameters.AddWithValue("@sFile", If(sFile, ""))
        sqlComm.Parameters.AddWithValue("@dteSonUpdateTarihi", dteSonUpdateTarihi)
        sqlComm.Parameters.AddWithValue("@sSonKullaniciAdi", If(sSonKullaniciAdi, ""))

        sqlComm.ExecuteNonQuery()
        sqlConnection.Close()
    End Sub
    Private Sub tbStokYazdir_kaydet_sil(ByVal nKayitID As Long)

        Dim sqlComm As New SqlCommand
        Dim sqlConnection As New SqlConnection(sConnection) 'Connection oluşturuyor.

        sqlComm.Connection = sqlConnection
        sqlComm.CommandTimeout = 0
        If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open() 'Bağlantıyı açıyoruz.

        ' No confirmation happens here; satir_sil asks before calling this.
        sqlComm.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED DELETE FROM   tbStokYazdir  Where nKayitID = " & nKayitID & " ")
        sqlComm.ExecuteNonQuery()
        sqlConnection.Close()
    End Sub

    '------------------------------------------------------------------------------------------
    Private Sub frm_StokYazdir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ara(nStokID)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        satir_ekle()
    End Sub
    Private Sub satir_ekle()
        Dim frm As New frm_Stok_Liste, drDr As DataRow, drRow As DataRow
        ' Hands the stock list dialog the same connection, company, period, user and the KeyCode
        ' price-type settings.
        frm.islemstatus = True
        frm.sConnection = sConnection
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.islemstatus = True
        frm.sKullanici = sKullanici
        Dim lMiktar As Decimal = 0
        frm.sFiyatTipi1 = KeyCode.sFiyat1
        frm.sFiyatTipi2 = KeyCode.sFiyat2
        frm.sFiyatTipi3 = KeyCode.sFiyat3
        frm.sFiyatTipi4 = KeyCode.sFiyat4
        frm.sFiyatA = KeyCode.sFiyatA
        frm.sFiyatM = KeyCode.sFiyatM
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each drRow In frm.dataset1.Tables(0).Rows
                ' Adds only rows given a nonzero quantity whose stock item has no tbStokYazdir
                ' record yet. Because And does not short-circuit, the count query runs for every
                ' returned row. Each insert happens before the next row is checked, so an item
                ' repeated in one pick is added once.
                If drRow("lMiktar") <> 0 And KeyCode.sorgula_nSayi("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                "Select ISNULL(count(nStokID),0) from tbStokYazdir Where nStokID = " & drRow("nStokID") & "") = 0 Then

                    drDr = dataset1.Tables(0).NewRow
                    drDr("nStokID") = drRow("nStokID")
                    drDr("sKodu") = drRow("sKodu")
                    drDr("sAciklama") = drRow("sAciklama")
                    drDr("sFile") = ""
                    drDr("sPrinter") = ""
                    drDr("dteKayitTarihi") = Now
                    drDr("sKullaniciAdi") = sKullanici
                    drDr("dteSonUpdateTarihi") = Now
                    drDr("sSonKullaniciAdi") = sKullanici
                    ' The record is inserted before the row joins the table, so the row carries
                    ' its real nKayitID for later updates and deletes.
                    drDr("nKayitID") = tbStokYazdir_kaydet_yeni(0, drDr("nStokID"), drDr("sPrinter"), drDr("sFile"), drDr("dteKayitTarihi"), drDr("sKullaniciAdi"), drDr("dteSonUpdateTarihi"), drDr("sSonKullaniciAdi"))
                    dataset1.Tables(0).Rows.Add(drDr)

                End If

            Next drRow
        End If
    End Sub

    Private Sub satir_sil()
        ' Checking RowCount keeps an empty grid from reaching GetDataRow.
        If GridView1.RowCount > 0 Then
            If MsgBox("Satırı Silmek İstediğinize Eminsiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
                Dim drRow As DataRow
                drRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                ' The record is deleted in the database before the grid row is removed.
                tbStokYazdir_kaydet_sil(drRow("nKayitID"))
                dataset1.Tables(0).Rows.Remove(drRow)
                GridControl1.Select()
            End If
        End If
    End Sub

    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If GridView1.RowCount > 0 Then
            ' Commits any value still in the active editor so the DataRow holds the edited value
            ' before saving.
            GridView1.PostEditor()
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            dr.EndEdit()
            tbStokYazdir_hesapla()
        End If

    End Sub

    ''' <summary>
    ''' Saves the focused row. The update stamp is set just before the write, so each save records
    ''' the current time and user.
    ''' </summary>
    Private Sub tbStokYazdir_hesapla()
        If GridView1.RowCount > 0 Then
            GridView1.PostEditor()
            Dim drRow As DataRow

            drRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            drRow.EndEdit()
            drRow("dteSonUpdateTarihi") = Now
            drRow("sSonKullaniciAdi") = sKullanici
            tbStokYazdir_kaydet_degistir(drRow("nKayitID"), drRow("nStokID"), drRow("sPrinter"), drRow("sFile"), drRow("dteKayitTarihi"), drRow("sKullaniciAdi"), drRow("dteSonUpdateTarihi"), drRow("sSonKullaniciAdi"))

        End If

    End Sub

    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer keeps a bar item showing the current time.
        BarButtonItem7.Caption = Now.ToLongTimeString()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        satir_sil()
    End Sub

    Private Sub sec_sFile_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles sec_sFile.ButtonClick
        If GridView1.RowCount > 0 Then
            GridView1.PostEditor()

            Dim drRow As DataRow

            drRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            OpenFileDialog1.Title = "Rapor Seç..."
            ' Only files matching Perakende_satis*.fr3 are offered, starting in a fixed folder.
            OpenFileDialog1.Filter = "Rapor Dosyaları (Perakende_satis*.fr3) |Perakende_satis*.fr3"
            OpenFileDialog1.FileName = "c:\Formlar\Raporlar\Dokumler\Perakende_satis.fr3"
            OpenFileDialog1.InitialDirectory = "c:\Formlar\Raporlar\Dokumler"

            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The full path chosen is stored and saved straight away through
                ' tbStokYazdir_hesapla.
                drRow("sFile") = OpenFileDialog1.FileName

                drRow.EndEdit()
                tbStokYazdir_hesapla()
            End If

        End If


    End Sub

    Private Sub sec_sPrinter_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles sec_sPrinter.ButtonClick
        If GridView1.RowCount > 0 Then
            GridView1.PostEditor()

            Dim drRow As DataRow

            drRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Stores the chosen printer's name, then saves the row the same way the file
                ' picker does.
                drRow("sPrinter") = PrintDialog1.PrinterSettings.PrinterName
                drRow.EndEdit()
                tbStokYazdir_hesapla()
            End If

        End If


    End Sub
End Class
