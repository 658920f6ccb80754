Imports System.Data.SqlClient

''' <summary>
''' The pending, unconfirmed order lines of sales (SP, SK) made between tarih1 and tarih2, for the
''' customer lKodu and/or the stock code StokKodu (an empty one is no filter): the detail of the
''' pending search of frm_Musteri_Liste_Bekleyen.
''' </summary>
Public Class frm_satis_bekleyen_onaysiz
    ''' <summary>
    ''' lKodu and StokKodu are read when the form loads, and a blank one adds no filter. tarih1 and
    ''' tarih2 bound the invoice date, with both ends included.
    ''' </summary>
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    Public lKodu As String = ""
    Public StokKodu As String = ""
    Public tarih1 As Date
    Public tarih2 As Date
    Dim dataset1 As DataSet

    Private Sub ara()
        ' The filters are exact matches on the trimmed values and are joined with AND. Giving both
        ' narrows the list to one customer's lines of one stock.
        Dim kriter As String = ""
        If Trim(lKodu) <> "" Then
            kriter = kriter & " AND (tbMusteri.lKodu = @lKodu)"
        End If
        If Trim(StokKodu) <> "" Then
            kriter = kriter & " AND (tbStok.sKodu = @StokKodu)"
        End If
        ' Miktar is lGCMiktar minus bEkAlan1. Tutar scales the line's net amount (gross minus
        ' discount) by that share of the line: a net of 500 on lGCMiktar 10 with bEkAlan1 4 gives
        ' 500*6/10 = 300. Lines where the two quantities are equal are left out. SET DATEFORMAT
        ' DMY makes the '01/01/1900' literal read as day/month. The inner joins drop lines whose
        ' customer, stock, depot or colour row is missing.
        dataset1 = sorgu("set dateformat dmy SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                         "SELECT tbAlisVeris.nAlisverisID AS ALISVERISNO , tbAlisVeris.sFisTipi AS IZAHAT , tbMusteri.nMusteriID , tbMusteri.lKodu , " & _
                         "tbMusteri.sAdi + ' ' + tbMusteri.sSoyadi AS Musteri , tbStok.sKodu , tbStok.sModel , " & _
                         "tbStok.sRenk , tbRenk.sRenkAdi , tbStok.sBeden , tbStok.sKavala , tbStok.sAciklama , " & _
                         "tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1 AS Miktar , tbAlisverisSiparis.lBrutFiyat , " & _
                         "(tbAlisverisSiparis.lBrutTutar - tbAlisverisSiparis.lIskontoTutari) * (tbAlisverisSiparis.lGCMiktar - tbAlisverisSiparis.bEkAlan1) / tbAlisverisSiparis.lGCMiktar AS Tutar , " & _
                         "RTRIM(tbDepo.sDepo) + ' ' + RTRIM(tbDepo.sAciklama) AS Depo , tbAlisVeris.lFaturaNo , tbAlisVeris.dteFaturaTarihi , " & _
                         "tbAlisverisSiparis.dteTeslimEdilecek , tbAlisverisSiparis.dteOnayTarihi , tbAlisverisSiparis.dteTeslimEdilen " & _
                         "FROM tbAlisverisSiparis INNER JOIN tbAlisVeris ON tbAlisverisSiparis.nAlisverisID = tbAlisVeris.nAlisverisID " & _
                         "INNER JOIN tbMusteri ON tbAlisVeris.nMusteriID = tbMusteri.nMusteriID INNER JOIN tbStok ON tbAlisverisSiparis.nStokID = tbStok.nStokID " & _
                         "INNER JOIN tbDepo ON tbAlisverisSiparis.sMagazaKodu = tbDepo.sDepo INNER JOIN tbRenk ON tbStok.sRenk = tbRenk.sRenk " & _
                         "WHERE (tbAlisverisSiparis.nGirisCikis = 3) " & _
                         "AND (tbAlisverisSiparis.lGCMiktar <> tbAlisverisSiparis.bEkAlan1) " & _
                         "AND (tbAlisVeris.dteFaturaTarihi BETWEEN @tarih1 AND @tarih2) AND (tbAlisVeris.sFisTipi = 'SP' OR tbAlisVeris.sFisTipi = 'SK') AND (tbAlisverisSiparis.dteOnayTarihi = '01/01/1900')" & _
                         kriter & " ORDER BY tbAlisVeris.dteFaturaTarihi, tbAlisVeris.nAlisverisID")
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    Private Function sorgu(ByVal query As String) As DataSet
        Dim command As New SqlCommand(query)
        ' All four parameters are always added, whether or not kriter uses them. They are trimmed
        ' the same way ara trims its tests.
        command.Parameters.AddWithValue("@lKodu", Trim(lKodu))
        command.Parameters.AddWithValue("@StokKodu", Trim(StokKodu))
        command.Parameters.AddWithValue("@tarih1", tarih1)
        command.Parameters.AddWithValue("@tarih2", tarih2)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub frm_satis_bekleyen_onaysiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled once, when the form loads.
        ara()
    End Sub
End Class
