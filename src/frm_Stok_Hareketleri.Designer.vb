<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stok_Hareketleri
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
        Me.lbl_sKodu = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sAciklama = New DevExpress.XtraEditors.LabelControl
        Me.sec_Firma = New DevExpress.XtraEditors.CheckEdit
        Me.sec_giris = New DevExpress.XtraEditors.ComboBoxEdit
        CType(Me.sec_Firma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_giris.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_sKodu
        '
        Me.lbl_sKodu.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sKodu.Location = New System.Drawing.Point(4, 4)
        Me.lbl_sKodu.Name = "lbl_sKodu"
        Me.lbl_sKodu.Size = New System.Drawing.Size(7, 13)
        Me.lbl_sKodu.TabIndex = 0
        Me.lbl_sKodu.Text = "*"
        '
        'lbl_sAciklama
        '
        Me.lbl_sAciklama.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sAciklama.Location = New System.Drawing.Point(4, 21)
        Me.lbl_sAciklama.Name = "lbl_sAciklama"
        Me.lbl_sAciklama.Size = New System.Drawing.Size(7, 13)
        Me.lbl_sAciklama.TabIndex = 1
        Me.lbl_sAciklama.Text = "*"
        '
        'sec_Firma
        '
        Me.sec_Firma.Location = New System.Drawing.Point(4, 38)
        Me.sec_Firma.Name = "sec_Firma"
        Me.sec_Firma.Properties.Caption = "Firma"
        Me.sec_Firma.Size = New System.Drawing.Size(232, 20)
        Me.sec_Firma.TabIndex = 2
        '
        'sec_giris
        '
        Me.sec_giris.Location = New System.Drawing.Point(4, 62)
        Me.sec_giris.Name = "sec_giris"
        Me.sec_giris.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_giris.Size = New System.Drawing.Size(232, 20)
        Me.sec_giris.TabIndex = 3
        '
        'frm_Stok_Hareketleri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.sec_giris)
        Me.Controls.Add(Me.sec_Firma)
        Me.Controls.Add(Me.lbl_sAciklama)
        Me.Controls.Add(Me.lbl_sKodu)
        Me.Name = "frm_Stok_Hareketleri"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Hareketleri"
        CType(Me.sec_Firma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_giris.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_sKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_Firma As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sec_giris As DevExpress.XtraEditors.ComboBoxEdit
End Class
