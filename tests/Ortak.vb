Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Before all tests: a fresh BUSINESS_TEST database made from src/BUSINESS.sql through the SQL
''' Server stand-in (run.sh starts it), which the program's global connection then points at.
''' </summary>
<SetUpFixture>
Public Class TestDatabase
    ''' <summary>GALRONEX_TEST_DB and GALRONEX_TEST_SERVER let test runs side by side have a database and a stand-in of their own.</summary>
    Public Shared ReadOnly Name As String = If(Environment.GetEnvironmentVariable("GALRONEX_TEST_DB"), "BUSINESS_TEST")
    Public Shared ReadOnly Connection As String = "Data Source=" & If(Environment.GetEnvironmentVariable("GALRONEX_TEST_SERVER"), "(LOCAL)") & ";Initial Catalog=" & Name & ";Persist Security Info=False;User ID=sa ;Password=;Current Language=Türkçe;Packet Size=4096;Application Name=BusinessMobile"

    <OneTimeSetUp>
    Public Sub Create()
        ' An exception in a handler fails the test instead of opening Mono's exception dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim script As String = IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "BUSINESS.sql"))
        Run("master", "IF EXISTS (SELECT * FROM sysdatabases WHERE name = '" & Name & "') DROP DATABASE [" & Name & "]", "CREATE DATABASE [" & Name & "]")
        Run(Name, Regex.Split(script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase))
        KeyCode.sConnection = Connection
        KeyCode.connection = Connection
    End Sub

    ''' <summary>The culture frm_Login's Load sets before the licence check: "." decimals, dd/MM/yyyy dates (NUnit gives each test its own).</summary>
    Public Shared Sub GirisKulturu()
        Dim ci As Globalization.CultureInfo = CType(Application.CurrentCulture.Clone(), Globalization.CultureInfo)
        ci.NumberFormat.NumberDecimalSeparator = "."
        ci.NumberFormat.NumberGroupSeparator = ","
        ci.DateTimeFormat.DateSeparator = "/"
        ci.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Application.CurrentCulture = ci
        Threading.Thread.CurrentThread.CurrentCulture = ci
    End Sub

    Public Shared Sub Run(ByVal database As String, ByVal ParamArray batches() As String)
        Using cn As New SqlConnection(Connection.Replace(Name, database))
            cn.Open()
            For Each batch As String In batches
                If batch.Trim <> "" Then
                    Using cmd As New SqlCommand(batch, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
    End Sub

    Public Shared Function Scalar(ByVal sql As String) As Object
        Using cn As New SqlConnection(Connection), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Class

''' <summary>What a user does on screen: clicks, bar items, and answering the windows the code opens modally.</summary>
Public Module Ekran
    ''' <summary>
    ''' Runs the action and closes every modal window it opens, once shown, with the given result
    ''' (after the optional step on it, unless the step closed it); answers the windows in the order they opened.
    ''' </summary>
    Public Function Cevapla(ByVal action As Action, Optional ByVal sonuc As DialogResult = DialogResult.Cancel, Optional ByVal adim As Action(Of Form) = Nothing) As List(Of Form)
        Dim acilan As New List(Of Form)
        Dim onceki As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Visible AndAlso f.Modal AndAlso Not onceki.Contains(f) AndAlso Not acilan.Contains(f) Then
                                       acilan.Add(f)
                                       If adim IsNot Nothing Then
                                           ' Windows the step opens are answered by its own calls.
                                           t.Stop()
                                           adim(f)
                                           t.Start()
                                       End If
                                       If f.DialogResult = DialogResult.None Then f.DialogResult = sonuc
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return acilan
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in a field), or a form's caption.</summary>
    Public Function Metin(ByVal f As Form) As String
        Dim alan As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(alan Is Nothing, f.Text, CStr(alan.GetValue(f)))
    End Function

    ''' <summary>Clicks the bar item that shows the caption, as a user clicks it on its bar: only where no other control covers its middle.</summary>
    Public Sub BarTikla(ByVal form As Control, ByVal caption As String)
        Dim item As ToolStripItem = Araclar(form).SelectMany(Function(ts) ts.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Text = caption)
        ' The login screen is held before its licence check: a form not shown has nothing on top.
        If item.Owner.Visible Then
            Dim nokta As Point = item.Owner.PointToScreen(New Point(item.Bounds.X + item.Bounds.Width \ 2, item.Bounds.Y + item.Bounds.Height \ 2))
            Dim ustteki As Control = item.Owner.FindForm(), alt As Control = ustteki
            Do While alt IsNot Nothing
                ustteki = alt
                alt = ustteki.GetChildAtPoint(ustteki.PointToClient(nokta), GetChildAtPointSkip.Invisible)
            Loop
            Assert.AreSame(item.Owner, ustteki, caption & " lies under " & ustteki.Name)
        End If
        item.PerformClick()
    End Sub

    Private Function Araclar(ByVal c As Control) As IEnumerable(Of ToolStrip)
        Dim bulunan As New List(Of ToolStrip)
        For Each alt As Control In c.Controls
            If TypeOf alt Is ToolStrip Then bulunan.Add(CType(alt, ToolStrip))
            bulunan.AddRange(Araclar(alt))
        Next
        Return bulunan
    End Function

    Public Function AdminNo() As Long
        Return CLng(TestDatabase.Scalar("SELECT IND FROM APERSONEL WHERE PERSONELADI = 'Admin'"))
    End Function

    Public Sub Tikla(ByVal dugme As Control)
        ' As a mouse click does: the focus moves to a button that takes it, and PerformClick would skip buttons that take none (AllowFocus = False).
        If dugme.CanSelect Then dugme.Select()
        Cagir(dugme, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>frm_Main as login() opens it, for the given user, until the steps are done.</summary>
    Public Sub AnaMenude(ByVal kullanici As Long, ByVal adimlar As Action(Of frm_Main))
        KeyCode.Kullanici = kullanici
        Dim m As New frm_Main With {.sConnection = TestDatabase.Connection}
        m.Show()
        Try
            adimlar(m)
        Finally
            m.Close()
        End Try
    End Sub

    ''' <summary>The retail menu as frm_Main's Perakende button opens it, for Admin, until the steps are done.</summary>
    Public Sub PerakendeMenude(ByVal adimlar As Action(Of frm_Perakende))
        AnaMenude(AdminNo(), Sub(m) Cevapla(Sub() Tikla(m.SimpleButton9), adim:=Sub(f) adimlar(CType(f, frm_Perakende))))
    End Sub

    ''' <summary>Calls a private routine of a form, where only a handler behind the licence check calls it.</summary>
    Public Sub Cagir(ByVal nesne As Object, ByVal ad As String, ByVal ParamArray args() As Object)
        nesne.GetType().GetMethod(ad, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(nesne, args)
    End Sub
End Module
