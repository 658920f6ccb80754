<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Musteri_Kart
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
        Me.Label1 = New DevExpress.XtraEditors.LabelControl
        Me.Label2 = New DevExpress.XtraEditors.LabelControl
        Me.Label3 = New DevExpress.XtraEditors.LabelControl
        Me.txt_lKodu = New DevExpress.XtraEditors.TextEdit
        Me.txt_sAdi = New DevExpress.XtraEditors.TextEdit
        Me.txt_sSoyadi = New DevExpress.XtraEditors.TextEdit
        Me.btn_kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.btn_sil = New DevExpress.XtraEditors.SimpleButton
        Me.btn_vazgec = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txt_lKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sAdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sSoyadi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Kodu:"
        '
        'Label2
        '
        Me.Label2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label2.Location = New System.Drawing.Point(4, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Adı:"
        '
        'Label3
        '
        Me.Label3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.Location = New System.Drawing.Point(4, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Soyadı:"
        '
        'txt_lKodu
        '
        Me.txt_lKodu.Location = New System.Drawing.Point(56, 4)
        Me.txt_lKodu.Name = "txt_lKodu"
        Me.txt_lKodu.Size = New System.Drawing.Size(180, 20)
        Me.txt_lKodu.TabIndex = 0
        '
        'txt_sAdi
        '
        Me.txt_sAdi.Location = New System.Drawing.Point(56, 28)
        Me.txt_sAdi.Name = "txt_sAdi"
        Me.txt_sAdi.Size = New System.Drawing.Size(180, 20)
        Me.txt_sAdi.TabIndex = 1
        '
        'txt_sSoyadi
        '
        Me.txt_sSoyadi.Location = New System.Drawing.Point(56, 52)
        Me.txt_sSoyadi.Name = "txt_sSoyadi"
        Me.txt_sSoyadi.Size = New System.Drawing.Size(180, 20)
        Me.txt_sSoyadi.TabIndex = 2
        '
        'btn_kaydet
        '
        Me.btn_kaydet.Location = New System.Drawing.Point(4, 80)
        Me.btn_kaydet.Name = "btn_kaydet"
        Me.btn_kaydet.Size = New System.Drawing.Size(75, 22)
        Me.btn_kaydet.TabIndex = 3
        Me.btn_kaydet.Text = "Kaydet"
        '
        'btn_sil
        '
        Me.btn_sil.Location = New System.Drawing.Point(82, 80)
        Me.btn_sil.Name = "btn_sil"
        Me.btn_sil.Size = New System.Drawing.Size(75, 22)
        Me.btn_sil.TabIndex = 4
        Me.btn_sil.Text = "Sil"
        '
        'btn_vazgec
        '
        Me.btn_vazgec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_vazgec.Location = New System.Drawing.Point(160, 80)
        Me.btn_vazgec.Name = "btn_vazgec"
        Me.btn_vazgec.Size = New System.Drawing.Size(75, 22)
        Me.btn_vazgec.TabIndex = 5
        Me.btn_vazgec.Text = "Vazgeç"
        '
        'frm_Musteri_Kart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btn_vazgec
        Me.ClientSize = New System.Drawing.Size(240, 110)
        Me.Controls.Add(Me.btn_vazgec)
        Me.Controls.Add(Me.btn_sil)
        Me.Controls.Add(Me.btn_kaydet)
        Me.Controls.Add(Me.txt_sSoyadi)
        Me.Controls.Add(Me.txt_sAdi)
        Me.Controls.Add(Me.txt_lKodu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frm_Musteri_Kart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Müşteri Kartı"
        CType(Me.txt_lKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sAdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sSoyadi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_lKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sAdi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sSoyadi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_sil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_vazgec As DevExpress.XtraEditors.SimpleButton
End Class
