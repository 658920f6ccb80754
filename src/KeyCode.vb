Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' The program's shared state and helpers: what frm_Login sets at login and the other forms read,
''' the query helpers several forms also hold private copies of, the permission check, and the
''' machine and key pieces of frm_Login's licence check.
''' </summary>
Public Module KeyCode

    ' Set by frm_Login.
    Public Kullanici As Long
    Public sConnection As String = ""
    Public connection As String = ""
    Public sMagaza As String = ""
    Public sDepo As String = ""
    Public sSaticiRumuzu As String = ""
    Public sAktifFiyatTipi As String = ""
    Public sFiyat1 As String = "1"
    Public sFiyat2 As String = "2"
    Public sFiyat3 As String = "3"
    Public sFiyat4 As String = "4"
    Public sFiyatA As String = "A"
    Public sFiyatM As String = "M"
    ' Barcode prefix, and the digit counts of the kilogram and gram parts of a weighed barcode.
    Public sBarcodeStd As String = "27"
    Public sBarcodeStd_Kg As String = "2"
    Public sBarcodeStd_Gr As String = "3"
    Public bFiyatKdvHaric As Boolean
    Public bFiyatSifirGirilsin As Boolean
    Public dteSistemTarihi As Date
    Public ds_tbParamGenel As DataSet

    ' The firm and period numbers sorgu_query puts into table names, as frm_Login's copy does.
    Public nFirmaNo As Integer = 100
    Public nDonemNo As Integer = 1

    ' Licence state, read and set by frm_Login.license() and its date checks.
    Public sLicensekey As String = ""
    Public sLisans As String = ""
    Public sBayii As String = ""
    Public sOnayKodu As String = ""
    Public bYasal As Boolean
    Public nKayitSinir As Integer
    Public sOturum As String = ""
    Public sBilgisayar As String = ""
    Public sDil As String = ""

    ''' <summary>
    ''' Runs a query on sConnection and returns its rows in a DataSet, in a table of the given name.
    ''' </summary>
    Public Function sorgu(ByVal query As String, Optional ByVal table As String = "TABLE1") As DataSet
        Dim ds As New DataSet
        Using cn As New SqlConnection(sConnection), command As New SqlCommand(query, cn)
            command.CommandTimeout = 0
            Dim da As New SqlDataAdapter(command)
            cn.Open()
            da.Fill(ds, table)
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Runs a prepared command on a new connection to the given database and returns its rows in
    ''' table TABLE1.
    ''' </summary>
    Public Function sorgu(ByVal command As SqlCommand, ByVal baglanti As String) As DataSet
        Dim ds As New DataSet
        Using cn As New SqlConnection(baglanti)
            command.Connection = cn
            command.CommandTimeout = 0
            cn.Open()
            Dim da As New SqlDataAdapter(command)
            da.Fill(ds, "TABLE1")
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Puts the firm and period into table names: "*!F" becomes "F0" and nFirmaNo, "!D" becomes
    ''' "D000" and nDonemNo.
    ''' </summary>
    Public Function sorgu_query(ByVal query As String) As String
        query = Replace(query, "*!F", "F0" & nFirmaNo.ToString)
        query = Replace(query, "!D", "D000" & nDonemNo.ToString)
        Return query
    End Function

    ''' <summary>
    ''' A number from a field or a scalar: Nothing, DBNull and an empty text give the default.
    ''' </summary>
    Public Function sorgu_sayi(ByVal deger As Object, Optional ByVal sonuc As Decimal = 0) As Decimal
        If deger Is Nothing OrElse IsDBNull(deger) OrElse deger.ToString = "" Then
            Return sonuc
        End If
        Return CDec(deger)
    End Function

    ''' <summary>
    ''' The first column of the first row as a whole number. No row, NULL or a failing statement
    ''' (frm_Main sends its CREATE TABLE statements through here on every start) give 0.
    ''' </summary>
    Public Function sorgula_nSayi(ByVal query As String) As Integer
        Return CInt(sorgula_decimal(query))
    End Function

    ''' <summary>
    ''' The first column of the first row as a Decimal; no row, NULL or a failing statement give 0.
    ''' </summary>
    Public Function sorgula_decimal(ByVal query As String) As Decimal
        Try
            Using cn As New SqlConnection(sConnection), command As New SqlCommand(query, cn)
                command.CommandTimeout = 0
                cn.Open()
                Return sorgu_sayi(command.ExecuteScalar(), 0)
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' True when the user's permission for the form in aPersonelYetki is 1. The form is entered in
    ''' aEmirForms the first time it is checked. islem = 1 swaps a 0 and a 1, as frm_Stok_Kart's
    ''' Sorgu_Yetki does. With bMesaj, a refusal is said to the user.
    ''' </summary>
    Public Function yetki_kontrol(ByVal kullanici As Long, ByVal frm As String, Optional ByVal bMesaj As Boolean = True, Optional ByVal islem As Integer = 0) As Boolean
        Dim SonucKontrol As Long
        Using cn As New SqlConnection(sConnection), command As New SqlCommand("", cn)
            command.Parameters.AddWithValue("@Form", frm)
            command.Parameters.AddWithValue("@PersonelNo", kullanici)
            cn.Open()
            command.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED SELECT     ISNULL(COUNT(*), 0) AS Kayit FROM         aEmirForms WHERE     (Form = @Form)"
            If sorgu_sayi(command.ExecuteScalar(), 0) = 0 Then
                command.CommandText = "INSERT INTO aEmirForms (Modul, Form, Aciklama, DefaultYetki) VALUES     ('Genel', @Form, @Form, 0)"
                command.ExecuteNonQuery()
            End If
            command.CommandText = "SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED " & _
                                  "SELECT     ISNULL(CAST(Personel.Yetki AS int), 0) AS Yetki " & _
                                  "FROM         aPersonelYetki Personel INNER JOIN " & _
                                  "                      aEmirForms Forms ON Personel.Form = Forms.Form " & _
                                  "WHERE     (Personel.PersonelNo = @PersonelNo) AND (Forms.Form = @Form)"
            SonucKontrol = sorgu_sayi(command.ExecuteScalar(), 0)
        End Using
        If islem = 1 AndAlso (SonucKontrol = 0 OrElse SonucKontrol = 1) Then
            SonucKontrol = 1 - SonucKontrol
        End If
        If SonucKontrol = 0 AndAlso bMesaj Then
            MsgBox("Üzgünüm Yetkiniz Yok!" & vbCrLf & "Lütfen Sistem Yönecinizle Görüşün..." & vbCrLf & "FormID: " & frm, MsgBoxStyle.Information, "Uyarı")
        End If
        Return SonucKontrol = 1
    End Function

    ''' <summary>
    ''' The text cut or padded with blanks on the right to exactly nUzunluk characters.
    ''' </summary>
    Public Function degeruzunlukkontrol(ByVal sDeger As String, ByVal nUzunluk As Integer) As String
        If sDeger Is Nothing Then sDeger = ""
        If nUzunluk < 0 Then nUzunluk = 0
        Return sDeger.PadRight(nUzunluk).Substring(0, nUzunluk)
    End Function

    ''' <summary>
    ''' A text in the given language. The program holds no translations, so the text comes back as
    ''' it is.
    ''' </summary>
    Public Function sorgu_sDil(ByVal sText As String, ByVal sLang As String) As String
        Return sText
    End Function

    ''' <summary>
    ''' Facts of this machine for the licence: 3 the computer's name, 4 the session's user.
    ''' </summary>
    Public Function Systemdaten(ByVal nIndex As Integer) As String
        Select Case nIndex
            Case 3
                Return Environment.MachineName
            Case 4
                Return Environment.UserName
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' An identifier of this machine that stays the same from start to start, in place of the
    ''' system disk's serial, which Mono cannot read (no WMI): the machine id on Linux, the machine
    ''' GUID on Windows, otherwise the computer's name.
    ''' </summary>
    Public Function hdd() As String
        For Each sFile As String In New String() {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            Try
                If File.Exists(sFile) Then
                    Dim sId As String = File.ReadAllText(sFile).Trim()
                    If sId <> "" Then Return sId
                End If
            Catch ex As Exception
            End Try
        Next
        Try
            Dim oGuid As Object = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Cryptography", "MachineGuid", Nothing)
            If oGuid IsNot Nothing AndAlso oGuid.ToString <> "" Then Return oGuid.ToString
        Catch ex As Exception
        End Try
        Return Environment.MachineName
    End Function

    ''' <summary>
    ''' The key string of an access key on a machine: the licence type in the first byte and the MD5
    ''' digest of the access key and the machine in the next sixteen, written in Base32 (StrFuncs).
    ''' </summary>
    Public Function GenKeyString(ByVal sAccessKey As String, ByVal sMachine As String, ByVal iLicense As Integer) As String
        Dim sBin As String = Chr(iLicense And 255) & HexStrToBinStr(MD5_Crypt.DigestStrToHexStr(sAccessKey & "|" & sMachine))
        Return Base32Enc(sBin)
    End Function

    ''' <summary>
    ''' The key without dashes, in groups of nGrup characters joined by dashes.
    ''' </summary>
    Public Function FormatKeyCode(ByVal sKey As String, ByVal nGrup As Integer) As String
        Dim sIn As String = RemoveDashes(sKey)
        If nGrup < 1 Then Return sIn
        Dim sOut As String = ""
        For i As Integer = 1 To Len(sIn) Step nGrup
            If sOut <> "" Then sOut = sOut & "-"
            sOut = sOut & Mid(sIn, i, nGrup)
        Next
        Return sOut
    End Function

End Module
