' Lists retail sales receipts for a date range in a DevExpress grid and opens the focused receipt
' or its customer or account in other forms. Load sets both date editors to today, maps sFisTipi
' and nGirisCikis to a caption in sec_FisTipi, fills the store and seller lookups through
' dataload_Depo, and only then calls ara. ara hands the filter controls to dataload, which builds
' one SQL text from separate WHERE fragments, runs it through sorgu and binds the result to
' gridcontrol1. Each detail action reads the focused row of GridView1 and gates on the row count
' of dataset1, the table sorgu clears before every query. POS edits and new receipts reload the
' list through ara when their dialog closes.
Option Explicit On
Imports System.Data.SqlClient
Imports Resco.CustomKeyboard
Imports System.ComponentModel
Imports System.Management

Public Class frm_PerakendeSatis_Liste

    ''' <summary>
    ''' Connection string sorgu uses for every query here and hands on to the account, customer and
    ''' stock forms; the POS form is given KeyCode.connection instead.
    ''' </summary>
    Public sConnection As String = ""

    ''' <summary>
    ''' Passed unchanged to every child form opened here; no query in this form filters on it.
    ''' </summary>
    Public nFirmaNo As Integer
    Public nDonemNo As Integer

    Public sKullanici As String = ""
    ''' <summary>
    ''' Load compares this against three-character padded codes such as "FA ", while Timer1_Tick
    ''' trims it first, so an unpadded "FA" sets the window title but leaves sec_FisTipi at its
    ''' designer value.
    ''' </summary>
    Public sFisTipi As String = ""
    ''' <summary>
    ''' Paired with sFisTipi in Load (1 and 2 for purchase, 3 and 4 for sales) to choose the caption
    ''' of sec_FisTipi.
    ''' </summary>
    Public nGirisCikis As Long = 1

    ''' <summary>
    ''' Cashier code that sets the scope of the list in dataload: "VC" and "YÖ" see every receipt,
    ''' "EA" and "İBO" see their store sMagaza, and any other code sees only receipts it rang up
    ''' itself.
    ''' </summary>
    Public sKasiyerRumuzu As String = "VC"

    ''' <summary>
    ''' Holds the table currently bound to the grid; the detail actions test its first table's row
    ''' count before reading the focused row.
    ''' </summary>
    Dim dataset1 As DataSet

    Dim loaded As Boolean = False


    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String
    Public sFiyatTipi4 As String
    Public sFiyatA As String
    Public sFiyatM As String

    Public sAltFiyatTipi As String = ""

    ''' <summary>
    ''' Handed to each POS form opened for a new or edited receipt.
    ''' </summary>
    Public bIptalYapabilirmi As Boolean

    Public nKasaNo As Long = 0
    Public sMagaza As String = ""

    ''' <summary>
    ''' This and the customer fields below are copied as-is into every POS form that Fis_ekle and
    ''' fis_duzelt open; they come from the form's caller, not from the focused grid row.
    ''' </summary>
    Public nMusteriID As Long = 0
    Public lKodu As Long = 0
    Public sAdi As String = ""
    Public sSoyadi As String = ""
    Public sAdres1 As String = ""
    Public sAdres2 As String = ""
    Public sIstihbarat As String = ""
    Public dteFisTarihi As Date

    ''' <summary>
    ''' Lookup tables bound to the store and seller editors by dataload_Depo.
    ''' </summary>
    Dim ds_depo, ds_Satici As DataSet

    ''' <summary>
    ''' Reloads the grid from the filter controls. sSatir is accepted but not used, and any error
    ''' during loading is shown in a message, leaving the grid as sorgu left it.
    ''' </summary>
    Private Sub ara(Optional ByVal sSatir As Integer = 0)
        ' The cursor is shown only while the query runs and hidden again afterwards, including
        ' after an error message, because the reset follows the Try block.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Cursor.Show()
        Try
            ' sec_FisTipi.Text goes in as the closing-state filter sKapama; captions that Load
            ' sets, such as "Teslimatlar", match none of its four values, so no balance filter is
            ' applied. The receipt number, buyer name and seller arguments are always empty here.
            dataload(CDate(DateEdit1.EditValue), CDate(DateEdit2.EditValue), Me.sKasiyerRumuzu, txt_sAra.Text, "", "", "", "", sec_FisTipi.Text)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Cursor.Hide()
    End Sub


    ''' <summary>
    ''' Both lookups are read without locks; sellers with an empty code are left out. The stored
    ''' defaults from KeyCode become the initial selection. On the first call from Load, dataset1 is
    ''' still Nothing, and sorgu's guarded Clear absorbs that.
    ''' </summary>
    Private Sub dataload_Depo()
        ds_depo = sorgu(KeyCode.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     RTRIM(sDepo) sDepo FROM         tbDepo ORDER BY sDepo"))
        ds_Satici = sorgu(KeyCode.sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     RTRIM(sSaticiRumuzu) sSaticiRumuzu FROM         tbSatici Where sSaticiRumuzu <> '' ORDER BY sSaticiRumuzu"))
        sec_sDepo.Properties.DataSource = ds_depo.Tables(0)
        sec_sDepo.Properties.DisplayMember = "sDepo"
        sec_sDepo.Properties.ValueMember = "sDepo"
        sec_sDepo.EditValue = KeyCode.sDepo

        sec_sSaticiRumuzu.Properties.DataSource = ds_Satici.Tables(0)
        sec_sSaticiRumuzu.Properties.DisplayMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.Properties.ValueMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.EditValue = KeyCode.sSaticiRumuzu
    End Sub


    ''' <summary>
    ''' Builds four fragments: sFisTipiKismiAdi (the date-range WHERE, also reused as the leading
    ''' WHERE of nested subqueries), musterikismiadi (customer and buyer filters),
    ''' alisverisKisminadi (cashier or store scope plus returns) and kapama (an outer filter on
    ''' derived balances). They are joined into one query over a derived table tbAlisverisler.
    ''' </summary>
    Private Sub dataload(ByVal tarih1 As Date, ByVal tarih2 As Date, ByVal kasiyerno As String, ByVal musterikodu As String, ByVal belgeno As String, ByVal sAvYapanAdi As String, ByVal sAvYapanSoyadi As String, ByVal sSaticiRumuzu As String, ByVal sKapama As String, Optional ByVal bIadeDegisim As Boolean = False, Optional ByVal bAvukatlik As Boolean = False, Optional ByVal bSatisYapilamaz As Boolean = False, Optional ByVal bTaksitHatali As Boolean = False)
        Dim alisverisKisminadi, musterikismiadi, belgenokismiadi, kapama, sFisTipiKismiAdi, sSaticiKismiAdi As String
        alisverisKisminadi = ""
        musterikismiadi = ""
        belgenokismiadi = ""
        kapama = ""
        sFisTipiKismiAdi = ""
        sSaticiKismiAdi = ""

        ' The dates are formatted by CStr in the current culture and parsed by the server under
        ' the "set dateformat dmy" that opens the final query, so they must come out day first.
        ' BETWEEN includes both ends.
        sFisTipiKismiAdi = sFisTipiKismiAdi & " Where tbAlisVeris.dteFaturaTarihi between '" & CStr(tarih1) & "' and '" & CStr(tarih2) & "' "

        ' The empty branches leave the scope fragment blank, so these cashiers see every store and
        ' cashier.
        If Trim(kasiyerno) = "VC" Then

        ElseIf Trim(kasiyerno) = "YÖ" Then

        ElseIf Trim(kasiyerno) = "EA" Or Trim(kasiyerno) = "İBO" Then
            alisverisKisminadi = " AND tbAlisVeris.sMagaza ='" & sMagaza & "' "
        Else
            alisverisKisminadi = " AND tbAlisVeris.sKasiyerRumuzu ='" & sKasiyerRumuzu & "' "
        End If

        ' The customer code goes in as the @musterikodu parameter, which sorgu always receives
        ' even when this clause is absent. bAvukatlik and bSatisYapilamaz below replace the
        ' fragment instead of appending to it, so either one drops the code filter, and
        ' bSatisYapilamaz overrides bAvukatlik.
        If Not musterikodu = "" Then
            musterikismiadi = " AND tbMusteri.lKodu = @musterikodu "
        End If
        If bAvukatlik Then
            musterikismiadi = " AND tbMusteri.nMusteriID IN (SELECT DISTINCT nMusteriID FROM         tbMusteriSinifi WHERE     (sSinifKodu6 <> '')) "
        End If
        If bSatisYapilamaz Then
            ' The inner joins require the customer's class row to match in all ten class tables,
            ' and at least one of those classes must be flagged bSatisYapilamaz.
            musterikismiadi = " AND tbMusteri.nMusteriID IN (SELECT DISTINCT tbMusteriSinifi.nMusteriID FROM         tbMusteriSinifi INNER JOIN                       tbMSinif1 ON tbMusteriSinifi.sSinifKodu1 = tbMSinif1.sSinifKodu INNER JOIN                       tbMSinif2 ON tbMusteriSinifi.sSinifKodu2 = tbMSinif2.sSinifKodu INNER JOIN                       tbMSinif3 ON tbMusteriSinifi.sSinifKodu3 = tbMSinif3.sSinifKodu INNER JOIN                       tbMSinif4 ON tbMusteriSinifi.sSinifKodu4 = tbMSinif4.sSinifKodu INNER JOIN                       tbMSinif5 ON tbMusteriSinifi.sSinifKodu5 = tbMSinif5.sSinifKodu INNER JOIN                       tbMSinif6 ON tbMusteriSinifi.sSinifKodu6 = tbMSinif6.sSinifKodu INNER JOIN                       tbMSinif7 ON tbMusteriSinifi.sSinifKodu7 = tbMSinif7.sSinifKodu INNER JOIN                       tbMSinif8 ON tbMusteriSinifi.sSinifKodu8 = tbMSinif8.sSinifKodu INNER JOIN                       tbMSinif9 ON tbMusteriSinifi.sSinifKodu9 = tbMSinif9.sSinifKodu INNER JOIN                       tbMSinif10 ON tbMusteriSinifi.sSinifKodu10 = tbMSinif10.sSinifKodu WHERE     (tbMSinif1.bSatisYapilamaz = 1) OR                       (tbMSinif2.bSatisYapilamaz = 1) OR                       (tbMSinif3.bSatisYapilamaz = 1) OR                       (tbMSinif4.bSatisYapilamaz = 1) OR                       (tbMSinif5.bSatisYapilamaz = 1) OR                       (tbMSinif6.bSatisYapilamaz = 1) OR                       (tbMSinif7.bSatisYapilamaz = 1) OR                       (tbMSinif8.bSatisYapilamaz = 1) OR                       (tbMSinif9.bSatisYapilamaz = 1) OR                       (tbMSinif10.bSatisYapilamaz = 1)) "
        End If
        ' The receipt number is compared as a quoted text literal against lFaturaNo, after
        ' trimming.
        If Not Trim(belgeno) = "" Then
            belgenokismiadi = " AND tbAlisVeris.lFaturaNo = '" & Trim(belgeno) & "' "
        End If

        ' Buyer name and surname are prefix matches: "Ay" matches "Ayşe" and "Ayla".
        If Not sAvYapanAdi = "" Then
            musterikismiadi = musterikismiadi & " And tbAlisVeris.sAlisVerisYapanAdi like '" & sAvYapanAdi & "%' "
        End If
        If Not sAvYapanSoyadi = "" Then
            musterikismiadi = musterikismiadi & " And tbAlisVeris.sAlisVerisYapanSoyadi like '" & sAvYapanSoyadi & "%' "
        End If

        If Not sFisTipi = "" Then


        End If

        ' Keeps receipts that have at least one stock-slip detail line or order line for this
        ' seller. The date fragment is reused as the subquery WHERE, so the seller condition
        ' follows it with "and".
        If Not Trim(sSaticiRumuzu) = "" Then
            musterikismiadi = musterikismiadi & " and tbAlisVeris.nAlisVerisID IN (SELECT nAlisVerisID FROM (SELECT nAlisVerisID , sSaticiRumuzu FROM tbStokFisiDetayi " & sFisTipiKismiAdi & " and sSaticiRumuzu ='" & sSaticiRumuzu & "' UNION ALL SELECT nAlisVerisID , sSaticiRumuzu FROM tbAlisVerisSiparis " & sFisTipiKismiAdi & " and sSaticiRumuzu = '" & sSaticiRumuzu & "') tbAlisVerisSaticisi)"
        End If


        ' These conditions apply to the outer derived table. Example: TUTAR 100 with lKapanan 100
        ' is "Kapalı", and TUTAR 100 with lKapanan 60 is "Açık" with lKalan 40. Any other text
        ' leaves kapama empty and lists everything.
        If sKapama = "[Tümü]" Then
            kapama = ""
        ElseIf sKapama = "Açık" Then
            kapama = " WHERE TUTAR <> lKapanan "
        ElseIf sKapama = "Kapalı" Then
            kapama = " WHERE TUTAR = lKapanan "
        ElseIf sKapama = "Müşteri" Then
            kapama = " WHERE nMusteriID > 0 "
        End If

        ' Keeps receipts with a negative issued quantity or a negative order quantity in the date
        ' range. Because the new value is built from the old alisverisKisminadi, the cashier or
        ' store scope ends up both inside the subquery and again after it.
        If bIadeDegisim Then
            alisverisKisminadi = alisverisKisminadi & "AND tbAlisVeris.nAlisVerisID IN (SELECT tbStokFisiDetayi.nAlisverisID FROM tbStokFisiDetayi INNER JOIN tbAlisVeris ON tbStokFisiDetayi.nAlisverisID = tbAlisVeris.nAlisverisID WHERE (tbStokFisiDetayi.lCikisMiktar1 < 0) AND (tbStokFisiDetayi.dteFisTarihi BETWEEN '" & CStr(tarih1) & "' AND '" & CStr(tarih2) & "') " & alisverisKisminadi & " UNION ALL SELECT tbAlisVeris.nAlisverisID FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID " & sFisTipiKismiAdi & " AND tbAlisVerisSiparis.lGCMiktar < 0) " & alisverisKisminadi & "  "
        End If

        ' Keeps receipts that have an instalment with a zero or negative amount.
        If bTaksitHatali Then
            musterikismiadi = musterikismiadi & "AND tbAlisVeris.nAlisVerisID IN (SELECT     nAlisVerisID FROM         tbTaksit WHERE     (lTutari <= 0))  "
        End If


        ' lKapanan sums payments with code 1 and all instalments, minus payments with code 3.
        ' Example: 60 paid in code 1, 40 in instalments and 10 in code 3 give 90, so TUTAR 100
        ' leaves lKalan 10. When there are no code-3 payments that branch yields NULL, which the
        ' outer SUM ignores. The inner join to tbMusteri drops receipts without a matching
        ' customer, and only fiş types K, P, SK and SP are listed.
        dataset1 = sorgu(KeyCode.sorgu_query("set dateformat dmy SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT *,ABS(TUTAR)-ABS(lKapanan) as lKalan FROM (SELECT tbMusteri.nMusteriID, tbMusteri.lKodu AS FIRMAKODU, tbMusteri.sAdi AS ADI, tbMusteri.sSoyadi AS SOYADI, tbAlisVeris.lFaturaNo AS BELGENO, tbAlisVeris.dteFaturaTarihi AS TARIH, tbAlisVeris.lToplamMiktar AS MIKTAR, tbAlisVeris.lNetTutar AS TUTAR, tbAlisVeris.nAlisverisID AS ALISVERISNO, tbAlisVeris.sFisTipi AS IZAHAT, tbAlisVeris.lVadeFarki AS VADEFARKI, tbAlisVeris.sMagaza AS MAGAZA, tbAlisVeris.sKasiyerRumuzu AS KASIYER, tbAlisVeris.nKasaNo," & _
                                      "tbAlisVeris.nGirisCikis AS GIRIS, tbAlisVeris.sYaziIle AS YAZI, tbMusteri.dteDogumTarihi AS DOGUMTARIHI, tbMusteri.dteEvlilikTarihi AS EVLILIKTARIHI, tbAlisVeris.dteKayitTarihi AS KAYIT, tbMusteri.sAciklama1 + ' ' + tbMusteri.sAciklama2 + ' ' + tbMusteri.sAciklama3 + ' ' + tbMusteri.sAciklama4 + ' ' + tbMusteri.sAciklama5 AS ISTIHBARAT, tbAlisVerisAdres.sAciklama, tbAlisVerisAdres.sAdres1, tbAlisVerisAdres.sAdres2, tbAlisVerisAdres.sSemt, tbAlisVerisAdres.sIl, tbAlisVerisAdres.sUlke, tbAlisVerisAdres.sPostaKodu, tbAlisVerisAdres.sVergiDairesi, tbAlisVerisAdres.sVergiNo," & _
                                      "tbAlisVeris.sAlisverisYapanAdi, tbAlisVeris.sAlisverisYapanSoyadi," & _
                                      "(SELECT ISNULL(SUM(lTutar) , 0) FROM tbAVHediyeCeki WHERE sHediyeCekiTipi = 'ParaPU_KAZ' AND nAlisVerisID = tbAlisVeris.nAlisVerisID) AS lKazanilanPuan, " & _
                                      "(SELECT ISNULL(SUM(lTutar) , 0) FROM tbAVHediyeCeki WHERE sHediyeCekiTipi = 'ParaPU_HAR' AND nAlisVerisID = tbAlisVeris.nAlisVerisID) AS lHarcananPuan," & _
                                      "tbAlisVeris.lMalIskontoTutari, tbAlisVeris.nDipIskontoYuzdesi, tbAlisVeris.lDipIskontoTutari, tbAlisVeris.lPesinat," & _
                                      "(SELECT ISNULL(SUM(lOdemeTutar) , 0) AS lOdemeTutar FROM (SELECT ISNULL(SUM(lOdemeTutar) , 0) AS lOdemeTutar FROM tbOdeme WHERE (nOdemeKodu = 1) AND (nAlisverisID = tbAlisVeris.nAlisVerisID) UNION ALL SELECT ISNULL(SUM(lTutari) , 0) AS lOdemeTutar FROM tbTaksit WHERE nAlisVerisID = tbAlisVeris.nAlisVerisID UNION ALL SELECT - SUM(lOdemeTutar) AS lOdemeTutar FROM tbOdeme WHERE (nAlisverisID = tbAlisVeris.nAlisVerisID) AND (nOdemeKodu = 3)) Kapatma) AS lKapanan FROM tbAlisVeris INNER JOIN tbMusteri ON tbAlisVeris.nMusteriID = tbMusteri.nMusteriID LEFT OUTER JOIN tbAlisVerisAdres ON tbAlisVeris.nAlisverisID = tbAlisVerisAdres.nAlisVerisID " & sFisTipiKismiAdi & " " & musterikismiadi & " AND (tbAlisVeris.sFisTipi IN ('K','P','SK','SP') ) " & alisverisKisminadi & ") tbAlisverisler " & kapama & " "), New SqlParameter() {New SqlParameter("@musterikodu", Trim(musterikodu))})

        ' The table itself is the data source, so DataMember is cleared to keep the grid from
        ' looking for a named child list.
        gridcontrol1.DataSource = dataset1.Tables(0)
        gridcontrol1.DataMember = Nothing

        ' Focus goes back to the grid so the keyboard works on the rows straight after each
        ' reload.
        gridcontrol1.Select()
    End Sub

    ''' <summary>
    ''' Runs one SELECT on a new connection and returns the rows in a new DataSet under the table
    ''' name "TABLE1"; callers read it as Tables(0). A CommandTimeout of 0 lets the command wait
    ''' with no limit. Errors from Open or Fill reach the caller after the Finally block has closed
    ''' the connection, so ara catches them for the grid load.
    ''' </summary>
    Private Function sorgu(ByVal query As String, Optional ByVal parametreler As SqlParameter() = Nothing) As DataSet
        Dim ds As DataSet
        Try
            ' Every query, including the lookup queries, first empties the grid's current data.
            ' The Try absorbs the failure when dataset1 is still Nothing.
            dataset1.Clear()
        Catch ex As Exception
        End Try
        Dim da As SqlDataAdapter
        Dim cm As SqlCommand
        Dim cn As SqlConnection
        Dim lngRegsAffected As Integer


        cm = New SqlCommand
        da = New SqlDataAdapter

        cn = New SqlConnection(sConnection)
        cm.CommandTimeout = 0
        da.SelectCommand = cm
        cm.CommandText = query
        cm.Connection = cn
        If parametreler IsNot Nothing Then
            ' An SqlParameter can belong to only one command's collection, so callers build new
            ' parameter objects for each call, as dataload does.
            cm.Parameters.AddRange(parametreler)
        End If
        ds = New DataSet
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            lngRegsAffected = da.Fill(ds, "TABLE1")
        Finally
            cn.Close()
            cm.Dispose()
            da.Dispose()
        End Try


        Return ds

    End Function
    ''' <summary>
    ''' Turns a criterion name into the comparison text that follows a column name. For example,
    ''' "AB" with "Başlar" gives " LIKE 'AB%' " and with "Eşittir" gives " = 'AB' ". "Boş" and
    ''' "Dolu" ignore deger, and an unknown criterion returns an empty string.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        Dim kosul As String = ""
        If kriter = "Başlar" Then
            kosul = " LIKE '" & deger & "%' "
        ElseIf kriter = "Biter" Then
            kosul = " LIKE '%" & deger & "' "
        ElseIf kriter = "İçerir" Then
            kosul = " LIKE '%" & deger & "%' "
        ElseIf kriter = "Boş" Then
            kosul = " IS NULL "
        ElseIf kriter = "Dolu" Then
            kosul = " <> '' "
        ElseIf kriter = "Farklı" Then
            kosul = " <> '" & deger & "' "
        ElseIf kriter = "Büyük" Then
            kosul = " >  '" & deger & "' "
        ElseIf kriter = "Küçük" Then
            kosul = " < '" & deger & "' "
        ElseIf kriter = "Eşittir" Then
            kosul = " = '" & deger & "' "
        End If
        Return kosul
    End Function


    ''' <summary>
    ''' Opens the POS form with the form-level cashier and customer context and no receipt ID, then
    ''' reloads the list once the dialog closes.
    ''' </summary>
    Private Sub Fis_ekle(ByVal sFisTipi As String, ByVal nGirisCikis As Integer)
        Dim frm As New frm_Pos
        frm.bIptalYapabilirmi = bIptalYapabilirmi
        frm.sKasiyerRumuzu = Me.sKasiyerRumuzu
        frm.nKasaNo = Me.nKasaNo
        frm.sMagaza = Me.sMagaza

        frm.nMusteriID = Me.nMusteriID
        frm.e_nMusteriID = Me.nMusteriID
        frm.ee_nMusteriID = Me.nMusteriID
        frm.lKodu = CStr(Me.lKodu)
        frm.sAdi = Me.sAdi
        frm.sSoyadi = Me.sSoyadi
        frm.sAdres1 = Me.sAdres1
        frm.sAdres2 = Me.sAdres2
        frm.sIstihbarat = Me.sIstihbarat

        frm.dteFisTarihi = Me.dteFisTarihi
        frm.Connection = KeyCode.connection
        frm.ShowDialog()

        ' Reloading after the modal dialog returns picks up whatever the POS form saved.
        ara(0)

    End Sub

#Region "Fiş işlemleri"
    ''' <summary>
    ''' Opens the focused receipt in the POS form, then reloads and tries to refocus the same row
    ''' position. Nothing happens when the grid has no rows or the filter row has the focus (it has no
    ''' data row).
    ''' </summary>
    Private Sub fis_duzelt()
        If GridView1.RowCount > 0 AndAlso Not GridView1.IsFilterRow(GridView1.FocusedRowHandle) Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Pos
            frm.bIptalYapabilirmi = bIptalYapabilirmi
            frm.sKasiyerRumuzu = Me.sKasiyerRumuzu
            frm.nKasaNo = Me.nKasaNo
            frm.sMagaza = Me.sMagaza
            frm.nMusteriID = Me.nMusteriID
            frm.e_nMusteriID = Me.nMusteriID
            frm.ee_nMusteriID = Me.nMusteriID
            frm.lKodu = CStr(Me.lKodu)
            frm.sAdi = Me.sAdi
            frm.sSoyadi = Me.sSoyadi
            frm.sAdres1 = Me.sAdres1
            frm.sAdres2 = Me.sAdres2
            frm.sIstihbarat = Me.sIstihbarat

            frm.dteFisTarihi = Me.dteFisTarihi
            frm.Connection = KeyCode.connection
            ' ALISVERISNO is the aliased nAlisverisID from dataload's query; it is handed over as
            ' text.
            frm.nAlisVerisID = CStr(dr("ALISVERISNO"))
            ' The handle is saved before the dialog because ara rebinds the grid. Since a handle
            ' is only a position, after the reload it may point at a different receipt if rows
            ' were added or reordered.
            Dim nSatir As Integer = GridView1.FocusedRowHandle
            frm.ShowDialog()
            frm.Close()
            frm = Nothing
            dr = Nothing

            ara(nSatir)
            Try
                ' The Try absorbs any failure when the saved handle no longer exists, for example
                ' when the reload returns fewer rows.
                GridView1.FocusedRowHandle = nSatir
            Catch ex As Exception
            End Try
            nSatir = 0
        End If
    End Sub
#End Region


#Region "Cari işlemleri"
    ''' <summary>
    ''' Runs only when the loaded table has rows. It opens account movements for the sKodu and
    ''' sAciklama of the row focused in GridView1, then returns focus to the grid.
    ''' </summary>
    Private Sub Cari_hareketleri()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Hareketleri
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.sKodu = CStr(dr("sKodu"))
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            Me.gridcontrol1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Cari_hareketleri, opening the account balance form for the focused row.
    ''' </summary>
    Private Sub Cari_bakiye()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Bakiye
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.sKodu = CStr(dr("sKodu"))
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            Me.gridcontrol1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the contact form; unlike its neighbours it passes the row's nFirmaID as the key.
    ''' </summary>
    Private Sub Cari_Iletisim()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Cari_Iletisim
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.nFirmaID = CStr(dr("nFirmaID"))
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            Me.gridcontrol1.Focus()
        End If

    End Sub
#End Region

#Region "Stok işlemleri"

    ''' <summary>
    ''' Opens the stock print form with blank code and description labels; nothing here depends on
    ''' the grid or its selection.
    ''' </summary>
    Private Sub stok_yazdir()
        Dim frm As New frm_StokYazdir
        frm.nFirmaNo = Me.nFirmaNo
        frm.nDonemNo = Me.nDonemNo
        frm.sConnection = sConnection

        frm.lbl_sKodu.Text = ""
        frm.lbl_sAciklama.Text = ""

        frm.ShowDialog()
        frm.Close()
        frm.Dispose()
        frm = Nothing


    End Sub


#End Region
#Region "Buttons"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ara(0)

    End Sub

    ''' <summary>
    ''' Timer1 is stopped before it is disposed so no further Tick updates the bar captions while
    ''' the form closes.
    ''' </summary>
    Private Sub frm_PerakendeSatis_Liste_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()

    End Sub

    ''' <summary>
    ''' Order matters: sec_FisTipi must hold its caption before ara runs, because ara passes that
    ''' text into dataload. Combinations not listed leave the caption as designed.
    ''' </summary>
    Private Sub frm_PerakendeSatis_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateEdit1.EditValue = Today
        DateEdit2.EditValue = Today


        If sFisTipi = "FA " And nGirisCikis = 1 Then
            sec_FisTipi.Text = "AlışFaturası"
        ElseIf sFisTipi = "FA " And nGirisCikis = 2 Then
            sec_FisTipi.Text = "Alıştanİade"
        ElseIf sFisTipi = "FS " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "SatışFaturası"
        ElseIf sFisTipi = "FS " And nGirisCikis = 4 Then
            sec_FisTipi.Text = "Satıştanİade"
        ElseIf sFisTipi = "IA " And nGirisCikis = 1 Then
            sec_FisTipi.Text = "Alışİrsaliyesi"
        ElseIf sFisTipi = "IS " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "Satışİrsaliyesi"
        ElseIf sFisTipi = "DG " And nGirisCikis = 1 Then
            sec_FisTipi.Text = "DahiliGiriş"
        ElseIf sFisTipi = "DC " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "DahiliÇıkış"
        ElseIf sFisTipi = "PF " And nGirisCikis = 3 Then
            sec_FisTipi.Text = "Teslimatlar"
        End If

        dataload_Depo()
        ara(0)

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
        Fis_ekle(sFisTipi, CInt(nGirisCikis))
    End Sub

    ''' <summary>
    ''' When sec_FisTipi shows "Teslimatlar", the PF delivery list, this button and its neighbours
    ''' open customer forms instead of account forms.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri_bakiye()
        Else
            Cari_Iletisim()
        End If

    End Sub

    ''' <summary>
    ''' Passes the row's nMusteriID into the balance form's sKodu field, while the labels show sKodu
    ''' and sAciklama.
    ''' </summary>
    Private Sub musteri_bakiye()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Musteri_Bakiye
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.sKodu = CStr(dr("nMusteriID"))
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            Me.gridcontrol1.Focus()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            analiz_bekleyen()
        Else
            Cari_bakiye()
        End If

    End Sub

    ''' <summary>
    ''' Opens pending unapproved sales for the focused row over a fixed range of 1900 to 2048. CDate
    ''' parses these literals by the current culture, so "31/12/2048" converts only where the day
    ''' comes first.
    ''' </summary>
    Private Sub analiz_bekleyen()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle) 'Satır indeksi 
            Dim frm As New frm_satis_bekleyen_onaysiz
            frm.nFirmaNo = nFirmaNo
            frm.nDonemNo = nDonemNo
            frm.sConnection = sConnection
            frm.lKodu = CStr(dr("sKodu"))
            ' Both dates are parsed from day-first text; under a month-first culture CDate throws
            ' on "31/12/2048".
            frm.tarih1 = CDate("01/01/1900")
            frm.tarih2 = CDate("31/12/2048")
            frm.sKullanici = sKullanici
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))

            frm.ShowDialog()
            dr = Nothing
            frm = Nothing
        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri_hareketleri()
        Else
            Cari_hareketleri()
        End If

    End Sub
    ''' <summary>
    ''' Opens customer movements, passing both the row's code and its numeric nMusteriID, then
    ''' refocuses the grid.
    ''' </summary>
    Private Sub musteri_hareketleri()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Dim frm As New frm_Musteri_Hareketleri
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.lKodu = CStr(dr("sKodu"))
            frm.nMusteriID = CLng(dr("nMusteriID"))
            frm.Musteri = CStr(dr("sAciklama"))
            frm.lbl_sKodu.Text = CStr(dr("sKodu"))
            frm.lbl_sAciklama.Text = CStr(dr("sAciklama"))
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            Me.gridcontrol1.Focus()
        End If
    End Sub

#End Region

#Region "Toolbar Button Clicks"

    ''' <summary>
    ''' Runs on every tick: it refreshes the clock caption and sets the title from the trimmed
    ''' sFisTipi. The PF delivery list disables btn_Y, so no new receipt can be started there; every
    ''' other listed type enables it, and an unknown code leaves the title and button unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem7.Caption = Now.ToLongTimeString()
        If Trim(sFisTipi) = "FA" Then
            m_appTitle.Caption = "Alış Faturaları"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "FS" Then
            m_appTitle.Caption = "Satış Faturaları"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "IA" Then
            m_appTitle.Caption = "Alış İrsaliyeleri"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "IS" Then
            m_appTitle.Caption = "Satış İrsaliyeleri"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "DG" Then
            m_appTitle.Caption = "Dahili Giriş"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "DC" Then
            m_appTitle.Caption = "Dahili Çıkışlar"
            btn_Y.Enabled = True

        ElseIf Trim(sFisTipi) = "PF" Then
            m_appTitle.Caption = "Teslimatlar"
            btn_Y.Enabled = False

        End If


    End Sub
#End Region

    Private Sub Keyboard1_keypress(ByVal sender As Object, ByVal e As inputpanel.Keyboard.KeyboardEventArgs)
        ' Replays the on-screen key into whichever control has focus.
        SendKeys.Send(e.KeyboardKeyPressed)
    End Sub

    Private Sub lbl_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub txt_sAra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    Private Sub txt_sAra_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub btn_M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sec_FisTipi.Text = "Teslimatlar" Then
            musteri()
        Else
            cari()
        End If

    End Sub
    ''' <summary>
    ''' Opens the customer list already searched by code, with the search position set to "Kodu",
    ''' for the focused row's sKodu.
    ''' </summary>
    Private Sub musteri()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle) 'Satır indeksi 
            Dim frm As New frm_Musteri_Liste
            frm.txt_sAra.Text = CStr(dr("sKodu"))
            frm.sec_konum.Text = "Kodu"

            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Opens the account list with the focused row's sKodu typed into its search box.
    ''' </summary>
    Private Sub cari()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle) 'Satır indeksi 
            Dim frm As New frm_Cari_Liste
            frm.txt_sAra.Text = CStr(dr("sKodu"))
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Opens the focused account card for editing (yeni False) and reloads the list afterwards.
    ''' Unlike fis_duzelt, it does not set FocusedRowHandle back after the reload.
    ''' </summary>
    Private Sub Cari_Duzelt()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView1.GetDataRow(GridView1.FocusedRowHandle) 'Satır indeksi 
            Dim nSatir As Integer = GridView1.FocusedRowHandle
            Dim frm As New frm_Cari_Kart
            frm.nFirmaNo = Me.nFirmaNo
            frm.nDonemNo = Me.nDonemNo
            frm.sConnection = sConnection

            frm.sKodu = CStr(dr("sKodu"))
            frm.nFirmaID = CInt(dr("nFirmaID"))
            frm.nHesapID = CInt(dr("nHesapID"))

            frm.yeni = False
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing

            ara(nSatir)

            Me.gridcontrol1.Focus()
        End If
    End Sub

    Private Sub ımageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ara(0)

    End Sub

    Private Sub txt_sAra_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs)
        InputKeyboard.ShowKeyboard(Me)

    End Sub

    Private Sub txt_sAra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        InputKeyboard.HideKeyboard()

    End Sub

    ''' <summary>
    ''' Button cells start at index 9, so the offset maps cell 9 to editing the receipt and cells 12
    ''' to 15 to the detail forms. Example: cell 13 gives Case 4, which opens analiz_bekleyen for
    ''' "Teslimatlar" and Cari_bakiye otherwise. Cells 10 and 11, and any index outside these, do
    ''' nothing.
    ''' </summary>
    Private Sub dg_ButtonClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs)
        Select Case e.CellIndex - 9
            Case 0
                fis_duzelt()

            Case 3
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri_bakiye()
                Else
                    Cari_Iletisim()
                End If

            Case 4
                If sec_FisTipi.Text = "Teslimatlar" Then
                    analiz_bekleyen()
                Else
                    Cari_bakiye()
                End If

            Case 5
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri_hareketleri()
                Else
                    Cari_hareketleri()
                End If

            Case 6
                If sec_FisTipi.Text = "Teslimatlar" Then
                    musteri()
                Else
                    Cari_Duzelt()

                End If

        End Select
    End Sub


    ''' <summary>
    ''' Re-runs the search with the current date range, search text and type caption.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ara(0)

    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()

    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Me.Close()


    End Sub

    ''' <summary>
    ''' New receipt: the same path as Button4, opening the POS form and reloading after it closes.
    ''' </summary>
    Private Sub btn_Y_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Y.ItemClick
        Fis_ekle(sFisTipi, CInt(nGirisCikis))

    End Sub

    Private Sub btn_D_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_D.ItemClick
        fis_duzelt()

    End Sub

    ''' <summary>
    ''' The on-screen keyboard appears only while the auto-filter row is focused, so filter values
    ''' can be typed on a touch screen. Clicking a data row hides it.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.IsFilterRow(GridView1.FocusedRowHandle) Then
            InputKeyboard.ShowKeyboard(Me)
        Else
            InputKeyboard.HideKeyboard()
        End If
    End Sub

    ''' <summary>
    ''' Data rows show a 1-based number in the indicator column, so handle 0 shows "1". Negative
    ''' handles, such as the filter row, stay blank.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.RowHandle >= 0 Then
            e.Info.DisplayText = CStr(e.RowHandle + 1)
        Else
            e.Info.DisplayText = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows the on-screen keyboard whenever the search box gains focus.
    ''' </summary>
    Private Sub txt_sAra_GotFocus2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sAra.GotFocus
        InputKeyboard.ShowKeyboard(Me)
    End Sub

    ''' <summary>
    ''' The keyboard hides when the search box validates, which happens as focus leaves it.
    ''' </summary>
    Private Sub txt_sAra_Validating1(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sAra.Validating
        InputKeyboard.HideKeyboard()
    End Sub

    ''' <summary>
    ''' Opens the stock print form, which is independent of the grid.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        stok_yazdir()
    End Sub
End Class
