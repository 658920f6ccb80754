''' <summary>
''' Shows every price type for one stock model, or one model narrowed by colour or by colour and
''' size, lets the user change one price at a time, and writes the change to tbStokFiyati. The
''' caller must set sConnection, the filter fields, nFiyatlandirma and sFiyatM before the form
''' loads. On load, ara picks one of three Dataload methods by nFiyatlandirma (0, 1 or 2). That
''' method refills table 0 of dataset1, stores the cost price in lMaliyet and fills each row's Oran
''' margin. degistir and Fiyatlandir apply an edit: a zero deletes the price, a positive value
''' inserts or updates it after a count query, and a negative value is clamped to zero and deleted.
''' Both then re-run the same Dataload and put the focus back on the same row position.
''' </summary>
Public Class frm_Stok_Fiyatlandir


    ''' <summary>
    ''' Every query method opens its own connection from this string.
    ''' </summary>
    Public sConnection As String = ""
    ''' <summary>
    ''' Read only by sorgu_query, where it replaces the "*!F" placeholder.
    ''' </summary>
    Public nFirmaNo As Integer
    Public nDonemNo As Integer
    ''' <summary>
    ''' Written as sKullaniciAdi by the insert and update methods.
    ''' </summary>
    Public sKullanici As String = ""
    Public sKodu As String = ""
    ''' <summary>
    ''' sModel, sRenk and sBeden are the stock filters. nFiyatlandirma decides how many of them each
    ''' query applies.
    ''' </summary>
    Public sModel As String = ""
    Public sRenk As String = ""
    Public sBeden As String = ""

    ''' <summary>
    ''' 0 filters by model, 1 by model and colour, 2 by model, colour and size. Every branching
    ''' method matches only these three values.
    ''' </summary>
    Public nFiyatlandirma As Integer = 0
    'Fiyat Tipi 1 : Fiyat (Mağaza Kdr )
    'Fiyat tipi 2 : Fiyat (Wholesaler Kdr )
    'Fiyat tipi 3 : Maliyet
    Public sFiyatTipi1 As String
    Public sFiyatTipi2 As String
    Public sFiyatTipi3 As String

    ''' <summary>
    ''' Price-type code of the cost row. Each Dataload calls ToString on it, so it must not be
    ''' Nothing when a load runs.
    ''' </summary>
    Public sFiyatM As String ' Maliyet
    ''' <summary>
    ''' Price-type code of the candidate row. Like the cost row, a zero entered for it in
    ''' Fiyatlandir always deletes the price.
    ''' </summary>
    Public sFiyatA As String = "" ' Aday Fiyat 

    '------------------------------------------------
    Private lMaliyet As Decimal = 0
    '------------------------------------------------
    Private dataset1 As New DataSet
    ''' <summary>
    ''' When False, Dataload_tbStokFiyat leaves out the cost and candidate rows. The cost row is
    ''' then never found, so lMaliyet stays 0 and no Oran is computed.
    ''' </summary>
    Public bMaliyet As Boolean = False

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The sKodu argument is not read. The filter fields and nFiyatlandirma decide what is loaded.
    ''' </summary>
    Private Sub ara(ByVal sKodu As String)


        ' A first failure is caught and the same load is attempted once more. An exception from
        ' that second attempt leaves ara.
        Try


            If nFiyatlandirma = 0 Then
                Dataload_tbStokFiyat(sModel)

            ElseIf nFiyatlandirma = 1 Then
                Dataload_tbStokFiyat_sRenk(sModel, sRenk)

            ElseIf nFiyatlandirma = 2 Then
                Dataload_tbStokFiyat_sRenk_sBeden(sModel, sRenk, sBeden)
            End If


        Catch ex As Exception


            If nFiyatlandirma = 0 Then
                Dataload_tbStokFiyat(sModel)

            ElseIf nFiyatlandirma = 1 Then
                Dataload_tbStokFiyat_sRenk(sModel, sRenk)

            ElseIf nFiyatlandirma = 2 Then
                Dataload_tbStokFiyat_sRenk_sBeden(sModel, sRenk, sBeden)
            End If

        End Try

        ' Every Dataload fills the table named "Table1" into the shared dataset1, so Tables(0) is
        ' that table. It must exist before this line runs.
        dg.DataSource = dataset1.Tables(0)
        dg.DataMember = Nothing
        dg.Select()
        ' Copies the focused row's price and description into the edit controls.
        satir_info()

    End Sub

    ''' <summary>
    ''' Runs any SELECT on a fresh connection and returns a new DataSet holding one table named
    ''' "TABLE1". The connection is closed after a successful Fill.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As System.Data.DataSet
        Dim cmd As New SqlClient.SqlCommand
        Dim dataA As New SqlClient.SqlDataAdapter
        Dim conn As New SqlClient.SqlConnection(sConnection)

        dataA.SelectCommand = cmd

        cmd.CommandText = query
        cmd.Connection = conn
        ' A timeout of 0 lets the command wait without limit.
        cmd.CommandTimeout = 0

        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        Dim dSet As New DataSet
        Dim nRows As Integer = dataA.Fill(dSet, "TABLE1")
        conn.Close()
        Return dSet
    End Function

    ''' <summary>
    ''' Substitutes the firm and period numbers into placeholders. For example, firm 5 turns "*!F"
    ''' into "F05", and period 12 turns "!D" into "D00012".
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" + nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" + nDonemNo.ToString)
        Return query
    End Function

    ''' <summary>
    ''' Adds a named parameter to the command. A Nothing value is replaced by an empty string so
    ''' that the parameter always carries a value.
    ''' </summary>
    Private Sub parametre_ekle(ByVal cmd As SqlClient.SqlCommand, ByVal sAdi As String, ByVal deger As Object)
        If deger Is Nothing Then
            deger = ""
        End If
        ' AddWithValue infers the SQL type from the .NET value, for example decimal for lFiyat and
        ' datetime for the price date.
        cmd.Parameters.AddWithValue(sAdi, deger)
    End Sub

    ''' <summary>
    ''' Loads one row per price type for the model. The LEFT JOIN keeps price types that have no
    ''' price, and those rows show lFiyat 0. DISTINCT merges identical rows from the model's stocks,
    ''' but if the stocks hold different prices for one type, that type appears more than once.
    ''' </summary>
    Public Sub Dataload_tbStokFiyat(ByVal sModel As String, Optional ByVal nAST As Integer = 0)

        Try
            ' On the first call dataset1 has no table yet, so Tables(0) throws and the error is
            ' ignored. Later calls empty the table but keep its columns, so Fill reuses it.
            dataset1.Tables(0).Clear()
        Catch ex As Exception

        End Try

        Dim dataadapter As New SqlClient.SqlDataAdapter
        Dim SelectCommand As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sConnection)
        Dim nRows As Integer

        dataadapter.SelectCommand = SelectCommand
        SelectCommand.Connection = con
        SelectCommand.CommandTimeout = 0


        Dim s_islem As String

        ' With nAST 0 every price type except nAST 4 is listed. Any other value keeps only that
        ' value; for example, 2 gives " AND (tbFiyatTipi.nAST = 2)".
        If nAST = 0 Then
            s_islem = " AND (tbFiyatTipi.nAST <> 4)"
        Else
            s_islem = " AND (tbFiyatTipi.nAST = " & nAST & ")"
        End If


        ' When bMaliyet is False, this filter is added to the nAST filter.
        If Not (bMaliyet) Then

            '-----------------------------------'
            s_islem = s_islem & " AND (tbFiyatTipi.sFiyatTipi NOT IN (@sFiyatM,@sFiyatA))"
            ' The parameters can be added before CommandText is set, because the collection does
            ' not depend on the text.
            parametre_ekle(SelectCommand, "@sFiyatM", sFiyatM)
            parametre_ekle(SelectCommand, "@sFiyatA", sFiyatA)
        End If

        ' READ UNCOMMITTED lets the list include prices written by transactions that have not yet
        ' committed.
        SelectCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
        "SELECT DISTINCT RTRIM(tbFiyatTipi.sFiyatTipi) as sFiyatTipi, tbFiyatTipi.sAciklama,  " & _
        "CAST(ISNULL(tbStokFiyati.lFiyat, 0) AS FLOAT) lFiyat, tbStokFiyati.dteFiyatTespitTarihi,Cast(0 as FLOAT) as Oran " & _
        "FROM tbFiyatTipi LEFT OUTER JOIN tbStokFiyati ON tbFiyatTipi.sFiyatTipi = tbStokFiyati.sFiyatTipi AND " & _
        "tbStokFiyati.nStokID IN (SELECT nStokID FROM tbStok WHERE sModel = @sModel) " & _
        "WHERE (tbFiyatTipi.sFiyatTipi <> '') " & s_islem & " ")
        parametre_ekle(SelectCommand, "@sModel", sModel)

        SelectCommand.Connection = con

        con.Open()
        Try
            ' Fill appends into the existing "Table1". The connection is closed in Finally even
            ' when the fill fails.
            nRows = dataadapter.Fill(dataset1, "Table1")
        Finally
            con.Close()
        End Try

        '----------------------------------------------------------------------------
        Dim dr As DataRow
        Dim dr_orj As DataRow
        ' Reset before the scan so that a cost from an earlier load never carries over.
        lMaliyet = 0

        ' If several rows carry the cost type, the last one scanned sets lMaliyet.
        For Each dr In dataset1.Tables(0).Rows
            If Trim(dr("sFiyatTipi").ToString) = Trim(sFiyatM.ToString) Then
                lMaliyet = CType(dr("lFiyat"), Decimal)
            End If
        Next
        dr = Nothing

        ' Skipped when no cost price exists, which also avoids dividing by zero. Oran then keeps
        ' the 0 from the query.
        If lMaliyet <> 0 Then

            For Each dr_orj In dataset1.Tables(0).Rows
                If Not dr_orj("lFiyat") = 0 Then
                    ' The margin over cost, in percent. For example, cost 80 and price 100 give
                    ' (100 - 80) / 80 * 100 = 25. Rows priced 0 keep Oran 0, and the cost row
                    ' itself gets 0.
                    dr_orj("Oran") = ((dr_orj("lFiyat") - lMaliyet) / lMaliyet) * 100
                End If
            Next
        End If
        dr_orj = Nothing
        '----------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Same load and margin calculation as Dataload_tbStokFiyat, limited to stocks of the given
    ''' colour. It always excludes nAST 4 and never hides the cost or candidate rows, whatever
    ''' bMaliyet says.
    ''' </summary>
    Public Sub Dataload_tbStokFiyat_sRenk(ByVal sModel As String, ByVal sRenk As String)

        Try
            dataset1.Tables(0).Clear()
        Catch ex As Exception

        End Try

        Dim dataadapter As New SqlClient.SqlDataAdapter
        Dim SelectCommand As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sConnection)
        Dim nRows As Integer

        dataadapter.SelectCommand = SelectCommand
        SelectCommand.Connection = con
        SelectCommand.CommandTimeout = 0

        SelectCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
        "SELECT DISTINCT RTRIM(tbFiyatTipi.sFiyatTipi) as sFiyatTipi, tbFiyatTipi.sAciklama,  " & _
        "CAST(ISNULL(tbStokFiyati.lFiyat, 0) AS FLOAT) AS lFiyat, tbStokFiyati.dteFiyatTespitTarihi,Cast(0 as FLOAT) as Oran " & _
        "FROM tbFiyatTipi LEFT OUTER JOIN tbStokFiyati ON tbFiyatTipi.sFiyatTipi = tbStokFiyati.sFiyatTipi AND " & _
        "tbStokFiyati.nStokID IN (SELECT nStokID FROM tbStok WHERE sModel = @sModel and sRenk = @sRenk) " & _
        "WHERE (tbFiyatTipi.sFiyatTipi <> '') AND (tbFiyatTipi.nAST <> 4) ")
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)

        SelectCommand.Connection = con

        con.Open()
        Try
            nRows = dataadapter.Fill(dataset1, "Table1")
        Finally
            con.Close()
        End Try

        '----------------------------------------------------------------------------
        Dim dr As DataRow
        Dim dr_orj As DataRow
        lMaliyet = 0

        For Each dr In dataset1.Tables(0).Rows
            If Trim(dr("sFiyatTipi").ToString) = Trim(sFiyatM.ToString) Then
                lMaliyet = CType(dr("lFiyat"), Decimal)
            End If
        Next
        dr = Nothing

        If lMaliyet <> 0 Then

            For Each dr_orj In dataset1.Tables(0).Rows
                If Not dr_orj("lFiyat") = 0 Then
                    dr_orj("Oran") = ((dr_orj("lFiyat") - lMaliyet) / lMaliyet) * 100
                End If
            Next
        End If
        dr_orj = Nothing
        '----------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Same as the colour variant, further limited to one size.
    ''' </summary>
    Public Sub Dataload_tbStokFiyat_sRenk_sBeden(ByVal sModel As String, ByVal sRenk As String, ByVal sBeden As String)


        Try
            dataset1.Tables(0).Clear()
        Catch ex As Exception

        End Try

        Dim dataadapter As New SqlClient.SqlDataAdapter
        Dim SelectCommand As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(sConnection)
        Dim nRows As Integer

        dataadapter.SelectCommand = SelectCommand
        SelectCommand.Connection = con
        SelectCommand.CommandTimeout = 0

        SelectCommand.CommandText = sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
        "SELECT DISTINCT RTRIM(tbFiyatTipi.sFiyatTipi) as sFiyatTipi, tbFiyatTipi.sAciklama,  " & _
        "CAST(ISNULL(tbStokFiyati.lFiyat, 0) AS FLOAT) AS lFiyat, tbStokFiyati.dteFiyatTespitTarihi,Cast(0 as FLOAT) as Oran " & _
        "FROM tbFiyatTipi LEFT OUTER JOIN tbStokFiyati ON tbFiyatTipi.sFiyatTipi = tbStokFiyati.sFiyatTipi AND " & _
        "tbStokFiyati.nStokID IN (SELECT nStokID FROM tbStok WHERE sModel = @sModel and sRenk = @sRenk and sBeden = @sBeden) " & _
        "WHERE (tbFiyatTipi.sFiyatTipi <> '') AND (tbFiyatTipi.nAST <> 4) ")
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)
        parametre_ekle(SelectCommand, "@sBeden", sBeden)

        SelectCommand.Connection = con

        con.Open()
        Try
            nRows = dataadapter.Fill(dataset1, "Table1")
        Finally
            con.Close()
        End Try
        '----------------------------------------------------------------------------
        Dim dr As DataRow
        Dim dr_orj As DataRow
        lMaliyet = 0

        For Each dr In dataset1.Tables(0).Rows
            If Trim(dr("sFiyatTipi").ToString) = Trim(sFiyatM.ToString) Then
                lMaliyet = CType(dr("lFiyat"), Decimal)
            End If
        Next
        dr = Nothing

        If lMaliyet <> 0 Then

            For Each dr_orj In dataset1.Tables(0).Rows
                If Not dr_orj("lFiyat") = 0 Then
                    dr_orj("Oran") = ((dr_orj("lFiyat") - lMaliyet) / lMaliyet) * 100
                End If
            Next
        End If
        dr_orj = Nothing
        '----------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Counts the distinct price and date combinations stored for one price type across the
    ''' matching stocks. 0 means no price exists, 1 means all matching stocks agree, and more means
    ''' they differ. Callers insert on 0, update on 1 and do nothing otherwise.
    ''' </summary>
    Private Function sorgu_tbStokFiyati_kontrol(ByVal nFiyatlandirma As Long, ByVal sModel As String, ByVal sRenk As String, ByVal sBeden As String, ByVal sFiyatTipi As String) As Decimal
        Dim nSayi As Long
        Dim baglanti As New SqlClient.SqlConnection
        Dim SelectCommand As New SqlClient.SqlCommand

        baglanti = New SqlClient.SqlConnection(sConnection)

        SelectCommand.Connection = baglanti

        If baglanti.State = ConnectionState.Closed Then
            baglanti.Open()
        End If

        If nFiyatlandirma = 0 Then

            SelectCommand.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT COUNT(*) AS Kayit FROM tbFiyatTipi INNER JOIN " & _
            "(SELECT DISTINCT (sFiyatTipi) AS sFiyatTipi , lFiyat , dteFiyatTespitTarihi FROM tbStokFiyati , tbStok WHERE tbStokFiyati.nStokID = tbStok.nStokID AND " & _
            "sFiyatTipi = @sFiyatTipi AND tbStok.sModel = @sModel) Fiyat " & _
            "ON tbFiyatTipi.sFiyatTipi = Fiyat.sFiyatTipi WHERE (tbFiyatTipi.sFiyatTipi <> '') AND (tbFiyatTipi.sFiyatTipi = @sFiyatTipi)"
        ElseIf nFiyatlandirma = 1 Then

            SelectCommand.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT COUNT(*) AS Kayit FROM tbFiyatTipi INNER JOIN " & _
            "(SELECT DISTINCT (sFiyatTipi) AS sFiyatTipi , lFiyat , dteFiyatTespitTarihi FROM tbStokFiyati , tbStok WHERE tbStokFiyati.nStokID = tbStok.nStokID AND " & _
            "sFiyatTipi = @sFiyatTipi AND tbStok.sModel = @sModel and tbStok.sRenk = @sRenk) Fiyat " & _
            "ON tbFiyatTipi.sFiyatTipi = Fiyat.sFiyatTipi WHERE (tbFiyatTipi.sFiyatTipi <> '') AND (tbFiyatTipi.sFiyatTipi = @sFiyatTipi)"
        ElseIf nFiyatlandirma = 2 Then

            SelectCommand.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
            "SELECT COUNT(*) AS Kayit FROM tbFiyatTipi INNER JOIN " & _
            "(SELECT DISTINCT (sFiyatTipi) AS sFiyatTipi , lFiyat , dteFiyatTespitTarihi FROM tbStokFiyati , tbStok WHERE tbStokFiyati.nStokID = tbStok.nStokID AND " & _
            "sFiyatTipi = @sFiyatTipi AND tbStok.sModel = @sModel and tbStok.sRenk = @sRenk and tbStok.sBeden = @sBeden) Fiyat " & _
            "ON tbFiyatTipi.sFiyatTipi = Fiyat.sFiyatTipi WHERE (tbFiyatTipi.sFiyatTipi <> '') AND (tbFiyatTipi.sFiyatTipi = @sFiyatTipi)"
        End If

        ' All four filters are always added as parameters, but only those named in the chosen text
        ' filter the count.
        parametre_ekle(SelectCommand, "@sFiyatTipi", sFiyatTipi)
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)
        parametre_ekle(SelectCommand, "@sBeden", sBeden)

        ' ExecuteScalar returns the COUNT value, which is converted implicitly to Long and then to
        ' the Decimal return type.
        nSayi = SelectCommand.ExecuteScalar()
        baglanti.Close()
        Return nSayi
    End Function

#Region ""

    ''' <summary>
    ''' Inserts one tbStokFiyati row for every stock that matches the filters. The insert has no
    ''' column list, so the table's column order must match the select list.
    ''' </summary>
    Private Sub tbStokFiyati_ekle_yeni(ByVal nFiyatlandirma As Long, ByVal sModel As String, ByVal sRenk As String, ByVal sBeden As String, ByVal sFiyatTipi As String, ByVal lFiyat As Decimal, ByVal dteFiyatTespitTarihi As Date, ByVal sKullaniciAdi As String)
        Dim baglanti As New SqlClient.SqlConnection
        Dim SelectCommand As New SqlClient.SqlCommand

        baglanti = New SqlClient.SqlConnection(sConnection)

        SelectCommand.Connection = baglanti

        If baglanti.State = ConnectionState.Closed Then
            baglanti.Open()
        End If


        Try
        ' With implicit transactions on, the insert opens a transaction that stays open until the
        ' COMMIT below. If the insert throws, the COMMIT is never reached and Finally only closes
        ' the connection.
        SelectCommand.CommandText = "set implicit_transactions on "
        SelectCommand.ExecuteNonQuery()

        If nFiyatlandirma = 0 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
            "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED insert tbStokFiyati   select nStokID , @sFiyatTipi , @lFiyat , @dteFiyatTespitTarihi , @sKullaniciAdi , getdate ()  from tbStok where sModel = @sModel"
        ElseIf nFiyatlandirma = 1 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
            "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED insert tbStokFiyati   select nStokID , @sFiyatTipi , @lFiyat , @dteFiyatTespitTarihi , @sKullaniciAdi , getdate ()  from tbStok where sModel = @sModel and sRenk = @sRenk"
        ElseIf nFiyatlandirma = 2 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
           "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED insert tbStokFiyati   select nStokID , @sFiyatTipi , @lFiyat , @dteFiyatTespitTarihi , @sKullaniciAdi , getdate ()  from tbStok where sModel = @sModel and sRenk = @sRenk and sBeden = @sBeden"
        End If

        parametre_ekle(SelectCommand, "@sFiyatTipi", sFiyatTipi)
        parametre_ekle(SelectCommand, "@lFiyat", lFiyat)
        parametre_ekle(SelectCommand, "@dteFiyatTespitTarihi", dteFiyatTespitTarihi)
        parametre_ekle(SelectCommand, "@sKullaniciAdi", sKullaniciAdi)
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)
        parametre_ekle(SelectCommand, "@sBeden", sBeden)

        SelectCommand.ExecuteNonQuery()
        ' Cleared so that the same command object can run the plain COMMIT and SET statements
        ' without parameters.
        SelectCommand.Parameters.Clear()

        ' The @@TRANCOUNT check commits only when the previous statement actually opened a
        ' transaction.
        SelectCommand.CommandText = "IF @@TRANCOUNT > 0 COMMIT TRAN"
        SelectCommand.ExecuteNonQuery()

        ' Turns the session setting off again before the connection is closed.
        SelectCommand.CommandText = "set implicit_transactions off "
        SelectCommand.ExecuteNonQuery()
        Finally
            baglanti.Close()
        End Try

        SelectCommand = Nothing
        baglanti = Nothing


    End Sub

    ''' <summary>
    ''' Overwrites the price, date, user and record time of this price type on every matching stock,
    ''' so stocks that held different prices all end up with the same value.
    ''' </summary>
    Private Sub tbStokFiyati_ekle_duzelt(ByVal nFiyatlandirma As Long, ByVal sModel As String, ByVal sRenk As String, ByVal sBeden As String, ByVal sFiyatTipi As String, ByVal lFiyat As Decimal, ByVal dteFiyatTespitTarihi As Date, ByVal sKullaniciAdi As String)


        Dim baglanti As New SqlClient.SqlConnection
        Dim SelectCommand As New SqlClient.SqlCommand

        baglanti = New SqlClient.SqlConnection(sConnection)

        SelectCommand.Connection = baglanti

        If baglanti.State = ConnectionState.Closed Then
            baglanti.Open()
        End If

        Try
        SelectCommand.CommandText = "set implicit_transactions on "
        SelectCommand.ExecuteNonQuery()

        If nFiyatlandirma = 0 Then

            SelectCommand.CommandText = "SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED update tbStokFiyati set lFiyat = @lFiyat , dteFiyatTespitTarihi = @dteFiyatTespitTarihi , dteKayitTarihi = getdate() ,sKullaniciAdi = @sKullaniciAdi from tbStok where tbStok.nStokID = tbStokFiyati.nStokID and sFiyatTipi = @sFiyatTipi       and sModel = @sModel"
        ElseIf nFiyatlandirma = 1 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED update tbStokFiyati set lFiyat = @lFiyat , dteFiyatTespitTarihi = @dteFiyatTespitTarihi , dteKayitTarihi = getdate() ,sKullaniciAdi = @sKullaniciAdi from tbStok where tbStok.nStokID = tbStokFiyati.nStokID and sFiyatTipi = @sFiyatTipi       and sModel = @sModel and sRenk = @sRenk"
        ElseIf nFiyatlandirma = 2 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
           "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED update tbStokFiyati set lFiyat = @lFiyat , dteFiyatTespitTarihi = @dteFiyatTespitTarihi , dteKayitTarihi = getdate() ,sKullaniciAdi = @sKullaniciAdi from tbStok where tbStok.nStokID = tbStokFiyati.nStokID and sFiyatTipi = @sFiyatTipi       and sModel = @sModel and sRenk = @sRenk and sBeden = @sBeden "
        End If

        parametre_ekle(SelectCommand, "@lFiyat", lFiyat)
        parametre_ekle(SelectCommand, "@dteFiyatTespitTarihi", dteFiyatTespitTarihi)
        parametre_ekle(SelectCommand, "@sKullaniciAdi", sKullaniciAdi)
        parametre_ekle(SelectCommand, "@sFiyatTipi", sFiyatTipi)
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)
        parametre_ekle(SelectCommand, "@sBeden", sBeden)

        SelectCommand.ExecuteNonQuery()
        SelectCommand.Parameters.Clear()

        SelectCommand.CommandText = "IF @@TRANCOUNT > 0 COMMIT TRAN"
        SelectCommand.ExecuteNonQuery()

        SelectCommand.CommandText = "set implicit_transactions off "
        SelectCommand.ExecuteNonQuery()
        Finally
            baglanti.Close()
        End Try

        SelectCommand = Nothing
        baglanti = Nothing
    End Sub

    ''' <summary>
    ''' Removes this price type from every stock that matches the filters, inside the same
    ''' implicit-transaction and commit sequence as the insert and update.
    ''' </summary>
    Private Sub tbStokFiyati_ekle_sil(ByVal nFiyatlandirma As Long, ByVal sModel As String, ByVal sRenk As String, ByVal sBeden As String, ByVal sFiyatTipi As String, ByVal lFiyat As Decimal, ByVal dteFiyatTespitTarihi As Date)

        Dim baglanti As New SqlClient.SqlConnection
        Dim SelectCommand As New SqlClient.SqlCommand

        baglanti = New SqlClient.SqlConnection(sConnection)

        SelectCommand.Connection = baglanti

        If baglanti.State = ConnectionState.Closed Then
            baglanti.Open()
        End If


        Try
        SelectCommand.CommandText = "set implicit_transactions on "
        SelectCommand.ExecuteNonQuery()


        If nFiyatlandirma = 0 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
            "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED delete tbStokFiyati from tbStok where tbStok.nStokID = tbStokFiyati.nStokID       and sFiyatTipi = @sFiyatTipi       and sModel = @sModel"
        ElseIf nFiyatlandirma = 1 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED delete tbStokFiyati from tbStok where tbStok.nStokID = tbStokFiyati.nStokID       and sFiyatTipi = @sFiyatTipi       and sModel = @sModel and sRenk = @sRenk"
        ElseIf nFiyatlandirma = 2 Then
            SelectCommand.CommandText = "SET DATEFORMAT DMY " & _
           "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED delete tbStokFiyati from tbStok where tbStok.nStokID = tbStokFiyati.nStokID       and sFiyatTipi = @sFiyatTipi       and sModel = @sModel and sRenk = @sRenk and sBeden = @sBeden"
        End If

        parametre_ekle(SelectCommand, "@sFiyatTipi", sFiyatTipi)
        parametre_ekle(SelectCommand, "@sModel", sModel)
        parametre_ekle(SelectCommand, "@sRenk", sRenk)
        parametre_ekle(SelectCommand, "@sBeden", sBeden)

        SelectCommand.ExecuteNonQuery()
        SelectCommand.Parameters.Clear()

        SelectCommand.CommandText = "IF @@TRANCOUNT > 0 COMMIT TRAN"
        SelectCommand.ExecuteNonQuery()

        SelectCommand.CommandText = "set implicit_transactions off "
        SelectCommand.ExecuteNonQuery()
        Finally
            baglanti.Close()
        End Try

        SelectCommand = Nothing
        baglanti = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Applies the textbox value to the focused grid row, writes the change to the database, and
    ''' then reloads the grid. Non-numeric text is rejected with a message.
    ''' </summary>
    Private Sub degistir(ByVal lFiyat As String)
        If IsNumeric(lFiyat) Then

            Dim dr As DataRow
            Dim nSatirPozisyonu As Integer

            Dim nSayi As Long

            If dataset1.Tables(0).Rows.Count > 0 Then
                nSayi = 0
                ' The row position is saved now because the reload below clears the table and
                ' leaves dr detached.
                nSatirPozisyonu = GridView2.FocusedRowHandle()
                dr = GridView2.GetDataRow(GridView2.FocusedRowHandle)
                dr.EndEdit()
                ' The string is converted to the numeric column type on assignment. That is why
                ' the comparisons below work on numbers.
                dr("lFiyat") = lFiyat


                If dr("lFiyat") = 0 Then
                    tbStokFiyati_ekle_sil(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today())
                ElseIf dr("lFiyat") > 0 Then
                    nSayi = sorgu_tbStokFiyati_kontrol(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"))
                    ' With a count of 0 the price is inserted and with 1 it is updated. For a
                    ' count of 2, where the stocks disagree, nothing is written.
                    If nSayi = 0 Then
                        tbStokFiyati_ekle_yeni(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today(), sKullanici)
                    ElseIf nSayi = 1 Then
                        tbStokFiyati_ekle_duzelt(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today(), sKullanici)
                    End If
                ElseIf dr("lFiyat") < 0 Then

                    ' A negative entry is stored as 0 in the row and the database price is
                    ' removed.
                    dr("lFiyat") = 0
                    tbStokFiyati_ekle_sil(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today())
                End If

                ' The reload must use the same filter level as the write so that the grid shows
                ' what was just saved.
                If nFiyatlandirma = 0 Then
                    Dataload_tbStokFiyat(sModel)

                ElseIf nFiyatlandirma = 1 Then
                    Dataload_tbStokFiyat_sRenk(sModel, sRenk)

                ElseIf nFiyatlandirma = 2 Then
                    Dataload_tbStokFiyat_sRenk_sBeden(sModel, sRenk, sBeden)
                End If


                ' Focus is restored by row position, not by price type.
                GridView2.FocusedRowHandle() = nSatirPozisyonu

                satir_info()

                nSayi = 0
                dr = Nothing
                nSatirPozisyonu = 0
                dg.Focus()
            End If

        Else
            ' Keeps the user in the price box, with the text selected, so the entry can be
            ' retyped.
            txt_lFiyat1.Focus()
            txt_lFiyat1.SelectAll()
            MsgBox("Lütfen Sayısal Veri Giriniz...!", vbCritical, "Uyarı")
        End If

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets DialogResult to OK before closing, so a caller using ShowDialog receives OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frm_Stok_Fiyatlandir_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Stops the clock timer so that no Tick reaches the form while it closes.
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    Private Sub frm_Stok_Fiyatlandir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ara(sKodu)
    End Sub


    Private Sub dg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        satir_info()
    End Sub

    ''' <summary>
    ''' Copies the focused row into the price box and the label. It does nothing when the table is
    ''' empty.
    ''' </summary>
    Private Sub satir_info()
        If dataset1.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            dr = GridView2.GetDataRow(GridView2.FocusedRowHandle)

            ' The "#,0.00#" format shows two or three decimals with group separators. For example,
            ' 1234.5 becomes "1,234.50" and 1234.5678 becomes "1,234.568", with separators that
            ' follow the current culture.
            txt_lFiyat1.Text = Format((dr("lFiyat")), "#,0.00#")

            lbl_sFiyatTipi.Text = dr("sAciklama") & ":"
        End If

    End Sub

    Private Sub btn_degistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_degistir.Click
        degistir(txt_lFiyat1.Text)
    End Sub
    Private Sub txt_lFiyat1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_lFiyat1.GotFocus
        ' Opens the on-screen keyboard in numeric mode whenever the price box gets focus. The
        ' Validating handler hides it again.
        InputKeyboard.InputMode = InputKeyboard.InputModeType.Numeric
        InputKeyboard.ShowKeyboard(Me)
    End Sub
    Private Sub txt_lFiyat1_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_lFiyat1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' An empty box is treated as 0 when Enter is pressed, which passes IsNumeric and
                ' deletes the price.
                If txt_lFiyat1.Text = "" Then
                    txt_lFiyat1.Text = 0
                End If
                degistir(txt_lFiyat1.Text)

            Case Keys.Down
                ' Up and Down move the grid focus within the table's row range without leaving the
                ' textbox. The focus change raises FocusedRowChanged, which refreshes the box.
                If GridView2.FocusedRowHandle < dataset1.Tables(0).Rows.Count - 1 Then
                    GridView2.FocusedRowHandle = GridView2.FocusedRowHandle + 1
                End If
            Case Keys.Up
                If GridView2.FocusedRowHandle > 0 Then
                    GridView2.FocusedRowHandle = GridView2.FocusedRowHandle - 1
                End If

        End Select
    End Sub

    Private Sub txt_lFiyat1_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_lFiyat1.TextChanged
        ' Turns "*" into "." so that a numeric keypad's star key can type the decimal point; for
        ' example, "12*5" becomes "12.5". The caret is then moved to the end.
        txt_lFiyat1.Text = Replace(txt_lFiyat1.Text, "*", ".")
        txt_lFiyat1.Select(Len(txt_lFiyat1.Text), 1)
        txt_lFiyat1.ScrollToCaret()

    End Sub

    Private Sub txt_lFiyat1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_lFiyat1.Validating
        ' Non-numeric text is replaced by 0 rather than cancelling validation, so focus is always
        ' allowed to leave.
        If IsNumeric(txt_lFiyat1.Text) Then
        Else
            txt_lFiyat1.Text = 0
        End If

        InputKeyboard.HideKeyboard()
    End Sub

    Private Sub btn_degistir_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn_degistir.KeyDown
        If e.KeyCode = Keys.Enter Then
            degistir(txt_lFiyat1.Text)
        End If
    End Sub

    Private Sub dg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        txt_lFiyat1.Focus()
        txt_lFiyat1.SelectAll()
    End Sub

    Private Sub dg_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        satir_info()
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows the current time on the bar item at each tick.
        BarButtonItem4.Caption = Now().ToLongTimeString
    End Sub

    Private Sub GridView2_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        If GridView2.RowCount > 0 Then
            ' Pushes the value being edited in the grid cell into the underlying DataRow at once.
            GridView2.PostEditor()
        End If
    End Sub

    ''' <summary>
    ''' Applies an in-grid edit of the focused row's price or margin, writes it to the database, and
    ''' then reloads with the same filter level.
    ''' </summary>
    Private Sub Fiyatlandir()
        Dim dr As DataRow
        Dim nSatirPozisyonu As Integer

        Dim nSayi As Long

        If GridView2.RowCount > 0 Then
            GridView2.PostEditor()
            nSayi = 0
            nSatirPozisyonu = GridView2.FocusedRowHandle()
            dr = GridView2.GetDataRow(GridView2.FocusedRowHandle)
            dr.EndEdit()
            ' When the edit was made in the margin column, the price is rebuilt from the cost. For
            ' example, cost 80 and Oran 25 give 80 * (125 / 100) = 100.
            If GridView2.FocusedColumn.Name = colOran.Name Then
                If Not lMaliyet = 0 Then
                    dr("lFiyat") = (lMaliyet * ((dr("Oran") + 100) / 100))
                End If
            End If


            ' A zero on the cost or candidate type always deletes the price. For other types it
            ' deletes only when KeyCode.bFiyatSifirGirilsin is False; when True, an existing
            ' uniform price (count 1) is updated to 0 and no row is inserted.
            If dr("lFiyat") = 0 Then
                If Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatA) Or Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatM) Then
                    tbStokFiyati_ekle_sil(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today())
                ElseIf Not KeyCode.bFiyatSifirGirilsin Then
                    tbStokFiyati_ekle_sil(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today())
                Else

                    '--------------------------'
                    nSayi = sorgu_tbStokFiyati_kontrol(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"))
                    If nSayi = 0 Then
                    ElseIf nSayi = 1 Then
                        tbStokFiyati_ekle_duzelt(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today(), sKullanici)
                    End If
                    '---------------------------------'
                End If

                If Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatA) Or Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatM) Or Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatTipi1) Then
                Else
                    'diger fiyatlar otomatik silinmesin
                End If
            ElseIf dr("lFiyat") > 0 Then
                ' Same rule as degistir: count 0 inserts, count 1 updates, and a larger count
                ' writes nothing.
                nSayi = sorgu_tbStokFiyati_kontrol(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"))
                If nSayi = 0 Then
                    tbStokFiyati_ekle_yeni(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today(), sKullanici)
                ElseIf nSayi = 1 Then
                    tbStokFiyati_ekle_duzelt(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today(), sKullanici)
                End If

                If Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatA) Or Trim(CType(dr("sFiyatTipi"), String)) = Trim(sFiyatM) Then
                    ' maliyet veya aday fiyat degisirse
                Else
                    ' diger fiyatlar degisirse 
                End If
            ElseIf dr("lFiyat") < 0 Then

                ' A negative result, for example from a margin below -100, is stored as 0 and the
                ' price is deleted.
                dr("lFiyat") = 0
                tbStokFiyati_ekle_sil(nFiyatlandirma, sModel, sRenk, sBeden, dr("sFiyatTipi"), dr("lFiyat"), Today())
            End If

            If nFiyatlandirma = 0 Then
                Dataload_tbStokFiyat(sModel)

            ElseIf nFiyatlandirma = 1 Then
                Dataload_tbStokFiyat_sRenk(sModel, sRenk)

            ElseIf nFiyatlandirma = 2 Then
                Dataload_tbStokFiyat_sRenk_sBeden(sModel, sRenk, sBeden)
            End If


            ' Focus is restored by row position after the reload, just as in degistir.
            GridView2.FocusedRowHandle() = nSatirPozisyonu

            nSayi = 0
            dr = Nothing
            nSatirPozisyonu = 0

        End If

    End Sub

    Private Sub GridView2_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView2.FocusedRowChanged
        ' Keeps the price box and label in step with whichever row the grid focuses.
        satir_info()
    End Sub

End Class
