Imports System.Data.SqlClient

''' <summary>
''' Customer list that shows only customers matching the search field and criterion, and optionally
''' those with pending order lines in a date range, a stock class or guarantors; the public fields
''' are set by the caller before the form is shown.
''' </summary>
Public Class frm_Musteri_Liste_Bekleyen
    ''' <summary>
    ''' Each call to sorgu opens a new connection with this string, and every child form opened from
    ''' a row receives the same string.
    ''' </summary>
    Public sConnection As String
    ''' <summary>
    ''' Not read here; forwarded unchanged, together with nDonemNo, to each child form opened from
    ''' the selected row.
    ''' </summary>
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String
    Public sKodu As String
    ''' <summary>
    ''' Replaced on every search by the DataSet that sorgu returns; the row actions index its first
    ''' table with the grid's current row number, so it must hold the rows currently bound to dg.
    ''' </summary>
    Public dataset1 As DataSet
    ''' <summary>
    ''' When True, the parameterless sorgu closes the form with an OK result, but only if the last
    ''' search returned at least one row.
    ''' </summary>
    Public islemstatus As Boolean

#Region "Button1"
    ''' <summary>
    ''' A new search always moves the selection back to the first row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ara(0)
    End Sub
#End Region

#Region "Ara"
    ''' <summary>
    ''' nSatir is the grid row to select again after the reload. If the first attempt throws,
    ''' dataload runs once more with the same arguments, and a second failure reaches the caller.
    ''' </summary>
    Private Sub ara(ByVal nSatir As Integer)
        Try
            dataload(txt_sAra.Text, sec_konum.Text, sec_kriter.Text, nSatir)
        Catch ex As Exception
            dataload(txt_sAra.Text, sec_konum.Text, sec_kriter.Text, nSatir)
        Finally
        End Try
    End Sub
#End Region

#Region "dataload"
    ''' <summary>
    ''' Builds one WHERE clause from up to four filters (field and criterion, pending order lines by
    ''' date with an optional stock class, and guarantors), then runs the customer query, binds the
    ''' grid, shows the row count and restores the selection. The field is chosen from
    ''' sec_konum.Text. ara passes that same text as konum, so both agree.
    ''' </summary>
    Private Sub dataload(ByVal ara As String, ByVal konum As String, ByVal ara_kriter As String, ByVal nSatir As Integer)
        ' sorgulatma_**************************************************************************
        Dim dinamikSorgu As String = " WHERE tbMusteri.lKodu > 0"
        ' Each branch appends a column expression followed by the operator text from
        ' sorgu_kriter_string. A field name that matches no branch adds nothing, so only the base
        ' condition and the later filters apply.
        If sec_konum.Text = "Kodu" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.lKodu " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Adı" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sAdi " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Soyadı" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sSoyadi " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "İstihbarat" Then
            ' The five note columns are joined with spaces into one string, so a criterion such as
            ' İçerir can match text that sits in any of them.
            dinamikSorgu = dinamikSorgu & " AND (( tbMusteri.sAciklama1 + ' ' + tbMusteri.sAciklama2 + ' ' + tbMusteri.sAciklama3 + ' ' + tbMusteri.sAciklama4 + '  ' + tbMusteri.sAciklama5) " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Adres" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMusteri.sEvAdresi1 + ' ' + tbMusteri.sEvAdresi2 + ' ' + tbMusteri.sEvSemt + ' ' + tbMusteri.sEvPostaKodu + ' ' + tbMusteri.sEvIl  " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "İşAdresi" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMusteri.sIsAdresi1 + ' ' + tbMusteri.sIsAdresi2 + ' ' + tbMusteri.sIsSemt + ' ' + tbMusteri.sIsIl + ' ' + tbMusteri.sIsPostaKodu " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "EvTelefonu" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sEvTelefonu " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "İşTelefonu" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sIsTelefonu " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "GSM" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sGsm " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "DoğumYeri" Then
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sDogumYeri " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "1.Kefil Adı" Then
            ' Guarantor name searches go through a subquery. The customer qualifies if any
            ' first-guarantor row has a matching "name surname".
            dinamikSorgu = dinamikSorgu & " AND tbMusteri.nMusteriID IN (Select nMusteriID from tbMusteriKefil1 where sAdi + ' ' + sSoyadi " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "2.Kefil Adı" Then
            dinamikSorgu = dinamikSorgu & " AND tbMusteri.nMusteriID IN (Select nMusteriID from tbMusteriKefil2 where sAdi + ' ' + sSoyadi " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Sınıf1" Then
            ' The tbMSinif1..5 names refer to the tables joined in the main query's FROM clause,
            ' so these filters only work with that query.
            dinamikSorgu = dinamikSorgu & " AND (tbMSinif1.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Sınıf2" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMSinif2.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Sınıf3" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMSinif3.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Sınıf4" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMSinif4.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Sınıf5" Then
            dinamikSorgu = dinamikSorgu & " AND (tbMSinif5.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
        ElseIf sec_konum.Text = "Adı+Soyadı" Then
            Dim vAdi As String
            Dim vSoyadi As String
            vAdi = ""
            vSoyadi = ""
            If ara.ToString <> "" Then
                Dim bosluk As Integer = ara.IndexOf(" ", 1, ara.Length - 1)
                If bosluk = -1 Then
                    vAdi = ara
                Else
                    vAdi = ara.Substring(0, bosluk)
                    vSoyadi = ara.Substring(bosluk + 1, ara.Length - (bosluk + 1))
                    If IsNumeric(ara) Then
                    Else
                    End If
                End If
            End If
            ' Both halves use the same criterion, so with Başlar the text "Ali Ve" becomes sAdi
            ' LIKE 'Ali%' AND sSoyadi LIKE 'Ve%'.
            If Not vAdi = "" Then
                dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sAdi " & sorgu_kriter_string(vAdi, ara_kriter) & " )"
            End If
            If Not vSoyadi = "" Then
                dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sSoyadi " & sorgu_kriter_string(vSoyadi, ara_kriter) & " )"
            End If
        ElseIf sec_konum.Text = "Musteri" Then
            ' Unlike Adı+Soyadı, this matches the criterion against the whole "name surname"
            ' string at once.
            dinamikSorgu = dinamikSorgu & " AND ( tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi   " & sorgu_kriter_string(ara, ara_kriter) & " )"
        Else

        End If

        Dim krow As DataRow
        Dim dFromDate As Date
        Dim dToDate As Date
        ' The picker dates are put into the SQL by string concatenation, using the current
        ' culture's date format. The server reads them under the SET DATEFORMAT dmy sent with the
        ' main query.
        dFromDate = txt_dteFisTarihi1.Value
        dToDate = txt_dteFisTarihi2.Value

        Dim seciliClassno As Integer

        Dim stokSinifSorgusu As String = ""

        ' Single quotes are doubled because the description is placed inside a quoted LIKE literal
        ' below.
        Dim siniflamaAciklama As String = Trim(txt_sSinifAciklama.Text).Replace("'", "''")


        ' Applies only when a class description is typed. txt_nSinifNo picks the class table and
        ' column by name, so 2 gives tbSSinif2 joined on tbStokSinifi.sSinifKodu2. The clause
        ' keeps purchases that have a stock-slip line (K/P) or an order line (SK/SP) whose class
        ' description starts with the text. It is only spliced into the two date filters below, so
        ' it has no effect when neither date mode is chosen.
        If siniflamaAciklama <> "" Then
            seciliClassno = Convert.ToInt32(txt_nSinifNo.Value)
            stokSinifSorgusu = " and tbAlisVeris.nAlisVerisID IN " & _
                        "(SELECT DISTINCT nAlisverisID FROM (SELECT tbAlisVeris.nAlisverisID , tbStokFisiDetayi.nStokID , tbSSinif" & seciliClassno & ".sSinifKodu , tbSSinif" & seciliClassno & ".sAciklama " & _
                        "FROM tbSSinif" & seciliClassno & " INNER JOIN tbStokSinifi ON tbSSinif" & seciliClassno & ".sSinifKodu = tbStokSinifi.sSinifKodu" & seciliClassno & _
                        " INNER JOIN tbAlisVeris INNER JOIN tbStokFisiDetayi ON tbAlisVeris.nAlisverisID = tbStokFisiDetayi.nAlisverisID INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID ON tbStokSinifi.nStokID = tbStok.nStokID " & _
                        "Where  tbAlisVeris.sFisTipi IN ('K','P') AND tbSSinif" & seciliClassno & ".sAciklama like '" & siniflamaAciklama & "%' " & _
                        "UNION ALL " & _
                        "SELECT tbAlisVeris.nAlisverisID , tbAlisverisSiparis.nStokID , tbSSinif" & seciliClassno & ".sSinifKodu , tbSSinif" & seciliClassno & ".sAciklama " & _
                        "FROM tbSSinif" & seciliClassno & " INNER JOIN tbStokSinifi ON tbSSinif" & seciliClassno & ".sSinifKodu = tbStokSinifi.sSinifKodu" & seciliClassno & _
                        " INNER JOIN tbAlisVeris INNER JOIN tbAlisverisSiparis ON tbAlisVeris.nAlisverisID = tbAlisverisSiparis.nAlisverisID INNER JOIN tbStok ON tbAlisverisSiparis.nStokID = tbStok.nStokID ON tbStokSinifi.nStokID = tbStok.nStokID " & _
                        "WHERE (tbAlisVeris.sFisTipi IN ('SK' , 'SP')) AND tbSSinif" & seciliClassno & ".sAciklama like '" & siniflamaAciklama & "%') " & _
                        "SatisSinif Where sAciklama like '" & siniflamaAciklama & "%') "
        End If
        ' With "Satış:", the customer must have at least one order line whose invoice date is in
        ' the picker range. The line must also have nGirisCikis = 3, a quantity lGCMiktar
        ' different from bEkAlan1, slip type SP or SK, and an approval date equal to the fixed
        ' placeholder. Only nMusteriID of the inner SELECT is used by the IN, but its inner joins
        ' to tbDepo and tbRenk still require matching depot and colour rows.
        If ((sec_tarih.Text = "Satış:") = True) Then
            dinamikSorgu = dinamikSorgu & " AND tbMusteri.nMusteriID IN " & _
                        "(SELECT DISTINCT nMusteriID FROM " & _
                        "(SELECT tbAlisVeris.nAlisverisID AS ALISVERISNO , tbAlisVeris.sFisTipi AS IZAHAT , tbMusteri.nMusteriID , tbStok.sKodu , tbStok.sModel , " & _
                        "tbStok.sRenk , tbRenk.sRenkAdi , tbStok.sBeden , tbStok.sKavala , tbStok.sAciklama , " & _
                        "(SELECT isnull(SUM(tbStokFisiDetayi.lGirisMiktar1 - tbStokFisiDetayi.lCikisMiktar1) , 0) FROM tbStokFisiDetayi WHERE tbStok.nStokID = tbStokFisiDetayi.nStokID) AS Mevcut , " & _
                        "(SELECT sSinifKodu1 FROM tbStokSinifi WHERE nStokID = tbStok.nStokID) AS sSinifKodu1 , " & _
                        "tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1 AS Miktar , tbAlisverisSiparis.lBrutFiyat , " & _
                        "(tbAlisverisSiparis.lBrutTutar - tbAlisverisSiparis.lIskontoTutari) * (tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1) / tbAlisverisSiparis.lGCMiktar AS Tutar , " & _
                        "RTRIM(tbDepo.sDepo) + ' ' + RTRIM(tbDepo.sAciklama) AS Depo , tbAlisVeris.lFaturaNo , tbAlisVeris.dteFaturaTarihi , " & _
                        "tbAlisverisSiparis.dteTeslimEdilecek , tbAlisverisSiparis.dteOnayTarihi , tbAlisverisSiparis.dteTeslimEdilen , " & _
                        "CASE tbAlisverisSiparis.bekalan2 " & _
                        "WHEN '' THEN '01/01/1900' " & _
                        "ELSE (SELECT dteIslemTarihi FROM tbStokFisiDetayi WHERE nIslemID = tbAlisverisSiparis.bEkAlan2) END AS Expr1 " & _
                        "FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID " & _
                            "INNER JOIN tbMusteri ON tbAlisVeris.nMusteriID = tbMusteri.nMusteriID INNER JOIN tbStok ON tbAlisverisSiparis.nStokID = tbStok.nStokID " & _
                            "INNER JOIN tbDepo ON tbAlisverisSiparis.sMagazaKodu = tbDepo.sDepo INNER JOIN tbRenk ON tbStok.sRenk = tbRenk.sRenk " & _
                        "WHERE (tbAlisverisSiparis.nGirisCikis = 3) " & _
                            "AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) " & _
                            "AND (tbMusteri.lKodu BETWEEN 0 AND 999999999) " & _
                            "AND (tbAlisVeris.dteFaturaTarihi BETWEEN '" & dFromDate & "' AND '" & dToDate & "') AND (tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND (tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') " & _
                            "AND (tbAlisverisSiparis.dteTeslimEdilecek BETWEEN '01/01/1900' AND '31/12/2048') " & stokSinifSorgusu & " ) t)"
        Else
            ' "Teslimat:" applies the same order-line conditions but tests the expected delivery
            ' date against the range. Any other text adds no date filter, so customers are not
            ' limited to pending orders.
            If ((sec_tarih.Text = "Teslimat:") = True) Then
                dinamikSorgu = dinamikSorgu & " AND tbMusteri.nMusteriID IN " & _
                         "(SELECT DISTINCT nMusteriID FROM " & _
                         "(SELECT tbAlisVeris.nAlisverisID AS ALISVERISNO , tbAlisVeris.sFisTipi AS IZAHAT , tbMusteri.nMusteriID , tbStok.sKodu , tbStok.sModel , " & _
                            "tbStok.sRenk , tbRenk.sRenkAdi , tbStok.sBeden , tbStok.sKavala , tbStok.sAciklama , " & _
                            "(SELECT isnull(SUM(tbStokFisiDetayi.lGirisMiktar1 - tbStokFisiDetayi.lCikisMiktar1) , 0) FROM tbStokFisiDetayi WHERE tbStok.nStokID = tbStokFisiDetayi.nStokID) AS Mevcut , " & _
                            "(SELECT sSinifKodu1 FROM tbStokSinifi WHERE nStokID = tbStok.nStokID) AS sSinifKodu1 , " & _
                            "tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1 AS Miktar , tbAlisverisSiparis.lBrutFiyat , " & _
                            "(tbAlisverisSiparis.lBrutTutar - tbAlisverisSiparis.lIskontoTutari) * (tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1) / tbAlisverisSiparis.lGCMiktar AS Tutar , " & _
                            "RTRIM(tbDepo.sDepo) + ' ' + RTRIM(tbDepo.sAciklama) AS Depo , tbAlisVeris.lFaturaNo , tbAlisVeris.dteFaturaTarihi , " & _
                            "tbAlisverisSiparis.dteTeslimEdilecek , tbAlisverisSiparis.dteOnayTarihi , tbAlisverisSiparis.dteTeslimEdilen , " & _
                            "CASE tbAlisverisSiparis.bekalan2 " & _
                            "WHEN '' THEN '01/01/1900' " & _
                            "ELSE (SELECT dteIslemTarihi FROM tbStokFisiDetayi WHERE nIslemID = tbAlisverisSiparis.bEkAlan2) END AS Expr1 " & _
                        "FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID " & _
                            "INNER JOIN tbMusteri ON tbAlisVeris.nMusteriID = tbMusteri.nMusteriID INNER JOIN tbStok ON tbAlisverisSiparis.nStokID = tbStok.nStokID " & _
                            "INNER JOIN tbDepo ON tbAlisverisSiparis.sMagazaKodu = tbDepo.sDepo INNER JOIN tbRenk ON tbStok.sRenk = tbRenk.sRenk " & _
                        "WHERE (tbAlisverisSiparis.nGirisCikis = 3) " & _
                            "AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) " & _
                            "AND (tbMusteri.lKodu BETWEEN 0 AND 999999999) " & _
                            "AND (tbAlisverisSiparis.dteTeslimEdilecek BETWEEN '" & dFromDate & "' AND '" & dToDate & "') AND (tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND (tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') " & stokSinifSorgusu & ") t)"
            End If
        End If

        Dim ilRow As Integer

        ' Keeps customers with at least one guarantor with a non-empty name in either guarantor
        ' table.
        If sec_bKefil.Checked Then
            dinamikSorgu = dinamikSorgu & " AND tbMusteri.nMusteriID IN (SELECT nMusteriID FROM (SELECT * FROM tbMusteriKefil1 WHERE sAdi <> '' UNION ALL" & _
                                                " SELECT * FROM tbMusteriKefil2 WHERE sAdi <> '') Kefil)  "
        End If

        Dim islem_durum As Boolean
        islem_durum = False

        ' SET DATEFORMAT dmy makes the server read the spliced dates day first, and READ
        ' UNCOMMITTED lets the query read without waiting for locks. Because every join is INNER,
        ' a customer is listed only if it has a tbMusteriSinifi row and all five class codes match
        ' a row in their tables. SOZLESME is the card number with the newest registration date,
        ' and KefilSayisi counts named guarantors in both tables. The row actions read the columns
        ' lKodu, nMusteriID and Musteri.
        dataset1 = sorgu("set dateformat dmy SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                "SELECT tbMusteri.nMusteriID, tbMusteri.sMagaza, tbMusteri.lKodu, tbMusteri.sAdi, tbMusteri.sSoyadi, " & _
                                "tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi AS Musteri, tbMusteri.nCinsiyet, tbMusteri.lAylikGelir, " & _
                                "tbMusteri.dteKartAcilisTarihi, tbMusteri.nIskontoPesin, tbMusteri.nIskontoKredili, tbMusteri.sUnvan, " & _
                                "tbMusteri.sVergiDairesi, tbMusteri.sVergiNo, tbMusteri.bYazismaEvAdresinemi, tbMusteri.sEmail, " & _
                                "tbMusteri.sIsYeriAdi, " & _
                                "tbMusteri.sIsAdresi1 + ' ' + tbMusteri.sIsAdresi2 + ' ' + tbMusteri.sIsSemt + ' ' + tbMusteri.sIsIl + ' ' + tbMusteri.sIsPostaKodu AS sIsAdresi, " & _
                                "tbMusteri.sIsTelefonu, " & _
                                "tbMusteri.sEvAdresi1 + ' ' + tbMusteri.sEvAdresi2 + ' ' + tbMusteri.sEvSemt + ' ' + tbMusteri.sEvPostaKodu + ' ' + tbMusteri.sEvIl AS sEvAdresi, " & _
                                "tbMusteri.sEvTelefonu, tbMusteri.sSigortaNo, tbMusteri.bEvlimi, tbMusteri.dteEvlilikTarihi, " & _
                                "tbMusteri.dteDogumTarihi, tbMusteri.sDogumYeri, tbMusteri.sEhliyetNo, tbMusteri.sKanGrubu, tbMusteri.dteKayitTarihi, " & _
                                "tbMusteri.sAciklama1 + ' ' + tbMusteri.sAciklama2 + ' ' + tbMusteri.sAciklama3 + ' ' + tbMusteri.sAciklama4 + ' ' + tbMusteri.sAciklama5 AS ISTIHBARAT, " & _
                                "tbMusteri.sGSM, tbMusteri.sFax, " & _
                                "(SELECT TOP 1 nKartNo FROM tbMusteriKarti WHERE nMusteriID = tbMusteri.nMusteriID ORDER BY dteKayitTarihi DESC) AS SOZLESME, " & _
                                "tbMSinif1.sAciklama AS Sınıf1, tbMSinif2.sAciklama AS Sınıf2, tbMSinif3.sAciklama AS Sınıf3, " & _
                                "tbMSinif4.sAciklama AS Sınıf4, tbMSinif5.sAciklama AS Sınıf5," & _
                                "(SELECT ISNULL(COUNT(*),0) AS KefilSayisi FROM (SELECT * FROM tbMusteriKefil1 WHERE sAdi <> '' UNION ALL" & _
                                                " SELECT * FROM tbMusteriKefil2 WHERE sAdi <> '') Kefil WHERE (nMusteriID = tbMusteri.nMusteriID)) as KefilSayisi " & _
                                            "FROM tbMusteri INNER JOIN tbMusteriSinifi ON tbMusteri.nMusteriID = tbMusteriSinifi.nMusteriID " & _
                                                "INNER JOIN tbMSinif1 ON tbMusteriSinifi.sSinifKodu1 = tbMSinif1.sSinifKodu INNER JOIN tbMSinif2 ON tbMusteriSinifi.sSinifKodu2 = tbMSinif2.sSinifKodu " & _
                                                "INNER JOIN tbMSinif3 ON tbMusteriSinifi.sSinifKodu3 = tbMSinif3.sSinifKodu INNER JOIN tbMSinif4 ON tbMusteriSinifi.sSinifKodu4 = tbMSinif4.sSinifKodu " & _
                                                "INNER JOIN tbMSinif5 ON tbMusteriSinifi.sSinifKodu5 = tbMSinif5.sSinifKodu " & _
                                                dinamikSorgu & " ")
        dataset1.Tables(0).DefaultView.AllowNew = False ' a read-only grid has no new row to edit when the list is empty
        dg.DataSource = dataset1.Tables(0)
        ilRow = 0
        ' The loop counts every row of the table, so the label shows the same number as
        ' Rows.Count.
        For Each krow In dataset1.Tables(0).Rows
            ilRow = ilRow + 1
        Next
        lbl_info.Text = "[Kayıt: " & ilRow & "]"
        ' sorgulatma_**************************************************************************
        krow = Nothing
        ilRow = 0
        ' The earlier row is selected again only if the grid shows more rows than its index. A row
        ' that is now beyond the visible rows, or missing after the reload, keeps the grid's
        ' default selection.
        If dg.VisibleRowCount > nSatir Then
            dg.CurrentRowIndex = nSatir
            dg.Select(dg.CurrentRowIndex)
        End If


    End Sub
#End Region

#Region "sorgu"
    ''' <summary>
    ''' Empties the current DataSet first, and the Try absorbs the failure when dataset1 is still
    ''' Nothing on the first search. It then fills a new DataSet on a new connection and returns it,
    ''' and the caller assigns it to dataset1.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet


        Try
            dataset1.Clear()
        Catch ex As Exception
        End Try

        Dim command As New SqlCommand
        Dim adapter As New Data.SqlClient.SqlDataAdapter
        Dim sArabirim As SqlConnection = New SqlConnection(sConnection)
        Dim ds As DataSet
        Dim i As Integer

        ' ResetCommandTimeout puts the timeout back to the provider default, so the zero set just
        ' before does not stay in effect.
        command.CommandTimeout = 0
        command.ResetCommandTimeout()
        adapter.SelectCommand = command
        command.CommandText = query
        command.Connection = sArabirim

        Try
            ' The connection was created just above, so it is always closed here and is always
            ' opened.
            If sArabirim.State = ConnectionState.Closed Then
                sArabirim.Open()
            End If

            ds = New DataSet
            i = adapter.Fill(ds, "TABLE1")
        Finally
            sArabirim.Close()
        End Try

        Return ds

    End Function
#End Region

#Region "sorgu_kriter_string"
    ' Kosullu sorgu satırını oluşturan fonk.*************************************************
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        Dim kosul As String
        kosul = ""
        deger = Replace(deger, "'", "''")

        If (kriter = "Başlar") Then
            kosul = " LIKE '" & deger & "%' "
        ElseIf (kriter = "Biter") Then
            kosul = " LIKE '%" & deger & "' "
        ElseIf (kriter = "İçerir") Then
            kosul = " LIKE '%" & deger & "%' "
        ElseIf (kriter = "Boş") Then
            kosul = " IS NULL "
        ElseIf (kriter = "Dolu") Then
            kosul = " <> '' "
        ElseIf (kriter = "Farklı") Then
            kosul = " <> '" & deger & "' "
        ElseIf (kriter = "Büyük") Then
            ' Büyük and Küçük compare against a quoted value, so on text columns the order follows
            ' the collation, and '9' is greater than '10'.
            kosul = " >  '" & deger & "' "
        ElseIf (kriter = "Küçük") Then
            kosul = " < '" & deger & "' "
        ElseIf (kriter = "Eşittir") Then
            kosul = " = '" & deger & "' "
        ElseIf (kriter = "Aralık") Then
            ' The text gives both ends of the range, "from-to"; one value alone is both ends.
            Dim uclar() As String = Split(deger, "-", 2)
            kosul = " BETWEEN '" & uclar(0) & "' AND '" & uclar(uclar.Length - 1) & "' "
        End If

        Return kosul
    End Function
#End Region

#Region "Cari_Yeni"
    ''' <summary>
    ''' The card form is created before the permission check, and it is disposed whether or not the
    ''' check passes. After an OK, the new customer's first name is put into the search box, but the
    ''' list is not reloaded until the user searches again.
    ''' </summary>
    Private Sub Cari_Yeni()
        Dim hrm_yeni As New frm_Musteri_Kart
        hrm_yeni.sConnection = sConnection
        hrm_yeni.sKullanici = sKullanici
        hrm_yeni.yeni = True
        If yetki_kontrol(Kullanici, "frm_musteri_kart_kisa", True, 0) Then
            If hrm_yeni.ShowDialog = Windows.Forms.DialogResult.OK Then
                txt_sAra.Text = hrm_yeni.txt_sAdi.Text
                txt_sAra.Focus()
                txt_sAra.SelectAll()
            End If
        End If
        hrm_yeni.Dispose()
    End Sub
#End Region

#Region "Cari_Duzelt"
    ''' <summary>
    ''' Takes the selected row by grid index from dataset1, so grid rows and table rows must keep
    ''' the same order. The card opens with save and delete disabled, and the search is then run
    ''' again with the same row index so the selection returns to that row.
    ''' </summary>
    Private Sub Cari_Duzelt()

        Dim drow As DataRow
        Dim hrm_duzelt As frm_Musteri_Kart
        If dataset1.Tables(0).Rows.Count > 0 Then
            drow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            Dim pRow As Integer
            pRow = dg.CurrentRowIndex
            hrm_duzelt = New frm_Musteri_Kart
            hrm_duzelt.nFirmaNo = nFirmaNo
            hrm_duzelt.nDonemNo = nDonemNo
            hrm_duzelt.sConnection = sConnection
            hrm_duzelt.lKodu = drow("lKodu")
            hrm_duzelt.nMusteriID = drow("nMusteriID")
            hrm_duzelt.txt_lKodu.Text = drow("lKodu")
            hrm_duzelt.txt_sAdi.Text = drow("sAdi")
            hrm_duzelt.txt_sSoyadi.Text = drow("sSoyadi")
            hrm_duzelt.yeni = False
            hrm_duzelt.btn_kaydet.Enabled = False
            hrm_duzelt.btn_sil.Enabled = False
            hrm_duzelt.ShowDialog()
            hrm_duzelt.Close()
            hrm_duzelt.Dispose()

            hrm_duzelt = Nothing

            ara(pRow)
            dg.Focus()
        End If

    End Sub
#End Region

#Region "Cari_hareketleri"
    ''' <summary>
    ''' Passes the selected customer's id, code and full name to the transactions form. The list is
    ''' not reloaded afterwards.
    ''' </summary>
    Private Sub Cari_hareketleri()
        Dim drow As DataRow
        Dim hrm_hareket As frm_Musteri_Hareketleri
        If dataset1.Tables(0).Rows.Count > 0 Then
            drow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            hrm_hareket = New frm_Musteri_Hareketleri
            hrm_hareket.nFirmaNo = nFirmaNo
            hrm_hareket.nDonemNo = nDonemNo
            hrm_hareket.sConnection = sConnection
            hrm_hareket.lKodu = drow("lKodu")
            hrm_hareket.nMusteriID = drow("nMusteriID")
            hrm_hareket.Musteri = drow.Item("Musteri")
            hrm_hareket.lbl_sKodu.Text = drow.Item("lKodu")
            hrm_hareket.lbl_sAciklama.Text = drow.Item("Musteri")
            hrm_hareket.ShowDialog()
            hrm_hareket.Close()
            hrm_hareket.Dispose()
            hrm_hareket = Nothing

            dg.Focus()
        End If
    End Sub
#End Region

#Region "Cari_bakiye"
    ''' <summary>
    ''' The balance form receives nMusteriID through its sKodu field, while the code and full name
    ''' are only shown in its labels.
    ''' </summary>
    Private Sub Cari_bakiye()
        Dim drow As DataRow
        Dim hrm_bakiye As frm_Musteri_Bakiye
        If dataset1.Tables(0).Rows.Count > 0 Then
            drow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            hrm_bakiye = New frm_Musteri_Bakiye
            hrm_bakiye.nFirmaNo = nFirmaNo
            hrm_bakiye.nDonemNo = nDonemNo
            hrm_bakiye.sConnection = sConnection
            hrm_bakiye.sKodu = drow.Item("nMusteriID")
            hrm_bakiye.lbl_sKodu.Text = drow.Item("lKodu")
            hrm_bakiye.lbl_sAciklama.Text = drow.Item("Musteri")
            hrm_bakiye.ShowDialog()
            hrm_bakiye.Close()
            hrm_bakiye.Dispose()
            hrm_bakiye = Nothing
            dg.Focus()
        End If
    End Sub
#End Region

#Region "Cari_Iletisim"
    Private Sub Cari_Iletisim()
        Dim drow As DataRow
        Dim hrm_Iletisim As frm_Cari_Iletisim
        If dataset1.Tables(0).Rows.Count > 0 Then
            drow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            hrm_Iletisim = New frm_Cari_Iletisim
            hrm_Iletisim.nFirmaNo = nFirmaNo
            hrm_Iletisim.nDonemNo = nDonemNo
            hrm_Iletisim.sConnection = sConnection
            hrm_Iletisim.nFirmaID = drow.Item("nFirmaID")
            hrm_Iletisim.lbl_sKodu.Text = drow.Item("sKodu")
            hrm_Iletisim.lbl_sAciklama.Text = drow.Item("sAciklama")
            hrm_Iletisim.ShowDialog()
            hrm_Iletisim.Close()
            hrm_Iletisim.Dispose()
            hrm_Iletisim = Nothing
            dg.Focus()
        End If
    End Sub
#End Region

#Region "analiz_bekleyen"
    ''' <summary>
    ''' The analysis form always gets the fixed widest date range, whatever the pickers show. It is
    ''' shown modally, and the reference is then dropped without Dispose.
    ''' </summary>
    Private Sub analiz_bekleyen()
        Dim drow As DataRow
        Dim hrm_analiz_bekleyen As frm_satis_bekleyen_onaysiz
        If dataset1.Tables(0).Rows.Count > 0 Then
            drow = dataset1.Tables(0).Rows(dg.CurrentRowIndex)
            hrm_analiz_bekleyen = New frm_satis_bekleyen_onaysiz
            hrm_analiz_bekleyen.nFirmaNo = nFirmaNo
            hrm_analiz_bekleyen.nDonemNo = nDonemNo
            hrm_analiz_bekleyen.sConnection = sConnection
            hrm_analiz_bekleyen.lKodu = drow.Item("lKodu")
            hrm_analiz_bekleyen.tarih1 = "01/01/1900"
            hrm_analiz_bekleyen.tarih2 = "31/12/2048"
            hrm_analiz_bekleyen.sKullanici = sKullanici
            hrm_analiz_bekleyen.lbl_sKodu.Text = drow.Item("lKodu")
            hrm_analiz_bekleyen.lbl_sAciklama.Text = drow.Item("Musteri")
            hrm_analiz_bekleyen.ShowDialog()
            drow = Nothing
            hrm_analiz_bekleyen = Nothing
        End If
    End Sub
#End Region

#Region "sorgu"
    ''' <summary>
    ''' When islemstatus is set, an OK result on a modal form closes it, and dataset1 and the grid
    ''' selection are left as they were. With no rows, or with islemstatus False, nothing happens.
    ''' </summary>
    Private Sub sorgu()
        If dataset1.Tables(0).Rows.Count > 0 Then
            If islemstatus = True Then
                If dataset1.Tables(0).Rows.Count > 0 Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else

                End If
            Else
            End If


        Else

        End If
    End Sub
#End Region

#Region "Button2"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

#Region "Button3"
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sorgu()
    End Sub
#End Region

#Region "txt_sAra.GotFocus"
    ''' <summary>
    ''' The on-screen keyboard opens when the search box gets focus, and txt_sAra_Validated hides it
    ''' again.
    ''' </summary>
    Private Sub txt_sAra_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub
#End Region

#Region "txt_sAra.KeyDown"
    Private Sub txt_sAra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        ' Enter runs the same search as Button1 and selects the first row.
        If e.KeyCode = Keys.Enter Then
            ara(0)
        End If
    End Sub
#End Region

#Region "Form.Closing"
    ''' <summary>
    ''' The timer is stopped and disposed so that Tick no longer updates captions on a closing form.
    ''' </summary>
    Private Sub frm_Musteri_Liste_Bekleyen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub
#End Region

#Region "Form.Load"
    ''' <summary>
    ''' Both dates are set to today in the "Satış:" mode, so the first list shows customers with
    ''' pending unapproved orders invoiced today. If the caller filled the search box beforehand,
    ''' its chosen field is kept and only the criterion is set to Başlar.
    ''' </summary>
    Private Sub frm_Musteri_Liste_Bekleyen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_dteFisTarihi1.Value = Today
        txt_dteFisTarihi2.Value = Today
        sec_tarih.Text = "Satış:"
        If txt_sAra.Text = "" Then
            sec_konum.Text = "Adı+Soyadı"
            sec_kriter.Text = "Başlar"
        Else
            sec_kriter.Text = "Başlar"
        End If
        ara(0)
    End Sub
#End Region

#Region "Button6.Click"
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_hareketleri()
    End Sub
#End Region

#Region "Button7.Click"
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        analiz_bekleyen()
    End Sub
#End Region

#Region "Button5.Click"
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_bakiye()
    End Sub
#End Region

#Region "Button4.Click"
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_Yeni()
    End Sub
#End Region

#Region "Button8.Click"
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cari_Duzelt()
    End Sub
#End Region

#Region "Grid_SelectedIndexChanged"
    ''' <summary>
    ''' The whole row is selected again on every cell move, so the highlight follows the current
    ''' row.
    ''' </summary>
    Private Sub dg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.CurrentCellChanged
        dg.Select(dg.CurrentRowIndex)
    End Sub
#End Region

#Region "Timer1.Tick"
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick updates the clock caption and sets the title caption again.
        BarButtonItem9.Caption = Now.ToLongTimeString
        BarButtonItem8.Caption = "Müşteri Hesapları"
    End Sub
#End Region

#Region "txt_sAra.Validated"
    Private Sub txt_sAra_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.Validated
        InputKeyboard.HideKeyboard()
    End Sub
#End Region

#Region "keyboardpanel"
    Private Sub Keyboard1_keypress(ByVal sender As System.Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)
        ' SendKeys gives special meaning to characters such as +, ^, %, ~ and braces, so those
        ' keys reach the focused control as commands rather than as text.
        SendKeys.Send(e.KeyboardKeyPressed)
    End Sub
#End Region

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

#Region "txt_sSinifAciklama.DoubleClick"
    Private Sub txt_sSinifAciklama_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sSinifAciklama.DoubleClick
        InputKeyboard.ShowKeyboard(Me)
    End Sub
#End Region

#Region "txt_sSinifAciklama.GotFocus"
    Private Sub txt_sSinifAciklama_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sSinifAciklama.GotFocus

    End Sub
#End Region

#Region "txt_sSinifAciklama.Validating"
    ''' <summary>
    ''' The keyboard opened by double-clicking the class box is hidden when that box loses focus
    ''' through validation.
    ''' </summary>
    Private Sub txt_sSinifAciklama_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sSinifAciklama.Validating
        InputKeyboard.HideKeyboard()
    End Sub
#End Region

    ''' <summary>
    ''' The toolbar items run the same actions as the form buttons, and both BarButtonItem6 and
    ''' BarButtonItem7 close the form.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Cari_Yeni()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Cari_Duzelt()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        analiz_bekleyen()
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Cari_bakiye()
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Cari_hareketleri()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Me.Close()
    End Sub
End Class
