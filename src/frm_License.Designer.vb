<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_License
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sOnayKodu = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txt_sParametre2 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_Uyari = New DevExpress.XtraEditors.LabelControl
        Me.btn_Tamam = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Vazgec = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Onay Kodu"
        '
        'lbl_sOnayKodu
        '
        Me.lbl_sOnayKodu.Location = New System.Drawing.Point(8, 30)
        Me.lbl_sOnayKodu.Name = "lbl_sOnayKodu"
        Me.lbl_sOnayKodu.Size = New System.Drawing.Size(224, 16)
        Me.lbl_sOnayKodu.TabIndex = 1
        Me.lbl_sOnayKodu.Text = ""
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 56)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(224, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Lisans Anahtarı"
        '
        'txt_sParametre2
        '
        Me.txt_sParametre2.Location = New System.Drawing.Point(8, 74)
        Me.txt_sParametre2.Name = "txt_sParametre2"
        Me.txt_sParametre2.Size = New System.Drawing.Size(224, 20)
        Me.txt_sParametre2.TabIndex = 3
        '
        'lbl_Uyari
        '
        Me.lbl_Uyari.Location = New System.Drawing.Point(8, 102)
        Me.lbl_Uyari.Name = "lbl_Uyari"
        Me.lbl_Uyari.Size = New System.Drawing.Size(224, 32)
        Me.lbl_Uyari.TabIndex = 4
        Me.lbl_Uyari.Text = "Lisansınız geçerli değil. Lütfen lisans anahtarınızı girin."
        Me.lbl_Uyari.Visible = False
        '
        'btn_Tamam
        '
        Me.btn_Tamam.Location = New System.Drawing.Point(8, 144)
        Me.btn_Tamam.Name = "btn_Tamam"
        Me.btn_Tamam.Size = New System.Drawing.Size(108, 28)
        Me.btn_Tamam.TabIndex = 5
        Me.btn_Tamam.Text = "Tamam"
        '
        'btn_Vazgec
        '
        Me.btn_Vazgec.Location = New System.Drawing.Point(124, 144)
        Me.btn_Vazgec.Name = "btn_Vazgec"
        Me.btn_Vazgec.Size = New System.Drawing.Size(108, 28)
        Me.btn_Vazgec.TabIndex = 6
        Me.btn_Vazgec.Text = "Vazgeç"
        '
        'frm_License
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 182)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Vazgec)
        Me.Controls.Add(Me.btn_Tamam)
        Me.Controls.Add(Me.lbl_Uyari)
        Me.Controls.Add(Me.txt_sParametre2)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.lbl_sOnayKodu)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_License"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lisans"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sOnayKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sParametre2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_Uyari As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btn_Tamam As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Vazgec As DevExpress.XtraEditors.SimpleButton
End Class
