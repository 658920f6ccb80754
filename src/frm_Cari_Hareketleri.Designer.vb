<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Cari_Hareketleri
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
        'frm_Cari_Hareketleri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.lbl_sAciklama)
        Me.Controls.Add(Me.lbl_sKodu)
        Me.Name = "frm_Cari_Hareketleri"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Hareketleri"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_sKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sAciklama As DevExpress.XtraEditors.LabelControl
End Class
