' Loads, edits, saves and deletes one firm record held in tbFirma and its side tables
' tbFirmaAciklamasi, tbFirmaSinifi, tbFirmaYetkilisi and tbFirmaIletisimi, together with a linked
' account row in tbHesapPlani. On load it fills the lookup columns of the detail view from six
' lookup tables. It then binds one joined row from Dataload_tbFirma and makes sure a class row and
' a description row exist. The public fields sConnection, nFirmaNo, nDonemNo, nFirmaID and yeni
' are read from Load onward, so they must be set before the form is shown. Every query opens its
' own connection from sConnection, and yeni decides whether kaydet_tumu updates the bound row or
' inserts it as a new firm with its account and side rows. Deleting goes ahead only when
' tbFirmaHareketi has no rows for the firm, and it removes the side rows before tbFirma inside one
' implicit transaction.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports Resco.Controls.AdvancedList
Imports Resco.SmartGrid
Imports FastReportns
Imports Resco.Controls.CommonControls
Imports System.Data.SqlDbType
Imports Resco.Controls.MessageBox
Imports inputpanel


Public Class frm_Cari_Kart
    
    ''' <summary>
    ''' Holds the joined firm row that is bound to DetailView1. kaydet_tumu reads Rows(0) of its
    ''' first table, so a save only works after dataload has found exactly one row.
    ''' </summary>
    Dim dataset1 As DataSet
    Public sConnection As String = ""
    Dim loaded As Boolean = False
    ''' <summary>
    ''' These two numbers feed sorgu_query's marker replacement and are handed on unchanged to
    ''' frm_tbSonKod.
    ''' </summary>
    Public nFirmaNo As Integer ''/SQL serverdeki numarasi
    Public nDonemNo As Integer '' yani 1. 2. veya 05. 06. SQL serverda nasipsa

    ''' <summary>
    ''' Written as sKullaniciAdi on a newly created account row and passed on to frm_tbSonKod.
    ''' </summary>
    Public sKullanici As String = ""
    ''' <summary>
    ''' After a successful insert this holds the trimmed code of the new firm, and the form then
    ''' closes with DialogResult OK.
    ''' </summary>
    Public sKodu As String = ""
    ''' <summary>
    ''' Id of the firm being edited. When a new firm is inserted it is replaced by the identity that
    ''' tbFirma_kaydet_yeni returns, and the side rows are keyed on that value.
    ''' </summary>
    Public nFirmaID As Integer = 0
    ''' <summary>
    ''' Set only on insert, to the account id found or created by tbHesapPlani_kaydet_yeni, and then
    ''' written into the new tbFirma row.
    ''' </summary>
    Public nHesapID As Integer = 0

    ''' <summary>
    ''' Each lookup DataSet is filled once in Load, and its first table becomes the DataSource of
    ''' the matching detail-view column.
    ''' </summary>
    Private ds_tbIl As DataSet
    Private ds_tbUlke As DataSet
    Private ds_tbFiyatTipi As DataSet
    Private DS_tbSatici As DataSet
    Private ds_tbDovizCinsi As DataSet
    Private ds_tbDepo As DataSet

    ''' <summary>
    ''' Filled by Dataload_tbFirmaSinifi with one row for each class slot that has a matching class
    ''' code.
    ''' </summary>
    Private ds_tbFirmaSinifi As DataSet
    Private ds_tbFirmaYetkilisi As DataSet
    Private ds_tbFirmaIletisimi As DataSet

    ''' <summary>
    ''' True while the form creates a new firm. It makes the code column editable in Load, turns on
    ''' the duplicate check in colsKodu_Validating, and sends kaydet_tumu down the insert path.
    ''' After an insert it is reset to False.
    ''' </summary>
    Public yeni As Boolean = False


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same save as the BarButtonItem3 toolbar button.
    ''' </summary>
    Private Sub btn_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        kaydet_tumu()
    End Sub

#Region " Sorgular "  ''/SORGULARIM

    ''' <summary>
    ''' Each lookup loader runs an uncommitted read and binds only the first result table, so the
    ''' order of these loaders does not matter.
    ''' </summary>
    Private Sub dataload_tbIl()
        ds_tbIl = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbIl order by sIl"))
        colsIl.DataSource = ds_tbIl.Tables(0)
    End Sub

    Private Sub dataload_tbUlke()
        ds_tbUlke = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbUlke Order by sUlke"))
        colsUlke.DataSource = ds_tbUlke.Tables(0)
    End Sub

    Private Sub dataload_tbFiyatTipi()
        ds_tbFiyatTipi = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sFiyatTipi, sAciklama FROM         tbFiyatTipi"))
        colsFiyatTipi.DataSource = ds_tbFiyatTipi.Tables(0)
    End Sub

    Private Sub dataload_tbDovizCinsi()
        ds_tbDovizCinsi = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDovizCinsi, sAciklama FROM         tbDovizCinsi"))
        colsDovizCinsi.DataSource = ds_tbDovizCinsi.Tables(0)
    End Sub

    Private Sub dataload_tbDepo()
        ds_tbDepo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo"))
        colsDepo.DataSource = ds_tbDepo.Tables(0)
    End Sub

    Private Sub dataload_tbSatici()
        ' Only sellers with bAktif = 1 are listed. Their first and last names are joined with a
        ' space to form the description shown next to the nickname.
        DS_tbSatici = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama  FROM         tbSatici Where bAktif = 1"))
        colsSaticiRumuzu.DataSource = DS_tbSatici.Tables(0)
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for a single SELECT and fills a new DataSet under the table name
    ''' "TABLE1". Callers read the result through Tables(0). CommandTimeout 0 lets the command wait
    ''' without a time limit.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet
        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand
        mySqlCommand.CommandText = query
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()

        Dim dataSet1 As New DataSet
        Dim count As Integer = mySqlDataAdapter.Fill(dataSet1, "TABLE1")
        sqlConnection1.Close()
        Return dataSet1
    End Function

    ''' <summary>
    ''' Expands period markers in the SQL text. For example, with nFirmaNo = 5 and nDonemNo = 3,
    ''' "*!F" becomes "F05" and "!D" becomes "D0003". The queries in this form carry neither marker,
    ''' so their text passes through unchanged.
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" + nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" + nDonemNo.ToString)
        Return query
    End Function

    ''' <summary>
    ''' Binds the firm row only when the joined query returns exactly one row. If there is no row,
    ''' DetailView1 keeps whatever it had before. Afterwards the firm is given a blank tbFirmaSinifi
    ''' row and a blank tbFirmaAciklamasi row if it has none. This keeps the later UPDATE of
    ''' tbFirmaAciklamasi from affecting zero rows. Because the join runs before that insert, a firm
    ''' that had no description row is bound with empty sAciklama1 to sAciklama5.
    ''' </summary>
    Private Sub dataload(ByVal nFirmaID As String)
        dataset1 = Dataload_tbFirma(nFirmaID)

        Dim yenisatir As DataRow
        If dataset1.Tables(0).Rows.Count = 1 Then
            yenisatir = dataset1.Tables(0).Rows(0)
            ' Trims the code in the bound row so that the displayed value and the duplicate checks
            ' compare the same text.
            yenisatir("sKodu") = Trim(yenisatir("sKodu"))
            DetailView1.DataSource = dataset1.Tables(0)
        End If

        If sorgu_tbFirmaTablo_kontrol(nFirmaID, "tbFirmaSinifi") = 0 Then
            tbFirmaSinifi_kaydet_yeni(nFirmaID, "", "", "", "", "")
        End If

        If sorgu_tbFirmaTablo_kontrol(nFirmaID, "tbFirmaAciklamasi") = 0 Then
            tbFirmaAciklamasi_kaydet_yeni(nFirmaID, "", "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns how many rows of the named table belong to the firm. The table name is placed into
    ''' the SQL text, while the id goes in as a parameter. The scalar is converted to Long on
    ''' return.
    ''' </summary>
    Function sorgu_tbFirmaTablo_kontrol(ByVal nFirmaID As String, ByVal Tablo As String) As Long
        Dim whereclause As String = "WHERE (nFirmaID = @nFirmaID) "

        Dim mySqlConnection As New SqlConnection
        Dim mySqlCommand As New SqlCommand
        mySqlConnection = New SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", nFirmaID)

        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " + "SELECT     ISNULL(COUNT(*), 0) AS KAYIT " + " FROM         " & Tablo & "  " & whereclause + "")
        Dim myobject As Object = mySqlCommand.ExecuteScalar()
        mySqlConnection.Close()
        sorgu_tbFirmaTablo_kontrol = myobject
    End Function

    ''' <summary>
    ''' Returns True when no tbFirma row has exactly this code, meaning the code is free. A code
    ''' that exists once or more returns False. A Nothing code is sent as an empty string.
    ''' </summary>
    Function sorgu_sKodu_kontrol(ByVal kod As String) As Boolean
        Dim whereclause As String = ""

        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()
        mySqlCommand.Parameters.AddWithValue("@kod", If(kod, ""))
        mySqlCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     ISNULL(COUNT(sKodu), 0) AS nKayit FROM         tbFirma WHERE     (sKodu = @kod) ")
        Dim myobject As Object = mySqlCommand.ExecuteScalar()
        sqlConnection1.Close()
        ' With late binding, the boxed count is compared numerically. For example, a count of 1
        ' for an existing code gives False.
        If myobject = 0 Then
            sorgu_sKodu_kontrol = True
        Else

            sorgu_sKodu_kontrol = False
        End If
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object, which dataload stores as a DataSet. The
    ''' LEFT JOINs keep the firm row even when it has no description or account row, and
    ''' sMuhasebeKodu then comes back NULL.
    ''' </summary>
    Public Function Dataload_tbFirma(ByVal nFirmaID As String)
        '// objeler
        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        ' The old table is cleared before the reload. On the first call dataset1 is still Nothing,
        ' and the empty Catch absorbs the resulting exception.
        Try
            Me.dataset1.Tables(0).Clear()
        Catch ex As Exception

        End Try

        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand

        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     tbFirma.*, tbHesapPlani.sKodu AS sMuhasebeKodu, tbFirmaAciklamasi.sAciklama1, tbFirmaAciklamasi.sAciklama2, tbFirmaAciklamasi.sAciklama3, " _
                                                    & "                   tbFirmaAciklamasi.sAciklama4, tbFirmaAciklamasi.sAciklama5 FROM         tbFirma LEFT OUTER JOIN " _
                                                    & "                   tbFirmaAciklamasi ON tbFirma.nFirmaID = tbFirmaAciklamasi.nFirmaID LEFT OUTER JOIN " _
                                                    & "                   tbHesapPlani ON tbFirma.nHesapID = tbHesapPlani.nHesapID WHERE tbFirma.nFirmaID =@nFirmaID")
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()
        Dim dataSet1 As New DataSet
        Dim count As Integer = mySqlDataAdapter.Fill(dataSet1, "Table1")
        sqlConnection1.Close()

        Return dataSet1
    End Function

    ''' <summary>
    ''' Builds a five-part UNION ALL, one part for each class slot 1 to 5. Each part joins that
    ''' slot's code column to its own tbFSinifN table and takes the slot's label from tbParamCari.
    ''' Because each join is INNER, a slot whose code has no match in its tbFSinifN table produces
    ''' no row.
    ''' </summary>
    Private Sub Dataload_tbFirmaSinifi(ByVal nMusteriID As String)
        Dim mstrsorgu As String = ""

        mstrsorgu = mstrsorgu & " SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED "
        mstrsorgu = mstrsorgu & " SELECT 1 AS sSinifNo, tbFirmaSinifi.nFirmaID, (SELECT sSinifTipi01 FROM tbParamCari) AS sSinifTipi, tbFSinif1.sSinifKodu, tbFSinif1.sAciklama FROM tbFirmaSinifi INNER JOIN tbFSinif1 ON tbFirmaSinifi.sSinifKodu1 = tbFSinif1.sSinifKodu WHERE (tbFirmaSinifi.nFirmaID = '" & nFirmaID & "')"
        mstrsorgu = mstrsorgu & " UNION ALL"
        mstrsorgu = mstrsorgu & " SELECT 2 AS sSinifNo, tbFirmaSinifi.nFirmaID, (SELECT sSinifTipi02 FROM tbParamCari) AS sSinifTipi, tbFSinif2.sSinifKodu, tbFSinif2.sAciklama FROM tbFirmaSinifi INNER JOIN tbFSinif2 ON tbFirmaSinifi.sSinifKodu2 = tbFSinif2.sSinifKodu WHERE (tbFirmaSinifi.nFirmaID = '" & nFirmaID & "')"
        mstrsorgu = mstrsorgu & " UNION ALL"
        mstrsorgu = mstrsorgu & " SELECT 3 AS sSinifNo, tbFirmaSinifi.nFirmaID, (SELECT sSinifTipi03 FROM tbParamCari) AS sSinifTipi, tbFSinif3.sSinifKodu, tbFSinif3.sAciklama FROM tbFirmaSinifi INNER JOIN tbFSinif3 ON tbFirmaSinifi.sSinifKodu3 = tbFSinif3.sSinifKodu WHERE (tbFirmaSinifi.nFirmaID = '" & nFirmaID & "')"
        mstrsorgu = mstrsorgu & " UNION ALL"
        mstrsorgu = mstrsorgu & " SELECT 4 AS sSinifNo, tbFirmaSinifi.nFirmaID, (SELECT sSinifTipi04 FROM tbParamCari) AS sSinifTipi, tbFSinif4.sSinifKodu, tbFSinif4.sAciklama FROM tbFirmaSinifi INNER JOIN tbFSinif4 ON tbFirmaSinifi.sSinifKodu4 = tbFSinif4.sSinifKodu WHERE (tbFirmaSinifi.nFirmaID = '" & nFirmaID & "')"
        mstrsorgu = mstrsorgu & " UNION ALL"
        mstrsorgu = mstrsorgu & " SELECT 5 AS sSinifNo, tbFirmaSinifi.nFirmaID, (SELECT sSinifTipi05 FROM tbParamCari) AS sSinifTipi, tbFSinif5.sSinifKodu, tbFSinif5.sAciklama FROM tbFirmaSinifi INNER JOIN tbFSinif5 ON tbFirmaSinifi.sSinifKodu5 = tbFSinif5.sSinifKodu WHERE (tbFirmaSinifi.nFirmaID = '" & nFirmaID & "')"

        ds_tbFirmaSinifi = sorgu(sorgu_query("" & mstrsorgu & ""))

    End Sub

    ''' <summary>
    ''' Returns all description rows of the firm in a table named "Table1". The id is passed as a
    ''' parameter, and Nothing is sent as an empty string.
    ''' </summary>
    Public Function Dataload_tbFirmaAciklamasi(ByVal nFirmaID As String) As DataSet
        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbFirmaAciklamasi WHERE nFirmaID =@nFirmaID ")
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()

        Dim dataSet1 As New DataSet
        Dim count As Integer = mySqlDataAdapter.Fill(dataSet1, "Table1")
        sqlConnection1.Close()

        Return dataSet1
    End Function

    ''' <summary>
    ''' Uses the same pattern as Dataload_tbFirmaAciklamasi, reading the firm's rows from
    ''' tbFirmaYetkilisi.
    ''' </summary>
    Public Function Dataload_tbFirmaYetkilisi(ByVal nFirmaID As String) As DataSet
        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbFirmaYetkilisi WHERE nFirmaID =@nFirmaID ")
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()

        Dim dataSet1 As New DataSet
        Dim count As Integer = mySqlDataAdapter.Fill(dataSet1, "Table1")
        sqlConnection1.Close()

        Return dataSet1
    End Function

    ''' <summary>
    ''' Uses the same pattern again, reading the firm's rows from tbFirmaIletisimi.
    ''' </summary>
    Public Function Dataload_tbFirmaIletisimi(ByVal nFirmaID As String) As DataSet
        Dim mySqlCommand As New SqlCommand
        Dim mySqlDataAdapter As New SqlDataAdapter
        Dim sqlConnection1 As New SqlConnection(sConnection)
        mySqlCommand.CommandTimeout = 0
        mySqlDataAdapter.SelectCommand = mySqlCommand
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbFirmaIletisimi WHERE nFirmaID =@nFirmaID ")
        mySqlCommand.Connection = sqlConnection1
        sqlConnection1.Open()

        Dim dataSet1 As New DataSet
        Dim count As Integer = mySqlDataAdapter.Fill(dataSet1, "Table1")
        sqlConnection1.Close()

        Return dataSet1
    End Function

#End Region

#Region " Kayıt  "


    ''' <summary>
    ''' Inserts one tbFirma row from the passed values and returns its new id. The nFirmaID argument
    ''' does not appear in the INSERT, because the database assigns the id. String arguments that
    ''' are Nothing are stored as empty strings.
    ''' </summary>
    Private Function tbFirma_kaydet_yeni(ByVal nFirmaID As String, ByVal sKodu As String, ByVal sAciklama As String, ByVal nOzelIskontosu As Decimal, ByVal lKrediLimiti As Decimal, ByVal dteMutabakatTarihi As DateTime, ByVal nVadeGun As Long, ByVal sHitap As String, ByVal sAdres1 As String, ByVal sAdres2 As String, ByVal sSemt As String, ByVal sIl As String, ByVal sUlke As String, ByVal sPostaKodu As String, ByVal sVergiDairesi As String, ByVal sVergiNo As String, ByVal nHesapID As Long, ByVal sOzelNot As String, ByVal sKullaniciAdi As String, ByVal dteKayitTarihi As DateTime, ByVal sFiyatTipi As String, ByVal sSaticiRumuzu As String, ByVal nOzelIskontosu2 As Decimal, ByVal nOzelIskontosu3 As Decimal, ByVal nOzelIskontosu4 As Decimal, _
                                        ByVal bAktif As Integer, ByVal bSatisYapilamaz As Byte, ByVal bTahsilatYapilamaz As Byte, ByVal sDovizCinsi As String, ByVal nEnlem As Decimal, ByVal nBoylam As Decimal, ByVal nZiyaret As String, ByVal nPeriyod As Long, ByVal sDepo As String) As Long

        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED INSERT INTO tbFirma (sKodu, sAciklama, nOzelIskontosu, lKrediLimiti, dteMutabakatTarihi, " _
                    + " nVadeGun, sHitap, sAdres1, sAdres2, sSemt, sIl, sUlke, sPostaKodu, sVergiDairesi, sVergiNo, nHesapID, sOzelNot, sKullaniciAdi, dteKayitTarihi, sFiyatTipi,sSaticiRumuzu,nOzelIskontosu2,nOzelIskontosu3,nOzelIskontosu4,bAktif,bSatisYapilamaz,bTahsilatYapilamaz,sDovizCinsi,nEnlem,nBoylam,nZiyaret,nPeriyod,sDepo) VALUES     (" _
                    + "@sKodu, @sAciklama, @nOzelIskontosu, @lKrediLimiti, @dteMutabakatTarihi, @nVadeGun, @sHitap, @sAdres1, @sAdres2, @sSemt, @sIl, @sUlke, @sPostaKodu, @sVergiDairesi, @sVergiNo, @nHesapID, @sOzelNot, @sKullaniciAdi, @dteKayitTarihi, " _
                    + "@sFiyatTipi,@sSaticiRumuzu,@nOzelIskontosu2,@nOzelIskontosu3,@nOzelIskontosu4,@bAktif,@bSatisYapilamaz,@bTahsilatYapilamaz,@sDovizCinsi,@nEnlem,@nBoylam,@nZiyaret,@nPeriyod,@sDepo)")
        mySqlCommand.Parameters.AddWithValue("@sKodu", If(sKodu, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu", nOzelIskontosu)
        mySqlCommand.Parameters.AddWithValue("@lKrediLimiti", lKrediLimiti)
        mySqlCommand.Parameters.AddWithValue("@dteMutabakatTarihi", dteMutabakatTarihi)
        mySqlCommand.Parameters.AddWithValue("@nVadeGun", nVadeGun)
        mySqlCommand.Parameters.AddWithValue("@sHitap", If(sHitap, ""))
        mySqlCommand.Parameters.AddWithValue("@sAdres1", If(sAdres1, ""))
        mySqlCommand.Parameters.AddWithValue("@sAdres2", If(sAdres2, ""))
        mySqlCommand.Parameters.AddWithValue("@sSemt", If(sSemt, ""))
        mySqlCommand.Parameters.AddWithValue("@sIl", If(sIl, ""))
        mySqlCommand.Parameters.AddWithValue("@sUlke", If(sUlke, ""))
        mySqlCommand.Parameters.AddWithValue("@sPostaKodu", If(sPostaKodu, ""))
        mySqlCommand.Parameters.AddWithValue("@sVergiDairesi", If(sVergiDairesi, ""))
        mySqlCommand.Parameters.AddWithValue("@sVergiNo", If(sVergiNo, ""))
        mySqlCommand.Parameters.AddWithValue("@nHesapID", nHesapID)
        mySqlCommand.Parameters.AddWithValue("@sOzelNot", If(sOzelNot, ""))
        mySqlCommand.Parameters.AddWithValue("@sKullaniciAdi", If(sKullaniciAdi, ""))
        mySqlCommand.Parameters.AddWithValue("@dteKayitTarihi", dteKayitTarihi)
        mySqlCommand.Parameters.AddWithValue("@sFiyatTipi", If(sFiyatTipi, ""))
        mySqlCommand.Parameters.AddWithValue("@sSaticiRumuzu", If(sSaticiRumuzu, ""))
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu2", nOzelIskontosu2)
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu3", nOzelIskontosu3)
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu4", nOzelIskontosu4)
        mySqlCommand.Parameters.AddWithValue("@bAktif", bAktif)
        mySqlCommand.Parameters.AddWithValue("@bSatisYapilamaz", bSatisYapilamaz)
        mySqlCommand.Parameters.AddWithValue("@bTahsilatYapilamaz", bTahsilatYapilamaz)
        mySqlCommand.Parameters.AddWithValue("@sDovizCinsi", If(sDovizCinsi, ""))
        mySqlCommand.Parameters.AddWithValue("@nEnlem", nEnlem)
        mySqlCommand.Parameters.AddWithValue("@nBoylam", nBoylam)
        mySqlCommand.Parameters.AddWithValue("@nZiyaret", If(nZiyaret, ""))
        mySqlCommand.Parameters.AddWithValue("@nPeriyod", nPeriyod)
        mySqlCommand.Parameters.AddWithValue("@sDepo", If(sDepo, ""))
        mySqlCommand.ExecuteNonQuery()
        ' Runs on the same open connection right after the insert, because @@IDENTITY is tracked
        ' per session. The parameters still attached to the command are simply not used by this
        ' text.
        mySqlCommand.CommandText = "select @@identity"
        ' The identity comes back as a numeric object and is converted to the Long return value.
        tbFirma_kaydet_yeni = mySqlCommand.ExecuteScalar()
        mySqlConnection.Close()
    End Function

    ''' <summary>
    ''' Overwrites the editable columns of the tbFirma row that matches nFirmaID. sKodu, nHesapID,
    ''' sKullaniciAdi and dteKayitTarihi are accepted as arguments but are not in the SET list, so
    ''' they keep the values stored at insert time.
    ''' </summary>
    Private Sub tbFirma_kaydet_duzelt(ByVal nFirmaID As String, ByVal sKodu As String, ByVal sAciklama As String, ByVal nOzelIskontosu As Decimal, ByVal lKrediLimiti As Decimal, ByVal dteMutabakatTarihi As DateTime, ByVal nVadeGun As Long, ByVal sHitap As String, ByVal sAdres1 As String, ByVal sAdres2 As String, ByVal sSemt As String, ByVal sIl As String, ByVal sUlke As String, ByVal sPostaKodu As String, ByVal sVergiDairesi As String, ByVal sVergiNo As String, ByVal nHesapID As Long, ByVal sOzelNot As String, ByVal sKullaniciAdi As String, ByVal dteKayitTarihi As DateTime, ByVal sFiyatTipi As String, ByVal sSaticiRumuzu As String, ByVal nOzelIskontosu2 As Decimal, ByVal nOzelIskontosu3 As Decimal, ByVal nOzelIskontosu4 As Decimal, _
                                         ByVal bAktif As Integer, ByVal bSatisYapilamaz As Byte, ByVal bTahsilatYapilamaz As Byte, ByVal sDovizCinsi As String, ByVal nEnlem As Decimal, ByVal nBoylam As Decimal, ByVal nZiyaret As String, ByVal nPeriyod As Integer, ByVal sDepo As String)

        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()

        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED UPDATE    tbFirma SET              sAciklama = @sAciklama" _
                    + ", nOzelIskontosu = @nOzelIskontosu" _
                    + ",nOzelIskontosu2 = @nOzelIskontosu2" _
                    + ", nOzelIskontosu3 = @nOzelIskontosu3" _
                    + ",nOzelIskontosu4 = @nOzelIskontosu4" _
                    + ",sSaticiRumuzu = @sSaticiRumuzu" _
                    + " ,lKrediLimiti = @lKrediLimiti" _
                    + ", dteMutabakatTarihi = @dteMutabakatTarihi" _
                    + ", nVadeGun = @nVadeGun" _
                    + ", sHitap = @sHitap" _
                    + ", sAdres1 = @sAdres1" _
                    + ", sAdres2 = @sAdres2" _
                    + ", sSemt = @sSemt" _
                    + ", sIl = @sIl" _
                    + ", sUlke = @sUlke" _
                    + ", sPostaKodu = @sPostaKodu" _
                    + ", sVergiDairesi = @sVergiDairesi" _
                    + ", sVergiNo = @sVergiNo" _
                    + ",  sOzelNot = @sOzelNot" _
                    + ", sFiyatTipi = @sFiyatTipi" _
                    + ",bAktif = @bAktif" _
                    + ",bSatisYapilamaz=@bSatisYapilamaz" _
                    + ",bTahsilatYapilamaz=@bTahsilatYapilamaz" _
                    + ",sDovizCinsi =@sDovizCinsi" _
                    + ",nEnlem = @nEnlem" _
                    + ",nBoylam = @nBoylam" _
                    + ",nZiyaret  = @nZiyaret" _
                    + ",nPeriyod = @nPeriyod" _
                    + ",sDepo = @sDepo" _
                    + "  Where nFirmaID = @nFirmaID")
        mySqlCommand.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu", nOzelIskontosu)
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu2", nOzelIskontosu2)
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu3", nOzelIskontosu3)
        mySqlCommand.Parameters.AddWithValue("@nOzelIskontosu4", nOzelIskontosu4)
        mySqlCommand.Parameters.AddWithValue("@sSaticiRumuzu", If(sSaticiRumuzu, ""))
        mySqlCommand.Parameters.AddWithValue("@lKrediLimiti", lKrediLimiti)
        mySqlCommand.Parameters.AddWithValue("@dteMutabakatTarihi", dteMutabakatTarihi)
        mySqlCommand.Parameters.AddWithValue("@nVadeGun", nVadeGun)
        mySqlCommand.Parameters.AddWithValue("@sHitap", If(sHitap, ""))
        mySqlCommand.Parameters.AddWithValue("@sAdres1", If(sAdres1, ""))
        mySqlCommand.Parameters.AddWithValue("@sAdres2", If(sAdres2, ""))
        mySqlCommand.Parameters.AddWithValue("@sSemt", If(sSemt, ""))
        mySqlCommand.Parameters.AddWithValue("@sIl", If(sIl, ""))
        mySqlCommand.Parameters.AddWithValue("@sUlke", If(sUlke, ""))
        mySqlCommand.Parameters.AddWithValue("@sPostaKodu", If(sPostaKodu, ""))
        mySqlCommand.Parameters.AddWithValue("@sVergiDairesi", If(sVergiDairesi, ""))
        mySqlCommand.Parameters.AddWithValue("@sVergiNo", If(sVergiNo, ""))
        mySqlCommand.Parameters.AddWithValue("@sOzelNot", If(sOzelNot, ""))
        mySqlCommand.Parameters.AddWithValue("@sFiyatTipi", If(sFiyatTipi, ""))
        mySqlCommand.Parameters.AddWithValue("@bAktif", bAktif)
        mySqlCommand.Parameters.AddWithValue("@bSatisYapilamaz", bSatisYapilamaz)
        mySqlCommand.Parameters.AddWithValue("@bTahsilatYapilamaz", bTahsilatYapilamaz)
        mySqlCommand.Parameters.AddWithValue("@sDovizCinsi", If(sDovizCinsi, ""))
        mySqlCommand.Parameters.AddWithValue("@nEnlem", nEnlem)
        mySqlCommand.Parameters.AddWithValue("@nBoylam", nBoylam)
        mySqlCommand.Parameters.AddWithValue("@nZiyaret", If(nZiyaret, ""))
        mySqlCommand.Parameters.AddWithValue("@nPeriyod", nPeriyod)
        mySqlCommand.Parameters.AddWithValue("@sDepo", If(sDepo, ""))
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.ExecuteNonQuery()
        mySqlConnection.Close()
        mySqlConnection = Nothing
        mySqlCommand = Nothing
    End Sub

    ''' <summary>
    ''' Finds the account row whose code equals sKodu and returns its id. Only when no such account
    ''' exists does it insert a new one and return the new identity. For example, if code "120.01"
    ''' already belongs to account 42, then 42 is returned and nothing is inserted.
    ''' </summary>
    Private Function tbHesapPlani_kaydet_yeni(ByVal sKodu As String, ByVal sAciklama As String, ByVal sAlterneAciklama As String, ByVal lBilancoSatiri As Decimal, ByVal sAktifPasif As String, ByVal lKarZararSatiri As Decimal, ByVal sKarZararGelirGider As String, ByVal sMasrafYontemi As String, ByVal bMiktarVar As Integer, ByVal sKullaniciAdi As String, ByVal dteKayitTarihi As DateTime) As Long
        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.Parameters.AddWithValue("@sKodu", If(sKodu, ""))
        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     ISNULL(nHesapID, 0) AS nHesapID  FROM         tbHesapPlani Where sKodu = @sKodu ")
        ' ExecuteScalar gives Nothing when there is no matching row and "0" when nHesapID is NULL.
        ' VB treats a Nothing string as equal to "", so the check below handles both cases.
        Dim strsorgu As String = mySqlCommand.ExecuteScalar()
        If strsorgu = "0" Or strsorgu = "" Then
            ' The @sKodu parameter added for the lookup stays on the command and is reused by the
            ' INSERT.
            mySqlCommand.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
            mySqlCommand.Parameters.AddWithValue("@sAlterneAciklama", If(sAlterneAciklama, ""))
            mySqlCommand.Parameters.AddWithValue("@lBilancoSatiri", lBilancoSatiri)
            mySqlCommand.Parameters.AddWithValue("@sAktifPasif", If(sAktifPasif, ""))
            mySqlCommand.Parameters.AddWithValue("@lKarZararSatiri", lKarZararSatiri)
            mySqlCommand.Parameters.AddWithValue("@sKarZararGelirGider", If(sKarZararGelirGider, ""))
            mySqlCommand.Parameters.AddWithValue("@sMasrafYontemi", If(sMasrafYontemi, ""))
            mySqlCommand.Parameters.AddWithValue("@bMiktarVar", bMiktarVar)
            mySqlCommand.Parameters.AddWithValue("@sKullaniciAdi", If(sKullaniciAdi, ""))
            mySqlCommand.Parameters.AddWithValue("@dteKayitTarihi", dteKayitTarihi)
            mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED INSERT INTO tbHesapPlani (sKodu, sAciklama, sAlterneAciklama, lBilancoSatiri, sAktifPasif, lKarZararSatiri, sKarZararGelirGider, sMasrafYontemi, bMiktarVar, sKullaniciAdi, dteKayitTarihi) VALUES     (" _
                        + "@sKodu, @sAciklama, @sAlterneAciklama, @lBilancoSatiri, " _
                        + "@sAktifPasif, " _
                        + "@lKarZararSatiri, " _
                        + "@sKarZararGelirGider, " _
                        + "@sMasrafYontemi, " _
                        + "@bMiktarVar, " _
                        + "@sKullaniciAdi, " _
                        + "@dteKayitTarihi)")
            mySqlCommand.ExecuteNonQuery()
            mySqlCommand.CommandText = "select @@identity"
            strsorgu = mySqlCommand.ExecuteScalar()
        End If
        mySqlConnection.Close()

        tbHesapPlani_kaydet_yeni = strsorgu
    End Function


    ''' <summary>
    ''' Builds the VALUES list as text, with nFirmaID unquoted and the five class codes in single
    ''' quotes. In this form it is only ever called with empty codes, which gives a blank class row.
    ''' </summary>
    Private Sub tbFirmaSinifi_kaydet_yeni(ByVal nFirmaID As String, ByVal sSinifKodu1 As String, ByVal sSinifKodu2 As String, ByVal sSinifKodu3 As String, ByVal sSinifKodu4 As String, ByVal sSinifKodu5 As String)
        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED INSERT INTO tbFirmaSinifi (nFirmaID, sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, sSinifKodu5) VALUES     (" _
                    + nFirmaID + ", '" + sSinifKodu1 + "', '" + sSinifKodu2 + "', '" + sSinifKodu3 + "', '" + sSinifKodu4 + "', '" + sSinifKodu5 + "')")
        mySqlCommand.ExecuteNonQuery()


        mySqlConnection.Close()
    End Sub

    ''' <summary>
    ''' Inserts one description row for the firm. Nothing values are stored as empty strings.
    ''' </summary>
    Private Sub tbFirmaAciklamasi_kaydet_yeni(ByVal nFirmaID As String, ByVal sAciklama1 As String, ByVal sAciklama2 As String, ByVal sAciklama3 As String, ByVal sAciklama4 As String, ByVal sAciklama5 As String)
        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED INSERT INTO tbFirmaAciklamasi (nFirmaID, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) VALUES     (" _
                    + "@nFirmaID, @sAciklama1, @sAciklama2, @sAciklama3, @sAciklama4, @sAciklama5)")
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama1", If(sAciklama1, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama2", If(sAciklama2, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama3", If(sAciklama3, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama4", If(sAciklama4, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama5", If(sAciklama5, ""))
        mySqlCommand.ExecuteNonQuery()

        mySqlConnection.Close()
    End Sub

    ''' <summary>
    ''' Overwrites the five descriptions of the firm. This relies on dataload or the insert path
    ''' having already created the row, because an UPDATE on a missing row changes nothing.
    ''' </summary>
    Private Sub tbFirmaAciklamasi_kaydet_duzelt(ByVal nFirmaID As String, ByVal sAciklama1 As String, ByVal sAciklama2 As String, ByVal sAciklama3 As String, ByVal sAciklama4 As String, ByVal sAciklama5 As String)
        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = Me.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SET DATEFORMAT DMY UPDATE    tbFirmaAciklamasi SET              sAciklama1 =@sAciklama1" _
                                   + ", sAciklama2 =@sAciklama2" _
                                   + ", sAciklama3 =@sAciklama3" _
                                   + ", sAciklama4 =@sAciklama4" _
                                   + ", sAciklama5 =@sAciklama5" _
                                   + "  WHERE nFirmaID= @nFirmaID")
        mySqlCommand.Parameters.AddWithValue("@sAciklama1", If(sAciklama1, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama2", If(sAciklama2, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama3", If(sAciklama3, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama4", If(sAciklama4, ""))
        mySqlCommand.Parameters.AddWithValue("@sAciklama5", If(sAciklama5, ""))
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        mySqlCommand.ExecuteNonQuery()
        mySqlConnection.Close()
    End Sub

    ''' <summary>
    ''' Saves the bound row. When yeni is False, the firm and its descriptions are updated and the
    ''' form closes without setting a DialogResult. When yeni is True, the steps run in a fixed
    ''' order: check the code, find or create the account, insert tbFirma to get its id, then insert
    ''' the class and description rows under that id.
    ''' </summary>
    Private Sub kaydet_tumu()

        Dim yenisatir As DataRow

        yenisatir = dataset1.Tables(0).Rows(0)

        ' A credit limit that is not numeric, including DBNull, is stored as 0 so that it converts
        ' to the Decimal argument.
        If Not (IsNumeric(yenisatir("lKrediLimiti"))) Then
            yenisatir("lKrediLimiti") = 0
        End If
        Dim nZiyaret As String = ""
        nZiyaret = yenisatir("nZiyaret")
        
        If yeni = False Then
            ' Text fields are trimmed before being written. Math.Abs turns a negative flag such as
            ' -1 into 1, so a stored flag is never negative.
            tbFirma_kaydet_duzelt(nFirmaID, Trim(yenisatir("sKodu")), Trim(yenisatir("sAciklama")), yenisatir("nOzelIskontosu"), yenisatir("lKrediLimiti"), yenisatir("dteMutabakatTarihi"), yenisatir("nVadeGun"), yenisatir("sHitap"), Trim(yenisatir("sAdres1")), Trim(yenisatir("sAdres2")), Trim(yenisatir("sSemt")), yenisatir("sIl"), yenisatir("sUlke"), Trim(yenisatir("sPostaKodu")), Trim(yenisatir("sVergiDairesi")), Trim(yenisatir("sVergiNo")), yenisatir("nHesapID"), Trim(yenisatir("sOzelNot")), Trim(yenisatir("sKullaniciAdi")), yenisatir("dteKayitTarihi"), yenisatir("sFiyatTipi"), yenisatir("sSaticiRumuzu").ToString, sorgu_sayi(yenisatir("nOzelIskontosu2"), 0), sorgu_sayi(yenisatir("nOzelIskontosu3"), 0), sorgu_sayi(yenisatir("nOzelIskontosu4"), 0), _
                                     Math.Abs(sorgu_sayi(yenisatir("bAktif"), 0)), Math.Abs(sorgu_sayi(yenisatir("bSatisYapilamaz"), 0)), Math.Abs(sorgu_sayi(yenisatir("bTahsilatYapilamaz"), 0)), yenisatir("sDovizCinsi").ToString, sorgu_sayi(yenisatir("nEnlem"), 0), sorgu_sayi(yenisatir("nBoylam"), 0), nZiyaret, sorgu_sayi(yenisatir("nPeriyod"), 0), yenisatir("sDepo"))

            tbFirmaAciklamasi_kaydet_duzelt(nFirmaID, Trim(yenisatir("sAciklama1").ToString), Trim(yenisatir("sAciklama2").ToString), Trim(yenisatir("sAciklama3").ToString), Trim(yenisatir("sAciklama4").ToString), Trim(yenisatir("sAciklama5").ToString))
            Me.Close()
            Exit Sub
        End If
        If yeni = True Then
            ' The code is checked again at save time, because colsKodu_Validating only runs when
            ' the code column is edited.
            yenisatir("sKodu") = Trim(yenisatir("sKodu"))
            If Not (sorgu_sKodu_kontrol(yenisatir("sKodu"))) Then
                MessageBoxEx.Show(yenisatir("sKodu").ToString & vbTab & "Kaydı Daha Önce Kullanılmış", "Uyarı")
                Exit Sub
            End If
            ' The account must be resolved first, because its id is written into the new tbFirma
            ' row.
            nHesapID = tbHesapPlani_kaydet_yeni(yenisatir("sKodu"), yenisatir("sAciklama"), "", 0, "", 0, "", "", 0, sKullanici, Now)
            ' Replaces nFirmaID with the new identity, so the two side-row inserts that follow
            ' attach to the new firm and not to firm 0, whose values were loaded.
            nFirmaID = tbFirma_kaydet_yeni(nFirmaID, yenisatir("sKodu"), yenisatir("sAciklama"), yenisatir("nOzelIskontosu"), yenisatir("lKrediLimiti"), yenisatir("dteMutabakatTarihi"), yenisatir("nVadeGun"), yenisatir("sHitap"), yenisatir("sAdres1"), yenisatir("sAdres2"), yenisatir("sSemt"), yenisatir("sIl"), yenisatir("sUlke"), yenisatir("sPostaKodu"), yenisatir("sVergiDairesi"), yenisatir("sVergiNo"), nHesapID, yenisatir("sOzelNot"), yenisatir("sKullaniciAdi"), Now, yenisatir("sFiyatTipi"), yenisatir("sSaticiRumuzu").ToString, sorgu_sayi(yenisatir("nOzelIskontosu2"), 0), sorgu_sayi(yenisatir("nOzelIskontosu3"), 0), sorgu_sayi(yenisatir("nOzelIskontosu4"), 0), _
                                         Math.Abs(sorgu_sayi(yenisatir("bAktif"), 0)), Math.Abs(sorgu_sayi(yenisatir("bSatisYapilamaz"), 0)), Math.Abs(sorgu_sayi(yenisatir("bTahsilatYapilamaz"), 0)), yenisatir("sDovizCinsi").ToString, sorgu_sayi(yenisatir("nEnlem"), 0), sorgu_sayi(yenisatir("nBoylam"), 0), nZiyaret, sorgu_sayi(yenisatir("nPeriyod"), 0), yenisatir("sDepo"))
            tbFirmaSinifi_kaydet_yeni(nFirmaID, "", "", "", "", "")
            tbFirmaAciklamasi_kaydet_yeni(nFirmaID, Trim(yenisatir("sAciklama1").ToString), Trim(yenisatir("sAciklama2").ToString), Trim(yenisatir("sAciklama3").ToString), Trim(yenisatir("sAciklama4").ToString), Trim(yenisatir("sAciklama5").ToString))
            sKodu = yenisatir("sKodu").ToString
            ' Clearing yeni means that a further call on this form instance would take the update
            ' path for the firm just created.
            yeni = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
#End Region

#Region " Sil "

    ''' <summary>
    ''' Counts the firm's rows in tbFirmaHareketi. tbFirma_sil deletes only when this count is 0.
    ''' </summary>
    Function sorgu_nkayit_kontrol(ByVal nFirmaID As String) As Long

        Dim whereclause As String = "WHERE (nFirmaID = @nFirmaID) "

        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection
        mySqlCommand.Parameters.AddWithValue("@nFirmaID", If(nFirmaID, ""))
        If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
        mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " + "Select ISNULL(count(nFirmaID),0) as nKayit from tbFirmaHareketi " + whereclause + " ")
        Dim myobject As Object = mySqlCommand.ExecuteScalar()
        mySqlConnection.Close()
        mySqlCommand = Nothing
        sorgu_nkayit_kontrol = myobject
    End Function

    ''' <summary>
    ''' With implicit transactions on, the first statement after that command opens a transaction.
    ''' It stays open until the explicit COMMIT or ROLLBACK, so all five deletes succeed or fail
    ''' together. The side tables are cleared before tbFirma so that no side row is left for a
    ''' removed firm.
    ''' </summary>
    Private Sub tbFirma_sil(ByVal nFirmaID As String)
        Dim mySqlConnection As New SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        mySqlCommand.Connection = mySqlConnection


        If sorgu_nkayit_kontrol(nFirmaID) = 0 Then

            If mySqlConnection.State = ConnectionState.Closed Then mySqlConnection.Open()
            mySqlCommand.CommandText = Me.sorgu_query("set implicit_transactions on")

            mySqlCommand.ExecuteNonQuery()
            Try

                ' Runs as its own batch, so these session settings stay in effect for the deletes
                ' that follow on the same connection.
                mySqlCommand.CommandText = Me.sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED ")
                mySqlCommand.ExecuteNonQuery()

                mySqlCommand.CommandText = Me.sorgu_query("delete from tbFirmaSinifi where nFirmaID = " + nFirmaID + " ")
                mySqlCommand.ExecuteNonQuery()

                mySqlCommand.CommandText = Me.sorgu_query("delete tbFirmaYetkilisi where nFirmaID = " + nFirmaID + " ")
                mySqlCommand.ExecuteNonQuery()

                mySqlCommand.CommandText = Me.sorgu_query("delete tbFirmaIletisimi where nFirmaID = " + nFirmaID + " ")
                mySqlCommand.ExecuteNonQuery()


                mySqlCommand.CommandText = Me.sorgu_query("delete from tbFirmaAciklamasi where nFirmaID = " + nFirmaID + " ")
                mySqlCommand.ExecuteNonQuery()

                mySqlCommand.CommandText = Me.sorgu_query("delete from tbFirma where nFirmaID = " + nFirmaID + "")
                mySqlCommand.ExecuteNonQuery()
                ' Commits only when a transaction is actually open.
                mySqlCommand.CommandText = Me.sorgu_query("IF @@TRANCOUNT > 0 COMMIT TRAN")
                mySqlCommand.ExecuteNonQuery()


                MsgBox("Kayıt Başarıyla Silindi...", vbInformation + vbOKOnly)
                Me.Close()

            Catch ex As Exception
                ' Any failing delete ends here. The same message as the movement check is shown,
                ' and every deletion already made in this transaction is rolled back.
                MsgBox("Üzgünüm,Hareket Görmüş Kaydı Silemezsiniz...!", vbExclamation + vbOKOnly)
                mySqlCommand.CommandText = Me.sorgu_query("IF @@TRANCOUNT > 0 ROLLBACK TRAN")
                mySqlCommand.ExecuteNonQuery()
            End Try

            mySqlConnection.Close()
            mySqlConnection = Nothing
            mySqlCommand = Nothing
        Else
            ' When the firm has movement rows, nothing is deleted and the connection is never
            ' opened.
            MsgBox("Üzgünüm,Hareket Görmüş Kaydı Silemezsiniz...!", vbExclamation + vbOKOnly)
        End If


    End Sub
#End Region


    Private Sub frm_Cari_Kart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The lookup sources are bound before the firm row, so the lookup columns can resolve
        ' their values as soon as DetailView1 receives its data.
        dataload_tbIl()
        dataload_tbUlke()
        dataload_tbFiyatTipi()
        dataload_tbDepo()
        dataload_tbDovizCinsi()
        dataload_tbSatici()

        ' A new card gets an editable code and no delete button, since nothing is stored yet. An
        ' existing card keeps its code fixed, matching the UPDATE that never writes sKodu. A new card
        ' starts from firm 0's values, which the save stores under the code typed in.
        If yeni = True Then
            colsKodu.Enabled = True
            dataload(0)
            ToolbarItem7.Enabled = False
        ElseIf yeni = False Then
            colsKodu.Enabled = False
            ToolbarItem7.Enabled = True
            dataload(nFirmaID)
        End If

    End Sub
    Private Sub txt_sKodu_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Shows the on-screen keyboard when a text field gains focus. The matching Validating handlers
    ''' hide it again when the field is left.
    ''' </summary>
    Private Sub txt_sAciklama_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAdres1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAdres2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    ''' <summary>
    ''' Only the first button, Evet, leads to deletion. Both Hayır and Vazgeç leave the record
    ''' untouched.
    ''' </summary>
    Private Sub kayit_sil()
        Dim buttons() As String
        buttons = New String() {"Evet", "Hayır", "Vazgeç"}
        If MessageBoxEx.ShowYesNoCancel("Kaydı Silmek İstediğinize Emin misiniz...?", buttons) = Windows.Forms.DialogResult.Yes Then
            tbFirma_sil(nFirmaID)
        End If
    End Sub
    Private Sub txt_sAciklama_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub txt_sAdres1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub txt_sAdres2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' Forwards each key from the on-screen keyboard to whichever control has focus, as if it had
    ''' been typed.
    ''' </summary>
    Private Sub Keyboard1_keypress(ByVal sender As Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)
        System.Windows.Forms.SendKeys.Send(e.KeyboardKeyPressed)
    End Sub

    Private Sub lbl_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' For a new firm, a code that is already used in tbFirma cancels the validation, so the cell
    ''' keeps focus until a free code is entered. For existing firms the column is disabled and no
    ''' check is made.
    ''' </summary>
    Private Sub colsKodu_Validating(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ValidatingEventArgs)
        If yeni = True Then
            If Not sorgu_sKodu_kontrol(e.TextToValue) Then
                MessageBoxEx.Show(CStr(e.TextToValue) & vbTab & "Kaydı Daha Önce Kullanılmış")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        kaydet_tumu()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the delete flow. ToolbarItem7 is enabled only for existing firms, as set in Load.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ToolbarItem7.ItemClick
        kayit_sil()
    End Sub

    ''' <summary>
    ''' Shows the highest firm code in use with a prefix, for a new code to be typed.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        ' The dialog receives the same connection, firm number, period number and user as this
        ' form. It is disposed after closing, because a form shown with ShowDialog is not disposed
        ' when it closes.
        Dim frm As New frm_tbSonKod
        frm.sConnection = sConnection
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sKullanici = sKullanici
        frm.islem = "tbFirma"
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows the current time, refreshed on each timer tick, in the caption of BarButtonItem5.
        BarButtonItem5.Caption = Now.ToLongTimeString
    End Sub

End Class
