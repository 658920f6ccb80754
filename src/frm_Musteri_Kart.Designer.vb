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
        Me.txt_lKodu = New DevExpress.XtraEditors.TextEdit
        Me.txt_sAdi = New DevExpress.XtraEditors.TextEdit
        Me.txt_sSoyadi = New DevExpress.XtraEditors.TextEdit
        Me.btn_kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.btn_sil = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txt_lKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sAdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sSoyadi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_lKodu
        '
        Me.txt_lKodu.Location = New System.Drawing.Point(4, 4)
        Me.txt_lKodu.Name = "txt_lKodu"
        Me.txt_lKodu.Size = New System.Drawing.Size(232, 20)
        Me.txt_lKodu.TabIndex = 0
        '
        'txt_sAdi
        '
        Me.txt_sAdi.Location = New System.Drawing.Point(4, 28)
        Me.txt_sAdi.Name = "txt_sAdi"
        Me.txt_sAdi.Size = New System.Drawing.Size(232, 20)
        Me.txt_sAdi.TabIndex = 1
        '
        'txt_sSoyadi
        '
        Me.txt_sSoyadi.Location = New System.Drawing.Point(4, 52)
        Me.txt_sSoyadi.Name = "txt_sSoyadi"
        Me.txt_sSoyadi.Size = New System.Drawing.Size(232, 20)
        Me.txt_sSoyadi.TabIndex = 2
        '
        'btn_kaydet
        '
        Me.btn_kaydet.Location = New System.Drawing.Point(4, 76)
        Me.btn_kaydet.Name = "btn_kaydet"
        Me.btn_kaydet.Size = New System.Drawing.Size(75, 22)
        Me.btn_kaydet.TabIndex = 3
        Me.btn_kaydet.Text = "Kaydet"
        '
        'btn_sil
        '
        Me.btn_sil.Location = New System.Drawing.Point(4, 102)
        Me.btn_sil.Name = "btn_sil"
        Me.btn_sil.Size = New System.Drawing.Size(75, 22)
        Me.btn_sil.TabIndex = 4
        Me.btn_sil.Text = "Sil"
        '
        'frm_Musteri_Kart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.btn_sil)
        Me.Controls.Add(Me.btn_kaydet)
        Me.Controls.Add(Me.txt_sSoyadi)
        Me.Controls.Add(Me.txt_sAdi)
        Me.Controls.Add(Me.txt_lKodu)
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
    Friend WithEvents txt_lKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sAdi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sSoyadi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_sil As DevExpress.XtraEditors.SimpleButton
End Class
