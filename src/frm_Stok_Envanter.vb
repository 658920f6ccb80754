' Shows a per-warehouse inventory grid for one stock code. ara chooses one of two SQL queries by
' the sec_bSatisli check box, runs it through sorgu against sConnection, binds the first table to
' GridControl1 and totals stock and pending quantities into three labels. The caller must fill the
' public fields, above all sConnection and sKodu, before the form loads, because Load and every
' change of the check box call ara at once with a fixed cut-off. The dataset1 field carries the
' last result to analiz_bekleyen, which opens frm_satis_bekleyen_onaysiz for the same stock code.
' A timer writes the clock into a bar item and is stopped when the form closes.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen

Public Class frm_Stok_Envanter

    ''' <summary>
    ''' sorgu builds a new connection from this string for each query. Load queries at once, so the
    ''' string must be set before the form is shown.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' nFirmaNo, nDonemNo and sKullanici play no part in this form's queries. analiz_bekleyen only
    ''' forwards them to the dialog it opens.
    ''' </summary>
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public sKodu As String = ""
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String

    ''' <summary>
    ''' Closes without setting a DialogResult, so a caller that used ShowDialog sees the default
    ''' Cancel result.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting DialogResult to OK before closing lets a ShowDialog caller tell this exit apart from
    ''' a plain close.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the result of the last ara call. analiz_bekleyen reads it, so it stays Nothing until
    ''' ara has run, which Load does first.
    ''' </summary>
    Dim dataset1 As DataSet
    ''' <summary>
    ''' Fills the grid for stokkodu, counting stock movements and order invoices up to dteFisTarihi.
    ''' A wait form stays up for the whole run, and the Finally closes it whether the query succeeds
    ''' or throws.
    ''' </summary>
    Private Sub ara(ByVal stokkodu As String, ByVal dteFisTarihi As DateTime)

        Cursor.Current = Cursors.WaitCursor
        Cursor.Show()

        SplashScreenManager.ShowForm(GetType(WaitForm1), False, True)
        Try

        ' Unchecked gives the basic inventory. The inner query unions two row sets. The first is
        ' order lines with nGirisCikis 3 on SP or SK slips whose dteOnayTarihi is still 01/01/1900
        ' and whose lGCMiktar differs from bEkAlan1; they give BEKLEYEN with zero movement
        ' columns. The second is stock slip details up to the cut-off; they give GIREN, CIKAN,
        ' KALAN and KALAN2 with zero BEKLEYEN. The outer GROUP BY merges both per warehouse and
        ' barcode, so KALAN 10 from movements and BEKLEYEN 3 from orders become one row showing 10
        ' and 3.
        If sec_bSatisli.Checked = False Then
            ' SET DATEFORMAT DMY makes SQL Server read literals such as '31/12/2048' day first.
            ' READ UNCOMMITTED lets the report read without waiting on locks, so it may see
            ' uncommitted rows. If(stokkodu, "") turns Nothing into a string, so @stokkodu always
            ' has a value.
            dataset1 = sorgu("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                             "SELECT sDepo,sAciklama, " & _
                             "SUM(GIREN) AS GIREN, " & _
                             "SUM(CIKAN) AS CIKAN, " & _
                             "SUM(KALAN) AS KALAN," & _
                             "SUM(KALAN2) AS KALAN2," & _
                             "SUM(BEKLEYEN) AS BEKLEYEN, " & _
                             "sBarkod, " & _
                             "STOKKODU, " & _
                             "STOKADI, " & _
                             "sRenk, " & _
                             "sBeden, " & _
                             "lAsgariMiktar, " & _
                             "lAzamiMiktar, " & _
                             "nEn , " & _
                             "nBoy , " & _
                             "nYukseklik , " & _
                             "nAgirlik, " & _
                             "sModel FROM (" & _
                             "SELECT depo.sDepo,depo.sAciklama , " & _
                                    "0 AS GIREN , " & _
                                    "0 AS CIKAN , " & _
                                    "0 AS KALAN , " & _
                                    "0 AS KALAN2 , " & _
                                    "barkod.sBarkod , " & _
                                    "stok.sKodu AS STOKKODU , " & _
                                    "stok.sAciklama AS STOKADI , " & _
                                    "stok.sRenk , " & _
                                    "stok.sBeden , " & _
                                    "stok.lAsgariMiktar , " & _
                                    "stok.lAzamiMiktar, " & _
                                    "stok.nEn, " & _
                                    "stok.nBoy , " & _
                                    "stok.nYukseklik , " & _
                                    "stok.nAgirlik , " & _
                                    "stok.sModel , " & _
                                    "SUM(tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1) AS BEKLEYEN " & _
                             "FROM tbAlisverisSiparis INNER JOIN " & _
                             "tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID" & _
                             " INNER JOIN tbStok stok ON tbAlisverisSiparis.nStokID = stok.nStokID" & _
                             " INNER JOIN tbDepo depo ON tbAlisverisSiparis.sMagazaKodu = depo.sDepo" & _
                             " INNER JOIN tbStokBarkodu barkod ON stok.nStokID = barkod.nStokID and barkod.nKisim = 0" & _
                             " WHERE (tbAlisverisSiparis.nGirisCikis = 3) AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) AND " & _
                             "(tbAlisVeris.sFisTipi = 'SP' OR " & _
                             "tbAlisVeris.sFisTipi = 'SK') AND " & _
                             "(tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') AND " & _
                             "(tbAlisverisSiparis.dteTeslimEdilecek BETWEEN '01/01/1900' AND '31/12/2048') AND " & _
                             "(stok.sKodu =@stokkodu) AND (tbAlisVeris.dteFaturaTarihi BETWEEN '01/01/1900' AND @dteFisTarihi)" & _
                             " GROUP BY depo.sDepo,depo.sAciklama , barkod.sBarkod , stok.sKodu , stok.sAciklama , stok.sRenk , stok.sBeden , stok.lAsgariMiktar , stok.lAzamiMiktar, stok.nEn, stok.nBoy , stok.nYukseklik , stok.nAgirlik , stok.sModel" & _
                             " UNION " & _
                             "SELECT depo.sDepo,depo.sAciklama , " & _
                             "ISNULL(SUM(hareket.lGirisMiktar1) , 0) AS GIREN , " & _
                             "ISNULL(SUM(hareket.lCikisMiktar1) , 0) AS CIKAN , " & _
                             "ISNULL(SUM(hareket.lGirisMiktar1 - hareket.lCikisMiktar1) , 0) AS KALAN , " & _
                             "ISNULL(SUM(hareket.lGirisMiktar2 - hareket.lCikisMiktar2) , 0) AS KALAN2 , " & _
                             "barkod.sBarkod , " & _
                             "stok.sKodu AS STOKKODU , " & _
                             "stok.sAciklama AS STOKADI , " & _
                             "stok.sRenk , " & _
                             "stok.sBeden , " & _
                             "stok.lAsgariMiktar , " & _
                             "stok.lAzamiMiktar, " & _
                             "stok.nEn, " & _
                             "stok.nBoy , " & _
                             "stok.nYukseklik , " & _
                             "stok.nAgirlik , " & _
                             "stok.sModel , " & _
                             "0 AS BEKLEYEN " & _
                             "FROM tbStokBarkodu barkod" & _
                             " INNER JOIN tbStok stok" & _
                             " INNER JOIN tbStokFisiDetayi hareket ON stok.nStokID = hareket.nStokID" & _
                             " INNER JOIN tbDepo depo ON hareket.sDepo = depo.sDepo ON barkod.nStokID = stok.nStokID and barkod.nKisim = 0 " & _
                             "WHERE (stok.sKodu = @stokkodu)" & _
                             " and hareket.dteFisTarihi < = @dteFisTarihi" & _
                             " GROUP BY depo.sDepo,depo.sAciklama , stok.nStokID , barkod.sBarkod , stok.sKodu , stok.sAciklama , stok.sRenk , stok.sBeden , stok.lAsgariMiktar , stok.lAzamiMiktar, stok.nEn, stok.nBoy , stok.nYukseklik , stok.nAgirlik , stok.sModel , depo.sDepo) TT " & _
                             "GROUP BY sDepo,sAciklama, sBarkod, STOKKODU, STOKADI, sRenk, sBeden, lAsgariMiktar, lAzamiMiktar, nEn , nBoy , nYukseklik , nAgirlik, sModel", _
                             New SqlParameter("@stokkodu", If(stokkodu, "")), _
                             New SqlParameter("@dteFisTarihi", dteFisTarihi))

        ElseIf sec_bSatisli.Checked = True Then

            ' The checked mode adds warehouse limits and sales figures. d is two months before
            ' dteSistemTarihi, and its Year and Month go into the OAY subquery as plain numbers.
            Dim d As DateTime = DateAdd(DateInterval.Month, -2, dteSistemTarihi)
            ' d1 is one month back and feeds GAY, while BAY uses dteSistemTarihi itself. A March
            ' system date gives OAY for January, GAY for February and BAY for March. DateAdd
            ' crosses year ends, so a January date puts d in November of the year before.
            Dim d1 As DateTime = DateAdd(DateInterval.Month, -1, dteSistemTarihi)
            ' This query keeps the order and movement branches and left-joins tbStokAsgariAzami
            ' per stock and warehouse, with missing rows giving 0 limits. The movement branch adds
            ' subqueries per warehouse over slip types K, P, FS and PF. OAY, GAY and BAY cover the
            ' three calendar months, H covers the last 10 server days (GETDATE), HH the 10 days
            ' before those, and SST holds the latest such slip date. A UNION ALL branch over open
            ' tbSiparis orders gives lAS for type 1 (ordered minus the linked lCikisMiktar1) and
            ' lVS for type 2 (ordered minus the linked lGirisMiktar1). It groups by nSiparisTipi,
            ' so each type gets its own row and the CASE can read it. The outer query keeps
            ' MAX(SST) so the real date beats the '' placeholders, and computes lIHTIYAC =
            ' SUM(KALAN - lVS + BEKLEYEN) - lAsgariMiktar. For example, 20 - 5 + 3 - 10 = 8.
            dataset1 = sorgu("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT sDepo,sAciklama, SUM(GIREN) AS GIREN, SUM(CIKAN) AS CIKAN, SUM(KALAN) AS KALAN,SUM(KALAN2) AS KALAN2,SUM(BEKLEYEN) AS BEKLEYEN, SUM(OAY) AS OAY," & _
                             "SUM(GAY) AS GAY,SUM(BAY) BAY,SUM(H) AS H,SUM(HH) AS HH,MAX(SST) AS SST,SUM(lAS) lAS,SUM(lVS) AS lVS,SUM(KALAN-lVS+BEKLEYEN)-lAsgariMiktar as lIHTIYAC,nStokID,STOKKODU, STOKADI, sRenk, sBeden, lAsgariMiktar, lAzamiMiktar, nEn , nBoy , nYukseklik , nAgirlik, bBulunmasin,sModel" & _
                             " FROM (" & _
                                    "SELECT depo.sDepo,depo.sAciklama , " & _
                                           "0 AS GIREN , " & _
                                           "0 AS CIKAN , " & _
                                           "0 AS KALAN , " & _
                                           "0 AS KALAN2 , " & _
                                           "stok.nStokID,stok.sKodu AS STOKKODU , " & _
                                           "stok.sAciklama AS STOKADI , " & _
                                           "stok.sRenk , " & _
                                           "stok.sBeden , " & _
                                           "ISNULL(tbStokAsgariAzami.lAsgariMiktar,0) as lAsgariMiktar , " & _
                                           "ISNULL(tbStokAsgariAzami.lAzamiMiktar,0) as lAzamiMiktar , " & _
                                           "stok.nEn, " & _
                                           "stok.nBoy, " & _
                                           "stok.nYukseklik, " & _
                                           "stok.nAgirlik, " & _
                                           "stok.sModel , " & _
                                           "SUM(tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1) AS BEKLEYEN," & _
                                           "0 AS OAY,0 AS GAY,0 AS BAY, 0 AS H,0 AS HH,'' AS SST,ISNULL(tbStokAsgariAzami.bBulunmasin, 0) AS bBulunmasin,0 AS lAS,0 AS lVS " & _
                                    "FROM tbAlisverisSiparis " & _
                                    "INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID" & _
                                    " INNER JOIN tbStok stok ON tbAlisverisSiparis.nStokID = stok.nStokID" & _
                                    " INNER JOIN tbDepo depo ON tbAlisverisSiparis.sMagazaKodu = depo.sDepo  " & _
                                    "LEFT OUTER JOIN tbStokAsgariAzami ON stok.nStokID = tbStokAsgariAzami.nStokID AND depo.sDepo = tbStokAsgariAzami.sDepo" & _
                                    " WHERE (tbAlisverisSiparis.nGirisCikis = 3) AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) AND " & _
                                          "(tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND " & _
                                          "(tbAlisverisSiparis.dteOnayTarihi = '01/01/1900') AND " & _
                                          "(tbAlisverisSiparis.dteTeslimEdilecek BETWEEN '01/01/1900' AND '31/12/2048') AND " & _
                                          "(stok.sKodu =@stokkodu) AND " & _
                                          "(tbAlisVeris.dteFaturaTarihi BETWEEN '01/01/1900' AND @dteFisTarihi)" & _
                                          " GROUP BY depo.sDepo,depo.sAciklama , " & _
                                                " stok.nStokID,stok.sKodu , stok.sAciklama , stok.sRenk , stok.sBeden , " & _
                                                " tbStokAsgariAzami.lAsgariMiktar, tbStokAsgariAzami.lAzamiMiktar,tbStokAsgariAzami.bBulunmasin," & _
                                                "stok.nEn,stok.nBoy,stok.nYukseklik,stok.nAgirlik,stok.sModel" & _
                             " UNION " & _
                             "SELECT depo.sDepo,depo.sAciklama , " & _
                                    "ISNULL(SUM(hareket.lGirisMiktar1) , 0) AS GIREN , " & _
                                    "ISNULL(SUM(hareket.lCikisMiktar1) , 0) AS CIKAN , " & _
                                    "ISNULL(SUM(hareket.lGirisMiktar1 - hareket.lCikisMiktar1) , 0) AS KALAN , " & _
                                    "ISNULL(SUM(hareket.lGirisMiktar2 - hareket.lCikisMiktar2) , 0) AS KALAN2 , " & _
                                    " stok.nStokID,stok.sKodu AS STOKKODU , " & _
                                    "stok.sAciklama AS STOKADI , " & _
                                    "stok.sRenk , " & _
                                    "stok.sBeden , " & _
                                    "ISNULL(tbStokAsgariAzami.lAsgariMiktar, 0) AS lAsgariMiktar, ISNULL(tbStokAsgariAzami.lAzamiMiktar, 0) AS lAzamiMiktar , " & _
                                    "stok.nEn, " & _
                                    "stok.nBoy, " & _
                                    "stok.nYukseklik, " & _
                                    "stok.nAgirlik, " & _
                                    "stok.sModel , " & _
                                    "0 AS BEKLEYEN, " & _
                                    "(SELECT ISNULL(SUM(lCikisMiktar1) , 0) AS lCikisMiktar1 " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) AND YEAR(dteFisTarihi) = " & _
                                    d.Year & _
                                    " AND MONTH(dteFisTarihi) = " & _
                                    d.Month & _
                                    " AND sDepo = depo.sDepo) AS OAY," & _
                                    "(SELECT ISNULL(SUM(lCikisMiktar1) , 0) AS lCikisMiktar1 " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) AND YEAR(dteFisTarihi) = " & _
                                    d1.Year & _
                                    " AND MONTH(dteFisTarihi) = " & _
                                    d1.Month & _
                                    " AND sDepo = depo.sDepo) AS GAY, " & _
                                    "(SELECT ISNULL(SUM(lCikisMiktar1) , 0) AS lCikisMiktar1 " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) AND YEAR(dteFisTarihi) = " & _
                                    dteSistemTarihi.Year & _
                                    " and MONTH(dteFisTarihi) = " & _
                                    dteSistemTarihi.Month & _
                                    " AND sDepo = depo.sDepo) AS BAY," & _
                                    "(SELECT ISNULL(SUM(lCikisMiktar1) , 0) AS lCikisMiktar1 " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) " & _
                                    " and dteFisTarihi BETWEEN GETDATE()-10 AND GETDATE() AND sDepo = depo.sDepo) AS H," & _
                                    "(SELECT ISNULL(SUM(lCikisMiktar1) , 0) AS lCikisMiktar1 " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) " & _
                                    " and dteFisTarihi BETWEEN GETDATE()-20 AND GETDATE()-10 AND sDepo = depo.sDepo) AS HH," & _
                                    "(SELECT MAX(dteFisTarihi) " & _
                                    "FROM tbStokFisiDetayi " & _
                                    "WHERE nStokID = stok.nStokID AND (sFisTipi IN ('K' , 'P' , 'FS' , 'PF')) " & _
                                    "  AND sDepo = depo.sDepo) AS SST,  ISNULL(tbStokAsgariAzami.bBulunmasin, 0) AS bBulunmasin,0 as lAS,0 AS lVS " & _
                             "FROM tbStokBarkodu barkod INNER JOIN tbStok stok INNER JOIN tbStokFisiDetayi hareket ON stok.nStokID = hareket.nStokID " & _
                             "INNER JOIN tbDepo depo ON hareket.sDepo = depo.sDepo ON barkod.nStokID = stok.nStokID and barkod.nKisim = 0 " & _
                              "LEFT OUTER JOIN tbStokAsgariAzami ON stok.nStokID = tbStokAsgariAzami.nStokID AND depo.sDepo = tbStokAsgariAzami.sDepo" & _
                             " WHERE (stok.sKodu = @stokkodu) and hareket.dteFisTarihi < = @dteFisTarihi" & _
                                   " GROUP BY depo.sAciklama , stok.nStokID , stok.sKodu , stok.sAciklama , stok.sRenk , stok.sBeden ,  " & _
                                   "stok.nEn,stok.nBoy,stok.nYukseklik,stok.nAgirlik,stok.sModel , depo.sDepo,tbStokAsgariAzami.lAsgariMiktar,tbStokAsgariAzami.lAzamiMiktar, tbStokAsgariAzami.bBulunmasin " & _
                                   "UNION ALL " & _
                                   "SELECT " & _
                                        "depo.sDepo, " & _
                                        "depo.sAciklama, " & _
                                        "0 AS GIREN, " & _
                                         "0 AS CIKAN, " & _
                                         "0 AS KALAN , " & _
                                         "0 AS KALAN2, " & _
                                         "  stok.nStokID,stok.sKodu AS STOKKODU, " & _
                                         "stok.sAciklama AS STOKADI, " & _
                                         "stok.sRenk, " & _
                                         "stok.sBeden, " & _
                                         "ISNULL(tbStokAsgariAzami.lAsgariMiktar,0) as lAsgariMiktar," & _
                                         "ISNULL(tbStokAsgariAzami.lAzamiMiktar,0) as lAzamiMiktar," & _
                                         "stok.nEn,stok.nBoy,stok.nYukseklik,stok.nAgirlik,stok.sModel," & _
                                         " 0 AS BEKLEYEN, " & _
                                         "0 as OAY,0 AS GAY, 0 AS BAY, 0 AS H,0 AS HH, '' AS SST, ISNULL(tbStokAsgariAzami.bBulunmasin, 0) AS bBulunmasin, " & _
                                         "CASE WHEN siparis.nSiparisTipi = 1 " & _
                                         "THEN ISNULL(SUM(siparis.lMiktari) , 0) - ISNULL(SUM(tbStokFisiDetayi.lCikisMiktar1) , 0) ELSE 0 END AS lAS, CASE WHEN siparis.nSiparisTipi = 2 " & _
                                         "THEN ISNULL(SUM(siparis.lMiktari) , 0) - ISNULL(SUM(tbStokFisiDetayi.lGirisMiktar1) , 0) ELSE 0 END AS lVS " & _
                             "FROM tbFirma INNER JOIN tbSiparis siparis ON tbFirma.nFirmaID = siparis.nFirmaID INNER JOIN tbStok stok ON siparis.nStokID = stok.nStokID INNER JOIN tbDepo depo ON siparis.sDepo = depo.sDepo  " & _
                             "LEFT OUTER JOIN (SELECT nSiparisID, SUM(lCikisMiktar1) AS lCikisMiktar1, SUM(lGirisMiktar1) AS lGirisMiktar1 FROM tbStokFisiDetayi WITH (INDEX (tbStokFisiDetayi_index12)) GROUP BY nSiparisID) tbStokFisiDetayi ON tbStokFisiDetayi.nSiparisID = siparis.nSiparisID LEFT OUTER JOIN " & _
                             "tbStokAsgariAzami ON stok.nStokID = tbStokAsgariAzami.nStokID AND depo.sDepo = tbStokAsgariAzami.sDepo " & _
                             "WHERE (siparis.bKapandimi = 0) AND (siparis.lSiparisNo BETWEEN 1 AND 999999999) AND (siparis.dteSiparisTarihi BETWEEN '01/01/1900' AND '31/12/2078') AND (SUBSTRING(siparis.sSiparisiAlan, 1, 30) " & _
                             "BETWEEN '' AND 'zzzzzzzzzzzzzzzzzzzz') AND " & _
                             "(SUBSTRING(siparis.sSiparisiAlan, 31, 30) BETWEEN '' AND 'zzzzzzzzzzzzzzzzzzzz') AND (siparis.nSiparisTipi IN (1, 2)) AND (stok.sKodu = @stokkodu)" & _
                             " GROUP BY depo.sAciklama, stok.nStokID, stok.sKodu, stok.sAciklama, stok.sRenk, stok.sBeden, stok.nEn, stok.nBoy, stok.nYukseklik, stok.nAgirlik, stok.sModel, depo.sDepo, tbStokAsgariAzami.lAsgariMiktar, tbStokAsgariAzami.lAzamiMiktar,tbStokAsgariAzami.bBulunmasin, siparis.nSiparisTipi)" & _
                             " TT GROUP BY sDepo,sAciklama, nStokID,STOKKODU, STOKADI, sRenk, sBeden, lAsgariMiktar,lAzamiMiktar,bBulunmasin, nEn, nBoy, nYukseklik, nAgirlik, sModel Order by sDepo", _
                             New SqlParameter("@stokkodu", If(stokkodu, "")), _
                             New SqlParameter("@dteFisTarihi", dteFisTarihi))

        End If

        ' sorgu fills a single table named TABLE1, and the grid is bound to it. Clearing
        ' DataMember makes the grid show that table directly.
        GridControl1.DataSource = dataset1.Tables(0)
        GridControl1.DataMember = Nothing
        GridControl1.Select()

        Dim r As DataRow
        Dim kalan As Decimal = 0
        Dim bklyn As Decimal = 0

        ' The totals run over every returned row, so they add up all warehouses. r.Item returns
        ' Object, so each addition relies on late-bound conversion to Decimal.
        For Each r In dataset1.Tables(0).Rows
            kalan = kalan + r.Item("KALAN")
            bklyn = bklyn + r.Item("BEKLEYEN")

        Next
        ' "#,#.###" shows at most three decimals and prints nothing after the prefix for a zero
        ' total. Net is stock minus pending: totals of 10 and 3 give "N: 7".
        lbl_Mevcut.Text = "M: " & Format(kalan, "#,#.###")
        lbl_Bekleyen.Text = "B:" & Format(bklyn, "#,#.###")
        lbl_Net.Text = "N: " & Format((kalan - bklyn), "#,#.###")

        r = Nothing
        kalan = 0
        bklyn = 0

        Finally
        ' The wait form closes even when sorgu throws. The exception still passes on to the caller
        ' of ara.
        SplashScreenManager.CloseForm()
        End Try
    End Sub

    ''' <summary>
    ''' Runs query with the given parameters on a new connection built from sConnection and returns
    ''' the filled DataSet. Open happens before the Try, so a failed Open throws with nothing left
    ''' open, and once it is open the Finally always closes it.
    ''' </summary>
    Private Function sorgu(ByVal query As String, ByVal ParamArray parametreler() As SqlParameter) As DataSet
        Dim myadapter As SqlDataAdapter
        Dim comm As New SqlCommand
        myadapter = New SqlDataAdapter
        Dim Conn As New SqlConnection(sConnection)
        myadapter.SelectCommand = comm
        comm.CommandText = query
        ' A ParamArray yields an empty array when no parameters are passed, so this test only
        ' skips an explicit Nothing.
        If parametreler IsNot Nothing Then comm.Parameters.AddRange(parametreler)

        comm.Connection = Conn
        ' A CommandTimeout of 0 lets the long report queries run as long as the server needs, with
        ' no client-side timeout.
        comm.CommandTimeout = 0
        If (Conn.State = ConnectionState.Closed) Then Conn.Open()

        Dim ds As DataSet = New DataSet()
        Try
            Dim reccount As Integer = myadapter.Fill(ds, "TABLE1")
        Finally
            Conn.Close()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Opens frm_satis_bekleyen_onaysiz modally for this form's sKodu and description. It does
    ''' nothing when the last ara result has no rows. It reads dataset1, so it depends on ara having
    ''' run first, which Load does.
    ''' </summary>
    Private Sub analiz_bekleyen()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim SeciliSatir As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)

            Dim sbform As frm_satis_bekleyen_onaysiz = New frm_satis_bekleyen_onaysiz

            sbform.nFirmaNo = nFirmaNo
            sbform.nDonemNo = nDonemNo
            sbform.sConnection = sConnection
            sbform.StokKodu = sKodu
            sbform.lKodu = ""
            ' This range matches the 01/01/1900 to 31/12/2048 span that the order branch of both
            ' queries filters on.
            sbform.tarih1 = "01/01/1900"
            sbform.tarih2 = "31/12/2048"
            sbform.sKullanici = sKullanici
            sbform.lbl_sKodu.Text = sKodu
            sbform.lbl_sAciklama.Text = lbl_sAciklama.Text
            ' ShowDialog blocks until the dialog closes. A form shown modally is not disposed on
            ' close, hence the explicit Dispose.
            sbform.ShowDialog()
            sbform.Dispose()

            SeciliSatir = Nothing
            sbform = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Stops and disposes the clock timer as the form closes, so no further Tick writes to the bar
    ''' item.
    ''' </summary>
    Private Sub frm_Stok_Envanter_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    ''' <summary>
    ''' The first query runs here with a cut-off far in the future, so every movement and order
    ''' invoice date up to it counts. The string becomes a DateTime through implicit conversion.
    ''' </summary>
    Private Sub frm_Stok_Envanter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ara(sKodu, "31/12/2078")
    End Sub

    ''' <summary>
    ''' Each tick writes the current time, in long time format, into BarButtonItem5's caption.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem5.Caption = Now.ToLongTimeString

    End Sub

    ''' <summary>
    ''' The pending-orders button. analiz_bekleyen skips the dialog when the grid is empty.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        analiz_bekleyen()
    End Sub

    ''' <summary>
    ''' BarButtonItem2 and BarButtonItem3 both just close the form, with no DialogResult set.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub


    ''' <summary>
    ''' Toggling the check box reruns ara with the same stock code and cut-off, switching between
    ''' the basic and the sales query and refreshing the three labels.
    ''' </summary>
    Private Sub sec_bSatisli_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sec_bSatisli.CheckStateChanged
        ara(sKodu, "31/12/2078")
    End Sub
End Class
