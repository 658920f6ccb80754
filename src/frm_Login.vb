Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports System.Net.Mail
Imports System.Management

Public Class frm_Login


    ''' <summary>
    ''' nFirmaNo and nDonemNo have no type, so they are Object; sorgu_query turns them into name
    ''' prefixes by plain concatenation, so 100 becomes "F0100" and 1 becomes "D0001".
    ''' </summary>
    Dim nFirmaNo = 100
    Dim nDonemNo = 1
    Dim sAltFiyatTipi As String = ""
    ''' <summary>
    ''' These values are only defaults. frm_Login_Load replaces them with registry values before any
    ''' query runs.
    ''' </summary>
    Dim sqlServer As String = "(LOCAL)"
    Dim sqlLoginName As String = "sa"
    Dim sqlPassword As String = ""
    Dim sqlDatabase As String = "BUSINESS"
    Dim sDatabase As String = "BUSINESS"
    Dim sKullanici As String = "Admin"
    ''' <summary>
    ''' ds_tbUsers holds the user rows bound to txt_sKullanici. login scans it again to find the
    ''' selected user's price columns, so it must be loaded before login can run.
    ''' </summary>
    Dim ds_tbUsers As DataSet
    Dim ds_tbDatabase As DataSet
    Dim ds_Depo As DataSet
    Dim ds_Satici As DataSet
    Dim sLisansUyari As String = ""


    ''' <summary>
    ''' _searchThread, _searching and _deferSearch track the background license-date check started
    ''' by thread_lisanstarihi. _deferSearch is set instead of starting the thread when the form has
    ''' no window handle yet.
    ''' </summary>
    Private _searchThread As System.Threading.Thread
    Private _onSearchComplete As EventHandler
    Private _searching As Boolean
    Private _deferSearch As Boolean


    ''' <summary>
    ''' Enables DevExpress form skinning and registers the bonus skin set. Load calls it first,
    ''' before any other work.
    ''' </summary>
    Sub InitSkins()

        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.UserSkins.BonusSkins.Register()

    End Sub
    ''' <summary>
    ''' Goes through baglan, so a click does the same password check as Enter in the password box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        baglan()
    End Sub
    ''' <summary>
    ''' Saves the current user, store, seller and database text to the current user's registry
    ''' before the password check, so these choices are kept even when the check fails. It then
    ''' opens the main form only when exactly one APERSONEL row matches both name and password. Zero
    ''' matches, or more than one, shows the message and reselects the password text.
    ''' </summary>
    Private Sub baglan()

        ' CreateSubKey opens the key if it exists and creates it otherwise, so this also works on
        ' a first run. Each CreateSubKey("CONNECT") below opens the same subkey again.
        Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
        Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
        reg2.SetValue("sKullanici", txt_sKullanici.Text)
        Dim reg5 As RegistryKey = reg1.CreateSubKey("CONNECT")
        reg5.SetValue("sMagaza", sec_sDepo.Text)
        Dim reg6 As RegistryKey = reg1.CreateSubKey("CONNECT")
        reg6.SetValue("sSaticiRumuzu", sec_sSaticiRumuzu.Text)

        Dim reg4 As RegistryKey = reg1.CreateSubKey("CONNECT")
        reg4.SetValue("sDatabase", txt_sDatabase.Text)

        ' sConnection still names the catalog chosen at load or in dataload_tbUser. The USE prefix
        ' in the query switches to the database typed in txt_sDatabase for this one command.
        connection = sConnection

        ' Single quotes in the text are doubled, and closing brackets in the database name are
        ' doubled, so each value stays inside its literal or bracketed name. For example, O'Neil
        ' becomes 'O''Neil'.
        If sorgula_nSayi("USE [" & Replace(txt_sDatabase.Text, "]", "]]") & "] SELECT     COUNT(IND) AS nKayit FROM         APERSONEL WHERE     (PERSONELADI = '" & Replace(txt_sKullanici.Text, "'", "''") & "') AND (SIFRE = '" & Replace(txt_sSifre.Text, "'", "''") & "')") = 1 Then
            login()
        Else
            MsgBox("Hatalı Kullanıcı Adı veya Şifre", MsgBoxStyle.Information, "Dikkat")
            txt_sSifre.Focus()
            txt_sSifre.SelectAll()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Points the connection at the chosen database, copies the chosen user's price settings from
    ''' ds_tbUsers into shared state and into a new frm_Main, and hides this form behind the main
    ''' form. It then starts the background license-date check.
    ''' </summary>
    Private Sub login()

        Dim sDosya As String = "c:\windows\system32\yazici.bat"
        Dim fil As New FileInfo(sDosya)


        Dim drow As Object

        If fil.Exists Then
        End If


        ' This reads Text, not SelectedValue, so a database name typed by hand is used even if it
        ' is not in the list.
        sqlDatabase = txt_sDatabase.Text

        ' The same connection string format is built in frm_Login_Load and dataload_tbUser. The
        ' three copies must change together.
        sConnection = "Data Source=" & sqlServer & ";Initial Catalog=" & sqlDatabase & ";Persist Security Info=False;User ID=" & sqlLoginName & " ;Password=" & sqlPassword & ";Current Language=Türkçe;Packet Size=4096;Application Name=BusinessMobile"
        connection = sConnection


        ' The loop matches each row's IND to the selected value and trims each price column into
        ' shared state. If no row matches, the values read from the machine registry in Load stay
        ' in force. If several rows matched, the last one would win.
        For Each drow In ds_tbUsers.Tables(0).Rows
            With drow
                If drow("IND") = txt_sKullanici.SelectedValue Then
                    sAktifFiyatTipi = Trim(drow("sAktifFiyatTipi"))
                    sAltFiyatTipi = Trim(drow("sAltFiyatTipi"))
                    sFiyat1 = Trim(drow("sFiyat1"))
                    sFiyat2 = Trim(drow("sFiyat2"))
                    sFiyat3 = Trim(drow("sFiyat3"))
                    sFiyat4 = Trim(drow("sFiyat4"))
                    sFiyatA = Trim(drow("sFiyatA"))
                    sFiyatM = Trim(drow("sFiyatM"))
                End If
            End With
        Next


        ' The main form gets the price type codes and the user's display name. The shared
        ' variables below get the key values of the selected items instead.
        Dim f As New frm_Main
        f.sConnection = sConnection
        f.sFiyatTipi1 = sFiyat1
        f.sFiyatTipi2 = sFiyat2
        f.sFiyatTipi3 = sFiyat3
        f.sFiyatTipi4 = sFiyat4
        f.sFiyatA = sFiyatA
        f.sFiyatM = sFiyatM
        f.sAltFiyatTipi = sAltFiyatTipi
        f.sKullanici = txt_sKullanici.Text
        ' Kullanici gets the IND key of the selected user, while f.sKullanici gets the PERSONELADI
        ' shown in the box.
        Kullanici = txt_sKullanici.SelectedValue
        sMagaza = sec_sDepo.SelectedValue
        sDepo = sec_sDepo.SelectedValue
        sSaticiRumuzu = sec_sSaticiRumuzu.SelectedValue
        ' SelectedValue is Nothing when the typed database name is not a list item, even though
        ' the connection above used that typed text.
        sDatabase = txt_sDatabase.SelectedValue

        ' Must be set before thread_lisanstarihi, because the background check compares the
        ' license end date against dteSistemTarihi.
        dteSistemTarihi = Today


        ' The form is hidden, not closed, so its window handle stays alive. thread_lisanstarihi
        ' only starts the check while IsHandleCreated is true.
        Me.Hide()
        f.Show()

        thread_lisanstarihi()

    End Sub
    ''' <summary>
    ''' Fills the database list from master, leaving out the four system databases. It then loads
    ''' users, stores and sellers through sConnection, so these come from the catalog in the
    ''' connection string, not from the name shown in txt_sDatabase.
    ''' </summary>
    Private Sub dataload_tbUsers(Optional ByVal sDatabase As String = "")

        ' This query has no "*!F" or "!D" markers, so sorgu_query returns it unchanged. The same
        ' is true for every query in this file.
        ds_tbDatabase = sorgu(sorgu_query("use master select name from sysdatabases where name NOT IN ('master','model','msdb','tempdb')  order by Name"))
        txt_sDatabase.DataSource = ds_tbDatabase.Tables(0)
        txt_sDatabase.ValueMember = "name"
        txt_sDatabase.DisplayMember = "name"
        ' This shows the machine-level DATABASE value for now; Load later replaces it with the
        ' per-user sDatabase.
        txt_sDatabase.Text = sqlDatabase

        ' With READ UNCOMMITTED, SQL Server reads without waiting on locks held by other sessions.
        ' This user query includes sSaticiRumuzu; the one in dataload_tbUser does not.
        ds_tbUsers = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     IND, PERSONELADI,sSaticiRumuzu,sFiyat1, sFiyat2, sFiyat3, sFiyat4, sAktifFiyatTipi, sFiyatA, sFiyatM, sAltFiyatTipi FROM         APERSONEL ORDER BY PERSONELADI"))
        txt_sKullanici.DataSource = ds_tbUsers.Tables(0)
        txt_sKullanici.DisplayMember = "PERSONELADI"
        txt_sKullanici.ValueMember = "IND"
        txt_sKullanici.SelectedIndex = 0


        ds_Depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"))
        ds_Satici = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama FROM         tbSatici ORDER BY sSaticiRumuzu"))
        ' Store and seller codes are bound both as display and as value, so restoring a saved code
        ' through SelectedValue or Text selects the same item.
        sec_sDepo.DataSource = ds_Depo.Tables(0)
        sec_sDepo.DisplayMember = "sDepo"
        sec_sDepo.ValueMember = "sDepo"

        sec_sSaticiRumuzu.DataSource = ds_Satici.Tables(0)
        sec_sSaticiRumuzu.DisplayMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.ValueMember = "sSaticiRumuzu"
    End Sub
    ''' <summary>
    ''' Runs when the user commits another database in the list. It repoints sConnection to that
    ''' database and rebinds all three lists, keeping the store and seller text that was shown
    ''' before. The user list always jumps back to its first row.
    ''' </summary>
    Private Sub dataload_tbUser()
        sqlDatabase = txt_sDatabase.SelectedValue
        sConnection = "Data Source=" & sqlServer & ";Initial Catalog=" & sqlDatabase & ";Persist Security Info=False;User ID=" & sqlLoginName & " ;Password=" & sqlPassword & ";Current Language=Türkçe;Packet Size=4096;Application Name=BusinessMobile"
        Dim UserName As String = txt_sKullanici.Text
        ' The shown text is captured before rebinding, because assigning a new DataSource replaces
        ' the current selection.
        Dim sDepo As String = sec_sDepo.Text
        Dim sSaticiRumuzu = sec_sSaticiRumuzu.Text
        ds_tbUsers = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     IND, PERSONELADI,sFiyat1, sFiyat2, sFiyat3, sFiyat4, sAktifFiyatTipi, sFiyatA, sFiyatM, sAltFiyatTipi FROM         APERSONEL ORDER BY PERSONELADI"))
        txt_sKullanici.DataSource = ds_tbUsers.Tables(0)
        txt_sKullanici.DisplayMember = "PERSONELADI"
        txt_sKullanici.ValueMember = "IND"
        txt_sKullanici.SelectedIndex = 0

        ds_Depo = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sDepo, sAciklama FROM         tbDepo ORDER BY sDepo"))
        ds_Satici = sorgu(sorgu_query("SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     sSaticiRumuzu, sAdi + ' ' + sSoyadi as sAciklama FROM         tbSatici ORDER BY sSaticiRumuzu"))
        sec_sDepo.DataSource = ds_Depo.Tables(0)
        sec_sDepo.DisplayMember = "sDepo"
        sec_sDepo.ValueMember = "sDepo"
        ' Setting Text again selects the item with that code if the new database has it.
        sec_sDepo.Text = sDepo

        sec_sSaticiRumuzu.DataSource = ds_Satici.Tables(0)
        sec_sSaticiRumuzu.DisplayMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.ValueMember = "sSaticiRumuzu"
        sec_sSaticiRumuzu.Text = sSaticiRumuzu
    End Sub
    ''' <summary>
    ''' Each call opens a fresh connection on sConnection, fills a new DataSet under the table name
    ''' "TABLE1", and closes the connection. Callers read Tables(0). A CommandTimeout of 0 makes
    ''' SqlCommand wait without a time limit.
    ''' </summary>
    Private Function sorgu(ByVal query As String) As DataSet

        Dim command As New SqlClient.SqlCommand
        Dim cn As SqlClient.SqlConnection
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As DataSet

        cn = New SqlClient.SqlConnection(sConnection)
        command.CommandTimeout = 0
        da.SelectCommand = command
        command.CommandText = query
        command.Connection = cn

        cn.Open()

        ds = New DataSet
        Dim nRow As Integer
        nRow = da.Fill(ds, "TABLE1")

        cn.Close()
        cn = Nothing
        command = Nothing

        Return ds

    End Function
    ''' <summary>
    ''' Replaces "*!F" with "F0" plus the firm number, then "!D" with "D000" plus the period number.
    ''' The zeros are fixed text, not padding, so a period number of 10 would give "D00010".
    ''' </summary>
    Private Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" & nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" & nDonemNo.ToString)
        Return query
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds all startup state in order: skins, the web probe, computer and session names,
    ''' culture, registry settings with defaults, the connection string, the list data, restored
    ''' selections, and the license check. sConnection must be built before dataload_tbUsers,
    ''' because sorgu connects with it.
    ''' </summary>
    Private Sub frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitSkins()

        ' The Boolean result is not used here. The request runs synchronously on the UI thread
        ' while Load continues to wait.
        WebRequestTest()

        ' Any exception from Systemdaten leaves the name empty instead of stopping the load.
        Try
            sBilgisayar = Systemdaten(3)
        Catch ex As Exception
            sBilgisayar = ""
        End Try
        Try
            sOturum = Systemdaten(4)
        Catch ex As Exception
            sOturum = ""
        End Try

        ' A cloned culture is changed to use "." for decimals, "," for grouping and dd/MM/yyyy
        ' dates, then applied to the application and the UI thread. The date strings in the
        ' license checks, such as "31/12/2078", are converted to Date with these settings.
        Dim ci As System.Globalization.CultureInfo
        ci = CType(System.Windows.Forms.Application.CurrentCulture.Clone(), System.Globalization.CultureInfo)
        ci.NumberFormat.CurrencyDecimalSeparator = "."
        ci.NumberFormat.CurrencyGroupSeparator = ","
        ci.NumberFormat.NumberDecimalSeparator = "."
        ci.NumberFormat.NumberGroupSeparator = ","
        ci.DateTimeFormat.DateSeparator = "/"
        ci.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Threading.Thread.CurrentThread.CurrentCulture = ci

        ' Each machine setting follows the same pattern. A missing key makes OpenSubKey return
        ' Nothing, and a missing value makes GetValue return Nothing; either way the chained call
        ' throws. The catch then uses the default and tries to store it.
        Try
            sqlServer = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("SERVER").ToString
        Catch ex As Exception
            sqlServer = "(LOCAL)"
            ' Only an administrator may write the machine's settings; for anyone else the default
            ' serves this start and is not kept.
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("SERVER", sqlServer)
            Catch
            End Try
        End Try

        Try
            sqlDatabase = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("DATABASE").ToString
        Catch ex As Exception
            sqlDatabase = "BUSINESS"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("DATABASE", sqlDatabase)
            Catch
            End Try
        End Try
        Try
            sqlLoginName = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("USER").ToString
        Catch ex As Exception
            sqlLoginName = "SA"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("USER", sqlLoginName)
            Catch
            End Try
        End Try
        Try
            sqlPassword = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("PASSWORD").ToString
        Catch ex As Exception
            sqlPassword = "YOUR_SQL_PASSWORD"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("PASSWORD", sqlPassword)
            Catch
            End Try
        End Try


        ' Price type codes default to "1" to "4", "A" and "M". login later overwrites them with
        ' the selected user's row.
        Try
            sFiyat1 = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyat1").ToString
        Catch ex As Exception
            sFiyat1 = "1"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyat1", sFiyat1)
            Catch
            End Try
        End Try

        Try
            sFiyat2 = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyat2").ToString
        Catch ex As Exception
            sFiyat2 = "2"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyat2", sFiyat2)
            Catch
            End Try
        End Try

        Try
            sFiyat3 = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyat3").ToString
        Catch ex As Exception
            sFiyat3 = "3"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyat3", sFiyat3)
            Catch
            End Try
        End Try

        Try
            sFiyat4 = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyat4").ToString
        Catch ex As Exception
            sFiyat4 = "4"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyat4", sFiyat4)
            Catch
            End Try
        End Try

        Try
            sFiyatA = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyatA").ToString
        Catch ex As Exception
            sFiyatA = "A"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyatA", sFiyatA)
            Catch
            End Try
        End Try

        Try
            sFiyatM = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sFiyatM").ToString
        Catch ex As Exception
            sFiyatM = "M"
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sFiyatM", sFiyatM)
            Catch
            End Try
        End Try

        Try
            sAltFiyatTipi = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sAltFiyatTipi").ToString
        Catch ex As Exception
            sAltFiyatTipi = ""
            Try
                Dim sReg1 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg2 As RegistryKey = sReg1.CreateSubKey("CONNECT")
                sReg2.SetValue("sAltFiyatTipi", sAltFiyatTipi)
            Catch
            End Try
        End Try

        ' The barcode settings live in a separate FATURA subkey next to CONNECT, with the same
        ' default-and-store pattern.
        Try
            sBarcodeStd = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("FATURA").GetValue("BARCODESTD").ToString
        Catch ex As Exception
            sBarcodeStd = "28"
            Try
                Dim sReg11 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg22 As RegistryKey = sReg11.CreateSubKey("FATURA")
                sReg22.SetValue("BARCODESTD", sBarcodeStd)
            Catch
            End Try
        End Try

        Try
            sBarcodeStd_Kg = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("FATURA").GetValue("BARCODESTD_KG").ToString
        Catch ex As Exception
            sBarcodeStd_Kg = "2"
            Try
                Dim sReg11 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg22 As RegistryKey = sReg11.CreateSubKey("FATURA")
                sReg22.SetValue("BARCODESTD_KG", sBarcodeStd_Kg)
            Catch
            End Try
        End Try

        Try
            sBarcodeStd_Gr = Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("FATURA").GetValue("BARCODESTD_GR").ToString
        Catch ex As Exception
            sBarcodeStd_Gr = "3"
            Try
                Dim sReg11 As RegistryKey = Registry.LocalMachine.CreateSubKey("Software").CreateSubKey("FENNOVEL")
                Dim sReg22 As RegistryKey = sReg11.CreateSubKey("FATURA")
                sReg22.SetValue("BARCODESTD_GR", sBarcodeStd_Gr)
            Catch
            End Try
        End Try

        ' Per-user settings come from the current user's registry. Unlike the machine settings,
        ' the write-back here has no inner Try, so a failed write escapes Load.
        Try
            sDatabase = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sDatabase").ToString
        Catch ex As Exception
            sDatabase = "BUSINESS"
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg2.SetValue("sDatabase", sDatabase)
        End Try
        Try
            sKullanici = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sKullanici").ToString
        Catch ex As Exception
            sKullanici = "Admin"
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg2.SetValue("sKullanici", sKullanici)
        End Try
        ' In VB string comparison Nothing equals an empty string, so a stored empty value also
        ' falls back to the default here.
        If sBarcodeStd_Kg = Nothing Then
            sBarcodeStd_Kg = "2"
        End If
        If sBarcodeStd_Gr = Nothing Then
            sBarcodeStd_Gr = "3"
        End If
        Try
            sMagaza = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sMagaza").ToString
        Catch ex As Exception
            sMagaza = "D001"
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg2.SetValue("sMagaza", sMagaza)
        End Try

        Try
            sSaticiRumuzu = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("sSaticiRumuzu").ToString
        Catch ex As Exception
            sSaticiRumuzu = ""
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg2.SetValue("sSaticiRumuzu", sSaticiRumuzu)
        End Try

        ' sOnayKodu read here is replaced again by license(), which reads it from the ZALLEDOR\Key
        ' subkey. The label therefore shows the value license() leaves behind.
        Try
            sOnayKodu = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("TURABB").OpenSubKey("KEY").GetValue("sOnayKodu").ToString
        Catch ex As Exception
            sOnayKodu = ""
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("TURABB").CreateSubKey("KEY")
            reg2.SetValue("sOnayKodu", sOnayKodu)
        End Try

        ' GetValue without ToString returns Nothing for a missing value instead of throwing. The
        ' catch runs only when a key along the path is missing.
        Try
            bFiyatKdvHaric = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("CONNECT").GetValue("bFiyatKdvHaric")
        Catch ex As Exception
            bFiyatKdvHaric = False
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg2 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg2.SetValue("bFiyatKdvHaric", bFiyatKdvHaric)
        End Try

        ' A stored empty user name is reset to Admin and written back, so the next start restores
        ' a real user.
        If sKullanici.ToString = "" Then
            sKullanici = "Admin"
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg3 As RegistryKey = reg1.CreateSubKey("CONNECT")
            reg3.SetValue("sKullanici", sKullanici)
        End If

        ' This uses the machine-level DATABASE value, so the lists first come from that catalog
        ' even when the per-user sDatabase names another one.
        sConnection = "Data Source=" & sqlServer & ";Initial Catalog=" & sqlDatabase & ";Persist Security Info=False;User ID=" & sqlLoginName & " ;Password=" & sqlPassword & ";Current Language=Türkçe;Packet Size=4096;Application Name=BusinessMobile"


        dataload_tbUsers()

        ' Saved choices are restored only after binding, because selecting by Text or
        ' SelectedValue needs the list items to exist.
        txt_sKullanici.Text = sKullanici
        sec_sDepo.SelectedValue = sMagaza
        txt_sDatabase.Text = sDatabase
        sec_sSaticiRumuzu.SelectedValue = sSaticiRumuzu

        ' license() can show a modal dialog or end the process before the password box gets focus.
        license()

        lbl_sOnayKodu.Text = sOnayKodu
        txt_sSifre.Focus()
        txt_sSifre.SelectAll()

    End Sub

    ''' <summary>
    ''' Enter and Down both move to the password box with its text selected; Up does nothing.
    ''' </summary>
    Private Sub txt_sKullanici_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sKullanici.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_sSifre.Focus()
            txt_sSifre.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            txt_sSifre.Focus()
            txt_sSifre.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then

        End If
    End Sub
    ''' <summary>
    ''' Enter runs the full check in baglan; Up moves back to the user box.
    ''' </summary>
    Private Sub txt_sSifre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sSifre.KeyDown
        If e.KeyCode = Keys.Enter Then
            baglan()
        ElseIf e.KeyCode = Keys.Down Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Up Then
            txt_sKullanici.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Enter here calls login directly rather than going through baglan.
    ''' </summary>
    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            login()
        ElseIf e.KeyCode = Keys.Down Then
            txt_sKullanici.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txt_sSifre.Focus()
            txt_sSifre.SelectAll()
        ElseIf e.KeyCode = Keys.Right Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then

        End If
    End Sub
    Private Sub Button2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Right Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Down Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Up Then

        End If
    End Sub
    ''' <summary>
    ''' The two bar items show the current date and time, refreshed on each timer tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BarButtonItem7.Caption = Now.ToShortDateString
        BarButtonItem8.Caption = Now.ToLongTimeString

    End Sub

    ''' <summary>
    ''' The on-screen keypad appends one character per button to the password: digits here and
    ''' below, "." from Button14. Button16 clears the field.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        txt_sSifre.Text = txt_sSifre.Text & "1"

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        txt_sSifre.Text = txt_sSifre.Text & "2"

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        txt_sSifre.Text = txt_sSifre.Text & "3"

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        txt_sSifre.Text = txt_sSifre.Text & "4"

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        txt_sSifre.Text = txt_sSifre.Text & "5"

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        txt_sSifre.Text = txt_sSifre.Text & "."

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        txt_sSifre.Text = txt_sSifre.Text & "6"

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        txt_sSifre.Text = txt_sSifre.Text & "7"

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        txt_sSifre.Text = txt_sSifre.Text & "8"

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        txt_sSifre.Text = txt_sSifre.Text & "9"

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        txt_sSifre.Text = txt_sSifre.Text & "0"

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        txt_sSifre.Text = ""

    End Sub

    ''' <summary>
    ''' Only a committed choice reloads the lists, so scrolling through the dropdown does not run
    ''' queries.
    ''' </summary>
    Private Sub txt_sDatabase_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sDatabase.SelectionChangeCommitted
        dataload_tbUser()
    End Sub
    ''' <summary>
    ''' Reads license values from the current user's registry, sets the record limit, and derives
    ''' the expected key from the approval code, the session name and the machine serial. If the
    ''' stored key differs and is not "DEMO", it shows frm_License modally. OK re-runs the whole
    ''' check recursively until the key matches; any other result ends the process.
    ''' </summary>
    Private Sub license()

        Dim sAccesskey As String

        Dim bAskLicense As Boolean = False
        Dim bNotSecure As Boolean = False
        Dim bDemo As Boolean = False
        Dim iLicense As Integer = 0

        'Lisans name deikeni atanyor.
        Try
            sLicensekey = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("ZALLEDOR").OpenSubKey("Key").GetValue("sLicense").ToString
        Catch Exception As Exception
            sLicensekey = ""
        End Try
        Try
            sLisans = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("ZALLEDOR").OpenSubKey("Key").GetValue("sLisans").ToString
        Catch Exception As Exception
            sLisans = ""
        End Try
        Try
            sBayii = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("ZALLEDOR").OpenSubKey("Key").GetValue("sBayii").ToString
        Catch Exception As Exception
            sBayii = "Contoso Soft"
        End Try
        Try
            sOnayKodu = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("ZALLEDOR").OpenSubKey("Key").GetValue("sOnayKodu").ToString
        Catch Exception As Exception
            sOnayKodu = ""
        End Try
        Try
            ' If this value is missing, bYasal counts as True. Any value other than True later
            ' makes the license dialog clear its second parameter and show its warning.
            bYasal = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("SYSTEM").OpenSubKey("Sec").GetValue("UYS").ToString
        Catch Exception As Exception
            bYasal = True
        End Try

        Dim dtReminder As Date
        dtReminder = dteSistemTarihi

        Dim frmProduct As frm_License
        Dim sDemoMachine As String

        ' Only "DEMO", "100" and "1000" set nKayitSinir, to 30, 100 and 1000. Any other key leaves
        ' the limit as it was.
        If sLicensekey = "DEMO" Then
            nKayitSinir = 30
        ElseIf sLicensekey = "100" Then
            nKayitSinir = 100
        ElseIf sLicensekey = "1000" Then
            nKayitSinir = 1000
        Else

        End If

        Dim sMachineChipSerial As String

        sMachineChipSerial = hdd()
        Dim sKey As String


        ' Here the fallback session name is "ZALLEDOR", not the empty string that Load uses, so
        ' the derived key depends on which fallback applied.
        Try
            sOturum = Systemdaten(4)
        Catch ex As Exception
            sOturum = "ZALLEDOR"
        End Try

        ' The trimmed approval code and the session name are joined with no separator. For
        ' example, " AB12 " and "S1" give "AB12S1".
        sAccesskey = Trim(sOnayKodu) & sOturum
        sDemoMachine = sMachineChipSerial & "LICENSE_SALT_PLACEHOLDER"

        ' The key is derived in two rounds. GenKeyString output is grouped by FormatKeyCode with
        ' 5, then salted again, hashed with MD5 to hex, and grouped the same way. Only the second
        ' result is compared with the stored key.
        sKey = FormatKeyCode(Trim(GenKeyString(sAccesskey, sDemoMachine, iLicense).ToString), 5)
        sDemoMachine = sKey & "LICENSE_SALT_PLACEHOLDER"
        sKey = FormatKeyCode(MD5_Crypt.DigestStrToHexStr(sDemoMachine), 5)

        ' bNotSecure starts False and is only ever set to False, so the third test below always
        ' holds. This branch only changes how the dialog is prepared.
        If Not bYasal = True Then
            bNotSecure = False
            bAskLicense = True
        End If


        ' The stored key is trimmed before comparison, but the "DEMO" test uses it untrimmed, so "
        ' DEMO" would not count as demo.
        If (Not Trim(sLicensekey) = Trim(sKey)) And (Not sLicensekey = "DEMO") And (bNotSecure = False) Then
            frmProduct = New frm_License
            frmProduct.UserNameT = sOnayKodu
            If bAskLicense = True Then
                frmProduct.txt_sParametre2.Text = ""
                frmProduct.bUyari = True
            End If
            If frmProduct.ShowDialog() = Windows.Forms.DialogResult.OK Then
                license()
            Else
                End
            End If
        End If
        sKey = Nothing
        sMachineChipSerial = Nothing
        iLicense = Nothing

    End Sub
    ''' <summary>
    ''' Asks the license server directly for the end date of the given approval code. If the query
    ''' fails, the far-future default is used. When no row matches, ExecuteScalar returns Nothing,
    ''' which becomes the zero Date that equals "00:00:00", so that case is also treated as no
    ''' expiry.
    ''' </summary>
    Private Sub LisansTarihiKontrol(ByVal sOnayKodu As String)
        Dim cmd As New SqlCommand
        Dim cnExec As New SqlConnection
        Dim dteGecerlilikTarihi As Date = "31/12/2078"

        cnExec.ConnectionString = "Data Source=" & My.Settings.LisansSunucusu & ";Initial Catalog=BAYII;Persist Security Info=False;User ID=sa;Password=YOUR_SQL_PASSWORD;Current Language=Türkçe;Packet Size=4096;Application Name=BARKODINSTALL"
        cmd.Connection = cnExec
        If cnExec.State = ConnectionState.Closed Then
            cnExec.Open()
        End If
        cmd.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     TOP 1 dteGecerlilikTarihi FROM         tbFirmaLisans WHERE     (sOnayKodu = @sOnayKodu)"
        cmd.Parameters.AddWithValue("@sOnayKodu", sOnayKodu)
        Try
            dteGecerlilikTarihi = cmd.ExecuteScalar
        Catch ex As Exception
            dteGecerlilikTarihi = "31/12/2078"
        End Try
        cnExec.Close()
        cmd = Nothing
        cnExec = Nothing

        If dteGecerlilikTarihi = "00:00:00" Then
            dteGecerlilikTarihi = "31/12/2078"
        End If

        ' An end date on or before today switches to demo mode: a limit of 30, the key "DEMO", and
        ' bYasal False.
        If dteGecerlilikTarihi <= dteSistemTarihi And Not dteGecerlilikTarihi = "00:00:00" Then
            nKayitSinir = 30
            sLicensekey = "DEMO"
            bYasal = False
            sLisansUyari = sorgu_sDil("(Kısıtlı Kullanım)", sDil)
        End If

        ' The warning runs by whole days. If the end date is 5 days after today, DateDiff gives 5
        ' and the message starts with "5". At 10 days or more nothing is shown; at 0 or fewer the
        ' expired message is shown.
        If DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) > 0 Then
            If DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) < 10 Then
                sLisansUyari = DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) & sorgu_sDil(" Gün Sonra Lisans Süreniz Bitecek...", sDil)
                MessageBox.Show(sLisansUyari & vbCrLf & sorgu_sDil("Lütfen En Kısa Zamanda Yetkili Satıcınızla Görüşün...", sDil))
            End If
        ElseIf DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) <= 0 Then
            sLisansUyari = sorgu_sDil("Lisans Süreniz Bitmiş...", sDil)
            MessageBox.Show(sLisansUyari & vbCrLf & sorgu_sDil("Lütfen En Kısa Zamanda Yetkili Satıcınızla Görüşün...", sDil))
        End If
    End Sub

    ''' <summary>
    ''' Counts license-server rows that match the approval code, computer name and session together.
    ''' A query failure counts as 1, so the license is kept. Zero matches switch to demo mode and
    ''' clear the stored license. The re-run of license() then finds an empty key that differs from
    ''' the derived key and opens the license dialog.
    ''' </summary>
    Private Sub lisansMachine_kontrol(ByVal sOnayKodu As String, ByVal sBilgisayar As String, ByVal sOturum As String)
        Dim cmd As New SqlCommand
        Dim cnExec As New SqlConnection
        Dim nKayit As Integer = 1

        cnExec.ConnectionString = "Data Source=" & My.Settings.LisansSunucusu & ";Initial Catalog=BAYII;Persist Security Info=False;User ID=sa;Password=YOUR_SQL_PASSWORD;Current Language=Türkçe;Packet Size=4096;Application Name=BARKODINSTALL"
        cmd.Connection = cnExec
        If cnExec.State = ConnectionState.Closed Then
            cnExec.Open()
        End If
        cmd.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     COUNT(*) AS nKayit FROM         tbFirmaLisans WHERE     (sOnayKodu = @sOnayKodu) AND (sBilgisayar = @sBilgisayar) AND (sOturum = @sOturum)"
        cmd.Parameters.AddWithValue("@sOnayKodu", sOnayKodu)
        cmd.Parameters.AddWithValue("@sBilgisayar", sBilgisayar)
        cmd.Parameters.AddWithValue("@sOturum", sOturum)
        Try
            nKayit = Convert.ToInt32(sorgu_sayi(cmd.ExecuteScalar, 0))
        Catch ex As Exception
            nKayit = 1
        End Try
        cnExec.Close()
        cmd = Nothing
        cnExec = Nothing

        If nKayit = 0 Then
            nKayitSinir = 30
            sLicensekey = "DEMO"
            bYasal = False
            Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
            Dim reg3 As RegistryKey = reg1.CreateSubKey("ZALLEDOR").CreateSubKey("Key")
            reg3.SetValue("sLicense", "")
            sLisansUyari = sorgu_sDil("Lisans Bu Oturum için geçerli değil...", sDil)
            MessageBox.Show(sLisansUyari & vbCrLf & sorgu_sDil("Lütfen En Kısa Zamanda Yetkili Satıcınızla Görüşün...", sDil))
            license()
        End If
    End Sub


    ''' <summary>
    ''' Starts the background date check with the UI culture copied to the new thread, so its
    ''' dd/MM/yyyy date strings convert the same way as on the UI thread. Without a window handle it
    ''' only sets _deferSearch.
    ''' </summary>
    Public Sub thread_lisanstarihi()
        If Me.IsHandleCreated Then
            _searchThread = New System.Threading.Thread(AddressOf Me.LisansTarihiKontrol)
            _searchThread.CurrentCulture = System.Windows.Forms.Application.CurrentCulture
            _searching = True
            _searchThread.Start()
        Else
            _deferSearch = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads the shared sOnayKodu and dteSistemTarihi. If several
    ''' rows are returned, the last one decides the end date; no rows keep the far-future default.
    ''' Any exception, including an unreachable server, is swallowed, so the check is then skipped.
    ''' </summary>
    Private Sub LisansTarihiKontrol()
        Dim cmd As New SqlCommand
        Dim cnExec As New SqlConnection
        Dim da As New SqlDataAdapter
        Dim ds As DataSet
        Dim dteGecerlilikTarihi As Date = "31/12/2078"

        cnExec.ConnectionString = "Data Source=" & My.Settings.LisansSunucusu & ";Initial Catalog=BAYII;Persist Security Info=False;User ID=sa;Password=YOUR_SQL_PASSWORD;Current Language=Türkçe;Packet Size=4096;Application Name=BARKODINSTALL"
        da.SelectCommand = cmd
        cmd.CommandTimeout = 0
        cmd.Connection = cnExec
        cmd.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT tbFirmaLisans.sOnayKodu, tbFirmaLisans.sParametre1, tbFirmaLisans.sParametre2, tbFirmaLisans.sManufactor, tbFirmaLisans.sModel, tbFirmaLisans.sSystemType, tbFirmaLisans.sCpuID, tbFirmaLisans.sBiosVersion, tbFirmaLisans.sHddSerial, tbFirmaLisans.sMacID, tbFirmaLisans.sBilgisayar, tbFirmaLisans.sOturum, tbFirmaLisans.sOS, tbFirmaLisans.sVer, tbFirmaLisans.sIP, tbFirmaLisans.sUlke, tbFirmaLisans.sBolge, tbFirmaLisans.sSifreyiAlan, tbFirmaLisans.dteGecerlilikTarihi, tbFirma.sKodu, tbFirma.sAciklama, tbFirma.sAdres1, tbFirma.sOzelNot FROM tbFirmaLisans INNER JOIN tbFirma ON tbFirmaLisans.nFirmaID = tbFirma.nFirmaID WHERE (tbFirmaLisans.sOnayKodu = @sOnayKodu)"
        cmd.Parameters.AddWithValue("@sOnayKodu", sOnayKodu)
        If cnExec.State = ConnectionState.Closed Then
            Try
                cnExec.Open()
                ds = New DataSet
                Dim nRow As Integer
                nRow = da.Fill(ds, "TABLE1")
                cnExec.Close()
                Dim dttable As DataTable
                Dim sAdress As String = ""

                dttable = ds.Tables(0)
                For Each row As DataRow In dttable.Rows
                    dteGecerlilikTarihi = row("dteGecerlilikTarihi")

                    sAdress = row("sKodu") & vbCrLf
                    sAdress = sAdress & row("sAciklama").ToString & vbCrLf
                    sAdress = sAdress & row("sAdres1").ToString

                Next
                If sAdress = "" Then

                Else

                End If

                ' An empty date from the row compares equal to "00:00:00" and is treated as no
                ' expiry.
                If dteGecerlilikTarihi = "00:00:00" Then
                    dteGecerlilikTarihi = "31/12/2078"
                End If

                If dteGecerlilikTarihi <= dteSistemTarihi And Not dteGecerlilikTarihi = "00:00:00" Then
                    nKayitSinir = 30
                    sLicensekey = "DEMO"
                    bYasal = False
                    sLisansUyari = sorgu_sDil("(Kısıtlı Kullanım)", sDil)
                End If

                ' This version warns when fewer than 30 days remain. When the license has run out,
                ' it ends the whole process with End right after the message.
                If DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) > 0 Then
                    If DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) < 30 Then
                        sLisansUyari = DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) & sorgu_sDil(" Gün Sonra Lisans Süreniz Bitecek...", sDil)
                        MessageBox.Show(sLisansUyari & vbCrLf & sorgu_sDil("Lütfen En Kısa Zamanda Yetkili Satıcınızla Görüşün...", sDil))
                    End If
                ElseIf DateDiff(DateInterval.Day, CDate(dteSistemTarihi), CDate(dteGecerlilikTarihi)) <= 0 Then
                    sLisansUyari = sorgu_sDil("Lisans Süreniz Bitmiş...", sDil)
                    MessageBox.Show(sLisansUyari & vbCrLf & sorgu_sDil("Lütfen En Kısa Zamanda Yetkili Satıcınızla Görüşün...", sDil))
                    End
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shared, so it uses no form state. It returns False only when a WebException is thrown; any
    ''' other exception reaches the caller. It returns True once a response arrives, after also
    ''' starting a navigation in a new WebBrowser.
    ''' </summary>
    Public Shared Function WebRequestTest() As Boolean

        Dim url As String = "http://www.fennovelevi.example"

        Try

            Dim myWebRequest As WebRequest = WebRequest.Create(url)

            Dim wresp As WebResponse = myWebRequest.GetResponse()


            Dim wb As New WebBrowser

            wb.Navigate(url)

            wb.ScriptErrorsSuppressed = True


        Catch ex As WebException

            ' Return False to note that the web site is currently unaccessible.

            Return False

        End Try


        ' Return True to note that the web site is currently accessible.

        Return True

    End Function

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        baglan()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles BarButtonItem4. It toggles the on-screen keyboard and, if the
    ''' password box had focus, puts focus back there so typing keeps going into it.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        If txt_sSifre.Focused = True Then
            InputKeyboard.ToggleKeyboard(Me)
            txt_sSifre.Focus()
        Else
            InputKeyboard.ToggleKeyboard(Me)
        End If

    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same password check as Enter in the password box.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        baglan()
    End Sub

    ''' <summary>
    ''' Closes the login form without checking anything.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Me.Close()
    End Sub

End Class
