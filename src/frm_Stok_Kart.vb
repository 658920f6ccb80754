' Edits a stock card that covers every tbStok item sharing one model code (sModel). Load binds the
' lookup combos, then either loads the model the caller set or lets the user pick an item from
' frm_Stok_Liste. dataload then fills the form-level DataSets and the controls from the model's
' rows. Saving runs kaydet_tumu, which updates all of the model's tbStok rows from the controls
' and then inserts, updates or deletes its long note. Deleting runs a chain of deletes inside one
' implicit transaction. The database helpers build their own SqlConnection from sConnection and
' pass their SQL through sorgu_query, so sConnection, nFirmaNo and nDonemNo must be set before
' Load.
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class frm_Stok_Kart
    ''' <summary>
    ''' Every query helper creates its SqlConnection from this string, and Load already runs
    ''' queries. The caller must therefore assign it before the form is shown. The stock list and
    ''' last-code dialogs opened from here receive the same value.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' sorgu_query copies this into the firm placeholder, and it is also forwarded to the child
    ''' dialogs. With 3 here, "*!F" becomes "F03"; with 12 it becomes "F012", because the number is
    ''' appended after a literal F0.
    ''' </summary>
    Public nFirmaNo As Integer
    ''' <summary>
    ''' sorgu_query copies this into the period placeholder. With 1 here, "!D" becomes "D0001"; with
    ''' 12 it becomes "D00012", since the digits follow a fixed D000 prefix.
    ''' </summary>
    Public nDonemNo As Integer
    ''' <summary>
    ''' Current user name. It is passed on to the stock list and last-code dialogs, and kaydet_tumu
    ''' passes it to tbStok_kaydet_duzelt as sKullaniciAdi.
    ''' </summary>
    Public sKullanici As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Public nStokID
    Public sKodu
    ''' <summary>
    ''' sModel is the key that save and delete use for the whole model. When it is left as Nothing
    ''' or set to an empty string, Load opens the stock picker, because VB compares Nothing as equal
    ''' to an empty string.
    ''' </summary>
    Public sModel
    Public kullanici

    Dim con As New SqlConnection
    Dim cmd As New SqlCommand
    Dim adapter As New SqlDataAdapter
    Dim DS As New DataSet


    ''' <summary>
    ''' These fields are declared without New, and each load replaces them with the fresh DataSet
    ''' that sorgu or sorgu_parametreli returns. ds_stok holds the single row that dataload_stok
    ''' finds.
    ''' </summary>
    Dim ds_stok As DataSet
    Dim ds_nStokID As DataSet
    ''' <summary>
    ''' Dataload_tbStok, _Bakiyesi, _Acilimi, _UzunNot and _Barkodu refill these DataSets in place,
    ''' clearing Tables(0) before each fill so the same table is reused. kaydet_tumu later reads
    ''' ds_tbStok and ds_tbStokUzunNot, so a model must be loaded before saving.
    ''' </summary>
    Dim ds_tbStok As New DataSet
    Dim ds_tbBirimCinsi As DataSet
    Dim ds_tbBirimCinsi2 As DataSet
    Dim DS_tbKdv As DataSet
    Dim ds_tbAsorti As DataSet
    Dim ds_tbStokTipi As DataSet
    Dim ds_tbOTV As DataSet
    Dim ds_tbFiyatlandirma As DataSet
    Dim ds_tbRenk As DataSet
    Dim ds_tbBeden As DataSet
    Dim ds_tbStokBakiyesi As New DataSet
    Dim tbStokBarkodu As New DataSet
    Dim ds_tbStokBarkodu As New DataSet
    Dim ds_tbStokAcilim As New DataSet
    Dim ds_tbStokUzunNot As New DataSet
    Dim ds_tbStokSinifi As New DataSet

    Public islem_status As Boolean = False
    Dim sayi As Integer = 0
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer1 is stopped and disposed while the form is closing, so Timer1_Tick no longer writes to
    ''' BarButtonItem6.
    ''' </summary>
    Private Sub frm_Stok_Kart_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    ''' <summary>
    ''' The lookup combos are bound first because Dataload_tbStok sets SelectedValue on them.
    ''' Setting SelectedValue on a combo whose ValueMember is still empty throws, so the order of
    ''' these calls matters.
    ''' </summary>
    Private Sub frm_Stok_Kart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call dataload_tbBirimCinsi()
        Call dataload_tbBirimCinsi2()
        Call dataload_tbAsorti()
        Call dataload_tbKdv()
        Call dataload_tbOTV()
        Call dataload_tbFiyatlandirma()
        Call dataload_tbSSinif()
        Call dataload_tbStokTipi()

        ' An unset or empty sModel means no model was passed in, so the user chooses one in the
        ' stock list. If that dialog is cancelled, the form stays open with only the lookups
        ' loaded.
        If sModel = "" Then
            stok_sec()
        Else
            ' The text box is filled before dataload, so the code shows even when the model has no
            ' tbStok row. Dataload_tbStok overwrites it from the row when one exists.
            txt_sKodu.Text = sModel
            dataload(sModel)
        End If
        ' The caret is left in the name field with its text selected, so typing replaces the
        ' loaded name.
        txt_sAdi.Focus()
        txt_sAdi.SelectAll()
    End Sub

    Private Sub dataload_tbBirimCinsi()
        ' The READ UNCOMMITTED prefix lets the read see uncommitted rows without waiting on other
        ' sessions' write locks, as in the other queries that carry it. The combo's value is
        ' sBirimCinsi: Dataload_tbStok selects it from sBirimCinsi1, and kaydet_tumu writes it
        ' back.
        ds_tbBirimCinsi = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbBirimCinsi"))
        sec_sBirimCinsi.DataSource = ds_tbBirimCinsi.Tables(0)
        sec_sBirimCinsi.DisplayMember = "sAciklama"
        sec_sBirimCinsi.ValueMember = "sBirimCinsi"
    End Sub
    Private Sub dataload_tbBirimCinsi2()
        ' The second unit combo gets its own DataSet, so it binds to a separate DataTable. Two
        ' combos bound to one table on the same form would share a position and move together.
        ds_tbBirimCinsi2 = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbBirimCinsi"))
        sec_sBirimCinsi2.DataSource = ds_tbBirimCinsi2.Tables(0)
        sec_sBirimCinsi2.DisplayMember = "sAciklama"
        sec_sBirimCinsi2.ValueMember = "sBirimCinsi"
    End Sub
    Private Sub dataload_tbAsorti()
        ds_tbAsorti = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sAsortiTipi FROM         tbAsorti"))
        sec_sKdvTipi.DataSource = ds_tbAsorti.Tables(0)
        sec_sKdvTipi.DisplayMember = "sAciklama"
        sec_sKdvTipi.ValueMember = "sAsortiTipi"
        sec_sKdvTipi.SelectedIndex = 0
    End Sub
    Private Sub dataload_tbKdv()
        ' The list shows the VAT rate, while the value is sKdvTipi. kaydet_tumu reads that value
        ' through SelectedValue and saves it in the sKdvTipi column.
        DS_tbKdv = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbKdv"))
        sec_sKdvTipi.DataSource = DS_tbKdv.Tables(0)
        sec_sKdvTipi.DisplayMember = "nKdvOrani"
        sec_sKdvTipi.ValueMember = "sKdvTipi"
        ' SelectedIndex = 0 throws when the lookup table returned no rows. The same applies to the
        ' other lookups that set it; BUSINESS.sql gives each of them a row.
        sec_sKdvTipi.SelectedIndex = 0
    End Sub

    Private Sub dataload_tbStokTipi()
        ' kaydet_tumu turns SelectedValue into text and passes it to a Long parameter. The
        ' nStokTipi values in this table therefore have to be numeric for a save to succeed.
        ds_tbStokTipi = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbStokTipi"))
        sec_nStokTipi.DataSource = ds_tbStokTipi.Tables(0)
        sec_nStokTipi.DisplayMember = "sAciklama"
        sec_nStokTipi.ValueMember = "nStokTipi"
        sec_nStokTipi.SelectedIndex = 0
    End Sub
    Private Sub dataload_tbOTV()
        ds_tbOTV = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbOTV"))
    End Sub

    Private Sub dataload_tbRenk(ByVal sModel As String)
        ' Reads the distinct colour codes among the model's items. The model is sent as a VarChar
        ' parameter rather than spliced into the SQL text.
        ds_tbRenk = sorgu_parametreli(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT DISTINCT sRenk FROM         tbStok WHERE     (sModel = @sModel)"), sorgu_parametre("@sModel", sModel))
    End Sub
    Private Sub dataload_tbBeden(ByVal sModel As String)
        ' Reads the distinct size codes among the model's items, with the same parameter handling
        ' as dataload_tbRenk.
        ds_tbBeden = sorgu_parametreli(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT DISTINCT sBeden FROM         tbStok WHERE     (sModel = @sModel)"), sorgu_parametre("@sModel", sModel))
    End Sub

    Private Sub dataload_tbFiyatlandirma()
        ' The selected nFiyatlandirma is saved on every item of the model. In tbStok_Renk_ekle it
        ' picks how prices reach a new item: 0 copies from the whole model, 1 copies only from
        ' items of the same colour, and 2 copies nothing.
        ds_tbFiyatlandirma = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     * FROM         tbFiyatlandirma"))
        sec_nFiyatlandirma.DataSource = ds_tbFiyatlandirma.Tables(0)
        sec_nFiyatlandirma.DisplayMember = "sAciklama"
        sec_nFiyatlandirma.ValueMember = "nFiyatlandirma"
        sec_nFiyatlandirma.SelectedIndex = 0
    End Sub
    Private Sub dataload_tbSSinif(Optional ByVal sSinifNo As Integer = 1)

    End Sub

    Private Sub dataload_tbIletisimAraci()

    End Sub
    
    ''' <summary>
    ''' Builds the operator part of a WHERE condition from a criterion label and a value. Every
    ''' branch except "Boş" and "Dolu" puts the value in quotes, so "Büyük" and "Küçük" compare
    ''' against a quoted literal. "Boş" and "Dolu" ignore the value, and a label that is not listed
    ''' returns an empty string.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        Dim kriter_string As String = ""
        ' Single quotes are doubled before the value is embedded. For example, "O'Neil" with
        ' "Başlar" yields " LIKE 'O''Neil%' ".
        deger = Replace(deger, "'", "''")
        If kriter = "Başlar" Then
            kriter_string = " LIKE '" & deger & "%' "
        ElseIf kriter = "Biter" Then
            kriter_string = " LIKE '%" & deger & "' "
        ElseIf kriter = "İçerir" Then
            kriter_string = " LIKE '%" & deger & "%' "
        ElseIf kriter = "Boş" Then
            kriter_string = " IS NULL "
        ElseIf kriter = "Dolu" Then
            kriter_string = " <> '' "
        ElseIf kriter = "Farklı" Then
            kriter_string = " <> '" & deger & "' "
        ElseIf kriter = "Büyük" Then
            kriter_string = " >  '" & deger & "' "
        ElseIf kriter = "Küçük" Then
            kriter_string = " < '" & deger & "' "
        ElseIf kriter = "Eşittir" Then
            kriter_string = " = '" & deger & "' "
        End If
        Return kriter_string

    End Function

    ''' <summary>
    ''' Placeholders are replaced in a fixed order, firm first. Only the exact sequences "*!F" and
    ''' "!D" are matched, and by default the match is case-sensitive. With nFirmaNo 2 and nDonemNo
    ''' 5, "*!F" becomes "F02" and "!D" becomes "D0005". Text with neither sequence passes through
    ''' unchanged.
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" & nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" & nDonemNo.ToString)
        Return query
    End Function

    ''' <summary>
    ''' Runs a query with no parameters and returns a new DataSet whose first table is named TABLE1;
    ''' callers read it as Tables(0). CommandTimeout 0 lets the query run with no time limit. A
    ''' result with no rows still creates the table with its columns, so Tables(0) exists and only
    ''' its Rows are empty.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = query
        command.Connection = connection
        connection.Open()

        Dim DataSet As New DataSet
        Dim Sonuc As Integer = adapter.Fill(DataSet, "TABLE1")
        connection.Close()


        Return DataSet
    End Function

    ''' <summary>
    ''' Works like sorgu, but adds the given parameters, so values reach SQL Server separately from
    ''' the SQL text. A SqlParameter can belong to only one command's collection, which is why
    ''' callers pass fresh objects from sorgu_parametre on each call.
    ''' </summary>
    Private Function sorgu_parametreli(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim connection As New SqlConnection(sConnection)
        Dim command As New SqlCommand(query, connection)
        Dim adapter As New SqlDataAdapter(command)
        command.CommandTimeout = 0
        command.Parameters.AddRange(parametreler)
        connection.Open()
        Dim DataSet As New DataSet
        adapter.Fill(DataSet, "TABLE1")
        connection.Close()
        Return DataSet
    End Function

    ''' <summary>
    ''' Every parameter built here is VarChar and carries text. Convert.ToString turns numbers into
    ''' digits, so nStokID 42 is sent as '42'. It turns Nothing or DBNull into an empty string, so
    ''' these parameters never send SQL NULL. SQL Server converts the text when it is compared with
    ''' a numeric column.
    ''' </summary>
    Private Function sorgu_parametre(ByVal ad As String, ByVal deger As Object) As SqlParameter
        Dim parametre As New SqlParameter(ad, SqlDbType.VarChar)
        parametre.Value = Convert.ToString(deger)
        Return parametre
    End Function

    ''' <summary>
    ''' Opens the stock list modally with this form's connection, firm, period and user. On OK, the
    ''' focused grid row supplies nStokID, sKodu and sModel. The model text goes into txt_sKodu so
    ''' stok_kontrol can look it up and load the card. On any other dialog result nothing changes.
    ''' </summary>
    Private Sub stok_sec()
        Dim frm As New frm_Stok_Liste
        Dim myDataRow As DataRow
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sConnection = sConnection
        frm.islemstatus = True
        frm.sKullanici = sKullanici

        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            myDataRow = frm.GridView1.GetDataRow(frm.GridView1.FocusedRowHandle)
            nStokID = myDataRow.Item("nStokID")
            sKodu = myDataRow.Item("sKodu")
            sModel = myDataRow.Item("sModel")
            txt_sKodu.Text = sModel
            ' stok_kontrol searches by the text box, not by the picked nStokID. The card shown is
            ' therefore the one found through the sKodu prefix match on the model text.
            Call stok_kontrol()
            myDataRow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Counts the tbStok rows whose sKodu starts with the trimmed text and shows a message when
    ''' there are none. Otherwise, the first row found supplies sKodu, nStokID and sModel, and
    ''' dataload fills the card for that model. For example, with "A10" typed and items A1001 and
    ''' A1002 present, the count is 2, and whichever of the two rows SQL Server returns first is
    ''' used.
    ''' </summary>
    Private Sub stok_kontrol()
        ' Blank or all-space text does nothing and shows no message.
        If Trim(txt_sKodu.Text) <> "" Then
            Dim sayi As Long = 0
            sayi = sorgu_stok_kontrol(Trim(txt_sKodu.Text))
            If sayi = 0 Then
                MsgBox("Kayıt Bulunumadı...", MsgBoxStyle.Exclamation)
            ElseIf sayi > 0 Then
                Dim myDataRow As DataRow
                Call dataload_stok(Trim(txt_sKodu.Text))
                ' dataload_stok asks for TOP 1, so this loop runs at most once.
                For Each myDataRow In ds_stok.Tables(0).Rows
                    sKodu = Trim(myDataRow.Item("sKodu"))
                    nStokID = myDataRow.Item("nStokID")
                    sModel = Trim(myDataRow.Item("sModel"))
                    Call dataload(sModel)
                Next
                myDataRow = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns how many tbStok rows have an sKodu starting with kod. The prefix pattern is built
    ''' inside SQL from the parameter, so a % or _ inside kod still acts as a LIKE wildcard.
    ''' COUNT(*) gives 0 rather than NULL when nothing matches, and the Object result converts to
    ''' Long on return.
    ''' </summary>
    Public Function sorgu_stok_kontrol(ByVal kod As String) As Long
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        Dim sWhere As Object = "WHERE (sKodu like @kod + '%') "
        command.Parameters.Add(sorgu_parametre("@kod", kod))
        Dim Sonuc As Long = 0
        Dim SonucKontrol As Object

        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT     ISNULL(COUNT(*), 0) AS KAYIT  " & _
                                          "FROM         tbStok " & sWhere & "")
        SonucKontrol = command.ExecuteScalar
        connection.Close()

        command = Nothing
        connection = Nothing

        Return SonucKontrol
    End Function
    Private Sub dataload_stok(ByVal kod As String)
        Dim sWhere As Object = "WHERE (sKodu like  @kod + '%') "
        ' Fetches one matching row with the same prefix condition as sorgu_stok_kontrol. There is
        ' no ORDER BY, so which match comes back is up to SQL Server.
        ds_stok = sorgu_parametreli(sorgu_query("SELECT     top 1 nStokID,sKodu,sAciklama,sModel FROM         tbStok " & sWhere & ""), sorgu_parametre("@kod", kod))
    End Sub
    ''' <summary>
    ''' Opening a card writes to the database. Every item of the model that has no tbStokSinifi row
    ''' gets one with all 15 class codes empty, and this happens before Dataload_tbStokSinifi reads
    ''' the class rows.
    ''' </summary>
    Private Sub dataload(ByVal sModel As String)
        ' The tbStok header is loaded first. It fills the controls and ds_tbStok, whose first row
        ' kaydet_tumu needs when saving.
        Call Dataload_tbStok(sModel)
        Call Dataload_tbStokBakiyesi(sModel)
        ' Finds the model's items that have no tbStokSinifi row yet, by testing nStokID with NOT
        ' IN against all class rows.
        ds_nStokID = sorgu_parametreli(sorgu_query("SELECT nStokID FROM tbStok WHERE (nStokID NOT IN (SELECT nStokID FROM tbStokSinifi)) AND (sModel = @sModel)"), sorgu_parametre("@sModel", sModel))
        Dim myDataRow As DataRow
        For Each myDataRow In ds_nStokID.Tables(0).Rows
            ' Each missing item gets its own insert on a new connection, so each insert commits on
            ' its own. For example, a model with 12 items and no class rows makes 12 separate
            ' inserts.
            Call tbStokSinifi_kaydet_yeni(myDataRow.Item("nStokID"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        Next
        myDataRow = Nothing
        Call Dataload_tbStokSinifi(sModel)
        Call Dataload_tbStokBakiyesi(sModel)
        ' These loads fill form-level DataSets rather than controls. tbStok_Renk_ekle copies class
        ' codes from ds_tbStokSinifi. kaydet_tumu uses the row count of ds_tbStokUzunNot to choose
        ' between updating and inserting the long note.
        Call Dataload_tbStokAcilimi(sModel)
        Call Dataload_tbStokUzunNot(sModel)
        Call Dataload_tbStokBarkodu(sModel)
    End Sub
    ''' <summary>
    ''' Asks Sorgu_Yetki for the user's permission on a form and returns True only when the result
    ''' is exactly 1. A result of 0 shows the no-permission message with the form id and returns
    ''' False. Any other value, such as 2, returns False without a message.
    ''' </summary>
    Private Function yetki_kontrol(ByVal kullanici As Long, ByVal frm As String) As Boolean
        Dim SonucKontrol As Long = Sorgu_Yetki(kullanici, frm)
        yetki_kontrol = False
        If SonucKontrol = 0 Then
            MsgBox("Üzgünüm Yetkiniz Yok!" & vbCrLf & "Lütfen Sistem Yönecinizle Görüşün..." & vbCrLf & "FormID: " & frm, MsgBoxStyle.Information, "Uyarı")
            yetki_kontrol = False
        ElseIf SonucKontrol = 1 Then
            yetki_kontrol = True
        End If

    End Function
    Private Function Sorgu_Yetki(ByVal kasiyerno As Long, ByVal Form As String, Optional ByVal islem As Integer = 0, Optional ByVal bYetki As Integer = 0) As Long
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        Dim sWhere As Object = " WHERE     (Personel.PersonelNo = " & kasiyerno & ") AND (Forms.Form = @Form) "
        Dim Sonuc As Long = 0
        Dim SonucKontrol As Long = 0
        command.Parameters.Add(sorgu_parametre("@Form", Form))
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     ISNULL(COUNT(*), 0) AS Kayit FROM         aEmirForms WHERE     (Form = @Form)")
        SonucKontrol = command.ExecuteScalar
        ' A form that is not yet listed is added with module 'Genel', its own name as the
        ' description and bYetki as the default permission. This lets the join below find it.
        If SonucKontrol = 0 Then
            command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                              "INSERT INTO aEmirForms (Modul, Form, Aciklama, DefaultYetki) " & _
                                              "VALUES     ('Genel', @Form, @Form, " & bYetki & ")")
            command.ExecuteNonQuery()
        End If


        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT     ISNULL(CAST(Personel.Yetki AS int), 0) AS Yetki " & _
                                          "FROM         aPersonelYetki Personel INNER JOIN " & _
                                          "                      aEmirForms Forms ON Personel.Form = Forms.Form  " & sWhere & "")
        SonucKontrol = command.ExecuteScalar

        connection.Close()
        command = Nothing
        connection = Nothing
        ' islem 1 inverts the answer: 0 becomes 1 and 1 becomes 0, so a user without a permission
        ' row gets 1. Other results pass through unchanged.
        If islem = 1 Then
            If SonucKontrol = 0 Then
                SonucKontrol = 1
            ElseIf SonucKontrol = 1 Then
                SonucKontrol = 0
            End If
        End If
        Return SonucKontrol
    End Function

    ''' <summary>
    ''' Fills ds_tbStok with the model-level columns of the model's items and copies the first row
    ''' into the controls. DISTINCT collapses items that agree on all these columns into one row.
    ''' When items differ, several rows come back; only the first is shown, and kaydet_tumu later
    ''' uses that same row.
    ''' </summary>
    Public Sub Dataload_tbStok(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        Try
            ' Before the first fill the DataSet has no tables, so Tables(0) throws and the empty
            ' Catch absorbs it. On later calls the old rows are cleared, so the refill does not
            ' add to them.
            Call ds_tbStok.Tables(0).Clear()
        Catch ex As Exception

        End Try

        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT DISTINCT  sAciklama, sKisaAdi, nStokTipi, " & _
                                          "sKavalaTipi, sBirimCinsi1, sBirimCinsi2, " & _
                                          "nIskontoYuzdesi, sKdvTipi, nTeminSuresi, lAsgariMiktar, " & _
                                          "lAzamiMiktar, sOzelNot, nFiyatlandirma, sModel, " & _
                                          "sKullaniciAdi, bEksiyeDusulebilirmi, sDefaultAsortiTipi, " & _
                                          "bEksideUyarsinmi, bOTVVar, sOTVTipi, nIskontoYuzdesiAV, " & _
                                          "bEk1, nEk2 " & _
                                          "FROM         tbStok " & _
                                          "WHERE sModel = @sModel")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        ' Filling into "Table1" reuses the cleared table on every call after the first, and it
        ' stays at Tables(0).
        Dim Sonuc As Integer = adapter.Fill(Me.ds_tbStok, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing
        adapter = Nothing

        ' With no matching row, the controls keep what they showed before. The text columns read
        ' here must not be NULL, because a DBNull value cannot convert to the String that Text
        ' expects. The numeric columns go through sorgu_sayi, which maps NULL to 0.
        If ds_tbStok.Tables(0).Rows.Count > 0 Then
            Dim myDataRow As DataRow
            myDataRow = ds_tbStok.Tables(0).Rows(0)
            txt_sKodu.Text = myDataRow.Item("sModel")
            txt_sAdi.Text = myDataRow.Item("sAciklama")
            txt_sKisaAdi.Text = myDataRow.Item("sKisaAdi")
            txt_sNot.Text = myDataRow.Item("sOzelNot")
            ' This works because Load bound the combos with a ValueMember. An item is selected
            ' only when the stored unit code is one of the sBirimCinsi values in the list.
            sec_sBirimCinsi.SelectedValue = myDataRow.Item("sBirimCinsi1")
            sec_sBirimCinsi2.SelectedValue = myDataRow.Item("sBirimCinsi2")
            sec_sAsortiTipi.EditValue = Trim(myDataRow.Item("sDefaultAsortiTipi"))
            sec_sKdvTipi.Text = Trim(myDataRow.Item("sKdvTipi"))
            bEksiyeDusulebilir.Checked = myDataRow.Item("bEksiyeDusulebilirmi")
            bEksiyeDusunceUyar.Checked = myDataRow.Item("bEksideUyarsinmi")
            txt_nAsgari.Value = sorgu_sayi(myDataRow.Item("lAsgariMiktar"))
            txt_nAzami.Value = sorgu_sayi(myDataRow.Item("lAzamiMiktar"))
            txt_nTeminSuresi.Value = sorgu_sayi(myDataRow.Item("nTeminSuresi"))
            txt_PerakendeIskonto.Value = sorgu_sayi(myDataRow.Item("nIskontoYuzdesiAV"))
            txt_ToptanIskonto.Value = sorgu_sayi(myDataRow.Item("nIskontoYuzdesi"))
            ' The number itself, not its text: Mono's ComboBox finds the item only by a value of the
            ' column's type, and a save with nothing selected would fail.
            sec_nFiyatlandirma.SelectedValue = myDataRow.Item("nFiyatlandirma")
            sec_nStokTipi.SelectedValue = myDataRow.Item("nStokTipi")

        End If
    End Sub
    ''' <summary>
    ''' Returns the default sonuc for an empty value and returns everything else as Decimal. DBNull
    ''' prints as an empty string, so a NULL column gives 0, while 12.5 stays 12.5. A value that is
    ''' not numeric text throws on the conversion to Decimal.
    ''' </summary>
    Private Function sorgu_sayi(ByVal deger As Object, Optional ByVal sonuc As Long = 0) As Decimal
        If deger.ToString = "" Then
            deger = sonuc
        End If
        Return deger
    End Function
    ''' <summary>
    ''' Totals the stock movement lines of all the model's items into one row of in, in-return, out,
    ''' out-return and remaining quantities, leaving out lines with sFisTipi 'T'. There is no GROUP
    ''' BY, so the query always returns exactly one row, and ISNULL turns an empty sum into 0.
    ''' </summary>
    Public Sub Dataload_tbStokBakiyesi(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        Try
            Call ds_tbStokBakiyesi.Tables(0).Clear()
        Catch ex As Exception

        End Try

        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        ' Each total multiplies the quantity by nGirisCikis minus a constant, so lines whose code
        ' equals that constant add nothing, and ABS is taken after summing. For nGiris, a code-1
        ' line of 10 and a code-2 line of 4 give 10 times -1 plus 4 times 0 = -10, shown as 10.
        ' nKalan has no ABS and can be negative. The INDEX hint names tbStokFisiDetayi_index8,
        ' which must exist or the statement fails.
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT CAST(ISNULL(ABS(SUM(tbStokFisiDetayi.lGirisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 2))), 0) AS MONEY) AS  nGiris, " & _
                                          "CAST(ISNULL(ABS(SUM(tbStokFisiDetayi.lGirisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 1))), 0) AS MONEY) AS nGirisIade, " & _
                                          "CAST(ISNULL(ABS(SUM(tbStokFisiDetayi.lCikisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 4))), 0) AS MONEY) AS nCikis, " & _
                                          "CAST(ISNULL(ABS(SUM(tbStokFisiDetayi.lCikisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 3))), 0) AS MONEY) AS nCikisIade, " & _
                                          "CAST(ISNULL((SUM(tbStokFisiDetayi.lGirisMiktar1 - tbStokFisiDetayi.lCikisMiktar1)), 0) AS MONEY) AS nKalan " & _
                                          "FROM tbStokFisiDetayi WITH (INDEX (tbStokFisiDetayi_index8)) INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID " & _
                                          "WHERE (tbStok.sModel = @sModel) AND tbStokFisiDetayi.sFisTipi <>'T'")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))

        command.Connection = connection
        connection.Open()
        Dim Sonuc As Integer = adapter.Fill(Me.ds_tbStokBakiyesi, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing

    End Sub

    ''' <summary>
    ''' Lists each item of the model with its colour, size, current quantity and colour name. Unlike
    ''' Dataload_tbStokBakiyesi, nMevcut sums entries minus exits over all of the item's movement
    ''' lines, with no sFisTipi filter. The colour-name subquery must find at most one tbRenk row
    ''' per colour or SQL Server raises an error; when there is no row it returns NULL.
    ''' </summary>
    Public Sub Dataload_tbStokAcilimi(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        Try
            Call ds_tbStokAcilim.Tables(0).Clear()
        Catch ex As Exception

        End Try

        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT nStokID, sModel, sKodu, sRenk, sBeden, " & _
                                          "(SELECT ISNULL(SUM(lGirisMiktar1 - lCikisMiktar1) , 0) AS nMevcut " & _
                                          "FROM tbStokFisiDetayi WHERE nStokID = tbStok.nStokID) AS nMevcut," & _
                                          "(SELECT     sRenkAdi FROM          tbRenk WHERE      sRenk = tbStok.sRenk) AS sRenkAdi " & _
                                          "FROM tbStok WHERE sModel = @sModel")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        Dim Sonuc As Integer = adapter.Fill(Me.ds_tbStokAcilim, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing
        adapter = Nothing
    End Sub


    ''' <summary>
    ''' Loads the model's long-note rows. kaydet_tumu uses whether this table has rows to decide
    ''' between updating and inserting the note, so the decision reflects the database only as of
    ''' the last load.
    ''' </summary>
    Public Sub Dataload_tbStokUzunNot(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        Try
            Call ds_tbStokUzunNot.Tables(0).Clear()
        Catch ex As Exception

        End Try

        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT     * FROM         tbStokUzunNot " & _
                                          "WHERE sModel = @sModel")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        Dim Sonuc As Integer = adapter.Fill(Me.ds_tbStokUzunNot, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing
        adapter = Nothing
    End Sub

    ''' <summary>
    ''' Lists the model's items with their barcode data. The INNER JOIN with tbRenk drops items
    ''' whose colour has no tbRenk row. The LEFT JOIN keeps items without a barcode, with NULL
    ''' barcode columns, and an item with several barcodes appears once per barcode. The item id is
    ''' repeated as StokID because tbStokBarkodu.nStokID is NULL for items without a barcode.
    ''' </summary>
    Public Sub Dataload_tbStokBarkodu(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        Try
            Call ds_tbStokBarkodu.Tables(0).Clear()
        Catch ex As Exception

        End Try

        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT tbStokBarkodu.*, tbStok.nStokID as StokID,tbStok.sKodu, tbStok.sAciklama, tbStok.sRenk, " & _
                                          "tbStok.sBeden, tbStok.sKavala, tbRenk.sRenkAdi " & _
                                          "FROM tbRenk INNER JOIN tbStok ON tbRenk.sRenk = tbStok.sRenk " & _
                                          "LEFT OUTER JOIN tbStokBarkodu ON tbStok.nStokID = tbStokBarkodu.nStokID " & _
                                          "WHERE tbStok.sModel = @sModel")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        Dim Sonuc As Integer = adapter.Fill(Me.ds_tbStokBarkodu, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing
        adapter = Nothing
    End Sub

    ''' <summary>
    ''' Builds one SELECT per class slot, 1 to 15, joined by UNION ALL. Each branch joins the
    ''' model's tbStokSinifi rows to tbSSinifN to get the slot's code and description, and TOP 1
    ''' keeps one item's value per slot. A slot whose stored code has no tbSSinifN row yields no
    ''' row, so the result holds between 0 and 15 rows. sSinifNo says which slot each row belongs
    ''' to.
    ''' </summary>
    Private Sub Dataload_tbStokSinifi(ByVal sModel As String)
        Dim sqlStr As String = ""
        sqlStr = sqlStr & " SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED "
        sqlStr = sqlStr & " SELECT TOP 1 1 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        ' The label comes from the matching sSinifTipiNN column of tbParamStok. That subquery
        ' expects one row: more than one raises an error, and none gives a NULL label.
        sqlStr = sqlStr & "(SELECT sSinifTipi01 FROM tbParamStok) AS sSinifTipi, tbSSinif1.sSinifKodu, tbSSinif1.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif1 ON tbStokSinifi.sSinifKodu1 = tbSSinif1.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 2 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi02 FROM tbParamStok) AS sSinifTipi, tbSSinif2.sSinifKodu, tbSSinif2.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif2 ON tbStokSinifi.sSinifKodu2 = tbSSinif2.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 3 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi03 FROM tbParamStok) AS sSinifTipi, tbSSinif3.sSinifKodu, tbSSinif3.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif3 ON tbStokSinifi.sSinifKodu3 = tbSSinif3.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 4 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi04 FROM tbParamStok) AS sSinifTipi, tbSSinif4.sSinifKodu, tbSSinif4.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif4 ON tbStokSinifi.sSinifKodu4 = tbSSinif4.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 5 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi05 FROM tbParamStok) AS sSinifTipi, tbSSinif5.sSinifKodu, tbSSinif5.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif5 ON tbStokSinifi.sSinifKodu5 = tbSSinif5.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 6 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi06 FROM tbParamStok) AS sSinifTipi, tbSSinif6.sSinifKodu, tbSSinif6.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif6 ON tbStokSinifi.sSinifKodu6 = tbSSinif6.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 7 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi07 FROM tbParamStok) AS sSinifTipi, tbSSinif7.sSinifKodu, tbSSinif7.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif7 ON tbStokSinifi.sSinifKodu7 = tbSSinif7.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 8 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi08 FROM tbParamStok) AS sSinifTipi, tbSSinif8.sSinifKodu, tbSSinif8.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif8 ON tbStokSinifi.sSinifKodu8 = tbSSinif8.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 9 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi09 FROM tbParamStok) AS sSinifTipi, tbSSinif9.sSinifKodu, tbSSinif9.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif9 ON tbStokSinifi.sSinifKodu9 = tbSSinif9.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 10 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi10 FROM tbParamStok) AS sSinifTipi, tbSSinif10.sSinifKodu, tbSSinif10.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif10 ON tbStokSinifi.sSinifKodu10 = tbSSinif10.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 11 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi11 FROM tbParamStok) AS sSinifTipi, tbSSinif11.sSinifKodu, tbSSinif11.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif11 ON tbStokSinifi.sSinifKodu11 = tbSSinif11.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 12 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi12 FROM tbParamStok) AS sSinifTipi, tbSSinif12.sSinifKodu, tbSSinif12.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif12 ON tbStokSinifi.sSinifKodu12 = tbSSinif12.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 13 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi13 FROM tbParamStok) AS sSinifTipi, tbSSinif13.sSinifKodu, tbSSinif13.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif13 ON tbStokSinifi.sSinifKodu13 = tbSSinif13.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 14 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi14 FROM tbParamStok) AS sSinifTipi, tbSSinif14.sSinifKodu, tbSSinif14.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif14 ON tbStokSinifi.sSinifKodu14 = tbSSinif14.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"
        sqlStr = sqlStr & " UNION ALL"
        sqlStr = sqlStr & " SELECT TOP 1 15 AS sSinifNo, tbStokSinifi.nStokID, tbStok.sModel, "
        sqlStr = sqlStr & "(SELECT sSinifTipi15 FROM tbParamStok) AS sSinifTipi, tbSSinif15.sSinifKodu, tbSSinif15.sAciklama "
        sqlStr = sqlStr & "FROM tbStokSinifi INNER JOIN tbSSinif15 ON tbStokSinifi.sSinifKodu15 = tbSSinif15.sSinifKodu INNER JOIN tbStok ON tbStokSinifi.nStokID = tbStok.nStokID "
        sqlStr = sqlStr & "WHERE (tbStok.sModel = @sModel)"

        ' All fifteen branches share the single @sModel parameter.
        ds_tbStokSinifi = sorgu_parametreli(sorgu_query("" & sqlStr & ""), sorgu_parametre("@sModel", sModel))

    End Sub
    ''' <summary>
    ''' Returns a new DataSet holding one tbStokAciklama row that belongs to any item of the model.
    ''' If no item has descriptions, the table is empty. The caller owns the returned DataSet.
    ''' </summary>
    Public Function Dataload_tbStokAciklamasi(ByVal sModel As String) As DataSet
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT     top 1 * FROM         tbStokAciklama " & _
                                          "WHERE     (nStokID IN (SELECT     nStokID FROM          tbStok " & _
                                          "WHERE      sModel = @sModel))")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        Dim DS As New DataSet
        Dim Sonuc As Integer = adapter.Fill(DS, "Table1")
        connection.Close()
        connection = Nothing
        command = Nothing
        adapter = Nothing
        Return DS
    End Function

    ''' <summary>
    ''' Returns monthly totals for the model, one row per year and month that has movement lines;
    ''' months without movements are left out. The session language set first decides the month
    ''' names that DATENAME returns. MONTH is in the GROUP BY so the rows can be ordered by month
    ''' number while the name is shown. The totals use the same arithmetic as
    ''' Dataload_tbStokBakiyesi, without the MONEY cast or the index hint.
    ''' </summary>
    Public Function Dataload_tbStokAyYekunleri(ByVal sModel As String) As DataSet
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command
        command.CommandText = sorgu_query("set language Türkçe set dateformat dmy set datefirst 1 " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT DATENAME([month], tbStokFisiDetayi.dteIslemTarihi) AS sAy, " & _
                                          "YEAR(tbStokFisiDetayi.dteIslemTarihi) AS sYil, " & _
                                          "ISNULL(ABS(SUM(tbStokFisiDetayi.lGirisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 2))), 0) AS nGiris, " & _
                                          "ISNULL(ABS(SUM(tbStokFisiDetayi.lGirisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 1))), 0) AS nGirisIade, " & _
                                          "ISNULL(ABS(SUM(tbStokFisiDetayi.lCikisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 4))), 0) AS nCikis, " & _
                                          "ISNULL(ABS(SUM(tbStokFisiDetayi.lCikisMiktar1 * (tbStokFisiDetayi.nGirisCikis - 3))), 0) AS nCikisIade, " & _
                                          "ISNULL(SUM(tbStokFisiDetayi.lGirisMiktar1 - tbStokFisiDetayi.lCikisMiktar1), 0) AS nKalan " & _
                                          "FROM tbStokFisiDetayi INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID " & _
                                          "WHERE (tbStok.sModel = @sModel) AND tbStokFisiDetayi.sFisTipi <>'T' " & _
                                          "GROUP BY DATENAME([month], tbStokFisiDetayi.dteIslemTarihi), MONTH(tbStokFisiDetayi.dteIslemTarihi), " & _
                                          "YEAR(tbStokFisiDetayi.dteIslemTarihi) ORDER BY YEAR(tbStokFisiDetayi.dteIslemTarihi), MONTH(tbStokFisiDetayi.dteIslemTarihi) ")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Connection = connection
        connection.Open()
        Dim DS As New DataSet
        Dim Sonuc As Integer = adapter.Fill(DS, "Table1")
        connection.Close()
        command = Nothing
        connection = Nothing
        Return DS
    End Function


    ''' <summary>
    ''' Counts the rows of the table named by Tablo that belong to nStokID. The table name is
    ''' written into the SQL text because identifiers cannot be passed as parameters, so Tablo must
    ''' name an existing table with an nStokID column. nStokID itself is sent as VarChar text.
    ''' </summary>
    Public Function sorgu_tbStokTablo_kontrol(ByVal nStokID As String, ByVal Tablo As String) As Long
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        Dim sWhere As Object = "WHERE (nStokID = @nStokID) "
        command.Parameters.Add(sorgu_parametre("@nStokID", nStokID))
        Dim Sonuc As Long = 0
        Dim SonucKontrol As Object
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "SELECT     ISNULL(COUNT(*), 0) AS KAYIT  " & _
                                          "FROM         " & Tablo & "  " & _
                                          "" & sWhere & "")
        SonucKontrol = command.ExecuteScalar
        connection.Close()


        command = Nothing
        connection = Nothing

        Return SonucKontrol
    End Function

    Private Sub tbStok_kaydet_yeni(ByVal sKodu As String, _
                                    ByVal sAciklama As String, _
                                    ByVal sKisaAdi As String, _
                                    ByVal nStokTipi As Long, _
                                    ByVal sBedenTipi As String, _
                                    ByVal sKavalaTipi As String, _
                                    ByVal sRenk As String, _
                                    ByVal sBeden As String, _
                                    ByVal sKavala As String, _
                                    ByVal sBirimCinsi1 As String, _
                                    ByVal sBirimCinsi2 As String, _
                                    ByVal nIskontoYuzdesi As Decimal, _
                                    ByVal sKdvTipi As String, _
                                    ByVal nTeminSuresi As Decimal, _
                                    ByVal lAsgariMiktar As Decimal, _
                                    ByVal lAzamiMiktar As Decimal, _
                                    ByVal sOzelNot As String, _
                                    ByVal nFiyatlandirma As Long, _
                                    ByVal sModel As String, _
                                    ByVal sKullaniciAdi As String, _
                                    ByVal dteKayitTarihi As Date, _
                                    ByVal bEksiyeDusulebilirmi As Byte, _
                                    ByVal sDefaultAsortiTipi As String, _
                                    ByVal bEksideUyarsinmi As Byte, _
                                    ByVal bOTVVar As Byte, _
                                    ByVal sOTVTipi As String, _
                                    ByVal nIskontoYuzdesiAV As Decimal, _
                                    ByVal bEk1 As Byte, _
                                    ByVal nEk2 As String)

        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "INSERT INTO tbStok " & _
                                          "(sKodu, sAciklama, sKisaAdi, nStokTipi, sBedenTipi, " & _
                                          "sKavalaTipi, sRenk, sBeden, sKavala, sBirimCinsi1, " & _
                                          "sBirimCinsi2, nIskontoYuzdesi, sKdvTipi, nTeminSuresi, " & _
                                          "lAsgariMiktar, lAzamiMiktar, sOzelNot, nFiyatlandirma, " & _
                                          "sModel, sKullaniciAdi, dteKayitTarihi, " & _
                                          "bEksiyeDusulebilirmi, sDefaultAsortiTipi, " & _
                                          "bEksideUyarsinmi, bOTVVar, sOTVTipi, nIskontoYuzdesiAV, " & _
                                          "bEk1, nEk2) " & _
                                          "VALUES     (sKodu, sAciklama, sKisaAdi, nStokTipi, sBedenTipi, sKavalaTipi, sRenk, sBeden, sKavala, sBirimCinsi1, sBirimCinsi2, nIskontoYuzdesi, sKdvTipi, nTeminSuresi, lAsgariMiktar, lAzamiMiktar, sOzelNot, nFiyatlandirma, sModel, sKullaniciAdi, dteKayitTarihi, bEksiyeDusulebilirmi, sDefaultAsortiTipi, bEksideUyarsinmi, bOTVVar, sOTVTipi, nIskontoYuzdesiAV, bEk1, nEk2)")
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing

    End Sub

    ''' <summary>
    ''' Writes the given values to every tbStok row with this model, so all colours and sizes of the
    ''' model share them. Text values go as parameters, while numbers and flags are written directly
    ''' into the SQL text.
    ''' </summary>
    Private Sub tbStok_kaydet_duzelt(ByVal sKodu As String, _
                                    ByVal sAciklama As String, _
                                    ByVal sKisaAdi As String, _
                                    ByVal nStokTipi As Long, _
                                    ByVal sBedenTipi As String, _
                                    ByVal sKavalaTipi As String, _
                                    ByVal sRenk As String, _
                                    ByVal sBeden As String, _
                                    ByVal sKavala As String, _
                                    ByVal sBirimCinsi1 As String, _
                                    ByVal sBirimCinsi2 As String, _
                                    ByVal nIskontoYuzdesi As Decimal, _
                                    ByVal sKdvTipi As String, _
                                    ByVal nTeminSuresi As Decimal, _
                                    ByVal lAsgariMiktar As Decimal, _
                                    ByVal lAzamiMiktar As Decimal, _
                                    ByVal sOzelNot As String, _
                                    ByVal nFiyatlandirma As Long, _
                                    ByVal sModel As String, _
                                    ByVal sKullaniciAdi As String, _
                                    ByVal dteKayitTarihi As Date, _
                                    ByVal bEksiyeDusulebilirmi As Byte, _
                                    ByVal sDefaultAsortiTipi As String, _
                                    ByVal bEksideUyarsinmi As Byte, _
                                    ByVal bOTVVar As Byte, _
                                    ByVal sOTVTipi As String, _
                                    ByVal nIskontoYuzdesiAV As Decimal, _
                                    ByVal bEk1 As Byte, _
                                    ByVal nEk2 As String)


        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        ' The Boolean check-box values arrive here as Byte. VB converts True to 255 and False to
        ' 0, so the statement contains 255 or 0 for those flag columns.
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " &
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " &
                                          "UPDATE    tbStok " &
                                          "SET              sAciklama = @sAciklama, sKisaAdi = @sKisaAdi, nStokTipi = " & nStokTipi & ", " &
                                          "sBedenTipi = @sBedenTipi, sKavalaTipi = @sKavalaTipi, " &
                                          "sBirimCinsi1 = @sBirimCinsi1, sBirimCinsi2 = @sBirimCinsi2, " &
                                          "nIskontoYuzdesi = " & nIskontoYuzdesi & "," &
                                          "sKdvTipi = @sKdvTipi, nTeminSuresi = '" & nTeminSuresi & "', lAsgariMiktar = " & lAsgariMiktar & ", " &
                                          "lAzamiMiktar = " & lAzamiMiktar & ", sOzelNot = @sOzelNot, " &
                                          "nFiyatlandirma = " & nFiyatlandirma & "," &
                                          "bEksiyeDusulebilirmi = " & bEksiyeDusulebilirmi & ", " &
                                          "sDefaultAsortiTipi = @sDefaultAsortiTipi, bEksideUyarsinmi = " & bEksideUyarsinmi & ", " &
                                          "bOTVVar = " & bOTVVar & ", sOTVTipi = @sOTVTipi, nIskontoYuzdesiAV =" & nIskontoYuzdesiAV & ", " & _
                                          "bEk1 = " & bEk1 & ", nEk2 = @nEk2 " & _
                                          " Where sModel= @sModel ")
        ' AddWithValue infers NVarChar from a String, so the name, short name and note go as
        ' Unicode text, while the sorgu_parametre values below go as VarChar. If(x, "") sends an
        ' empty string instead of NULL when the value is Nothing.
        command.Parameters.AddWithValue("@sAciklama", If(sAciklama, ""))
        command.Parameters.AddWithValue("@sKisaAdi", If(sKisaAdi, ""))
        command.Parameters.AddWithValue("@sOzelNot", If(sOzelNot, ""))
        command.Parameters.Add(sorgu_parametre("@sBedenTipi", sBedenTipi))
        command.Parameters.Add(sorgu_parametre("@sKavalaTipi", sKavalaTipi))
        command.Parameters.Add(sorgu_parametre("@sBirimCinsi1", sBirimCinsi1))
        command.Parameters.Add(sorgu_parametre("@sBirimCinsi2", sBirimCinsi2))
        command.Parameters.Add(sorgu_parametre("@sKdvTipi", sKdvTipi))
        command.Parameters.Add(sorgu_parametre("@sDefaultAsortiTipi", sDefaultAsortiTipi))
        command.Parameters.Add(sorgu_parametre("@sOTVTipi", sOTVTipi))
        command.Parameters.Add(sorgu_parametre("@nEk2", nEk2))
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))

        command.ExecuteNonQuery()
        connection.Close()
        connection = Nothing
        command = Nothing
    End Sub

    ''' <summary>
    ''' Inserts one tbStokSinifi row for nStokID carrying the fifteen given class codes, each sent
    ''' as a VarChar parameter.
    ''' </summary>
    Private Sub tbStokSinifi_kaydet_yeni(ByVal nStokID As String, _
                                        ByVal sSinifKodu1 As String, ByVal sSinifKodu2 As String, _
                                        ByVal sSinifKodu3 As String, ByVal sSinifKodu4 As String, _
                                        ByVal sSinifKodu5 As String, ByVal sSinifKodu6 As String, _
                                        ByVal sSinifKodu7 As String, ByVal sSinifKodu8 As String, _
                                        ByVal sSinifKodu9 As String, ByVal sSinifKodu10 As String, _
                                        ByVal sSinifKodu11 As String, ByVal sSinifKodu12 As String, _
                                        ByVal sSinifKodu13 As String, ByVal sSinifKodu14 As String, _
                                        ByVal sSinifKodu15 As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                        "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "INSERT INTO tbStokSinifi " & _
                                        "(nStokID, sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, " & _
                                        "sSinifKodu5, sSinifKodu6, sSinifKodu7, sSinifKodu8, sSinifKodu9, " & _
                                        "sSinifKodu10, sSinifKodu11, sSinifKodu12, sSinifKodu13, " & _
                                        "sSinifKodu14, sSinifKodu15) " & _
                                        "VALUES     (@nStokID, @sSinifKodu1, @sSinifKodu2, @sSinifKodu3, @sSinifKodu4, @sSinifKodu5, @sSinifKodu6, @sSinifKodu7, @sSinifKodu8, @sSinifKodu9, @sSinifKodu10,  @sSinifKodu11, @sSinifKodu12, @sSinifKodu13, @sSinifKodu14, @sSinifKodu15)")
        command.Parameters.Add(sorgu_parametre("@nStokID", nStokID))
        Dim siniflar() As String = {sSinifKodu1, sSinifKodu2, sSinifKodu3, sSinifKodu4, sSinifKodu5, _
                                    sSinifKodu6, sSinifKodu7, sSinifKodu8, sSinifKodu9, sSinifKodu10, _
                                    sSinifKodu11, sSinifKodu12, sSinifKodu13, sSinifKodu14, sSinifKodu15}
        ' The loop names the parameters without zero padding, matching this statement: i = 0 gives
        ' @sSinifKodu1 and i = 14 gives @sSinifKodu15.
        For i As Integer = 0 To siniflar.Length - 1
            command.Parameters.Add(sorgu_parametre("@sSinifKodu" & (i + 1).ToString(), siniflar(i)))
        Next
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    ''' <summary>
    ''' Sets one class slot on every item of the model. The column is chosen by appending sSinifNo
    ''' to the name, so 3 updates sSinifKodu3. Because sSinifNo is an Integer, only digits can enter
    ''' the text, and values outside 1 to 15 name a column that does not exist, so the update fails.
    ''' </summary>
    Private Sub tbStokSinifi_kaydet_duzelt(ByVal sModel As String, ByVal sSinifKodu As String, ByVal sSinifNo As Integer)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                        "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "UPDATE    tbStokSinifi " & _
                                        "SET              sSinifKodu" & sSinifNo & " = @sSinifKodu " & _
                                        "where nStokID IN (Select nStokID from tbStok where sModel = @sModel )")
        command.Parameters.Add(sorgu_parametre("@sSinifKodu", sSinifKodu))
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    ''' <summary>
    ''' Inserts the model's long note. The note text goes through AddWithValue as NVarChar, the
    ''' model and user go as VarChar parameters, and the date is written into the text as a quoted
    ''' string.
    ''' </summary>
    Private Sub tbStokUzunNot_kaydet_yeni(ByVal sModel As String, ByVal sUzunNot As String, _
                                          ByVal sSonKullaniciAdi As String, ByVal dteSonUpdateTarihi As DateTime)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        ' A Date joined to a string is formatted with the current culture's date and time pattern.
        ' SET DATEFORMAT DMY makes SQL Server read that text as day, month, year.
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "INSERT INTO tbStokUzunNot " & _
                                          "(sModel, sUzunNot, sSonKullaniciAdi, dteSonUpdateTarihi) " & _
                                          "VALUES     (@sModel, " & _
                                          "@sUzunNot, " & _
                                          "@sSonKullaniciAdi, " & _
                                          "'" & dteSonUpdateTarihi & "')")
        command.Parameters.AddWithValue("@sUzunNot", If(sUzunNot, ""))
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.Parameters.Add(sorgu_parametre("@sSonKullaniciAdi", sSonKullaniciAdi))
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    ''' <summary>
    ''' Replaces the note text and date on every tbStokUzunNot row of the model. The date is written
    ''' as quoted text, the same way as in tbStokUzunNot_kaydet_yeni.
    ''' </summary>
    Private Sub tbStokUzunNot_kaydet_duzelt(ByVal sModel As String, ByVal sUzunNot As String, _
                                            ByVal sSonKullaniciAdi As String, ByVal dteSonUpdateTarihi As DateTime)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "UPDATE    tbStokUzunNot " & _
                                          "SET              sUzunNot = @sUzunNot, dteSonUpdateTarihi = '" & dteSonUpdateTarihi & "' " & _
                                          "Where sModel = @sModel")
        command.Parameters.AddWithValue("@sUzunNot", If(sUzunNot, ""))
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    ''' <summary>
    ''' Removes all long-note rows of the model. kaydet_tumu calls it when the note box is empty.
    ''' </summary>
    Private Sub tbStokUzunNot_kaydet_sil(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                          "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                          "DELETE FROM tbStokUzunNot " & _
                                          "Where sModel = @sModel")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.ExecuteNonQuery()
        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    Private Sub tbStokBarkodu_kaydet_yeni(ByVal sModel As String, ByVal islem As Integer)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        command.CommandText = sorgu_query("EXEC sp_NebEanOlustur @sModel , @sModel , 0 , 0 , '' , '' , " & islem & "")
        command.Parameters.Add(sorgu_parametre("@sModel", sModel))
        command.ExecuteNonQuery()
        connection.Close()

        connection = Nothing
        command = Nothing
    End Sub

    ''' <summary>
    ''' Saves the card and needs ds_tbStok to be loaded. Rows(0) supplies the fields this form does
    ''' not edit: sKavalaTipi, sDefaultAsortiTipi, bOTVVar, sOTVTipi, bEk1 and nEk2, which are
    ''' written back unchanged. Without a loaded model, Tables(0) or Rows(0) throws. The note box is
    ''' stored both in tbStok.sOzelNot and in tbStokUzunNot.
    ''' </summary>
    Private Sub kaydet_tumu(Optional ByVal status As Boolean = False)
        Dim myDataRow As DataRow
        myDataRow = ds_tbStok.Tables(0).Rows(0)
        Call tbStok_kaydet_duzelt(sModel.ToString, txt_sAdi.Text, txt_sKisaAdi.Text, sec_nStokTipi.SelectedValue.ToString(), _
                                  "", myDataRow.Item("sKavalaTipi").ToString, "", "", "", _
                                  sec_sBirimCinsi.SelectedValue.ToString(), sec_sBirimCinsi2.SelectedValue.ToString(), _
                                  txt_ToptanIskonto.Value, sec_sKdvTipi.SelectedValue.ToString(), txt_nTeminSuresi.Value, _
                                  txt_nAsgari.Value, txt_nAzami.Value, txt_sNot.Text, sec_nFiyatlandirma.SelectedValue, sModel, sKullanici, _
                                  Now(), bEksiyeDusulebilir.Checked, myDataRow.Item("sDefaultAsortiTipi").ToString, _
                                  bEksiyeDusunceUyar.Checked, myDataRow.Item("bOTVVar"), myDataRow.Item("sOTVTipi").ToString, _
                                  txt_PerakendeIskonto.Value, myDataRow.Item("bEk1"), myDataRow.Item("nEk2"))
        ' A non-empty note updates the existing rows if the last load found any, and inserts a row
        ' if not. An empty note deletes the model's note rows.
        If txt_sNot.Text <> "" Then
            If ds_tbStokUzunNot.Tables(0).Rows.Count > 0 Then
                Call tbStokUzunNot_kaydet_duzelt(sModel, txt_sNot.Text, "MUHASEBE", Now())
            Else
                Call tbStokUzunNot_kaydet_yeni(sModel, txt_sNot.Text, "MUHASEBE", Now())
            End If
        Else
            Call tbStokUzunNot_kaydet_sil(sModel)
        End If
        ' With the default status False the form closes after saving; passing True keeps it open.
        If status = False Then Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the whole model and its dependent rows in one transaction. With
    ''' implicit_transactions on, the first statement opens a transaction that stays open until the
    ''' COMMIT or ROLLBACK below, so either every delete takes effect or none does.
    ''' </summary>
    Private Sub tbStok_sil(ByVal sModel As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        command.CommandText = sorgu_query("set implicit_transactions on")
        command.ExecuteNonQuery()


        Try
            command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                            "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED ")
            command.ExecuteNonQuery()

            ' One @sModel parameter serves every delete until it is cleared before the commit.
            command.Parameters.Add(sorgu_parametre("@sModel", sModel))
            ' The child tables are emptied first because each delete finds its rows by joining
            ' through tbStok on nStokID; once the tbStok rows are gone, these joins would match
            ' nothing. tbStokUzunNot and tbStokResim hold sModel themselves, so they can be
            ' deleted after tbStok.
            command.CommandText = sorgu_query("delete tbStokSinifi from tbStok where tbStok.nStokID = tbStokSinifi.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokBarkodu from tbStok where tbStok.nStokID = tbStokBarkodu.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokFiyati from tbStok  where tbStok.nStokID = tbStokFiyati.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokBirimCevrimi from tbStok where tbStok.nStokID = tbStokBirimCevrimi.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokMuhasebeEntegrasyon from tbStok where tbStok.nStokID = tbStokMuhasebeEntegrasyon.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokOdemePlani from tbStok  where tbStok.nStokID = tbStokOdemePlani.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokSayim from tbStok where tbStok.nStokID = tbStokSayim.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokDil from tbStok where tbStok.nStokID = tbStokDil.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()


            command.CommandText = sorgu_query("delete tbStokAciklama from tbStok where tbStok.nStokID = tbStokAciklama.nStokID and sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStok where sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokUzunNot where sModel = @sModel")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete from tbStokResim where sModel = @sModel")
            command.ExecuteNonQuery()

            command.Parameters.Clear()
            ' The commit comes before the lookup of the next model to show, so the deletion is
            ' already stored when that lookup runs.
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 COMMIT TRAN")
            command.ExecuteNonQuery()

            ' @sModel is added again because the Clear above removed it. The lookup uses the
            ' deleted model's code as its upper bound.
            command.Parameters.Add(sorgu_parametre("@sModel", sModel))
            command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                              "SELECT     TOP 1 ISNULL(sModel,'') as sModel FROM         tbStok " & _
                                              "WHERE     (sModel < @sModel ) ORDER BY sModel DESC ")
            ' TOP 1 with sModel < @sModel in descending order picks the model just before the
            ' deleted one; deleting A200 with A100 and A300 present moves to A100. This assigns
            ' the ByVal parameter, not the form field, and stok_kontrol sets the field again when
            ' it finds the row. With no earlier model, ExecuteScalar gives Nothing, the text box
            ' becomes empty and stok_kontrol does nothing.
            sModel = command.ExecuteScalar
            command.Parameters.Clear()
            txt_sKodu.Text = sModel
            MsgBox("Kayıt Başarıyla Silindi...", MsgBoxStyle.Information)
            stok_kontrol()
        Catch ex As Exception
            MsgBox("Üzgünüm,Hareket Görmüş Kaydı Silemezsiniz...!", MsgBoxStyle.Exclamation)
            command.Parameters.Clear()
            ' Any failing statement in the Try lands here. After the message, the open transaction
            ' is rolled back, so no part of the delete remains.
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 ROLLBACK TRAN")
            command.ExecuteNonQuery()
        End Try

        connection.Close()
    End Sub

    ''' <summary>
    ''' Adds one item to the model inside one implicit transaction. It then copies the model's
    ''' shared data to every item of the model that lacks it: prices according to nFiyatlandirma,
    ''' descriptions, class codes and accounting-integration rows. The new item's identity is stored
    ''' in the nStokID field. Any failure shows a message and rolls the whole sequence back, and
    ''' implicit transactions are switched off again on both paths.
    ''' </summary>
    Private Sub tbStok_Renk_ekle(ByVal sKodu As String, _
                                   ByVal sAciklama As String, _
                                   ByVal sKisaAdi As String, _
                                   ByVal nStokTipi As Long, _
                                   ByVal sBedenTipi As String, _
                                   ByVal sKavalaTipi As String, _
                                   ByVal sRenk As String, _
                                   ByVal sBeden As String, _
                                   ByVal sKavala As String, _
                                   ByVal sBirimCinsi1 As String, _
                                   ByVal sBirimCinsi2 As String, _
                                   ByVal nIskontoYuzdesi As Decimal, _
                                   ByVal sKdvTipi As String, _
                                   ByVal nTeminSuresi As Decimal, _
                                   ByVal lAsgariMiktar As Decimal, _
                                   ByVal lAzamiMiktar As Decimal, _
                                   ByVal sOzelNot As String, _
                                   ByVal nFiyatlandirma As Long, _
                                   ByVal sModel As String, _
                                   ByVal sKullaniciAdi As String, _
                                   ByVal dteKayitTarihi As Date, _
                                   ByVal bEksiyeDusulebilirmi As Byte, _
                                   ByVal sDefaultAsortiTipi As String, _
                                   ByVal bEksideUyarsinmi As Byte, _
                                   ByVal bOTVVar As Byte, _
                                   ByVal sOTVTipi As String, _
                                   ByVal nIskontoYuzdesiAV As Decimal, _
                                   ByVal bEk1 As Byte, _
                                   ByVal nEk2 As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim myDataRow As DataRow

        Dim sSinifKodu01 As String = ""
        Dim sSinifKodu02 As String = ""

        Dim sSinifKodu03 As String = ""
        Dim sSinifKodu04 As String = ""

        Dim sSinifKodu05 As String = ""
        Dim sSinifKodu06 As String = ""

        Dim sSinifKodu07 As String = ""
        Dim sSinifKodu08 As String = ""

        Dim sSinifKodu09 As String = ""
        Dim sSinifKodu10 As String = ""

        Dim sSinifKodu11 As String = ""
        Dim sSinifKodu12 As String = ""

        Dim sSinifKodu13 As String = ""
        Dim sSinifKodu14 As String = ""
        Dim sSinifKodu15 As String = ""

        connection = New SqlConnection
        command = New SqlCommand
        adapter = New SqlDataAdapter
        connection = New SqlConnection(sConnection)
        command.Connection = connection

        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        command.CommandText = sorgu_query("set implicit_transactions on")
        command.ExecuteNonQuery()

        Try
            command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                              "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                              "INSERT INTO tbStok " & _
                                              "(sKodu, sAciklama, sKisaAdi, nStokTipi, sBedenTipi, " & _
                                              "sKavalaTipi, sRenk, sBeden, sKavala, sBirimCinsi1, " & _
                                              "sBirimCinsi2, nIskontoYuzdesi, sKdvTipi, nTeminSuresi, " & _
                                              "lAsgariMiktar, lAzamiMiktar, sOzelNot, nFiyatlandirma, " & _
                                              "sModel, sKullaniciAdi, dteKayitTarihi, " & _
                                              "bEksiyeDusulebilirmi, sDefaultAsortiTipi, " & _
                                              "bEksideUyarsinmi, bOTVVar, sOTVTipi, nIskontoYuzdesiAV, " & _
                                              "bEk1, nEk2) " & _
                                              "VALUES     (@sKodu, " & _
                                              "@sAciklama, @sKisaAdi, " & _
                                              nStokTipi & ", @sBedenTipi, " & _
                                              "@sKavalaTipi, @sRenk, @sBeden, @sKavala, " & _
                                              "@sBirimCinsi1, @sBirimCinsi1, " & _
                                              nIskontoYuzdesi & ", @sKdvTipi, " & _
                                              nTeminSuresi & ", " & _
                                              lAsgariMiktar & ", " & _
                                              lAzamiMiktar & ", " & _
                                              "@sOzelNot, " & _
                                              nFiyatlandirma & ", " & _
                                              "@sModel, " & _
                                              "@sKullaniciAdi, '" & _
                                              dteKayitTarihi & "', " & _
                                              bEksiyeDusulebilirmi & ", " & _
                                              "@sDefaultAsortiTipi, " & _
                                              bEksideUyarsinmi & ", " & _
                                              bOTVVar & ", " & _
                                              "@sOTVTipi, " & _
                                              nIskontoYuzdesiAV & ", " & _
                                              bEk1 & ", " & _
                                              "@nEk2)")
            command.Parameters.Add(sorgu_parametre("@sKodu", sKodu))
            command.Parameters.Add(sorgu_parametre("@sAciklama", sAciklama))
            command.Parameters.Add(sorgu_parametre("@sKisaAdi", sKisaAdi))
            command.Parameters.Add(sorgu_parametre("@sBedenTipi", sBedenTipi))
            command.Parameters.Add(sorgu_parametre("@sKavalaTipi", sKavalaTipi))
            command.Parameters.Add(sorgu_parametre("@sRenk", sRenk))
            command.Parameters.Add(sorgu_parametre("@sBeden", sBeden))
            command.Parameters.Add(sorgu_parametre("@sKavala", sKavala))
            command.Parameters.Add(sorgu_parametre("@sBirimCinsi1", sBirimCinsi1))
            command.Parameters.Add(sorgu_parametre("@sKdvTipi", sKdvTipi))
            command.Parameters.Add(sorgu_parametre("@sOzelNot", sOzelNot))
            command.Parameters.Add(sorgu_parametre("@sModel", sModel))
            command.Parameters.Add(sorgu_parametre("@sKullaniciAdi", sKullaniciAdi))
            command.Parameters.Add(sorgu_parametre("@sDefaultAsortiTipi", sDefaultAsortiTipi))
            command.Parameters.Add(sorgu_parametre("@sOTVTipi", sOTVTipi))
            command.Parameters.Add(sorgu_parametre("@nEk2", nEk2))
            command.ExecuteNonQuery()
            command.Parameters.Clear()

            ' @@identity is read on the same connection and inside the same transaction, straight
            ' after the insert.
            command.CommandText = "select @@identity"
            nStokID = command.ExecuteScalar()

            command.CommandText = sorgu_query("set transaction isolation level read uncommitted")
            command.ExecuteNonQuery()

            ' These parameters stay on the command until the Clear before the commit. Every copy
            ' statement below can therefore use them, alongside the class-code parameters added
            ' later.
            command.Parameters.Add(sorgu_parametre("@sModel", sModel))
            command.Parameters.Add(sorgu_parametre("@sRenk", sRenk))
            command.Parameters.Add(sorgu_parametre("@kullanici", kullanici))

            ' nFiyatlandirma 2, and any value other than 0 or 1, leaves prices uncopied.
            If nFiyatlandirma = 0 Then
                ' A price row is inserted for each item of the model and each distinct price row
                ' of the model (type, price, fixing date), unless that item already has that price
                ' type. The user and the current time fill the last two columns. For example, if
                ' item X has type 1 at 100 and the new item Y has no prices, Y gets type 1 at 100.
                ' The following update stamps dteKayitTarihi on all of the model's price rows.
                command.CommandText = sorgu_query("INSERT INTO tbStokFiyati " & _
                    "SELECT tbStok.nStokID, Fiyatlar.sFiyatTipi, Fiyatlar.lFiyat, " & _
                    "Fiyatlar.dteFiyatTespitTarihi, @kullanici AS Expr1, " & _
                    "GETDATE() AS Expr2 FROM (SELECT DISTINCT sModel , (sFiyatTipi) AS sFiyatTipi , " & _
                    "lFiyat , dteFiyatTespitTarihi FROM tbStokFiyati , tbStok " & _
                    "WHERE tbStokFiyati.nStokID = tbStok.nStokID AND tbStok.sModel = @sModel) Fiyatlar " & _
                    "INNER JOIN tbStok ON Fiyatlar.sModel = tbStok.sModel " & _
                    "WHERE (NOT EXISTS (SELECT * FROM tbstokfiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = Fiyatlar.sFiyatTipi))")
                command.ExecuteNonQuery()
                command.CommandText = sorgu_query("update tbStokFiyati set dteKayitTarihi = getdate() where nStokID in ( select nStokID from tbStok where sModel = @sModel )")
                command.ExecuteNonQuery()
               
            ElseIf nFiyatlandirma = 1 Then
                ' Same copy, but the source prices come only from items with the new item's
                ' colour, while the targets are still all items of the model. The date stamp is
                ' limited to that colour.
                command.CommandText = sorgu_query("INSERT INTO tbStokFiyati " & _
                   "SELECT tbStok.nStokID, Fiyatlar.sFiyatTipi, Fiyatlar.lFiyat, " & _
                   "Fiyatlar.dteFiyatTespitTarihi, @kullanici AS Expr1, " & _
                   "GETDATE() AS Expr2 FROM (SELECT DISTINCT sModel , (sFiyatTipi) AS sFiyatTipi , " & _
                   "lFiyat , dteFiyatTespitTarihi FROM tbStokFiyati , tbStok " & _
                   "WHERE tbStokFiyati.nStokID = tbStok.nStokID AND tbStok.sModel = @sModel and tbStok.sRenk = @sRenk ) Fiyatlar " & _
                   "INNER JOIN tbStok ON Fiyatlar.sModel = tbStok.sModel " & _
                   "WHERE (NOT EXISTS (SELECT * FROM tbstokfiyati WHERE nStokID = tbStok.nStokID AND sFiyatTipi = Fiyatlar.sFiyatTipi))")
                command.ExecuteNonQuery()
                command.CommandText = sorgu_query("update tbStokFiyati set dteKayitTarihi = getdate() where nStokID in ( select nStokID from tbStok where sModel = @sModel and sRenk = @sRenk )")
                command.ExecuteNonQuery()
            ElseIf nFiyatlandirma = 2 Then

            End If

            ' Copies one item's ten description fields to each item of the model that has no
            ' tbStokAciklama row. If no item of the model has descriptions, the derived table is
            ' empty and the CROSS JOIN inserts nothing.
            command.CommandText = sorgu_query("INSERT INTO tbStokAciklama " & _
                                                "SELECT tbStok.nStokID AS Expr1, b.* FROM tbStok CROSS JOIN " & _
                                                "(SELECT TOP 1 sAciklama1 , sAciklama2 , sAciklama3 , sAciklama4 , sAciklama5 , sAciklama6 , sAciklama7 , sAciklama8 , sAciklama9 , sAciklama10 " & _
                                                "FROM tbStokAciklama , tbStok WHERE tbStokAciklama.nStokID = tbStok.nStokID AND sModel = @sModel) b " & _
                                                "WHERE (tbStok.sModel = @sModel) AND (NOT EXISTS (SELECT * FROM tbStokAciklama WHERE nStokID = tbStok.nStokID))")
            command.ExecuteNonQuery()

            Dim VeriSayisi As Integer = 0
            ' The class codes are taken from ds_tbStokSinifi by row position: the first row goes
            ' into sSinifKodu01, the second into sSinifKodu02, and so on. dataload must therefore
            ' have filled it for the current model. Positions beyond the row count stay empty
            ' strings.
            For Each myDataRow In ds_tbStokSinifi.Tables(0).Rows
                VeriSayisi = VeriSayisi + 1
                If VeriSayisi = 1 Then
                    sSinifKodu01 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 2 Then
                    sSinifKodu02 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 3 Then
                    sSinifKodu03 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 4 Then
                    sSinifKodu04 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 5 Then
                    sSinifKodu05 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 6 Then
                    sSinifKodu06 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 7 Then
                    sSinifKodu07 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 8 Then
                    sSinifKodu08 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 9 Then
                    sSinifKodu09 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 10 Then
                    sSinifKodu10 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 11 Then
                    sSinifKodu11 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 12 Then
                    sSinifKodu12 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 13 Then
                    sSinifKodu13 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 14 Then
                    sSinifKodu14 = myDataRow.Item("sSinifKodu").ToString
                ElseIf VeriSayisi = 15 Then
                    sSinifKodu15 = myDataRow.Item("sSinifKodu").ToString
                End If
            Next

            VeriSayisi = 0

            Dim siniflar() As String = {sSinifKodu01, sSinifKodu02, sSinifKodu03, sSinifKodu04, sSinifKodu05, _
                                        sSinifKodu06, sSinifKodu07, sSinifKodu08, sSinifKodu09, sSinifKodu10, _
                                        sSinifKodu11, sSinifKodu12, sSinifKodu13, sSinifKodu14, sSinifKodu15}
            ' These names are zero-padded, so 1 becomes @sSinifKodu01, to match the statements
            ' below. This differs from the unpadded names in tbStokSinifi_kaydet_yeni.
            For i As Integer = 0 To siniflar.Length - 1
                command.Parameters.Add(sorgu_parametre("@sSinifKodu" & (i + 1).ToString("00"), siniflar(i)))
            Next

            ' The insert gives a class row to items that have none, such as the new item. The
            ' update after it sets the same fifteen codes on every item of the model, so all items
            ' end up alike.
            command.CommandText = sorgu_query("insert into tbStokSinifi select nStokID , " & _
                                        "@sSinifKodu01 , @sSinifKodu02 , @sSinifKodu03 , " & _
                                        "@sSinifKodu04 , @sSinifKodu05 , @sSinifKodu06 , " & _
                                        "@sSinifKodu07 , @sSinifKodu08 , @sSinifKodu09 , " & _
                                        "@sSinifKodu10 , @sSinifKodu11 , @sSinifKodu12 , " & _
                                        "@sSinifKodu13 , @sSinifKodu14 , @sSinifKodu15 " & _
                                        "from tbStok where sModel = @sModel and not exists ( select nStokID from tbStokSinifi where tbStokSinifi.nStokID = tbStok.nStokID )")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("Update tbStokSinifi set sSinifKodu1 = @sSinifKodu01 , " & _
                                    "sSinifKodu2 = @sSinifKodu02 , " & _
                                    "sSinifKodu3 = @sSinifKodu03 , " & _
                                    "sSinifKodu4 = @sSinifKodu04 , " & _
                                    "sSinifKodu5 = @sSinifKodu05 , " & _
                                    "sSinifKodu6 = @sSinifKodu06 , " & _
                                    "sSinifKodu7 = @sSinifKodu07 , " & _
                                    "sSinifKodu8 = @sSinifKodu08 , " & _
                                    "sSinifKodu9 = @sSinifKodu09 , " & _
                                    "sSinifKodu10 = @sSinifKodu10 , " & _
                                    "sSinifKodu11 = @sSinifKodu11 , " & _
                                    "sSinifKodu12 = @sSinifKodu12 , " & _
                                    "sSinifKodu13 = @sSinifKodu13 , " & _
                                    "sSinifKodu14 = @sSinifKodu14 , " & _
                                    "sSinifKodu15 = @sSinifKodu15  " & _
                                    "where nStokID in ( select nStokID from tbStok where sModel = @sModel )")
            command.ExecuteNonQuery()

            ' Copies the model's distinct accounting rows (store, account type, movement type,
            ' account) to each item of the model. An item gets a row only if it has none with the
            ' same store, account type and movement type.
            command.CommandText = sorgu_query("insert into tbStokMuhasebeEntegrasyon select nStokID , sSubeMagaza, nSubeMagazaHesapTipi, sHareketTipi, nHesapID " & _
                                                "      from (select distinct sModel, " & _
                                                "               sSubeMagaza , nSubeMagazaHesapTipi, sHareketTipi, nHesapID " & _
                                                "               From tbStokMuhasebeEntegrasyon, tbStok " & _
                                                "               Where tbStokMuhasebeEntegrasyon.nStokID = tbStok.nStokID " & _
                                                "                     and tbStok.sModel = @sModel) as Hesaplar , " & _
                                                "            tbStok Where tbStok.sModel = Hesaplar.sModel " & _
                                                "      and not exists ( select * from tbStokMuhasebeEntegrasyon " & _
                                                "             Where nStokID = tbStok.nStokID  " & _
                                                "                    and sSubeMagaza = Hesaplar.sSubeMagaza  " & _
                                                "                    and nSubeMagazaHesapTipi = Hesaplar.nSubeMagazaHesapTipi  " & _
                                                "                    and sHareketTipi = Hesaplar.sHareketTipi )")
            command.ExecuteNonQuery()

            command.Parameters.Clear()
            ' Parameters are cleared before the commit. Implicit transactions are then turned off,
            ' so later statements on this connection commit on their own.
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 COMMIT TRAN")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("set implicit_transactions off ")
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Üzgünüm,İşleminiz Tamamlanamadı...!", MsgBoxStyle.Exclamation)
            command.Parameters.Clear()
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 ROLLBACK TRAN")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("set implicit_transactions off ")
            command.ExecuteNonQuery()
        End Try

        connection.Close()

        command = Nothing
        connection = Nothing
        myDataRow = Nothing
        sSinifKodu01 = Nothing : sSinifKodu02 = Nothing
        sSinifKodu03 = Nothing : sSinifKodu04 = Nothing
        sSinifKodu05 = Nothing : sSinifKodu06 = Nothing
        sSinifKodu07 = Nothing : sSinifKodu08 = Nothing
        sSinifKodu09 = Nothing : sSinifKodu10 = Nothing
        sSinifKodu11 = Nothing : sSinifKodu12 = Nothing
        sSinifKodu13 = Nothing : sSinifKodu14 = Nothing

        sSinifKodu15 = Nothing
    End Sub

    ''' <summary>
    ''' Deletes a single item by its sKodu together with its dependent rows. It uses the same order
    ''' and the same transaction handling as tbStok_sil: child tables first through the join on
    ''' tbStok, then the tbStok row.
    ''' </summary>
    Private Sub tbStok_Renk_sil(ByVal sModel As String, ByVal sKodu As String)
        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        command.CommandText = sorgu_query("set implicit_transactions on")
        command.ExecuteNonQuery()

        Try
            command.CommandText = sorgu_query("SET DATEFORMAT DMY " & _
                                            "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED ")
            command.ExecuteNonQuery()

            command.Parameters.Add(sorgu_parametre("@sKodu", sKodu))
            command.CommandText = sorgu_query("delete tbStokSinifi from tbStok where tbStok.nStokID = tbStokSinifi.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokBarkodu from tbStok where tbStok.nStokID = tbStokBarkodu.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokFiyati from tbStok  where tbStok.nStokID = tbStokFiyati.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokBirimCevrimi from tbStok where tbStok.nStokID = tbStokBirimCevrimi.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokMuhasebeEntegrasyon from tbStok where tbStok.nStokID = tbStokMuhasebeEntegrasyon.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokOdemePlani from tbStok  where tbStok.nStokID = tbStokOdemePlani.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokSayim from tbStok where tbStok.nStokID = tbStokSayim.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokDil from tbStok where tbStok.nStokID = tbStokDil.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()


            command.CommandText = sorgu_query("delete tbStokAciklama from tbStok where tbStok.nStokID = tbStokAciklama.nStokID and sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStok where sKodu = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete tbStokUzunNot where sModel = @sKodu")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("delete from tbStokResim where sModel = @sKodu")
            command.ExecuteNonQuery()

            command.Parameters.Clear()
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 COMMIT TRAN")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("set implicit_transactions off ")
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Üzgünüm,Hareket Görmüş Kaydı Silemezsiniz...!", MsgBoxStyle.Exclamation)
            command.Parameters.Clear()
            command.CommandText = sorgu_query("IF @@TRANCOUNT > 0 ROLLBACK TRAN")
            command.ExecuteNonQuery()

            command.CommandText = sorgu_query("set implicit_transactions off ")
            command.ExecuteNonQuery()
        End Try

        connection.Close()
    End Sub

    ''' <summary>
    ''' Writes or clears the barcode of one item. A blank or all-space barcode deletes the item's
    ''' tbStokBarkodu rows. Otherwise, the barcode and the two counterpart fields go as parameters,
    ''' and nStokID, nKisim and nFirmaID are written into the text as numbers.
    ''' </summary>
    Private Sub tbStokBarkodu_kaydet_duzelt(ByVal nStokID As Long, _
                                            ByVal sBarkod As String, _
                                            ByVal nKisim As Long, _
                                            ByVal nFirmaID As Long, _
                                            ByVal sKarsiStokKodu As String, _
                                            ByVal sKarsiStokAciklama As String)

        Dim connection As New SqlConnection
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim UrunSayisi As Integer

        connection = New SqlConnection(sConnection)
        command.Connection = connection
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        If Trim(sBarkod) <> "" Then
            command.Parameters.Add(sorgu_parametre("@sBarkod", sBarkod))
            command.Parameters.Add(sorgu_parametre("@sKarsiStokKodu", sKarsiStokKodu))
            command.Parameters.Add(sorgu_parametre("@sKarsiStokAciklama", sKarsiStokAciklama))
            If UrunSayisi = 0 Then
                command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                  "INSERT INTO tbStokBarkodu " & _
                                                  "(nStokID, sBarkod, nKisim, nFirmaID, sKarsiStokKodu, " & _
                                                  "sKarsiStokAciklama) " & _
                                                  "VALUES     (" & nStokID & ", @sBarkod, " & nKisim & ", " & nFirmaID & ", @sKarsiStokKodu, @sKarsiStokAciklama)")
                command.ExecuteNonQuery()
            Else
                command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                  "UPDATE    tbStokBarkodu " & _
                                                  "SET              sBarkod = @sBarkod, nKisim = " & nKisim & ", " & _
                                                  "nFirmaID = " & nFirmaID & ", sKarsiStokKodu = @sKarsiStokKodu, " & _
                                                  " sKarsiStokAciklama = @sKarsiStokAciklama " & _
                                                  " Where nStokID = " & nStokID & " ")
                command.ExecuteNonQuery()
            End If
        Else
            command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                "DELETE FROM tbStokBarkodu " & _
                                                "WHERE     (nStokID = " & nStokID & ")")
            UrunSayisi = command.ExecuteScalar
        End If

        connection.Close()

        command = Nothing
        connection = Nothing
    End Sub

    Private Sub btn_sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Kaydı Silmek İstediğinize Eminmisiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
            tbStok_sil(sModel)
        End If
    End Sub

    Private Sub btn_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call kaydet_tumu()
    End Sub

    ''' <summary>
    ''' Each text field shows the on-screen keyboard when it gains focus. Its Validating handler
    ''' hides the keyboard again when focus leaves with validation.
    ''' </summary>
    Private Sub txt_sAdi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAdi.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sKisaAdi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sKisaAdi.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sNot_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sNot.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sNot_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sNot.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub txt_sAdi_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAdi.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub txt_sKisaAdi_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sKisaAdi.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' Replays the key chosen on the on-screen keyboard into the focused control. SendKeys
    ''' interprets + ^ % ~ ( ) { } [ ] as key codes rather than typing them literally.
    ''' </summary>
    Private Sub Keyboard1_keypress(ByVal sender As Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)
        SendKeys.Send(e.KeyboardKeyPressed)
    End Sub

    Private Sub lbl_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' Saves through kaydet_tumu with the default status, so the form closes once the saves have
    ''' run.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Call kaydet_tumu()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the whole model held in the sModel field, not only the
    ''' item on screen.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        If MsgBox("Kaydı Silmek İstediğinize Eminmisiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
            tbStok_sil(sModel)
        End If
    End Sub

    ''' <summary>
    ''' Shows the highest short name in use with a prefix when the user is on the short name,
    ''' otherwise the highest model code, for a new one to be typed.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Dim frm As New frm_tbSonKod
        frm.sConnection = sConnection
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sKullanici = sKullanici
        frm.islem = If(ActiveControl Is txt_sKisaAdi, "sKisaAdi", "tbStok")
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' On each tick, shows the current time on BarButtonItem6 in the current culture's long time
    ''' format.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem6.Caption = Now.ToLongTimeString
    End Sub
End Class
