''' <summary>
''' Lists incoming purchase invoice lines (fis type 'FA', direction 1) for a date range, with an
''' optional depot filter and a stock code, name or barcode filter, and compares each line's landed
''' unit price with the stock's previous purchase. dataload builds the SQL and fills dataset1
''' through sorgu, then walks every row: it adds VAT and extra cost to the price and calls
''' sorgu_alislar for the two latest earlier purchases to set the comparison status. dataset1 is
''' shared state, because the grid is bound to its first table and the label, envanter and analysis
''' handlers read the row at the grid's current index. Loading the form, the search button and the
''' new-record dialog all reload through ara.
''' </summary>
Public Class frm_Stok_Liste_Gelen

    '############################
    '## Firma ve Dönem No
    '############################
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""


    '############################ 
    '## Bilgi Verilmeli
    '############################
    Public sFisTipi As String = ""
    ''' <summary>
    ''' Passed by ara into dataload as its direction argument, but the query in dataload filters on
    ''' direction 1 whatever this holds.
    ''' </summary>
    Public nGirisCikis As Long = 1

    ''' <summary>
    ''' Holds the result of the last dataload and is the grid's data source; sorgu clears it at the
    ''' start of every call, including the depot lookups.
    ''' </summary>
    Private dataset1 As DataSet
    Private ds_depo As DataSet
    Private ds_Satici As DataSet
    Private loaded As Boolean = False

    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    ''' <summary>
    ''' When these stay empty, dataload adds no fis number filter.
    ''' </summary>
    Private ilkbelge = ""
    Private sonbelge = ""

    '############################ 
    '## Arama
    '############################
    Private sAciklama1 = ""
    Private sAciklama2 = ""
    Private sAciklama3 = ""
    Private sAciklama4 = ""
    Private sAciklama5 = ""

    Private qAciklama1 = "Başlar"
    Private qAciklama2 = "Başlar"
    Private qAciklama3 = "Başlar"
    Private qAciklama4 = "Başlar"
    Private qAciklama5 = "Başlar"
    Private qdepo = "Başlar"

    Private ilktarih
    Private sontarih

    Private qsonuc = "Eşittir"

    Private sMusteri As String = ""
    Private qMusteri As String = "Başlar"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub sec_sKod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Loads the depot and salesman lists with dirty reads; only the depot list is bound, to
    ''' sec_sDepo, where both the shown and the stored value are the depot code.
    ''' </summary>
    Private Sub dataload_Depo()

        ds_depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"))
        ds_Satici = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama FROM         tbSatici ORDER BY sSaticiRumuzu"))

        sec_sDepo.DataSource = ds_depo.Tables(0)
        sec_sDepo.DisplayMember = "sDepo"
        sec_sDepo.ValueMember = "sDepo"


    End Sub
    ''' <summary>
    ''' Runs dataload with the current filter controls; if the first attempt throws, it tries
    ''' exactly once more and lets a second exception propagate.
    ''' </summary>
    Private Sub ara(Optional ByVal sSatir As Integer = 0)
        Try
            dataload(nGirisCikis, txt_dteFisTarihi1.Value, txt_dteFisTarihi2.Value, Trim(sec_sDepo.Text), txt_sMusteri.Text, sSatir)
        Catch ex As Exception
            dataload(nGirisCikis, txt_dteFisTarihi1.Value, txt_dteFisTarihi2.Value, Trim(sec_sDepo.Text), txt_sMusteri.Text, sSatir)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the WHERE clause from the filters, runs the listing query and then enriches every row
    ''' in memory, because the comparison columns are returned by SQL as zero placeholders. sSatir
    ''' picks the row to select afterwards, and 0 means the last row.
    ''' </summary>
    Private Sub dataload(ByVal nGirisCikis As String, ByVal dteFisTarihi1 As Date, ByVal dteFisTarihi2 As Date, ByVal sDepo As String, ByVal sMusteri As String, Optional ByVal sSatir As Integer = 0)

        Dim s_query As String = ""
        Dim row As DataRow
        Dim kriter_string As Object = ""
        Dim sAciklama_Par As String = ""
        Dim sKriter As String = ""

        kriter_string = "WHERE (tbStokFisiDetayi.sFisTipi='FA' ) and tbStokFisiDetayi.nGirisCikis =1"

        ' Dates are joined into the SQL as text in the current culture's format; the SET
        ' DATEFORMAT DMY at the head of the query makes the server read them day first. BETWEEN
        ' includes both end dates.
        kriter_string = kriter_string + " AND (tbStokFisiDetayi.dteFisTarihi BETWEEN '" & dteFisTarihi1 & "' AND '" & dteFisTarihi2 & "')"

        ' With only a first number the filter is a LIKE on that number followed by a space; with
        ' both numbers it is a BETWEEN range.
        If ilkbelge <> "" And sonbelge = "" Then
            kriter_string = kriter_string + " AND (tbstokFisiDetayi.lFisNo LIKE '" & ilkbelge & " %')"
        ElseIf ilkbelge <> "" And sonbelge <> "" Then
            kriter_string = kriter_string + " AND (tbStokFisiDetayi.lFisNo BETWEEN '" & ilkbelge & " ' AND '" & sonbelge & "')"
        End If

        ' The filter text is never joined into the SQL; it reaches the server as @sMusteri, which
        ' sorgu adds. A criterion other than the three listed adds no condition.
        If sMusteri <> "" Then

            If sec_sKriter.Text = "Kodu" Then
                kriter_string = kriter_string + " AND tbStok.sKodu like @sMusteri + '%'"
            ElseIf sec_sKriter.Text = "Adı" Then
                kriter_string = kriter_string + " AND tbStok.sAciklama like @sMusteri + '%'"
            ElseIf sec_sKriter.Text = "Barkodu" Then
                kriter_string = kriter_string + " AND tbStok.nStokID IN (Select nStokID from tbStokBarkodu where sBarkod like @sMusteri + '%' )"
            End If

        End If

        If Trim(sDepo) <> "" Then
            ' sDepo is passed on to sorgu, which adds it as @sDepo, so the fragment only needs the
            ' parameter name.
            kriter_string = kriter_string + " AND (tbStokFisiDetayi.sDepo " & sorgu_kriter_string("@sDepo", qdepo) & " )"
        End If


        ' ISK1 to ISK4 read four 5-character fields at 11-character steps (positions 6, 17, 28 and
        ' 39) of the detail line's sAciklama, cast to money, so the query expects numbers at those
        ' positions. lMevcut sums in minus out over all of the stock's detail lines. lBekleyen
        ' sums the still open quantity of unapproved 'SP'/'SK' orders with direction 3.
        s_query = sorgu_query("SET DATEFORMAT DMY " & _
                              "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                              "SET dateformat dmy " & _
                                "SELECT tbStok.sKodu, tbStok.sAciklama, tbRenk.sRenkAdi, tbStokFisiDetayi.lGirisMiktar1,tbStokFisiDetayi.lFisNo,tbStokFisiDetayi.dteFisTarihi,tbStokFisiDetayi.lGirisFiyat,tbStokFisiDetayi.nKdvOrani,tbStokFisiMaster.nGirisCikis, tbStokFisiMaster.lFisNo, tbStokFisiMaster.lToplamMiktar, tbStokFisiMaster.lMalBedeli, tbStokFisiMaster.lMalIskontoTutari,tbStokFisiMaster.lDipIskontoTutari3, tbStokFisiMaster.lEkmaliyet1, tbStokFisiMaster.lNetTutar, CAST(SUBSTRING(tbStokFisiDetayi.sAciklama, 6, 5) AS MONEY) AS ISK1, CAST(SUBSTRING(tbStokFisiDetayi.sAciklama, 17, 5) AS MONEY) AS ISK2, CAST(SUBSTRING(tbStokFisiDetayi.sAciklama, 28, 5) AS MONEY) AS ISK3, CAST(SUBSTRING(tbStokFisiDetayi.sAciklama, 39, 5) AS MONEY) AS ISK4, " & _
                                "CAST(0 AS MONEY) AS GERCEKFIYAT,CAST(0 AS MONEY) AS ISKONTO,CAST(0 AS MONEY) AS ISKONTOTUTAR, " & _
                                "CAST(0 AS MONEY) AS GERCEKTOPLAM, CAST(0 AS MONEY) AS Fark,CAST(0 AS MONEY) AS FarkOran,CAST(0 AS MONEY) AS EKMASRAF, CAST(0 AS MONEY) AS ONCEKIMALIYET, 'Normal' AS Durum," & _
                                "(SELECT SUM(lGirisMiktar1 - lCikismiktar1) AS lMevcut FROM tbStokFisiDetayi WHERE nStokID = tbStok.nStokID) AS lMevcut, " & _
                                "(SELECT ISNULL(SUM(tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1), 0) AS BEKLEYEN FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID" & _
                                            " WHERE (tbAlisverisSiparis.nGirisCikis = 3) AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) AND (tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND (tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') AND (tbAlisverisSiparis.dteTeslimEdilecek BETWEEN '01/01/1900' AND '31/12/2048') AND (tbAlisVeris.dteFaturaTarihi BETWEEN '01/01/1900' AND '31/12/2048') AND tbAlisVerisSiparis.nStokID = tbStok.nStokID) AS lBekleyen," & _
                                "CAST(0 AS MONEY) AS lNetMevcut,'' AS sDurum" & _
                                " FROM tbStokFisiMaster INNER JOIN tbStokFisiDetayi ON" & _
                                " tbStokFisiMaster.nStokFisiID = tbStokFisiDetayi.nStokFisiID INNER JOIN" & _
                                " tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID INNER JOIN" & _
                                " tbRenk ON tbStok.sRenk = tbRenk.sRenk " & kriter_string & "")


        dataset1 = sorgu(s_query, sMusteri, sDepo)
        ' The grid is bound before the loop below, and the loop writes into the bound rows, so the
        ' computed columns show in the grid as soon as they are filled.
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)

        Dim _sonuc As Integer = 0
        Dim eknet As Decimal = 0

        For Each row In dataset1.Tables(0).Rows
            row("lMevcut") = sorgu_sayi(row("lMevcut"), 0)
            row("lBekleyen") = sorgu_sayi(row("lBekleyen"), 0)
            ' The net figure is stock on hand minus open orders; for example, 120 on hand and 30
            ' pending gives 90.
            row("lNetMevcut") = sorgu_sayi(row("lMevcut"), 0) - sorgu_sayi(row("lBekleyen"), 0)
            ' The price is raised by its VAT rate; for example, a price of 50 at 18 gives 50 × 118
            ' / 100 = 59.
            row("GERCEKFIYAT") = row("lGirisFiyat") * ((row("nKdvOrani") + 100) / 100)
            ' Both steps share one Try: if lMalBedeli is zero, the ISKONTO division throws and the
            ' extra-cost step is skipped as well, so GERCEKFIYAT stays at the VAT-inclusive price.
            Try

                ' The discount ratio is the line discount plus discount 3 over the invoice goods
                ' total; for example, (10 + 5) / 100 = 0.15.
                row("ISKONTO") = (row("lMalIskontoTutari") + row("lDipIskontoTutari3")) / row("lMalBedeli")

                If CDec(row("lEkmaliyet1")) <> 0 Then
                    ' The extra cost is spread as a ratio of the discounted goods total. For
                    ' example, 9 / (100 − 10) = 0.1, so a price of 59 becomes 59 × 110 / 100 =
                    ' 64.9.
                    eknet = CDec(row("lEkmaliyet1")) / CDec(row("lMalBedeli") - row("lMalIskontoTutari"))

                    row("EKMASRAF") = eknet
                    row("GERCEKFIYAT") = row("GERCEKFIYAT") * ((100 + (eknet * 100)) / 100)
                End If
            Catch ex As Exception

            End Try


            ' The quantity's sign is dropped, so the total follows the sign of the price.
            row("GERCEKTOPLAM") = row("GERCEKFIYAT") * Math.Abs(row("lGirisMiktar1"))

            eknet = 0
            'For Önceki Alış: the purchases before this line's own date
            Dim son_alis As DataSet
            ' The earlier purchases are passed the line's date and code; only purchases dated
            ' strictly before this line count.
            son_alis = sorgu_alislar(row("dteFisTarihi"), row("lFisNo"), row("sKodu"))

            Dim sayac As Integer = 0
            Dim alissrow As DataRow
            For Each alissrow In son_alis.Tables(0).Rows

                sayac = sayac + 1
                ' Without extra cost ORANEKMALIYET keeps the 0 from the query, so NETMALIYET
                ' equals the VAT-inclusive unit cost.
                If alissrow("EKMALIYET") <> 0 Then
                    alissrow("ORANEKMALIYET") = alissrow("EKMALIYET") / alissrow("FATURATUTARI")
                End If

                alissrow("NETMALIYET") = alissrow("KDVLITUTAR") * ((100 + (alissrow("ORANEKMALIYET") * 100)) / 100)

                ' Results come newest first, so only the first row sets the previous cost. The
                ' second row, if any, repeats the comparison below with the same values.
                If sayac = 1 Then
                    row("ONCEKIMALIYET") = FormatNumber(alissrow("NETMALIYET"), 2)
                ElseIf sayac = 2 Then

                End If

                If (row("ONCEKIMALIYET") = 0) Then

                    row("Durum") = "Yeni"

                End If


                ' The difference is taken on absolute values and rounded to 2 decimals. For
                ' example, a price of 64.9 against a previous cost of 60 gives 4.9, FarkOran about
                ' 0.0817 and status "Pahalı".
                row("Fark") = FormatNumber(Math.Abs(row("GERCEKFIYAT")) - Math.Abs(row("ONCEKIMALIYET")), 2)
                ' A previous cost of zero makes the decimal division throw, and the ratio then
                ' falls back to 0.
                Try
                    row("FarkOran") = row("Fark") / row("ONCEKIMALIYET")
                Catch ex As Exception
                    row("FarkOran") = 0
                End Try
                ' A difference of zero leaves the status set by the query ('Normal') or by the
                ' check above.
                If row("Fark") > 0 Then
                    row("Durum") = "Pahalı"
                ElseIf row("Fark") < 0 Then
                    row("Durum") = "Ucuz"
                ElseIf row("Fark") = 0 Then

                End If

                ' This check runs last and overrides "Pahalı" or "Ucuz" whenever there is no
                ' non-zero previous cost.
                If sorgu_sayi(row("ONCEKIMALIYET"), 0) = 0 Then
                    row("Durum") = "Yeni"
                End If
            Next

            ' With no earlier purchase the loop above never runs, so the "Yeni" status is set here
            ' instead.
            If son_alis.Tables(0).Rows.Count = 0 Then
                If sorgu_sayi(row("ONCEKIMALIYET"), 0) = 0 Then
                    row("Durum") = "Yeni"
                End If
            End If

            _sonuc = _sonuc + 1
        Next
        ' The record count is shown here but is replaced by the selected stock's description below
        ' whenever there is at least one row.
        lbl_sAciklama.Text = "[Kayıt: " & _sonuc & "]"
        row = Nothing

        _sonuc = 0

        ' Reloads with sSatir 0 select the last row. A given index is applied only if it is within
        ' range; otherwise the grid keeps its own current row.
        If (sSatir = 0) Then
            If (dataset1.Tables(0).Rows.Count > 0) Then
                dg.CurrentRowIndex = dataset1.Tables(0).Rows.Count - 1
                dg.Select(dg.CurrentRowIndex)
            End If
        ElseIf (dataset1.Tables(0).Rows.Count > sSatir) Then
            dg.CurrentRowIndex = sSatir
            dg.Select(dg.CurrentRowIndex)
        End If

        If (dataset1.Tables(0).Rows.Count > 0) Then
            dg.Select(dg.CurrentRowIndex)
            row = dataset1.Tables(0).Rows(dg.CurrentRowIndex)

            lbl_sKodu.Text = degeruzunlukkontrol(Strings.Left(Trim(row("sKodu")), 16), 16)
            lbl_Mevcut.Text = "M: " & Format(row("lMevcut"), "#,#.##")
            lbl_Bekleyen.Text = "B: " & Format(row("lBekleyen"), "#,#.##")
            lbl_Net.Text = "N: " & Format(row("lNetMevcut"), "#,#.##")
            lbl_sAciklama.Text = Strings.Left(Trim(row("sAciklama")), 50)

        End If

    End Sub
    Public Function sorgu_alislar(ByVal tarih As Date, ByVal fisno As String, ByVal stokkodu As String) As DataSet
        Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(sConnection)
        command.CommandTimeout = 0
        adapter.SelectCommand = command

        ' The left join keeps detail lines that have no master header. KDVLITUTAR is the
        ' VAT-inclusive unit cost, and ORANEKMALIYET and NETMALIYET come back as zero placeholders
        ' that dataload fills in.
        command.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                               "SELECT TOP 2 tbStokFisiDetayi.lFisNo AS FISNO, tbStokFisiDetayi.dteFisTarihi AS TARIH, tbStokFisiDetayi.lGirisFiyat AS BIRIMMALIYET, tbStokFisiDetayi.lGirisMiktar1 AS MIKTAR, tbStokFisiDetayi.lBrutFiyat AS BIRIMFIYAT, tbStokFisiDetayi.lIskontoTutari AS ISKONTO, tbStokFisiDetayi.nKdvOrani AS KDV, tbStokFisiDetayi.lGirisFiyat * (100 + tbStokFisiDetayi.nKdvOrani) / 100 AS KDVLITUTAR, baslik.lToplamMiktar AS FATURAMIKTARI, baslik.lMalBedeli - baslik.lMalIskontoTutari AS FATURATUTARI, baslik.lEkmaliyet1 AS EKMALIYET, tbStok.sKodu AS STOKKODU, tbStok.sAciklama AS STOKADI,CAST(0 AS MONEY) AS ORANEKMALIYET,CAST(0 AS MONEY) AS NETMALIYET" & _
                                               " FROM tbStokFisiDetayi " & _
                                               "INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID " & _
                                               "INNER JOIN tbFisTipi ON tbStokFisiDetayi.sFisTipi = tbFisTipi.sFisTipi " & _
                                               "INNER JOIN tbFirma ON tbStokFisiDetayi.nFirmaID = tbFirma.nFirmaID " & _
                                               "LEFT OUTER JOIN " & _
                                               "tbStokFisiMaster baslik ON tbStokFisiDetayi.nStokFisiID = baslik.nStokFisiID" & _
                                               " WHERE (tbStokFisiDetayi.nGirisCikis = 1) AND (tbStokFisiDetayi.sFisTipi = 'FA') AND (tbStokFisiDetayi.dteFisTarihi  < '" & tarih & "') AND (tbFirma.sKodu LIKE '3%') and (tbstok.sKodu = @stokkodu) " & _
                                               "ORDER BY tbStokFisiDetayi.dteFisTarihi DESC, tbStokFisiDetayi.lFisNo")
        command.Parameters.AddWithValue("@stokkodu", stokkodu)
        command.Connection = conn

        conn.Open()
        Dim ds As DataSet = New DataSet
        Dim count As Integer = adapter.Fill(ds, "Table1")
        conn.Close()

        Return ds
    End Function
    Private Function sorgu(ByVal query As String, Optional ByVal sParametre As String = Nothing, Optional ByVal sDepo As String = Nothing) As DataSet
        Try
            ' dataset1 is Nothing on the first call, from dataload_Depo, and the catch absorbs
            ' that.
            dataset1.Clear()
        Catch ex As Exception

        End Try
        Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(sConnection)

        command.CommandTimeout = 0
        adapter.SelectCommand = command

        command.CommandText = query
        If sParametre IsNot Nothing Then command.Parameters.AddWithValue("@sMusteri", sParametre)
        If sDepo IsNot Nothing Then command.Parameters.AddWithValue("@sDepo", sDepo)
        command.Connection = conn
        If conn.State = ConnectionState.Closed Then conn.Open()

        Dim ds As DataSet = New DataSet
        Dim count As Integer = adapter.Fill(ds, "TABLE1")
        conn.Close()
        Return ds

    End Function
    ''' <summary>
    ''' Replaces the placeholders "*!F" and "!D" with the firm and period numbers; for example, firm
    ''' 1 gives "F01" and period 1 gives "D0001".
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String

        query = Replace(query, "*!F", "F0" & nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" & nDonemNo.ToString)

        Return query
    End Function
    ''' <summary>
    ''' Turns a match mode into a SQL comparison against the parameter named by deger. "Boş" and
    ''' "Dolu" do not use the parameter, and an unrecognised mode returns an empty string.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String

        Dim sonuc As String = ""
        ' deger names the query parameter that holds the value, as @sDepo, which sorgu adds for the depot.

        If kriter = "Başlar" Then
            sonuc = " LIKE " & deger & " + '%' "

        ElseIf kriter = "Biter" Then
            sonuc = " LIKE '%' + " & deger

        ElseIf kriter = "İçerir" Then
            sonuc = " LIKE '%' + " & deger & " + '%' "

        ElseIf kriter = "Boş" Then
            sonuc = " IS NULL "

        ElseIf kriter = "Dolu" Then
            sonuc = " <> '' "

        ElseIf kriter = "Farklı" Then
            sonuc = " <> " & deger

        ElseIf kriter = "Büyük" Then
            sonuc = " > " & deger

        ElseIf kriter = "Küçük" Then
            sonuc = " < " & deger

        ElseIf kriter = "Eşittir" Then
            sonuc = " = " & deger

        End If

        Return sonuc

    End Function
    ''' <summary>
    ''' Opens the record dialog modally with this form's connection, firm, period, user and price
    ''' settings, then reloads with the last row selected.
    ''' </summary>
    Private Sub fis_yeni()
        Dim frm_Temp As New frm_tbReyon
        frm_Temp.sConnection = sConnection
        frm_Temp.nFirmaNo = nFirmaNo
        frm_Temp.nDonemNo = nDonemNo
        frm_Temp.sKullanici = sKullanici
        frm_Temp.sFisTipi = sFisTipi
        frm_Temp.sFiyat1 = sFiyatTipi1
        frm_Temp.sFiyat2 = sFiyatTipi2
        frm_Temp.sFiyat3 = sFiyatTipi3
        frm_Temp.sFiyatA = sFiyatA
        frm_Temp.sFiyatM = sFiyatM
        frm_Temp.ShowDialog()
        frm_Temp.Close()
        frm_Temp.Dispose()
        frm_Temp = Nothing
        ara()
    End Sub
    Private Sub fis_duzelt()

    End Sub
    Private Sub btn_ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ara.Click
        ara()
    End Sub
    ''' <summary>
    ''' Closing and FormClosing both run when the form closes, and each stops the clock timer.
    ''' </summary>
    Private Sub frm_Stok_Liste_Gelen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
    Private Sub frm_Stok_Liste_Gelen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Timer1.Enabled = False
        Timer1.Dispose()

    End Sub
    ''' <summary>
    ''' Starts with today as both date bounds and a stock code search, and loads the depot list
    ''' before the first search.
    ''' </summary>
    Private Sub frm_Stok_Liste_Gelen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today

        sec_sKriter.Text = "Kodu"

        dataload_Depo()
        ara()
    End Sub
    Private Sub btn_yeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Stok_Envanter()

    End Sub

    ''' <summary>
    ''' Mirrors the selected row's code, stock figures and description in the labels. Any error,
    ''' such as an empty list, is swallowed and the labels keep their old text.
    ''' </summary>
    Private Sub dg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.CurrentCellChanged
        Dim row As DataRow

        Try
            dg.Select(dg.CurrentRowIndex)
            row = dataset1.Tables(0).Rows(dg.CurrentRowIndex)

            lbl_sKodu.Text = degeruzunlukkontrol(Strings.Left(Trim(row("sKodu")), 16), 16)
            lbl_Mevcut.Text = "M: " & Format(row("lMevcut"), "#,#.##")
            lbl_Bekleyen.Text = "B: " & Format(row("lBekleyen"), "#,#.##")
            lbl_Net.Text = "N: " & Format(row("lNetMevcut"), "#,#.##")

            lbl_sAciklama.Text = Strings.Left(Trim(row("sAciklama")), 50)

            row = Nothing

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn_duzelt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        analiz_bekleyen()

    End Sub
    ''' <summary>
    ''' Opens the inventory form for the selected stock. It saves the current row index first and
    ''' restores it after the dialog closes, so the selection survives.
    ''' </summary>
    Private Sub Stok_Envanter()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow
            row = dataset1.Tables(0).Rows(dg.CurrentRowIndex)

            Dim frmEnvanter As frm_Stok_Envanter
            Dim nSatir As Integer = dg.CurrentRowIndex
            frmEnvanter = New frm_Stok_Envanter()
            frmEnvanter.nFirmaNo = nFirmaNo
            frmEnvanter.nDonemNo = nDonemNo
            frmEnvanter.sConnection = sConnection
            frmEnvanter.sKodu = row("sKodu")
            frmEnvanter.lbl_sKodu.Text = row("sKodu")
            frmEnvanter.lbl_sAciklama.Text = row("sAciklama")
            frmEnvanter.ShowDialog()
            frmEnvanter.Close()
            frmEnvanter.Dispose()
            frmEnvanter = Nothing
            dg.Focus()
            dg.CurrentRowIndex = nSatir

        End If

    End Sub
    ''' <summary>
    ''' Opens the pending-order analysis for the selected stock over the fixed range 01/01/1900 to
    ''' 31/12/2048, the same bounds the lBekleyen subquery uses.
    ''' </summary>
    Private Sub analiz_bekleyen()

        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim row As DataRow
            row = dataset1.Tables(0).Rows(dg.CurrentRowIndex)


            Dim frmAnaliz As New frm_satis_bekleyen_onaysiz
            frmAnaliz.nFirmaNo = nFirmaNo
            frmAnaliz.nDonemNo = nDonemNo
            frmAnaliz.sConnection = sConnection
            frmAnaliz.StokKodu = row("sKodu")
            frmAnaliz.lKodu = ""
            frmAnaliz.tarih1 = "01/01/1900"
            frmAnaliz.tarih2 = "31/12/2048"
            frmAnaliz.sKullanici = sKullanici
            frmAnaliz.lbl_sKodu.Text = row("sKodu")
            frmAnaliz.lbl_sAciklama.Text = row("sAciklama")
            frmAnaliz.ShowDialog()
            row = Nothing
            frmAnaliz = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Refreshes the clock caption with the current time on each tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        BarButtonItem6.Caption = Now.ToLongTimeString
        BarButtonItem5.Caption = "Gelen Stoklar"

    End Sub
    Private Sub dg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.DoubleClick

        fis_duzelt()


    End Sub
    Private Sub Keyboard1_keypress(ByVal sender As Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)

        ' Forwards the on-screen key to the focused control as a keystroke.
        SendKeys.Send(e.KeyboardKeyPressed)

    End Sub
    Private Sub lbl_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        InputKeyboard.HideKeyboard()

    End Sub

    ''' <summary>
    ''' Each text and date filter shows the on-screen keyboard when focused and hides it once
    ''' validation runs.
    ''' </summary>
    Private Sub txt_dteFisTarihi1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dteFisTarihi1.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_dteFisTarihi2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dteFisTarihi2.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_dteFisTarihi1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dteFisTarihi1.Validated
        InputKeyboard.HideKeyboard()

    End Sub

    Private Sub txt_dteFisTarihi2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dteFisTarihi2.Validated
        InputKeyboard.HideKeyboard()

    End Sub
    Private Sub txt_sMusteri_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sMusteri.GotFocus

        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_sMusteri_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sMusteri.Validating

        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub btn_M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        analiz_bekleyen()
    End Sub

    Private Sub btn_tamam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both the toolbar and the other buttons route to the same envanter, analysis and new-record
    ''' methods, so the behaviour is defined once.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Stok_Envanter()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        analiz_bekleyen()
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        fis_yeni()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both this item and the one above close the form.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()
    End Sub
End Class
