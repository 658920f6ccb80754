Imports Microsoft.Win32

''' <summary>
''' The licence dialog of frm_Login.license(): it shows the approval code, and the warning when
''' bUyari is set, takes the licence key the user types into txt_sParametre2 and stores it where
''' license() reads it (HKCU\Software\FENNOVEL\ZALLEDOR\Key, value sLicense). Tamam answers OK,
''' after which license() checks the key again; Vazgeç answers Cancel.
''' </summary>
Public Class frm_License

    Public UserNameT As String = ""
    Public bUyari As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The key stored before, so that it can be corrected; license() empties the box when the
        ' licence must be entered anew.
        Try
            txt_sParametre2.Text = Registry.CurrentUser.OpenSubKey("Software").OpenSubKey("FENNOVEL").OpenSubKey("ZALLEDOR").OpenSubKey("Key").GetValue("sLicense").ToString
        Catch ex As Exception
            txt_sParametre2.Text = ""
        End Try
    End Sub

    Private Sub frm_License_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbl_sOnayKodu.Text = UserNameT
        lbl_Uyari.Visible = bUyari
        txt_sParametre2.Focus()
    End Sub

    Private Sub btn_Tamam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Tamam.Click
        If Trim(txt_sParametre2.Text) = "" Then
            txt_sParametre2.Focus()
            Exit Sub
        End If
        Dim reg1 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("FENNOVEL")
        Dim reg2 As RegistryKey = reg1.CreateSubKey("ZALLEDOR").CreateSubKey("Key")
        reg2.SetValue("sLicense", Trim(txt_sParametre2.Text))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_Vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vazgec.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txt_sParametre2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sParametre2.KeyDown
        If e.KeyCode = Keys.Enter Then btn_Tamam_Click(sender, e)
    End Sub

End Class
