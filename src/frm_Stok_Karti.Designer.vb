<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stok_Karti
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
        Me.txt_sKodu = New DevExpress.XtraEditors.TextEdit
        Me.txt_sBarkod = New DevExpress.XtraEditors.TextEdit
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sBarkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_sKodu
        '
        Me.txt_sKodu.Location = New System.Drawing.Point(4, 4)
        Me.txt_sKodu.Name = "txt_sKodu"
        Me.txt_sKodu.Size = New System.Drawing.Size(232, 20)
        Me.txt_sKodu.TabIndex = 0
        '
        'txt_sBarkod
        '
        Me.txt_sBarkod.Location = New System.Drawing.Point(4, 28)
        Me.txt_sBarkod.Name = "txt_sBarkod"
        Me.txt_sBarkod.Size = New System.Drawing.Size(232, 20)
        Me.txt_sBarkod.TabIndex = 1
        '
        'frm_Stok_Karti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.txt_sBarkod)
        Me.Controls.Add(Me.txt_sKodu)
        Me.Name = "frm_Stok_Karti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Kartı"
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sBarkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_sKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sBarkod As DevExpress.XtraEditors.TextEdit
End Class
