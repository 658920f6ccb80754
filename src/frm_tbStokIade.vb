' Lists, adds, edits and deletes tbStokIade rows, each tying a stock, a supplier and a depot to a
' quantity, two return-date columns and a returned flag, in one grid bound to ds_tbStokIade. Every
' database call opens its own SqlConnection from sconnection, builds its SQL as text and closes
' the connection again; reads go through sorgu into a fresh DataSet, and writes go through the
' three tbStokIade_kaydet methods. The text box txt_sAra works in two modes chosen by
' lbl_info.Text. In "Ekle" mode, Enter resolves the typed text to a box, a single stock or a
' picker list, and inserts rows at once. Otherwise Enter writes the edited cell back, using the
' editor setup that dg_SelectionChanged made for the active cell. The supplier filter, the
' quantity multiplier mevcut and the numeric flag are fields shared by these paths.
Imports System.Math
Imports System.Data.SqlClient

''' <summary>
''' Rows are written to the database as soon as they change, so there is no separate save step.
''' Added rows are inserted before they join the grid, edited rows are updated right after EndEdit,
''' and deleted rows are removed from the database before they leave the grid.
''' </summary>
Public Class frm_tbStokIade
    Public Sub New()
        ' Bu çağrı, Windows Form Tasarımcısı ile gereklidir.
        InitializeComponent()

        ' InitializeComponent() çağrısından sonra init kodunuz var

    End Sub
    ''' <summary>
    ''' sconnection is the connection string every query helper here opens. nfirmano and ndonemno
    ''' feed sorgu_query's token replacement and are handed to each child form. skullanici is
    ''' stamped as the creating and last user on the rows written here.
    ''' </summary>
    Public nfirmano, ndonemno, skullanici, sconnection As Object
    ''' <summary>
    ''' Load lists at once, restricted to a nonzero nFirmaID or nStokID. The supplier values also
    ''' fill new rows.
    ''' </summary>
    Public nFirmaID As Long = 0, nStokID As Long = 0, sFirmaKodu As String, sFirmaAciklama As String

    ''' <summary>
    ''' This form-level row is used only by satir_sil; every other method declares a local dr that
    ''' hides it.
    ''' </summary>
    Dim dr As DataRow
    ''' <summary>
    ''' ds_tbStokIade holds the listing Load makes first. The row handlers and the key handler read
    ''' it directly.
    ''' </summary>
    Dim ds_tbStokIade, ds_depo, ds_stok As DataSet

    Public bFirma As Boolean = False
    Dim miktar, detay_miktar As Decimal
    ''' <summary>
    ''' bSayisal is set by dg_SelectionChanged for the quantity column and makes satir_degistir
    ''' refuse non-numeric text. mevcut is the quantity for the next added row: Enter in add mode
    ''' sets it from a weighed barcode, from a "n*code" prefix or to 1, and satir_ekle_stok_tek and
    ''' satir_ekle_stok_koli read it.
    ''' </summary>
    Dim bSayisal As Boolean = False, mevcut As Decimal = 1, okut As Boolean = False, yuklendi As Boolean = False
    Dim sFisTipi As String = "2"
    ''' <summary>
    ''' These price type codes are handed to the stock forms and used as sFiyatTipi values in the
    ''' price subqueries of dataload_stok and satir_ekle_stok_koli. sAltFiyatTipi is read only by
    ''' the box query.
    ''' </summary>
    Public sFiyat1, sFiyat2, sFiyat3, sFiyat4, sFiyatA, sFiyatM As String, sAltFiyatTipi As String = ""

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting DialogResult before Close lets a caller that opened the form with ShowDialog see
        ' OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dataload_Depo()
        ' Reads the depot list without locks. The same list feeds the depot editor in the grid;
        ' the filter keeps a position of its own, so choosing a line's depot leaves it as it is.
        ds_depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                    "SELECT     sDepo, sAciklama " & _
                                    "FROM         tbDepo " & _
                                    "ORDER BY sDepo"))
        sec_depo.BindingContext = New BindingContext
        sec_depo.DataSource = ds_depo.Tables(0)
        sec_depo.DisplayMember = "sDepo"
        sec_depo.ValueMember = "sDepo"
        ' This preselects the depot held in KeyCode.sMagaza. Because ara passes sec_depo.Text, the
        ' first listing that Load makes is limited to that depot whenever it matches a listed one.
        sec_depo.SelectedValue = KeyCode.sMagaza
    End Sub

    ''' <summary>
    ''' Reloads the grid from the filter controls: the supplier field nFirmaID set by firma_sec, the
    ''' index of the date column, the date range, the depot text and the returned checkbox. The
    ''' search text is passed empty, so no stock-column filter is applied from here.
    ''' </summary>
    Private Sub ara()
        dataload_tbStokIade(nFirmaID, "", "Kodu", "Başlar", sec_sTarih.SelectedIndex, txt_dteFisTarihi1.Value, txt_dteFisTarihi2.Value, sec_depo.Text, sec_bIadeEdildi.Checked)
        dg.Focus()
        dg.Select()
    End Sub

    ''' <summary>
    ''' Builds a tail of AND clauses and runs the joined listing into ds_tbStokIade, which then
    ''' becomes the grid's source. The string parameter nFirmaID hides the field of the same name,
    ''' while nStokID is read from the field. A zero in either leaves that filter out.
    ''' </summary>
    Private Sub dataload_tbStokIade(ByVal nFirmaID As String, ByVal ara As String, ByVal konum As String, ByVal ara_kriter As String, ByVal sTarihTipi As String, ByVal dteFisTarihi1 As Date, ByVal dteFisTarihi2 As Date, ByVal sDepo As String, ByVal bIadeEdildi As Boolean)
        Dim sWhere As String
        ' The query has no WHERE keyword. sWhere is appended after the ON condition of the last
        ' INNER JOIN, so each clause starts with AND and extends that ON. With inner joins this
        ' filters the rows just as a WHERE would. The first clause drops stocks with an empty
        ' code.
        sWhere = " AND (tbStok.sKodu <> '') "

        ' konum picks the column that the search text is matched against, and ara_kriter picks the
        ' operator. A konum outside these names adds nothing.
        If Trim(ara) <> "" Then
            If konum = "Kod" Then
                sWhere = sWhere & " AND( tbStok.sKodu " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Ad" Then
                sWhere = sWhere & " AND ( tbStok.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Barkod" Then
                sWhere = sWhere & " AND ( tbStokBarkodu.sBarkod " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf1" Then
                sWhere = sWhere & " AND ( tbSSinif1.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf2" Then
                sWhere = sWhere & " AND ( tbSSinif2.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf3" Then
                sWhere = sWhere & " AND ( tbSSinif3.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf4" Then
                sWhere = sWhere & " AND ( tbSSinif4.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf5" Then
                sWhere = sWhere & " AND ( tbSSinif5.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf6" Then
                sWhere = sWhere & " AND ( tbSSinif6.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf7" Then
                sWhere = sWhere & " AND ( tbSSinif7.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf8" Then
                sWhere = sWhere & " AND ( tbSSinif8.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf9" Then
                sWhere = sWhere & " AND ( tbSSinif9.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf10" Then
                sWhere = sWhere & " AND ( tbSSinif10.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf11" Then
                sWhere = sWhere & " AND ( tbSSinif11.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf12" Then
                sWhere = sWhere & " AND ( tbSSinif12.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf13" Then
                sWhere = sWhere & " AND ( tbSSinif13.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf14" Then
                sWhere = sWhere & " AND ( tbSSinif14.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            ElseIf konum = "Sınıf15" Then
                sWhere = sWhere & " AND ( tbSSinif15.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & " )"
            End If
        End If
        ' "[Tümü]" or a blank text means every depot. Otherwise exactly one depot is matched, with
        ' its quotes doubled.
        If sDepo <> "[Tümü]" And Trim(sDepo) <> "" Then
            sWhere = sWhere & " AND tbStokIade.sDepo IN ( '" & Replace(sDepo, "'", "''") & "' )"
        End If

        ' sTarihTipi is the selected index of sec_sTarih. Index 0 filters the record date over
        ' whole days: Strings.Left keeps the first ten characters of the date's text in the
        ' current culture, which is the day part in a dd.mm.yyyy culture, then the first and last
        ' second of the day are appended. Indexes 1 and 2 compare the two return-date columns
        ' against the full date values. Any other index, including -1 for no selection, adds no
        ' date filter.
        If sTarihTipi = 0 Then
            sWhere = sWhere & " AND tbStokIade.dteKayitTarihi Between '" & Strings.Left(dteFisTarihi1, 10) & " 00:00:00' and '" & Strings.Left(dteFisTarihi2, 10) & " 23:59:59' "
        ElseIf sTarihTipi = 1 Then
            sWhere = sWhere & " AND tbStokIade.dteIadeEdilecek Between '" & dteFisTarihi1 & "' and '" & dteFisTarihi2 & "' "
        ElseIf sTarihTipi = 2 Then
            sWhere = sWhere & " AND tbStokIade.dteIadeEdilen Between '" & dteFisTarihi1 & "' and '" & dteFisTarihi2 & "' "
        End If

        ' Index 2 ignores the checkbox. For any other index, a checked box keeps only rows with
        ' bIadeEdildi = 1, and an unchecked box adds no condition.
        If sTarihTipi = 2 Then

        Else
            If bIadeEdildi = True Then
                sWhere = sWhere & " AND tbStokIade.bIadeEdildi = 1"
            End If
        End If

        If nStokID <> 0 Then
            sWhere = sWhere & " AND tbStokIade.nStokID = " & nStokID & " "
        End If

        If nFirmaID <> 0 Then
            sWhere = sWhere & " AND tbStokIade.nFirmaID = " & nFirmaID & " "
        End If

        ' Because of the INNER JOINs, a row is listed only when its stock, that stock's colour
        ' code in tbRenk and its supplier in tbFirma all exist; a row saved with nFirmaID 0 shows
        ' up only if tbFirma has that id. lMiktar is cast to FLOAT for the grid. SET DATEFORMAT
        ' DMY makes the server read the date strings above as day, month, year.
        ds_tbStokIade = sorgu(sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                    "SELECT     tbStokIade.nStokIadeID,tbStokIade.nFirmaID, tbStokIade.nStokID, tbStokIade.sDepo, CAST(tbStokIade.lMiktar AS FLOAT) AS lMiktar, tbStokIade.sAciklama, tbStokIade.nStokIslemID," & _
                                    "tbStokIade.bIadeEdildi, tbStokIade.dteIadeEdilecek, tbStokIade.dteIadeEdilen, tbStokIade.sKullaniciAdi, tbStokIade.dteKayitTarihi, tbStokIade.sSonKullaniciAdi, " & _
                                    " tbStokIade.dteUpdateTarihi, tbStok.sKodu, tbStok.sAciklama AS sStokAciklama, tbStok.sRenk, tbStok.sBeden, tbStok.sKavala, tbRenk.sRenkAdi, tbStok.sModel, " & _
                                    " tbFirma.sKodu AS sFirmaKodu, tbFirma.sAciklama AS sFirmaAciklama " & _
                                    "FROM         tbStokIade INNER JOIN " & _
                                    "                      tbStok ON tbStokIade.nStokID = tbStok.nStokID INNER JOIN " & _
                                    "                      tbRenk ON tbStok.sRenk = tbRenk.sRenk INNER JOIN " & _
                                    "                      tbFirma ON tbStokIade.nFirmaID = tbFirma.nFirmaID " & _
                                    "" & sWhere & "" & _
                                    ""))
        dg.DataSource = ds_tbStokIade.Tables(0)
    End Sub

    ''' <summary>
    ''' Runs one SELECT on a connection that it opens and closes itself, and returns the filled
    ''' DataSet; the result is table 0, named TABLE1. A CommandTimeout of 0 lets a long query run
    ''' with no time limit. Each call returns a new DataSet, so every reload has to rebind its
    ''' control, as dataload_tbStokIade does with dg.DataSource.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet
        Dim vcmd As New System.Data.SqlClient.SqlCommand()
        Dim vcon As New System.Data.SqlClient.SqlConnection(sconnection)
        Dim vda As New System.Data.SqlClient.SqlDataAdapter
        vda.SelectCommand = vcmd
        vcmd.CommandText = query
        vcmd.Connection = vcon
        vcmd.CommandTimeout = 0
        If vcon.State = ConnectionState.Closed Then vcon.Open()
        Dim ds As New DataSet()
        Dim say As Integer = vda.Fill(ds, "TABLE1")
        vcon.Close()
        Return ds
    End Function

    ''' <summary>
    ''' Turns a search value and an operator name into the right-hand side of a SQL condition.
    ''' Quotes are doubled first, so "O'K" with Başlar gives LIKE 'O''K%'. Boş and Dolu ignore the
    ''' value and give IS NULL and &lt;&gt; ''. An operator name that is not listed returns an empty
    ''' string.
    ''' </summary>
    Private Function sorgu_kriter_string(ByVal deger As String, ByVal kriter As String) As String
        Dim kosul As String = ""
        deger = Replace(deger, "'", "''")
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
    ''' Replaces the tokens *!F and !D in the query text with F0 followed by nfirmano and D000
    ''' followed by ndonemno; *!F is replaced first. The fourth argument of Replace is the start
    ''' position, not a count, so every occurrence is replaced. With nfirmano 3, each *!F becomes
    ''' F03.
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" & nfirmano.ToString, 1)
        query = Replace(query, "!D", "D000" & ndonemno.ToString, 1)
        Return query
    End Function

    ''' <summary>
    ''' Opens frm_satis_bekleyen_onaysiz for the supplier code last chosen through firma_sec
    ''' (sFirmaKodu), not the active row's supplier, with the widest date bounds given to that form.
    ''' It runs only while the list has rows.
    ''' </summary>
    Private Sub analiz_bekleyen()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim frm As New frm_satis_bekleyen_onaysiz
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection
            frm.StokKodu = sFirmaKodu
            frm.lKodu = ""
            frm.tarih1 = "01/01/1900"
            frm.tarih2 = "31/12/2048"
            frm.sKullanici = skullanici
            frm.lbl_sKodu.Text = sFirmaKodu
            frm.lbl_sAciklama.Text = ""
            frm.ShowDialog()
            dr = Nothing
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a supplier from frm_Cari_Liste. On OK it copies the focused row's id,
    ''' code and trimmed description into the supplier fields. The grid is not reloaded here: the
    ''' next ara uses the new nFirmaID as a filter, and rows added from then on take this supplier
    ''' instead of a looked-up one. The list form gets KeyCode.connection and KeyCode.Kullanici
    ''' rather than this form's own values.
    ''' </summary>
    Private Sub firma_sec(Optional ByVal islem As Integer = 0)
        Dim frm As New frm_Cari_Liste
        frm.nFirmaNo = nfirmano
        frm.nDonemNo = ndonemno
        frm.sConnection = KeyCode.connection
        frm.islemstatus = True
        frm.sKullanici = KeyCode.Kullanici

        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim dr As DataRow = frm.GridView1.GetDataRow(frm.GridView1.FocusedRowHandle)
            nFirmaID = dr("nFirmaID")
            sFirmaKodu = dr("sKodu")
            sFirmaAciklama = Trim(dr("sAciklama").ToString)
            txt_musterino.Text = sFirmaKodu
            dr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stopping the clock timer first means no Tick updates the bar item while the form is closing.
    ''' </summary>
    Private Sub frm_tbStokIade_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    ''' <summary>
    ''' The depot list is loaded first because ara reads sec_depo.Text. The start-date string is
    ''' converted to a Date in the current culture, so the first listing runs from that early date
    ''' up to today. ara has to run here, before any grid event, because the grid handlers index
    ''' ds_tbStokIade.Tables(0).
    ''' </summary>
    Private Sub frm_tbStokIade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dataload_Depo()
        txt_dteFisTarihi1.Value = "01/01/1900"
        txt_dteFisTarihi2.Value = Today
        ara()
    End Sub

    ''' <summary>
    ''' After a Yes, deletes the active row from the database by its nStokIadeID and then removes it
    ''' from the table. The database delete comes first, so if it throws, the grid row stays. With
    ''' an empty list nothing happens.
    ''' </summary>
    Private Sub satir_sil()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            If MsgBox("Satırı Silmek İstediğinize Eminsiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
                dr = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
                tbStokIade_kaydet_sil(dr("nStokIadeID"))
                ds_tbStokIade.Tables(0).Rows.Remove(dr)
                dg.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the stock card for the active row's stock with this form's price type codes. The
    ''' dialog is shown only when KeyCode.yetki_kontrol allows the current user this form's name,
    ''' and the form is closed and disposed either way. The grid is not reloaded, so changes made on
    ''' the card show only after the next ara.
    ''' </summary>
    Private Sub stok_duzelt()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim frm As New frm_Stok_Kart
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection
            frm.nStokID = dr("nStokID")
            frm.sKodu = dr("sKodu")
            frm.sModel = dr("sModel")
            frm.sFiyatTipi1 = sFiyat1
            frm.sFiyatTipi2 = sFiyat2
            frm.sFiyatTipi3 = sFiyat3
            frm.sFiyatA = sFiyatA
            frm.sFiyatM = sFiyatM
            frm.kullanici = skullanici
            If KeyCode.yetki_kontrol(KeyCode.Kullanici, frm.Name, True, 0) Then frm.ShowDialog()
            Dim crow As Integer = dg.ActiveRowIndex
            crow = 0
            frm.Close()
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens the inventory form for the active row's stock code, then restores the focus and the
    ''' active row index saved before the dialog.
    ''' </summary>
    Private Sub Stok_Envanter()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim crow As Integer = dg.ActiveRowIndex
            Dim frm As New frm_Stok_Envanter
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection
            frm.sKodu = dr("sKodu")
            frm.lbl_sKodu.Text = dr("sKodu")
            frm.lbl_sAciklama.Text = dr("sStokAciklama")
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            dg.Focus()
            dg.ActiveRowIndex = crow
        End If
    End Sub

    ''' <summary>
    ''' Opens the stock movement form for the active row's stock with no supplier filter: nFirmaID
    ''' 0, the supplier box unchecked and the entry type "[Tümü]". The active row and focus are
    ''' restored afterwards.
    ''' </summary>
    Private Sub Stok_hareketleri()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim crow As Integer = dg.ActiveRowIndex
            Dim frm As New frm_Stok_Hareketleri
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection

            frm.sKodu = dr("sKodu")
            frm.lbl_sKodu.Text = dr("sKodu")
            frm.lbl_sAciklama.Text = dr("sStokAciklama")
            frm.nFirmaID = 0
            frm.sec_Firma.Checked = False
            frm.sec_giris.Text = "[Tümü]"

            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            dg.Focus()
            dg.ActiveRowIndex = crow
            dg.Select()
        End If
    End Sub

    ''' <summary>
    ''' Opens the pricing form for the active row's model, colour and size, behind the same
    ''' permission check as the stock card.
    ''' </summary>
    Private Sub Stok_Fiyatlandir()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim crow As Integer = dg.ActiveRowIndex
            Dim frm As New frm_Stok_Fiyatlandir
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection
            frm.sModel = dr("sModel")
            frm.sRenk = dr("sRenk")
            frm.sBeden = dr("sBeden")
            frm.nFiyatlandirma = 0
            frm.sFiyatM = sFiyatM
            frm.sKodu = dr("sKodu")
            frm.lbl_sKodu.Text = dr("sKodu")
            frm.lbl_sAciklama.Text = dr("sStokAciklama")
            frm.lbl_sRenkAdi.Text = dr("sRenk")
            If KeyCode.yetki_kontrol(KeyCode.Kullanici, frm.Name, True, 0) Then frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            dg.Focus()
            dr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens the balance form for the active row's supplier, read from the sFirmaKodu and
    ''' sFirmaAciklama columns that the listing joins from tbFirma.
    ''' </summary>
    Private Sub Cari_bakiye()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            Dim frm As New frm_Cari_Bakiye
            frm.nFirmaNo = nfirmano
            frm.nDonemNo = ndonemno
            frm.sConnection = sconnection
            frm.sKodu = dr("sFirmaKodu")
            frm.lbl_sKodu.Text = dr("sFirmaKodu")
            frm.lbl_sAciklama.Text = dr("sFirmaAciklama")
            frm.ShowDialog()
            frm.Close()
            frm.Dispose()
            frm = Nothing
            dg.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list with the current filter values.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ara()
    End Sub

    ''' <summary>
    ''' Picking a supplier only sets the filter fields; the list changes on the next search.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        firma_sec()
    End Sub

    ''' <summary>
    ''' What Enter does depends on lbl_info.Text, which doubles as the mode flag. "Ekle" is set by
    ''' BarButtonItem4 and after each add, and dg_SelectionChanged replaces it with a column label.
    ''' In "Ekle" mode Enter adds rows; in any other mode it saves the edited cell. Up and Down move
    ''' the active grid row from the text box, and any exception from moving past either end is
    ''' swallowed.
    ''' </summary>
    Private Sub txt_sAra_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sAra.KeyDown
        ' Left and Right leave the handler at once, so they only move the caret in the box.
        If e.KeyCode = Keys.Right Then Exit Sub
        If e.KeyCode = Keys.Left Then Exit Sub
        If e.KeyCode = Keys.Up Then
            ' Up moves only when there are at least two rows.
            If ds_tbStokIade.Tables(0).Rows.Count > 1 Then
                Try
                    dg.ActiveRowIndex -= 1
                Catch ex As Exception
                End Try
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' On the last row the index is still below the count, so Down tries one past the end,
            ' and the exception from that is caught.
            If dg.ActiveRowIndex < ds_tbStokIade.Tables(0).Rows.Count Then
                Try
                    dg.ActiveRowIndex += 1
                Catch ex As Exception
                End Try
            End If
            Exit Sub
        ElseIf e.KeyCode = Keys.Return Then
            ' Add mode first splits a quantity off the typed text into mevcut and leaves only the
            ' code in txt_sAra.
            If lbl_info.Text = "Ekle" Then
                If IsNumeric(Trim(txt_sAra.Text)) = True Then
                    If Len(Trim(txt_sAra.Text)) < 2 Then txt_sAra.Text = Trim(txt_sAra.Text) & "  "
                    ' A numeric code whose first two characters equal KeyCode.sBarcodeStd is read
                    ' as a weighed-item barcode. Characters 2–6 are the item code. From character
                    ' 7 come sBarcodeStd_Kg whole digits, then sBarcodeStd_Gr fraction digits.
                    ' With Kg 2 and Gr 3, characters 7–11 "01250" give "01.250", which is 1.25
                    ' only when '.' is the current culture's decimal separator. A code too short
                    ' for these digits is sought as an ordinary code.
                    If Trim(Strings.Left(Trim(txt_sAra.Text), 2)) = KeyCode.sBarcodeStd AndAlso Len(Trim(txt_sAra.Text)) >= 7 + KeyCode.sBarcodeStd_Kg + KeyCode.sBarcodeStd_Gr Then
                        Dim USBarcode As String = Trim(txt_sAra.Text)
                        If IsNumeric(USBarcode) = True Then
                            mevcut = String.Format("{0}.{1}", USBarcode.Substring(7, KeyCode.sBarcodeStd_Kg), USBarcode.Substring(7 + KeyCode.sBarcodeStd_Kg, KeyCode.sBarcodeStd_Gr))
                            ' The five-character item code replaces the text, so the lookup below
                            ' searches for it.
                            txt_sAra.Text = USBarcode.Substring(2, 5)
                        End If
                    Else
                        ' Any other numeric code, such as an ordinary barcode, adds a quantity of
                        ' 1.
                        mevcut = 1
                    End If
                Else
                    ' Non-numeric text may carry a quantity prefix. In "3*AB12" the '*' is found
                    ' at index 1, so mevcut becomes 3 and the code becomes "AB12". The search
                    ' starts at index 1, so a '*' in the first position is not read as a
                    ' separator, and the text stays as typed with a quantity of 1.
                    If Trim(txt_sAra.Text) <> "" Then
                        Dim Konum As Integer = Trim(txt_sAra.Text).IndexOf("*", 1, Trim(txt_sAra.Text).Length - 1)
                        If Konum = -1 Then
                            mevcut = 1
                        Else
                            mevcut = Trim(txt_sAra.Text).Substring(0, Konum)
                            txt_sAra.Text = Trim(txt_sAra.Text).Substring(Konum + 1, Trim(txt_sAra.Text).Length - (Konum + 1))
                        End If
                    End If
                End If

                ' Text of one character or less adds nothing; for example, "3*A" leaves "A". A
                ' code found in tbKoliDagilimi is treated as a box, and all of its lines are
                ' added. Otherwise the text is looked up as a stock. If that path throws, mevcut
                ' is reset to 1 and the lookup runs once more, this time outside any Try.
                If Len(txt_sAra.Text) > 1 Then
                    If KeyCode.sorgula_decimal("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " &
                                    " SELECT     ISNULL(COUNT(sKoliKodu), 0) AS nKayit " &
                                    "FROM         tbKoliDagilimi " &
                                    "WHERE     (sKoliKodu = '" & Replace(txt_sAra.Text, "'", "''") & "')") = 0 Then
                        Try
                            stok_ara()
                        Catch ex As Exception
                            mevcut = 1
                            stok_kontrol()
                        End Try
                    Else
                        satir_ekle_stok_koli(txt_sAra.Text)
                    End If
                End If
            Else
                ' Edit mode writes the editor's value into the active cell and saves the row. Any
                ' failure is reported with one general message.
                Try
                    satir_degistir()
                Catch ex As Exception
                    MsgBox("Lutfen İsleminizi Kontrol Ediniz...!", MsgBoxStyle.Critical, "Uyarı")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the editor's value into the active row's column chosen by dg.ActiveColumnIndex, then
    ''' saves the whole row through tutar_hesapla. The column indexes follow the same mapping as
    ''' dg_SelectionChanged, which also set bSayisal. With bSayisal set, non-numeric text stops here
    ''' with a message and nothing is written. Each branch resets the editor state the same way
    ''' dg_SelectionChanged does for that column.
    ''' </summary>
    Private Sub satir_degistir()
        Dim hata As Boolean = False
        If bSayisal = True Then
            If IsNumeric(txt_sAra.Text) Then
                hata = False
            Else
                hata = True
                MsgBox("Lütfen Sayısal Veri Giriniz...!", MsgBoxStyle.Critical, "Uyarı")
            End If
        Else
            hata = False
        End If

        If hata = False Then
            If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
                ' Columns 0, 1 and 6 hold the stock code, stock name and colour name. The UPDATE
                ' in tbStokIade_kaydet_degistir does not write these, so edits there change only
                ' the grid.
                If dg.ActiveColumnIndex = 0 Then
                    lbl_info.Text = "Kodu:"
                    dr("sKodu") = txt_sAra.Text
                    txt_sAra.Enabled = False
                    btn_degistir.Enabled = False
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = True
                    bSayisal = False
                ElseIf dg.ActiveColumnIndex = 1 Then
                    lbl_info.Text = "Adı:"
                    dr("sStokAciklama") = txt_sAra.Text
                    txt_sAra.Enabled = False
                    btn_degistir.Enabled = False
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = True
                    bSayisal = False
                ElseIf dg.ActiveColumnIndex = 6 Then
                    lbl_info.Text = "Renk:"
                    dr("sRenkAdi") = txt_sAra.Text
                    txt_sAra.Enabled = False
                    btn_degistir.Enabled = False
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = True
                    bSayisal = False
                ElseIf dg.ActiveColumnIndex = 3 Then
                    lbl_info.Text = "Miktar:"
                    dr("lMiktar") = txt_sAra.Text
                    txt_sAra.Enabled = True
                    btn_degistir.Enabled = True
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = True
                    bSayisal = True
                ElseIf dg.ActiveColumnIndex = 4 Then
                    lbl_info.Text = "Not:"
                    dr("sAciklama") = txt_sAra.Text
                    txt_sAra.Enabled = True
                    btn_degistir.Enabled = True
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = True
                    bSayisal = False
                ElseIf dg.ActiveColumnIndex = 2 Then
                    lbl_info.Text = "Depo:"
                    sec_sKod.DataSource = ds_depo.Tables(0)
                    sec_sKod.ValueMember = "sDepo"
                    sec_sKod.DisplayMember = "sDEPO"
                    dr("sDepo") = sec_sKod.Text
                    sec_sKod.Visible = True
                    txt_dteTarih1.Visible = False
                    txt_sAra.Visible = False
                    txt_sAra.Enabled = True
                    btn_degistir.Enabled = True
                    bSayisal = False
                ElseIf dg.ActiveColumnIndex = 5 Then
                    lbl_info.Text = "İade:"
                    dr("dteIadeEdilecek") = txt_dteTarih1.Value
                    txt_sAra.Enabled = True
                    btn_degistir.Enabled = True
                    sec_sKod.Visible = False
                    txt_dteTarih1.Visible = True
                    txt_sAra.Visible = True
                    bSayisal = False
                End If
                ' EndEdit commits the cell change before tutar_hesapla reads the row for the
                ' UPDATE.
                dr.EndEdit()
                tutar_hesapla()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes every stored column of the active row back to tbStokIade by its nStokIadeID, stamping
    ''' the current user and time as the last change. Those two values go only to the database, not
    ''' into the grid row. A beep confirms the save.
    ''' </summary>
    Private Sub tutar_hesapla()
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            dr.BeginEdit()
            tbStokIade_kaydet_degistir(dr("nStokIadeID"), dr("nFirmaID"), dr("nStokID"), dr("sDepo"), dr("lMiktar"), dr("sAciklama"), dr("nStokIslemID").ToString, dr("bIadeEdildi"), dr("dteIadeEdilecek"), dr("dteIadeEdilen"), dr("sKullaniciAdi"), dr("dteKayitTarihi"), skullanici, Now)
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Blank text does nothing; any other text goes to stok_kontrol.
    ''' </summary>
    Private Sub stok_ara()
        If Trim(txt_sAra.Text) <> "" Then
            stok_kontrol()
        End If
    End Sub

    ''' <summary>
    ''' Counts the matches for the typed text and branches on the count. With 0 it offers to create
    ''' a new stock. With 1 it loads that stock and adds one row of quantity mevcut. With more than
    ''' 1 it opens the stock picker prefilled with the text. The count is of stock-barcode pairs, so
    ''' one stock whose code matches and which has two barcodes counts 2 and goes to the picker.
    ''' </summary>
    Private Sub stok_kontrol()
        Dim stokbul As Long
        If IsNumeric(Trim(txt_sAra.Text)) = True Then
            okut = True
        Else
            okut = False
        End If
        stokbul = sorgu_stok_kontrol(txt_sAra.Text)
        If stokbul = 0 Then
            If MsgBox("Kayıt Bulunumadı..." & vbNewLine & "Yeni Stok Kaydetmek İstermisiniz...?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Stok Kontrol") = MsgBoxResult.Yes Then
                ' Stok_Yeni puts the saved code into the box, and the text stays selected, so the
                ' next Enter looks it up.
                Stok_Yeni(txt_sAra.Text)
            End If
            txt_sAra.Focus()
            txt_sAra.SelectAll()
        Else
            If stokbul = 1 Then
                dataload_stok(Trim(txt_sAra.Text), "Başlar")
                satir_ekle_stok_tek(False)
                txt_sAra.Text = ""
                txt_sAra.Focus()
                txt_sAra.SelectAll()
            ElseIf stokbul > 1 Then
                satir_ekle_stok(False, Trim(txt_sAra.Text))
                txt_sAra.Text = ""
                txt_sAra.Focus()
                txt_sAra.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens an empty stock card with the typed text as both the code and the barcode, along with
    ''' this form's price type codes. On OK, the card's code, which the user may have changed, goes
    ''' back into the search box.
    ''' </summary>
    Private Sub Stok_Yeni(ByVal sKodu As String)
        Dim frm As New frm_Stok_Karti
        frm.sConnection = sconnection
        frm.kullanici = skullanici
        frm.sFiyatTipi1 = sFiyat1
        frm.sFiyatTipi2 = sFiyat2
        frm.sFiyatTipi3 = sFiyat3
        frm.sFiyatTipi4 = sFiyat4
        frm.sFiyatM = sFiyatM
        frm.sFiyatA = sFiyatA
        frm.islem_status = False
        frm.txt_sKodu.Text = sKodu
        frm.txt_sBarkod.Text = sKodu
        frm.sKodu = sKodu
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_sAra.Text = frm.txt_sKodu.Text
            txt_sAra.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Returns how many stock-barcode rows match the text as a prefix of the code, description,
    ''' short name or barcode. Because of the INNER JOIN, a stock without any barcode is never
    ''' counted, and a stock with several barcodes counts once per barcode. An empty text matches
    ''' every such row. The ExecuteScalar result is converted to Long on return.
    ''' </summary>
    Public Function sorgu_stok_kontrol(ByVal kod As String) As Long
        kod = Replace(kod, "'", "''")
        Dim where_kosul_stok As String = "WHERE (Stok.sKodu like  '" & kod & "%') or (Stok.sAciklama like  '" & kod & "%') " & _
                                                 "or (Stok.sKisaAdi like  '" & kod & "%') or (Barcode.sBarkod like '" & kod & "%') "
        Dim con As New SqlConnection
        Dim cmd As New SqlCommand
        Dim sayi As Object
        con = New SqlConnection(sconnection)
        cmd.CommandTimeout = 0
        cmd.Connection = con
        If con.State = ConnectionState.Closed Then con.Open()
        cmd.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                      "SELECT     ISNULL(COUNT(*), 0) AS KAYIT " & _
                                      "FROM         tbStok Stok INNER JOIN " & _
                                      " tbStokBarkodu Barcode ON Stok.nStokID = Barcode.nStokID " & where_kosul_stok & "" & _
                                      "")
        sayi = cmd.ExecuteScalar
        con.Close()
        con = Nothing
        cmd = Nothing
        Return sayi
    End Function

    ''' <summary>
    ''' Matches as sorgu_stok_kontrol counts, on code, description, short name and any barcode, so
    ''' the one stock it counted is loaded. A stock without a barcode is not returned, and a stock
    ''' with several gives several rows; satir_ekle_stok_tek uses only the first.
    ''' </summary>
    Private Sub dataload_stok(ByVal ara As String, Optional ByVal ara_kriter As String = "Başlar")
        ' All four alternatives use the same operator. With the default Başlar and the text "AB",
        ' each one becomes LIKE 'AB%'.
        Dim where As Object = "WHERE (tbStok.sKodu  " & sorgu_kriter_string(ara, ara_kriter) & ") or (tbStok.sAciklama " & sorgu_kriter_string(ara, ara_kriter) & ") or (tbStok.sKisaAdi " & sorgu_kriter_string(ara, ara_kriter) & ") OR tbStok.nStokID IN (Select nStokID from tbStokBarkodu where sBarkod " & sorgu_kriter_string(ara, ara_kriter) & ") "
        ' lMiktar is a constant 0 column, so the quantity of a row added from this set comes from
        ' mevcut instead. nBirimCarpan falls back to 1 when the stock has no conversion row for
        ' its second unit.
        ds_stok = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                     "SELECT tbStok.*, tbStokBarkodu.sBarkod AS sBarkod, " & _
                                     "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat1 & "'), 0) AS lFiyat1, " & _
                                     "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat2 & "'), 0) AS lFiyat2, " & _
                                     "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat3 & "'), 0) AS lFiyat3, " & _
                                     "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyatM & "'), 0) AS lMaliyet, " & _
                                     "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyatA & "'), 0) AS lAlis," & _
                                        "(SELECT nKdvOrani FROM tbKdv WHERE sKdvTipi = tbStok.sKdvTipi) AS nKdvOrani, " & _
                                        "ISNULL((SELECT     ISNULL(lOran, 0) FROM         tbStokBirimCevrimi " & _
                                        "WHERE     nStokID = tbStok.nStokID AND sBirimCinsi = tbStok.sBirimCinsi2), 1) AS nBirimCarpan," & _
                                        "(SELECT sRenkAdi FROM tbRenk WHERE sRenk = tbStok.sRenk) AS sRenkAdi, " & _
                                        "(SELECT sSinifKodu1 FROM tbStokSinifi WHERE nStokID = tbStok.nStokID) AS sSinifKodu1," & _
                                        "CAST(0 AS Money) AS lMiktar " & _
                                        "FROM tbStok " & _
                                        "INNER JOIN tbStokBarkodu ON tbStok.nStokID = tbStokBarkodu.nStokID " & where & _
                                        " ORDER BY tbStok.sKodu"))
    End Sub

    ''' <summary>
    ''' Opens the stock picker, prefilled with the search text when one is given. On OK it adds one
    ''' row for each picker row with a nonzero lMiktar, using that quantity. Each row is inserted
    ''' into tbStokIade first and gets its new nStokIadeID before it joins the grid. When the picker
    ''' reports yeni, the picker is shown again once the first one is disposed. Cancel leaves the
    ''' grid and the mode unchanged.
    ''' </summary>
    Private Sub satir_ekle_stok(ByVal yeni As Boolean, Optional ByVal ara As String = "", Optional ByVal miktarsec As Boolean = False)
        Dim frm As New frm_Stok_Liste

        frm.islemstatus = True
        frm.sConnection = sconnection
        frm.nFirmaNo = nfirmano
        frm.nDonemNo = ndonemno

        frm.islemstatus = True
        frm.sKullanici = skullanici

        If Trim(ara.ToString) <> "" Then frm.txt_sAra.Text = ara

        Dim sFisMiktar As Decimal = 0
        Dim dr As DataRow
        frm.sFiyatTipi1 = sFiyat1
        frm.sFiyatTipi2 = sFiyat2
        frm.sFiyatTipi3 = sFiyat3
        frm.sFiyatTipi4 = sFiyat4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dr2 As DataRow = frm.GridView1.GetDataRow(frm.GridView1.FocusedRowHandle)
            If sFisTipi = 2 Then
                sFisMiktar = 99999
            Else
                sFisMiktar = 99999
            End If
            If sFisMiktar >= 1 Then
                ' The loop reads the picker's whole dataset, not just the focused row, so
                ' quantities entered on several lines all come through.
                For Each dr2 In (frm.dataset1.Tables(0).Rows)
                    If dr2("lMiktar") <> 0 Then
                        frm.mevcut = dr2("lMiktar")
                        dr = ds_tbStokIade.Tables(0).NewRow
                        ' Without a chosen supplier, the row takes the supplier of the stock's
                        ' latest incoming 'FA' slip. TOP 1 means the loop runs at most once. With
                        ' no such slip, the row gets supplier 0, as an unknown supplier does.
                        If nFirmaID = 0 Then
                            ' Because of the INNER JOIN with tbFirma, a slip whose supplier is
                            ' missing from tbFirma is not picked.
                            Dim dscari As DataSet = sorgu(sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                                        "SELECT     TOP 1 ISNULL(tbStokFisiDetayi.nFirmaID, 0) AS nFirmaID, tbFirma.sKodu, tbFirma.sAciklama " & _
                                                                        "FROM         tbStokFisiDetayi INNER JOIN " & _
                                                                        "                      tbFirma ON tbStokFisiDetayi.nFirmaID = tbFirma.nFirmaID " & _
                                                                        "WHERE     (tbStokFisiDetayi.nStokID = " & dr2("nStokID") & ") AND (tbStokFisiDetayi.nGirisCikis = 1) AND (tbStokFisiDetayi.sFisTipi = 'FA') " & _
                                                                        "ORDER BY tbStokFisiDetayi.dteFisTarihi DESC"))
                            dr("nFirmaID") = 0
                            For Each dr3 As DataRow In (dscari.Tables(0).Rows)
                                dr("nFirmaID") = KeyCode.sorgu_sayi(dr3("nFirmaID"), 0)
                                dr("sFirmaKodu") = dr3("sKodu").ToString
                                dr("sFirmaAciklama") = dr3("sAciklama").ToString
                            Next
                        Else
                            dr("nFirmaID") = nFirmaID
                            dr("sFirmaKodu") = sFirmaKodu
                            dr("sFirmaAciklama") = sFirmaAciklama
                        End If
                        dr("nStokID") = dr2("nStokID")
                        dr("sKodu") = dr2("sKodu")
                        dr("sStokAciklama") = dr2("sAciklama")
                        dr("sRenk") = dr2("sRenk")
                        dr("sBeden") = dr2("sBeden")
                        dr("sKavala") = dr2("sKavala")
                        dr("sModel") = dr2("sModel")
                        ' New rows go to KeyCode.sDepo, not to the depot chosen in the filter box.
                        dr("sDepo") = KeyCode.sDepo
                        dr("lMiktar") = dr2("lMiktar")
                        dr("sAciklama") = ""
                        dr("nStokIslemID") = 0
                        dr("bIadeEdildi") = 0
                        ' The due date is 15 days from today. The other return-date column gets
                        ' the same early date that Load puts into the filter's start box, and the
                        ' returned flag starts at 0.
                        dr("dteIadeEdilecek") = DateAdd(DateInterval.Day, 15, Today)
                        dr("dteIadeEdilen") = "01/01/1900"
                        dr("sKullaniciAdi") = skullanici
                        dr("dteKayitTarihi") = Now
                        dr("sSonKullaniciAdi") = skullanici
                        dr("dteUpdateTarihi") = Now
                        ' Saving before Rows.Add means the grid row already carries its database
                        ' id, which the later UPDATE and DELETE look up by.
                        dr("nStokIadeID") = tbStokIade_kaydet_yeni(0, dr("nFirmaID"), dr("nStokID"), dr("sDepo"), dr("lMiktar"), dr("sAciklama"), dr("nStokIslemID"), dr("bIadeEdildi"), dr("dteIadeEdilecek"), dr("dteIadeEdilen"), dr("sKullaniciAdi"), dr("dteKayitTarihi"), dr("sSonKullaniciAdi"), dr("dteUpdateTarihi"))
                        ds_tbStokIade.Tables(0).Rows.Add(dr)
                    End If
                Next
            Else
                MsgBox("Envanter Eksi(-) Olamaz...!", MsgBoxStyle.Critical)
            End If
            Me.Refresh()

            yeni = frm.yeni
            frm.dataset1.Clear()
            frm.dataset1.Dispose()
            frm.dataset1 = Nothing
            frm.Close()
            frm.Dispose()
            frm = Nothing
            sFisMiktar = Nothing
            ' The picker is shown again only after this picker's dataset and form have been
            ' released.
            If yeni Then satir_ekle_stok(False)
            dr = Nothing
            dr2 = Nothing
            ' Moves to the last row and returns to add mode with an empty, focused box.
            dg.ActiveRowIndex = ds_tbStokIade.Tables(0).Rows.Count - 1

            lbl_info.Text = "Ekle"
            btn_degistir.Enabled = False
            txt_sAra.Enabled = True
            sec_sKod.Visible = False
            txt_sAra.Visible = True
            txt_sAra.Text = ""
            txt_sAra.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Adds one row for the first row of ds_stok, which stok_kontrol has just loaded with
    ''' dataload_stok, using mevcut as the quantity. If ds_stok has no rows, Rows(0) throws, and
    ''' from the Enter key that reaches the handler's Catch. The supplier and the default values are
    ''' filled as in satir_ekle_stok.
    ''' </summary>
    Private Sub satir_ekle_stok_tek(ByVal yeni As Boolean, Optional ByVal miktarsec As Boolean = False)
        Dim sFisMiktar As Decimal = 0
        Dim i As Integer
        Dim nDizi As Integer()
        Dim strMiktar As String = i.ToString
        Dim dr, dr2 As DataRow
        dr2 = ds_stok.Tables(0).Rows(0)
        If sFisTipi = 2 Then
            sFisMiktar = 99999
        Else
            sFisMiktar = 99999
        End If
        If sFisMiktar >= 1 Then
            dr = ds_tbStokIade.Tables(0).NewRow
            dr = ds_tbStokIade.Tables(0).NewRow
            If nFirmaID = 0 Then
                ' The supplier is looked up as in satir_ekle_stok: the one on the latest incoming
                ' FA slip for this stock, or 0 when there is none.
                Dim dscari As DataSet = sorgu(sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                            "SELECT     TOP 1 ISNULL(tbStokFisiDetayi.nFirmaID, 0) AS nFirmaID, tbFirma.sKodu, tbFirma.sAciklama " & _
                                                            "FROM         tbStokFisiDetayi INNER JOIN " & _
                                                            "                      tbFirma ON tbStokFisiDetayi.nFirmaID = tbFirma.nFirmaID " & _
                                                            "WHERE     (tbStokFisiDetayi.nStokID = " & dr2("nStokID") & ") AND (tbStokFisiDetayi.nGirisCikis = 1) AND (tbStokFisiDetayi.sFisTipi = 'FA') " & _
                                                            "ORDER BY tbStokFisiDetayi.dteFisTarihi DESC"))
                dr("nFirmaID") = 0
                For Each dr3 As DataRow In (dscari.Tables(0).Rows)
                    dr("nFirmaID") = KeyCode.sorgu_sayi(dr3("nFirmaID"), 0)
                    dr("sFirmaKodu") = dr3("sKodu").ToString
                    dr("sFirmaAciklama") = dr3("sAciklama").ToString
                Next
            Else
                dr("nFirmaID") = nFirmaID
                dr("sFirmaKodu") = sFirmaKodu
                dr("sFirmaAciklama") = sFirmaAciklama
            End If
            dr("nStokID") = dr2("nStokID")
            dr("sKodu") = dr2("sKodu")
            dr("sStokAciklama") = dr2("sAciklama")
            dr("sRenk") = dr2("sRenk")
            dr("sBeden") = dr2("sBeden")
            dr("sKavala") = dr2("sKavala")
            dr("sModel") = dr2("sModel")
            dr("sDepo") = KeyCode.sDepo
            ' mevcut is 1 unless the typed text gave a quantity, such as 3 from "3*AB12" or the
            ' weight from a weighed barcode.
            dr("lMiktar") = mevcut
            dr("sAciklama") = ""
            dr("nStokIslemID") = 0
            dr("bIadeEdildi") = 0
            dr("dteIadeEdilecek") = DateAdd(DateInterval.Day, 15, Today)
            dr("dteIadeEdilen") = "01/01/1900"
            dr("sKullaniciAdi") = skullanici
            dr("dteKayitTarihi") = Now
            dr("sSonKullaniciAdi") = skullanici
            dr("dteUpdateTarihi") = Now
            dr("nStokIadeID") = tbStokIade_kaydet_yeni(0, dr("nFirmaID"), dr("nStokID"), dr("sDepo"), dr("lMiktar"), dr("sAciklama"), dr("nStokIslemID"), dr("bIadeEdildi"), dr("dteIadeEdilecek"), dr("dteIadeEdilen"), dr("sKullaniciAdi"), dr("dteKayitTarihi"), dr("sSonKullaniciAdi"), dr("dteUpdateTarihi"))
            ds_tbStokIade.Tables(0).Rows.Add(dr)
        Else
            MsgBox("Envanter Eksi(-) Olamaz...!" & vbNewLine & dr2("sKodu") & ControlChars.Tab & dr2("sAciklama"), MsgBoxStyle.Critical, "Uyarı")
        End If
        Me.Refresh()
        dr = Nothing
        dr2 = Nothing
        strMiktar = Nothing
        nDizi = Nothing
        i = Nothing
        sFisMiktar = Nothing

        dg.ActiveRowIndex = ds_tbStokIade.Tables(0).Rows.Count - 1
        lbl_info.Text = "Ekle"
        btn_degistir.Enabled = False
        txt_sAra.Enabled = True
        sec_sKod.Visible = False
        txt_sAra.Visible = True
        txt_sAra.Text = ""
        txt_sAra.Focus()
    End Sub

    ''' <summary>
    ''' Adds one row for each line of the box sKoliKodu, with a quantity of mevcut times the line's
    ''' lMiktar times its lBirimMiktar. The starting mevcut is kept in OrjinalMiktar because the
    ''' loop overwrites mevcut line by line. For "2*BOX" with a line of 3 units of 4, the row gets 2
    ''' × 3 × 4 = 24. After the loop, mevcut holds the last line's quantity, and the Enter handler
    ''' sets it again before the next add.
    ''' </summary>
    Private Sub satir_ekle_stok_koli(ByVal sKoliKodu As String, Optional ByVal miktarsec As Boolean = False)
        Dim sFisMiktar As Decimal = 0, dscari As DataSet
        Dim i As Integer
        Dim nDizi As Integer()
        Dim strMiktar As String = i.ToString
        Dim dr, dr2 As DataRow
        Dim OrjinalMiktar As Decimal = mevcut

        ' The barcode join is a LEFT OUTER JOIN limited to nKisim 0, so box lines for a stock
        ' without such a barcode still come through. This query is not passed through sorgu_query.
        Dim Ds As DataSet = Me.sorgu("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                        "SELECT tbStok.*, tbStokBarkodu.sBarkod AS sBarkod, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat1 & "'), 0) AS lFiyat1, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat2 & "'), 0) AS lFiyat2, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyat3 & "'), 0) AS lFiyat3, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyatM & "'), 0) AS lMaliyet, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbstok.NstokId AND sFiyatTipi = '" & sAltFiyatTipi & "'), 0) AS lAltFiyat, " & _
                                        "ISNULL((SELECT isnull(lfiyat , 0) FROM tbstokfiyati WHERE nStokId = tbStok.NstokId AND sFiyatTipi = '" & sFiyatA & "'), 0) AS lAlis, " & _
                                        "(SELECT nKdvOrani FROM tbKdv WHERE sKdvTipi = tbStok.sKdvTipi) AS nKdvOrani, " & _
                                        "ISNULL((SELECT ISNULL(lOran , 0) FROM tbStokBirimCevrimi " & _
                                        "WHERE nStokID = tbStok.nStokID AND sBirimCinsi = tbStok.sBirimCinsi2), 1) AS nBirimCarpan, " & _
                                        "(SELECT sRenkAdi FROM tbRenk WHERE sRenk = tbStok.sRenk) AS sRenkAdi, tbKoliDagilimi.sBirimCinsi,tbKoliDagilimi.lBirimMiktar,tbKoliDagilimi.lMiktar AS lMiktar " & _
                                        "FROM tbStok LEFT OUTER JOIN tbStokBarkodu ON tbStok.nStokID = tbStokBarkodu.nStokID AND tbStokBarkodu.nKisim = 0 INNER JOIN tbKoliDagilimi ON tbStok.nStokID = tbKoliDagilimi.nStokID WHERE (tbKoliDagilimi.sKoliKodu = N'" & Replace(sKoliKodu, "'", "''") & "')")
        For Each dr2 In Ds.Tables(0).Rows
            mevcut = OrjinalMiktar * KeyCode.sorgu_sayi(dr2("lMiktar") * dr2("lBirimMiktar"), 1)

            If sFisTipi = 2 Then
                sFisMiktar = 99999
            Else
                sFisMiktar = 99999
            End If
            If sFisMiktar >= 1 Then
                dr = ds_tbStokIade.Tables(0).NewRow
                dr = ds_tbStokIade.Tables(0).NewRow
                ' Without a chosen supplier, each box line looks up its own stock's latest
                ' incoming FA supplier, so lines of one box can end up with different suppliers.
                If nFirmaID = 0 Then
                    dscari = sorgu(sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                                                "SELECT     TOP 1 ISNULL(tbStokFisiDetayi.nFirmaID, 0) AS nFirmaID, tbFirma.sKodu, tbFirma.sAciklama " & _
                                                                "FROM         tbStokFisiDetayi INNER JOIN " & _
                                                                "                      tbFirma ON tbStokFisiDetayi.nFirmaID = tbFirma.nFirmaID " & _
                                                                "WHERE     (tbStokFisiDetayi.nStokID = " & dr2("nStokID") & ") AND (tbStokFisiDetayi.nGirisCikis = 1) AND (tbStokFisiDetayi.sFisTipi = 'FA') " & _
                                                                "ORDER BY tbStokFisiDetayi.dteFisTarihi DESC"))
                    dr("nFirmaID") = 0
                    For Each dr3 As DataRow In (dscari.Tables(0).Rows)
                        dr("nFirmaID") = KeyCode.sorgu_sayi(dr3("nFirmaID"), 0)
                        dr("sFirmaKodu") = dr3("sKodu").ToString
                        dr("sFirmaAciklama") = dr3("sAciklama").ToString
                    Next
                Else
                    dr("nFirmaID") = nFirmaID
                    dr("sFirmaKodu") = sFirmaKodu
                    dr("sFirmaAciklama") = sFirmaAciklama
                End If
                dr("nStokID") = dr2("nStokID")
                dr("sKodu") = dr2("sKodu")
                dr("sStokAciklama") = dr2("sAciklama")
                dr("sRenk") = dr2("sRenk")
                dr("sBeden") = dr2("sBeden")
                dr("sKavala") = dr2("sKavala")
                dr("sModel") = dr2("sModel")
                dr("sDepo") = KeyCode.sDepo
                dr("lMiktar") = mevcut
                dr("sAciklama") = ""
                dr("nStokIslemID") = 0
                dr("bIadeEdildi") = 0
                dr("dteIadeEdilecek") = DateAdd(DateInterval.Day, 15, Today)
                dr("dteIadeEdilen") = "01/01/1900"
                dr("sKullaniciAdi") = skullanici
                dr("dteKayitTarihi") = Now
                dr("sSonKullaniciAdi") = skullanici
                dr("dteUpdateTarihi") = Now
                dr("nStokIadeID") = tbStokIade_kaydet_yeni(0, dr("nFirmaID"), dr("nStokID"), dr("sDepo"), dr("lMiktar"), dr("sAciklama"), dr("nStokIslemID"), dr("bIadeEdildi"), dr("dteIadeEdilecek"), dr("dteIadeEdilen"), dr("sKullaniciAdi"), dr("dteKayitTarihi"), dr("sSonKullaniciAdi"), dr("dteUpdateTarihi"))
                ds_tbStokIade.Tables(0).Rows.Add(dr)
            Else
                MsgBox("Envanter Eksi(-) Olamaz...!" & vbNewLine & dr2("sKodu") & ControlChars.Tab & dr2("sAciklama"), MsgBoxStyle.Critical, "Uyarı")
            End If
        Next
        Me.Refresh()
        dr = Nothing
        dr2 = Nothing
        strMiktar = Nothing
        nDizi = Nothing
        i = Nothing
        sFisMiktar = Nothing

        dg.ActiveRowIndex = ds_tbStokIade.Tables(0).Rows.Count - 1
        lbl_info.Text = "Ekle"
        btn_degistir.Enabled = False
        txt_sAra.Enabled = True
        sec_sKod.Visible = False
        txt_sAra.Visible = True
        txt_sAra.Text = ""
        txt_sAra.Focus()
    End Sub

#Region "tbStokIade"
    ''' <summary>
    ''' Inserts one row with all of its values written into the SQL text and returns the new
    ''' identity. Dates are turned into text in the current culture, and the server reads them under
    ''' SET DATEFORMAT DMY. The nStokIadeID argument serves only as the variable for the return
    ''' value.
    ''' </summary>
    Private Function tbStokIade_kaydet_yeni(ByVal nStokIadeID As Long, ByVal nFirmaID As Long, ByVal nStokID As Long, ByVal sDepo As String, ByVal lMiktar As Decimal, ByVal sAciklama As String, ByVal nStokIslemID As String, ByVal bIadeEdildi As Byte, ByVal dteIadeEdilecek As Date, ByVal dteIadeEdilen As Date, ByVal sKullaniciAdi As String, ByVal dteKayitTarihi As Date, ByVal sSonKullaniciAdi As String, ByVal dteUpdateTarihi As Date) As Long
        Dim cmd As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sconnection)
        cmd.Connection = con
        cmd.CommandTimeout = 0
        If con.State = ConnectionState.Closed Then con.Open()
        cmd.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                "INSERT INTO tbStokIade " & _
                                "                          (nFirmaID, nStokID, sDepo, lMiktar, sAciklama, " & _
                                " bIadeEdildi, dteIadeEdilecek, dteIadeEdilen, sKullaniciAdi, dteKayitTarihi, sSonKullaniciAdi, " & _
                                " dteUpdateTarihi) VALUES (" & nFirmaID & ", " & nStokID & ", '" & Replace(sDepo, "'", "''") & "', " & lMiktar & ", '" & Replace(sAciklama, "'", "''") & "', " & _
                                " " & bIadeEdildi & ", '" & dteIadeEdilecek & "', '" & dteIadeEdilen & "', '" & Replace(sKullaniciAdi, "'", "''") & "', '" & dteKayitTarihi & "', '" & Replace(sSonKullaniciAdi, "'", "''") & "', " & _
                                " '" & dteUpdateTarihi & "') " & _
                                "")
        cmd.ExecuteNonQuery()
        ' SELECT @@identity runs on the same connection while it is still open. @@IDENTITY is
        ' scoped to the connection, so closing first would lose the value.
        cmd.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                            "SELECT @@identity"
        nStokIadeID = cmd.ExecuteScalar
        con.Close()
        Return nStokIadeID
    End Function

    ''' <summary>
    ''' Overwrites every listed column of the row with this nStokIadeID, including the creating user
    ''' and the creation date, which callers pass back unchanged from the grid. If no row has this
    ''' id, nothing changes and no error is raised.
    ''' </summary>
    Private Sub tbStokIade_kaydet_degistir(ByVal nStokIadeID As Long, ByVal nFirmaID As Long, ByVal nStokID As Long, ByVal sDepo As String, ByVal lMiktar As Decimal, ByVal sAciklama As String, ByVal nStokIslemID As String, ByVal bIadeEdildi As Byte, ByVal dteIadeEdilecek As Date, ByVal dteIadeEdilen As Date, ByVal sKullaniciAdi As String, ByVal dteKayitTarihi As Date, ByVal sSonKullaniciAdi As String, ByVal dteUpdateTarihi As Date)
        Dim cmd As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sconnection)
        cmd.Connection = con
        cmd.CommandTimeout = 0
        If con.State = ConnectionState.Closed Then con.Open()
        cmd.CommandText = sorgu_query("SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                "UPDATE    tbStokIade SET              nFirmaID = " & nFirmaID & ", nStokID = " & nStokID & ", sDepo = '" & Replace(sDepo, "'", "''") & "', lMiktar = " & lMiktar & ", sAciklama = '" & Replace(sAciklama, "'", "''") & "',  " & _
                                " bIadeEdildi = " & bIadeEdildi & ", dteIadeEdilecek = '" & dteIadeEdilecek & "', dteIadeEdilen = '" & dteIadeEdilen & "', sKullaniciAdi = '" & Replace(sKullaniciAdi, "'", "''") & "', dteKayitTarihi = '" & dteKayitTarihi & "', " & _
                                " sSonKullaniciAdi = '" & Replace(sSonKullaniciAdi, "'", "''") & "', dteUpdateTarihi = '" & dteUpdateTarihi & "' Where nStokIadeID = " & nStokIadeID & " " & _
                                "")
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

    ''' <summary>
    ''' Deletes the row with this id. A missing id deletes nothing and raises no error.
    ''' </summary>
    Private Sub tbStokIade_kaydet_sil(ByVal nStokIadeID As Long)
        Dim cmd As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sconnection)
        cmd.Connection = con
        cmd.CommandTimeout = 0
        If con.State = ConnectionState.Closed Then con.Open()
        cmd.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                "DELETE FROM   tbStokIade " & _
                                " Where nStokIadeID = " & nStokIadeID & " " & _
                                "")
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Prepares the editors for the active cell. lbl_info gets the column's label, txt_sAra shows
    ''' the cell's value, and the Enabled, Visible and bSayisal settings decide what Enter and
    ''' btn_degistir will write. Code, name and colour are shown with the box disabled. Since
    ''' lbl_info no longer reads "Ekle", Enter edits rather than adds until add mode is chosen
    ''' again.
    ''' </summary>
    Private Sub dg_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dg.SelectionChanged
        If ds_tbStokIade.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow = ds_tbStokIade.Tables(0).Rows(dg.ActiveRowIndex)
            ' The depot list bound for an earlier depot cell is dropped first, so the combo holds
            ' items only while a depot cell is active.
            sec_sKod.DataSource = Nothing
            sec_sKod.DisplayMember = Nothing
            sec_sKod.ValueMember = Nothing
            sec_sKod.Items.Clear()
            If dg.ActiveColumnIndex = 0 Then
                lbl_info.Text = "Kodu:"
                txt_sAra.Text = dr("sKodu")
                txt_sAra.Enabled = False
                btn_degistir.Enabled = False
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = True
                bSayisal = False
            ElseIf dg.ActiveColumnIndex = 1 Then
                lbl_info.Text = "Adı:"
                txt_sAra.Text = dr("sStokAciklama")
                txt_sAra.Enabled = False
                btn_degistir.Enabled = False
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = True
                bSayisal = False
            ElseIf dg.ActiveColumnIndex = 6 Then
                lbl_info.Text = "Renk:"
                txt_sAra.Text = dr("sRenkAdi")
                txt_sAra.Enabled = False
                btn_degistir.Enabled = False
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = True
                bSayisal = False
            ElseIf dg.ActiveColumnIndex = 3 Then
                lbl_info.Text = "Miktar:"
                ' The whole quantity, a weighed one's fraction too. Pressing Enter on this cell
                ' saves the shown value back to lMiktar.
                txt_sAra.Text = dr("lMiktar")
                txt_sAra.Enabled = True
                btn_degistir.Enabled = True
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = True
                bSayisal = True
            ElseIf dg.ActiveColumnIndex = 4 Then
                lbl_info.Text = "Not:"
                txt_sAra.Text = dr("sAciklama")
                txt_sAra.Enabled = True
                btn_degistir.Enabled = True
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = True
                bSayisal = False
            ElseIf dg.ActiveColumnIndex = 2 Then
                lbl_info.Text = "Depo:"
                txt_sAra.Text = dr("sDepo")
                ' The combo lists ds_depo with the row's depot selected; satir_degistir later
                ' saves its Text.
                sec_sKod.DataSource = ds_depo.Tables(0)
                sec_sKod.ValueMember = "sDepo"
                sec_sKod.DisplayMember = "sDepo"
                sec_sKod.SelectedValue = dr("sDepo")
                sec_sKod.Visible = True
                txt_dteTarih1.Visible = False
                txt_sAra.Visible = False
                txt_sAra.Enabled = True
                btn_degistir.Enabled = True
                bSayisal = False
            ElseIf dg.ActiveColumnIndex = 5 Then
                lbl_info.Text = "İadeTarihi:"
                ' The due date is shown in both the text box and the date picker; satir_degistir
                ' saves the picker's value.
                txt_sAra.Text = dr("dteIadeEdilecek")
                txt_dteTarih1.Value = dr("dteIadeEdilecek")
                txt_sAra.Enabled = True
                btn_degistir.Enabled = True
                sec_sKod.Visible = False
                txt_dteTarih1.Visible = True
                txt_sAra.Visible = True
                bSayisal = False
            End If
            ' The value is trimmed and selected so that typing replaces all of it.
            txt_sAra.Text = Trim(txt_sAra.Text)
            txt_sAra.SelectAll()
            If nSatir <> dg.ActiveRowIndex Then
                nSatir = dg.ActiveRowIndex
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Holds the last active row index seen by the selection handler, or -1 before the first
    ''' selection.
    ''' </summary>
    Private nSatir As Integer = -1

    ''' <summary>
    ''' Runs the same save as Enter in edit mode, but without that handler's Try/Catch.
    ''' </summary>
    Private Sub btn_degistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_degistir.Click
        satir_degistir()
    End Sub

    ''' <summary>
    ''' Shows the current time in the status bar item on each tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem2.Caption = Now.ToLongTimeString
    End Sub

    ''' <summary>
    ''' Switches to add mode, because lbl_info reading "Ekle" is what makes Enter add rows.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        lbl_info.Text = "Ekle"
        btn_degistir.Enabled = False
        txt_sAra.Enabled = True
        sec_sKod.Visible = False
        txt_sAra.Visible = True
        txt_sAra.Text = ""
        txt_sAra.Focus()
    End Sub

    ''' <summary>
    ''' Opens the stock picker with no search text.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        satir_ekle_stok(False)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the active row from the database and the grid.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        satir_sil()
    End Sub

    ''' <summary>
    ''' Opens the stock card for the active row behind the permission check.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        stok_duzelt()
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Stok_Envanter()
    End Sub

    ''' <summary>
    ''' Opens the movement list for the active row's stock with no supplier filter.
    ''' </summary>
    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Stok_hareketleri()
    End Sub

    Private Sub BarButtonItem10_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Stok_Fiyatlandir()
    End Sub

    ''' <summary>
    ''' Closes the form without reloading or saving anything further, since every change has already
    ''' been written.
    ''' </summary>
    Private Sub BarButtonItem11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Me.Close()
    End Sub
End Class
