Imports System.Data.SqlClient

''' <summary>
''' Stock document entry (invoice, dispatch note, internal slip). frm_Fatura_Liste opens it new
''' (nStokFisiID = "", for the firm picked there) or with a listed document's nStokFisiID to edit
''' it. The lines are stocks picked through frm_Stok_Liste, with quantity and price. Tamam saves
''' the header into tbStokFisiMaster and tbStokFisiAciklamasi and the lines into tbStokFisiDetayi,
''' with the totals the list shows.
''' </summary>
Public Class frm_Fatura
    Public sConnection As String = ""
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    Public sKullanici As String = ""
    ''' <summary>
    ''' Empty marks a new document. kaydet fills it with the new key once the header is inserted, so
    ''' a later save from the same form takes the update path.
    ''' </summary>
    Public nStokFisiID As String = ""
    ''' <summary>
    ''' Written into the header and every line. The update path never changes it, so a document
    ''' keeps the firm it was first saved with.
    ''' </summary>
    Public nFirmaID As Long
    Public lFisNo As String = ""
    Public sFisTipi As String = ""
    Public nGirisCikis As Long
    Public dteFisTarihi As Date
    Public bHizmetFaturasimi As Boolean = False
    ''' <summary>
    ''' Price type codes handed to frm_Stok_Liste. Inside this class they are these fields, not
    ''' KeyCode's fields of the same names, so the caller must set them; sFiyatA and sFiyat1 also
    ''' choose the line prices.
    ''' </summary>
    Public sFiyat1 As String
    Public sFiyat2 As String
    Public sFiyat3 As String
    Public sFiyat4 As String
    Public sFiyatA As String
    Public sFiyatM As String
    Public sAltFiyatTipi As String = ""

    ''' <summary>
    ''' The lines: nStokID, sKodu, sAciklama, lMiktar, lFiyat (before VAT), nKdvOrani, sDepo,
    ''' sSaticiRumuzu, and lTutar = lMiktar * lFiyat.
    ''' </summary>
    Private dataset1 As DataSet

    Private Sub frm_Fatura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title comes from the type and direction, so both must be set before Load.
        m_appTitle.Caption = baslik()
        ' If the highest Satış Faturası number is 57, the new one shows 58. With none of that type
        ' and direction, ISNULL gives 1, and sorgu_sayi also falls back to 1.
        If nStokFisiID = "" Then
            ' A new document takes the next number of its type and direction.
            txt_lFisNo.Text = sorgu_sayi(sorgu("SELECT ISNULL(MAX(lFisNo), 0) + 1 AS lFisNo FROM tbStokFisiMaster WHERE sFisTipi = @sFisTipi AND nGirisCikis = @nGirisCikis").Tables(0).Rows(0)("lFisNo"), 1)
        Else
            dataload_Master()
        End If
        ' Runs for a new document too: nStokFisiID "" becomes key 0, no line matches, and the
        ' empty table still brings the columns that new lines fill.
        dataload_Detay()
    End Sub

    ''' <summary>The document's type and direction, in the words of the document list.</summary>
    Private Function baslik() As String
        ' The trimmed type is joined to the direction, so "FS" and 3 give "FS3". Any other pair
        ' falls through to "type direction", such as "FA 3".
        Select Case Trim(sFisTipi) & nGirisCikis
            Case "FA1" : Return "Alış Faturası"
            Case "FA2" : Return "Alıştan İade"
            Case "FS3" : Return "Satış Faturası"
            Case "FS4" : Return "Satıştan İade"
            Case "IA1" : Return "Alış İrsaliyesi"
            Case "IS3" : Return "Satış İrsaliyesi"
            Case "DG1" : Return "Dahili Giriş"
            Case "DC3" : Return "Dahili Çıkış"
        End Select
        Return Trim(sFisTipi) & " " & nGirisCikis
    End Function

    ''' <summary>The header of the document being edited: firm, number, date and note.</summary>
    Private Sub dataload_Master()
        ' The left joins let a document without a firm or note row load. The document itself must
        ' exist, since Rows(0) is read unchecked.
        Dim dr As DataRow = sorgu("SELECT tbStokFisiMaster.nFirmaID, tbStokFisiMaster.lFisNo, tbStokFisiMaster.dteFisTarihi, tbStokFisiMaster.bHizmetFaturasimi, " & _
                                  "tbFirma.sKodu, tbFirma.sAciklama, tbStokFisiAciklamasi.sAciklama1 " & _
                                  "FROM tbStokFisiMaster LEFT OUTER JOIN tbFirma ON tbStokFisiMaster.nFirmaID = tbFirma.nFirmaID " & _
                                  "LEFT OUTER JOIN tbStokFisiAciklamasi ON tbStokFisiMaster.nStokFisiID = tbStokFisiAciklamasi.nStokFisiID " & _
                                  "WHERE tbStokFisiMaster.nStokFisiID = @nStokFisiID").Tables(0).Rows(0)
        ' A NULL firm or number becomes 0.
        nFirmaID = sorgu_sayi(dr("nFirmaID"), 0)
        lFisNo = sorgu_sayi(dr("lFisNo"), 0)
        dteFisTarihi = dr("dteFisTarihi")
        ' A NULL flag counts as not a service invoice.
        bHizmetFaturasimi = Not IsDBNull(dr("bHizmetFaturasimi")) AndAlso CBool(dr("bHizmetFaturasimi"))
        ' Shown as "code\name", so a document without a firm shows just "\".
        lbl_sAciklama.Text = Trim(dr("sKodu").ToString) & "\" & Trim(dr("sAciklama").ToString)
        txt_lFisNo.Text = lFisNo
        txt_dteFisTarihi.Value = dteFisTarihi
        txt_sAciklama1.Text = Trim(dr("sAciklama1").ToString)
    End Sub

    ''' <summary>The document's lines (none for a new document), with their amount worked out.</summary>
    Private Sub dataload_Detay()
        ' A quantity is kept signed in the column of its direction (see kaydet); the line shows it
        ' as it was entered.
        dataset1 = sorgu("SELECT tbStokFisiDetayi.nStokID, tbStok.sKodu, tbStok.sAciklama, " & _
                         "ABS(tbStokFisiDetayi.lGirisMiktar1 - tbStokFisiDetayi.lCikisMiktar1) AS lMiktar, tbStokFisiDetayi.lGirisFiyat AS lFiyat, " & _
                         "tbStokFisiDetayi.nKdvOrani, tbStokFisiDetayi.sDepo, tbStokFisiDetayi.sSaticiRumuzu " & _
                         "FROM tbStokFisiDetayi INNER JOIN tbStok ON tbStokFisiDetayi.nStokID = tbStok.nStokID " & _
                         "WHERE tbStokFisiDetayi.nStokFisiID = @nStokFisiID ORDER BY tbStokFisiDetayi.nIslemID")
        ' An expression column, recomputed whenever quantity or price changes: 3 × 12.50 gives
        ' 37.50. It lives only in the table and is never sent to the database; kaydet works out
        ' its own rounded amounts.
        dataset1.Tables(0).Columns.Add("lTutar", GetType(Decimal), "lMiktar * lFiyat")
        GridControl1.DataSource = dataset1.Tables(0)
    End Sub

    ''' <summary>
    ''' Picks stocks in frm_Stok_Liste; each picked row with a quantity becomes a line, priced at the
    ''' purchase price type (sFiyatA) on the incoming side and at the first price type on the
    ''' outgoing side.
    ''' </summary>
    Private Sub satir_ekle()
        Dim frm As New frm_Stok_Liste
        frm.islemstatus = True
        frm.sConnection = sConnection
        frm.nFirmaNo = nFirmaNo
        frm.nDonemNo = nDonemNo
        frm.sKullanici = sKullanici
        frm.sFiyatTipi1 = sFiyat1
        frm.sFiyatTipi2 = sFiyat2
        frm.sFiyatTipi3 = sFiyat3
        frm.sFiyatTipi4 = sFiyat4
        frm.sFiyatA = sFiyatA
        frm.sFiyatM = sFiyatM
        frm.sAltFiyatTipi = sAltFiyatTipi
        Dim yeni As Boolean = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Every row of the list's table is walked, so only a nonzero quantity makes a row a
            ' pick. Each pick becomes its own line, even for a stock already on the document.
            For Each drRow As DataRow In frm.dataset1.Tables(0).Rows
                If sorgu_sayi(drRow("lMiktar"), 0) <> 0 Then
                    satir_ekle_stok(drRow("nStokID"), drRow("sKodu").ToString, drRow("sAciklama").ToString, drRow("lMiktar"))
                End If
            Next
            ' The list's Yeni opens it again for the next stocks.
            yeni = frm.yeni
        End If
        frm.Close()
        frm.Dispose()
        frm = Nothing
        ' Calls itself so the picker opens again. Each further round adds its lines the same way
        ' until frm.yeni comes back false.
        If yeni Then satir_ekle()
        GridControl1.Focus()
    End Sub

    Private Sub satir_ekle_stok(ByVal nStokID As Integer, ByVal sKodu As String, ByVal sAciklama As String, ByVal lMiktar As Decimal)
        ' Directions 1 and 2 take sFiyatA; 3 and 4 take sFiyat1.
        Dim sFiyatTipi As String = If(nGirisCikis <= 2, sFiyatA, sFiyat1)
        Dim dsStok As DataSet
        ' Fetches the highest price of that type and the highest VAT rate of the stock's VAT type,
        ' each 0 when there is none. A stock with no tbStok row gives no row, and Rows(0) below
        ' fails.
        Using cn As New SqlConnection(sConnection), command As New SqlCommand("SELECT ISNULL((SELECT MAX(lFiyat) FROM tbStokFiyati WHERE nStokID = @nStokID AND sFiyatTipi = @sFiyatTipi), 0) AS lFiyat, " & _
                                                                             "ISNULL((SELECT MAX(nKdvOrani) FROM tbKdv WHERE sKdvTipi = tbStok.sKdvTipi), 0) AS nKdvOrani " & _
                                                                             "FROM tbStok WHERE nStokID = @nStokID", cn)
            command.Parameters.AddWithValue("@nStokID", nStokID)
            command.Parameters.AddWithValue("@sFiyatTipi", If(sFiyatTipi, ""))
            dsStok = New DataSet
            cn.Open()
            Dim da As New SqlDataAdapter(command)
            da.Fill(dsStok, "TABLE1")
        End Using
        ' Made from the grid's own table, so the lTutar column works itself out once quantity and
        ' price are set.
        Dim dr As DataRow = dataset1.Tables(0).NewRow
        dr("nStokID") = nStokID
        dr("sKodu") = sKodu
        dr("sAciklama") = sAciklama
        dr("lMiktar") = lMiktar
        dr("lFiyat") = sorgu_sayi(dsStok.Tables(0).Rows(0)("lFiyat"), 0)
        dr("nKdvOrani") = sorgu_sayi(dsStok.Tables(0).Rows(0)("nKdvOrani"), 0)
        ' Each line takes the depot and salesperson current when it is added, and kaydet writes
        ' them per line.
        dr("sDepo") = KeyCode.sDepo
        dr("sSaticiRumuzu") = KeyCode.sSaticiRumuzu
        dataset1.Tables(0).Rows.Add(dr)
    End Sub

    Private Sub satir_sil()
        If GridView1.RowCount > 0 Then
            If MsgBox("Satırı Silmek İstediğinize Eminsiniz...?", MsgBoxStyle.YesNo, "Onay") = MsgBoxResult.Yes Then
                ' Remove takes the row out of the table rather than marking it, so it is not in
                ' kaydet's Select().
                dataset1.Tables(0).Rows.Remove(GridView1.GetDataRow(GridView1.FocusedRowHandle))
                GridControl1.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the document in one transaction: a new one is inserted (@@IDENTITY gives
    ''' nStokFisiID), an edited one updated and its lines written anew. Quantities go signed into
    ''' the column of the direction, as the stock screens sum them: 1 purchase into lGirisMiktar1,
    ''' 2 its return as a negative lGirisMiktar1, 3 sale into lCikisMiktar1, 4 its return as a
    ''' negative lCikisMiktar1. Prices are before VAT; the VAT of each line's rate goes into the
    ''' master's lKdv1..5 and lKdvMatrahi1..5, one pair per rate in ascending order. A document
    ''' without lines is refused.
    ''' </summary>
    Private Function kaydet() As Boolean
        ' Pushes a cell still open in the grid into the table before the rows are read.
        GridView1.PostEditor()
        Dim satirlar As DataRow() = dataset1.Tables(0).Select()
        If satirlar.Length = 0 Then
            MsgBox("Fişte satır yok!", MsgBoxStyle.Information, "Uyarı")
            Return False
        End If
        ' The distinct VAT rates of the lines, sorted, give each rate its slot. Lines at 18, 8, 18
        ' and 1 give [1, 8, 18], so rate 1 goes to lKdv1, 8 to lKdv2 and 18 to lKdv3.
        Dim oranlar As New List(Of Integer)
        For Each dr As DataRow In satirlar
            If Not oranlar.Contains(sorgu_sayi(dr("nKdvOrani"), 0)) Then oranlar.Add(sorgu_sayi(dr("nKdvOrani"), 0))
        Next
        oranlar.Sort()
        Dim lToplamMiktar As Decimal = 0, lMalBedeli As Decimal = 0, lKdvToplam As Decimal = 0
        Dim lKdv(4) As Decimal, lKdvMatrahi(4) As Decimal
        For Each dr As DataRow In satirlar
            ' Rounded to cents per line before anything is summed: 3 × 12.345 = 37.035 becomes
            ' 37.04 under Math.Round's default rounding to even.
            Dim lTutar As Decimal = Math.Round(sorgu_sayi(dr("lMiktar"), 0) * sorgu_sayi(dr("lFiyat"), 0), 2)
            ' With more than five rates, the fifth and every later one share the last slot (index
            ' 4).
            Dim i As Integer = Math.Min(oranlar.IndexOf(sorgu_sayi(dr("nKdvOrani"), 0)), 4)
            ' Quantities are summed as entered, unsigned, even on a return.
            lToplamMiktar += sorgu_sayi(dr("lMiktar"), 0)
            lMalBedeli += lTutar
            lKdvMatrahi(i) += lTutar
            ' VAT is also rounded per line: 37.04 at 18 gives 6.6672, which becomes 6.67. The VAT
            ' total is the sum of these rounded amounts.
            lKdv(i) += Math.Round(lTutar * sorgu_sayi(dr("nKdvOrani"), 0) / 100, 2)
            lKdvToplam += Math.Round(lTutar * sorgu_sayi(dr("nKdvOrani"), 0) / 100, 2)
        Next

        ' One command carries every parameter through all the statements below, so the header,
        ' note and line inserts share the same values.
        Using cn As New SqlConnection(sConnection), command As New SqlCommand("", cn)
            cn.Open()
            ' For a new document @nStokFisiID is 0 here; it is set to the new key once the header
            ' exists.
            parametreler(command)
            ' Val reads the leading number of the text: "12a" gives 12 and "" gives 0.
            command.Parameters.AddWithValue("@lFisNo", CDec(Val(txt_lFisNo.Text)))
            command.Parameters.AddWithValue("@dteFisTarihi", txt_dteFisTarihi.Value.Date)
            command.Parameters.AddWithValue("@dteKayitTarihi", Now)
            command.Parameters.AddWithValue("@lToplamMiktar", lToplamMiktar)
            command.Parameters.AddWithValue("@lMalBedeli", lMalBedeli)
            ' Net is goods plus VAT: 37.04 + 6.67 = 43.71.
            command.Parameters.AddWithValue("@lNetTutar", lMalBedeli + lKdvToplam)
            For i As Integer = 0 To 4
                ' Adds @lKdv1 to @lKdv5 and @lKdvMatrahi1 to @lKdvMatrahi5; a slot with no rate
                ' stays 0.
                command.Parameters.AddWithValue("@lKdv" & (i + 1), lKdv(i))
                command.Parameters.AddWithValue("@lKdvMatrahi" & (i + 1), lKdvMatrahi(i))
            Next
            command.Parameters.AddWithValue("@sDepo", KeyCode.sDepo)
            command.Parameters.AddWithValue("@sHareketTipi", Trim(sFisTipi))
            command.Parameters.AddWithValue("@sKullaniciAdi", sKullanici)
            command.Parameters.AddWithValue("@bHizmetFaturasimi", bHizmetFaturasimi)
            command.Parameters.AddWithValue("@sAciklama1", txt_sAciklama1.Text)
            ' The transaction is opened as SQL text on this connection, so every later statement
            ' on it runs inside the transaction until the COMMIT or ROLLBACK below.
            command.CommandText = "BEGIN TRANSACTION"
            command.ExecuteNonQuery()
            Try
                If nStokFisiID = "" Then
                    ' The insert and SELECT @@IDENTITY run as one batch, so ExecuteScalar returns
                    ' the key of the header just written.
                    command.CommandText = "INSERT INTO tbStokFisiMaster (sFisTipi, nGirisCikis, nFirmaID, lTransferFisiID, dteFisTarihi, dteKayitTarihi, lFisNo, lToplamMiktar, lNetTutar, lMalBedeli, " & _
                                          "lMalIskontoTutari, lDipIskontoTutari1, lDipIskontoTutari2, lDipIskontoTutari3, lKdv1, lKdv2, lKdv3, lKdv4, lKdv5, " & _
                                          "lKdvMatrahi1, lKdvMatrahi2, lKdvMatrahi3, lKdvMatrahi4, lKdvMatrahi5, lEkmaliyet1, lEkmaliyet2, lEkmaliyet3, " & _
                                          "lTevkifatKdv, lTevkifatKdvMatrahi, lOTV2, lOTVMatrahi2, sDepo, sTransferDepo, sHareketTipi, sKullaniciAdi, " & _
                                          "bFaturayaDonustumu, bPesinmi, bMuhasebeyeIslendimi, bFisTamamlandimi, bHizmetFaturasimi, bKilitli) " & _
                                          "VALUES (@sFisTipi, @nGirisCikis, @nFirmaID, 0, @dteFisTarihi, @dteKayitTarihi, @lFisNo, @lToplamMiktar, @lNetTutar, @lMalBedeli, " & _
                                          "0, 0, 0, 0, @lKdv1, @lKdv2, @lKdv3, @lKdv4, @lKdv5, " & _
                                          "@lKdvMatrahi1, @lKdvMatrahi2, @lKdvMatrahi3, @lKdvMatrahi4, @lKdvMatrahi5, 0, 0, 0, " & _
                                          "0, 0, 0, 0, @sDepo, '', @sHareketTipi, @sKullaniciAdi, " & _
                                          "0, 0, 0, 1, @bHizmetFaturasimi, 0) " & _
                                          "SELECT @@IDENTITY"
                    ' After this, nStokFisiID is no longer "", so a later save from this form
                    ' updates instead of inserting again.
                    nStokFisiID = CStr(CInt(command.ExecuteScalar()))
                    ' The shared parameter now points the note and line inserts at the new header.
                    command.Parameters("@nStokFisiID").Value = CInt(nStokFisiID)
                    command.CommandText = "INSERT INTO tbStokFisiAciklamasi (nStokFisiID, sAciklama1, sAciklama2, sAciklama3, sAciklama4, sAciklama5) " & _
                                          "VALUES (@nStokFisiID, @sAciklama1, '', '', '', '')"
                    command.ExecuteNonQuery()
                Else
                    ' Only the date, number and totals change; firm, type and direction stay as
                    ' first saved.
                    command.CommandText = "UPDATE tbStokFisiMaster SET dteFisTarihi = @dteFisTarihi, lFisNo = @lFisNo, lToplamMiktar = @lToplamMiktar, " & _
                                          "lNetTutar = @lNetTutar, lMalBedeli = @lMalBedeli, lKdv1 = @lKdv1, lKdv2 = @lKdv2, lKdv3 = @lKdv3, lKdv4 = @lKdv4, lKdv5 = @lKdv5, " & _
                                          "lKdvMatrahi1 = @lKdvMatrahi1, lKdvMatrahi2 = @lKdvMatrahi2, lKdvMatrahi3 = @lKdvMatrahi3, lKdvMatrahi4 = @lKdvMatrahi4, lKdvMatrahi5 = @lKdvMatrahi5 " & _
                                          "WHERE nStokFisiID = @nStokFisiID"
                    command.ExecuteNonQuery()
                    command.CommandText = "UPDATE tbStokFisiAciklamasi SET sAciklama1 = @sAciklama1 WHERE nStokFisiID = @nStokFisiID"
                    command.ExecuteNonQuery()
                    ' The lines are then written anew from the grid, so removed and changed lines
                    ' need no separate handling.
                    command.CommandText = "DELETE FROM tbStokFisiDetayi WHERE nStokFisiID = @nStokFisiID"
                    command.ExecuteNonQuery()
                End If

                ' The document date serves as both document date and operation date, and the price
                ' goes into both lGirisFiyat and lBrutFiyat.
                command.CommandText = "INSERT INTO tbStokFisiDetayi (nStokFisiID, nAlisverisID, nSiparisID, nStokID, nFirmaID, sFisTipi, nGirisCikis, lFisNo, " & _
                                      "dteFisTarihi, dteIslemTarihi, dteKayitTarihi, sDepo, sSaticiRumuzu, lGirisMiktar1, lGirisMiktar2, lCikisMiktar1, lCikisMiktar2, " & _
                                      "lGirisFiyat, lBrutFiyat, lIskontoTutari, nKdvOrani, sAciklama) " & _
                                      "VALUES (@nStokFisiID, 0, 0, @nStokID, @nFirmaID, @sFisTipi, @nGirisCikis, @lFisNo, " & _
                                      "@dteFisTarihi, @dteFisTarihi, @dteKayitTarihi, @sSatirDepo, @sSaticiRumuzu, @lGirisMiktar1, 0, @lCikisMiktar1, 0, " & _
                                      "@lFiyat, @lFiyat, 0, @nKdvOrani, '')"
                ' The line parameters are added once as 0; after that only their values change for
                ' each line.
                For Each sAd As String In {"@nStokID", "@sSatirDepo", "@sSaticiRumuzu", "@lGirisMiktar1", "@lCikisMiktar1", "@lFiyat", "@nKdvOrani"}
                    command.Parameters.AddWithValue(sAd, 0)
                Next
                For Each dr As DataRow In satirlar
                    Dim lMiktar As Decimal = sorgu_sayi(dr("lMiktar"), 0)
                    ' A return of 5 on direction 2 writes lGirisMiktar1 -5 and lCikisMiktar1 0; on
                    ' direction 4 it writes lCikisMiktar1 -5 instead.
                    If nGirisCikis = 2 Or nGirisCikis = 4 Then lMiktar = -lMiktar
                    command.Parameters("@nStokID").Value = dr("nStokID")
                    command.Parameters("@sSatirDepo").Value = dr("sDepo").ToString
                    command.Parameters("@sSaticiRumuzu").Value = dr("sSaticiRumuzu").ToString
                    ' Directions 1 and 2 fill the incoming column and 3 and 4 the outgoing one;
                    ' the other column gets 0.
                    command.Parameters("@lGirisMiktar1").Value = If(nGirisCikis <= 2, lMiktar, 0D)
                    command.Parameters("@lCikisMiktar1").Value = If(nGirisCikis <= 2, 0D, lMiktar)
                    command.Parameters("@lFiyat").Value = sorgu_sayi(dr("lFiyat"), 0)
                    command.Parameters("@nKdvOrani").Value = CInt(sorgu_sayi(dr("nKdvOrani"), 0))
                    command.ExecuteNonQuery()
                Next
                ' Commits only after the header, the note and every line have been written.
                command.CommandText = "COMMIT TRANSACTION"
                command.ExecuteNonQuery()
            Catch ex As Exception
                ' Undoes every statement since BEGIN TRANSACTION, header and lines together.
                command.CommandText = "ROLLBACK TRANSACTION"
                command.ExecuteNonQuery()
                MsgBox("Kayıt Yapılamadı..." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Hata")
                ' False keeps the form open, because only a true result closes it with OK.
                Return False
            End Try
        End Using
        Return True
    End Function

    ''' <summary>The document's key, firm, type and direction as parameters of a command.</summary>
    Private Sub parametreler(ByVal command As SqlCommand)
        ' Val("") gives 0, so the queries of a new document match no lines.
        command.Parameters.AddWithValue("@nStokFisiID", CInt(Val(nStokFisiID)))
        command.Parameters.AddWithValue("@nFirmaID", nFirmaID)
        command.Parameters.AddWithValue("@sFisTipi", sFisTipi)
        command.Parameters.AddWithValue("@nGirisCikis", nGirisCikis)
    End Sub

    ''' <summary>
    ''' Shadows KeyCode.sorgu in this form, which is why the helper is called by its module name.
    ''' Every query gets the four parameters whether it uses them or not.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet
        Dim command As New SqlCommand(query)
        parametreler(command)
        Return KeyCode.sorgu(command, sConnection)
    End Function

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Ekle.ItemClick
        satir_ekle()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn_Sil.ItemClick
        satir_sil()
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        ' Only a completed save closes the form with OK; a refused or failed save leaves it open
        ' with its lines kept.
        If kaydet() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' Closes without saving, so the modal form reports Cancel to its caller.
        Me.Close()
    End Sub
End Class
