<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Bordro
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
        Me.txt_dteBordroTarihi = New DevExpress.XtraEditors.DateEdit
        Me.txt_lBordroNo = New DevExpress.XtraEditors.TextEdit
        Me.txt_sFirmaKodu = New DevExpress.XtraEditors.TextEdit
        Me.btn_firma = New DevExpress.XtraEditors.SimpleButton
        Me.lbl_sFirmaAciklama = New DevExpress.XtraEditors.LabelControl
        Me.txt_sAciklama1 = New DevExpress.XtraEditors.TextEdit
        Me.txt_lTutar = New DevExpress.XtraEditors.TextEdit
        Me.btn_ekle = New DevExpress.XtraEditors.SimpleButton
        Me.btn_sil = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.collTutar = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btn_kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.btn_vazgec = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_dteBordroTarihi
        '
        Me.txt_dteBordroTarihi.Location = New System.Drawing.Point(4, 4)
        Me.txt_dteBordroTarihi.Name = "txt_dteBordroTarihi"
        Me.txt_dteBordroTarihi.Size = New System.Drawing.Size(110, 20)
        Me.txt_dteBordroTarihi.TabIndex = 0
        '
        'txt_lBordroNo
        '
        Me.txt_lBordroNo.Location = New System.Drawing.Point(118, 4)
        Me.txt_lBordroNo.Name = "txt_lBordroNo"
        Me.txt_lBordroNo.Size = New System.Drawing.Size(118, 20)
        Me.txt_lBordroNo.TabIndex = 1
        '
        'txt_sFirmaKodu
        '
        Me.txt_sFirmaKodu.Location = New System.Drawing.Point(4, 28)
        Me.txt_sFirmaKodu.Name = "txt_sFirmaKodu"
        Me.txt_sFirmaKodu.Properties.ReadOnly = True
        Me.txt_sFirmaKodu.Size = New System.Drawing.Size(90, 20)
        Me.txt_sFirmaKodu.TabIndex = 2
        '
        'btn_firma
        '
        Me.btn_firma.Location = New System.Drawing.Point(96, 28)
        Me.btn_firma.Name = "btn_firma"
        Me.btn_firma.Size = New System.Drawing.Size(20, 20)
        Me.btn_firma.TabIndex = 3
        Me.btn_firma.Text = "?"
        '
        'lbl_sFirmaAciklama
        '
        Me.lbl_sFirmaAciklama.Location = New System.Drawing.Point(120, 31)
        Me.lbl_sFirmaAciklama.Name = "lbl_sFirmaAciklama"
        Me.lbl_sFirmaAciklama.Size = New System.Drawing.Size(116, 14)
        Me.lbl_sFirmaAciklama.TabIndex = 4
        '
        'txt_sAciklama1
        '
        Me.txt_sAciklama1.Location = New System.Drawing.Point(4, 52)
        Me.txt_sAciklama1.Name = "txt_sAciklama1"
        Me.txt_sAciklama1.Size = New System.Drawing.Size(232, 20)
        Me.txt_sAciklama1.TabIndex = 5
        '
        'txt_lTutar
        '
        Me.txt_lTutar.Location = New System.Drawing.Point(4, 76)
        Me.txt_lTutar.Name = "txt_lTutar"
        Me.txt_lTutar.Size = New System.Drawing.Size(110, 20)
        Me.txt_lTutar.TabIndex = 6
        '
        'btn_ekle
        '
        Me.btn_ekle.Location = New System.Drawing.Point(118, 76)
        Me.btn_ekle.Name = "btn_ekle"
        Me.btn_ekle.Size = New System.Drawing.Size(56, 20)
        Me.btn_ekle.TabIndex = 7
        Me.btn_ekle.Text = "Ekle"
        '
        'btn_sil
        '
        Me.btn_sil.Location = New System.Drawing.Point(180, 76)
        Me.btn_sil.Name = "btn_sil"
        Me.btn_sil.Size = New System.Drawing.Size(56, 20)
        Me.btn_sil.TabIndex = 8
        Me.btn_sil.Text = "Sil"
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(4, 100)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(232, 156)
        Me.GridControl1.TabIndex = 9
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.collTutar})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'collTutar
        '
        Me.collTutar.Caption = "Tutar"
        Me.collTutar.DisplayFormat.FormatString = "#,0.00"
        Me.collTutar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collTutar.FieldName = "lTutar"
        Me.collTutar.Name = "collTutar"
        Me.collTutar.Visible = True
        Me.collTutar.VisibleIndex = 0
        '
        'btn_kaydet
        '
        Me.btn_kaydet.Location = New System.Drawing.Point(4, 262)
        Me.btn_kaydet.Name = "btn_kaydet"
        Me.btn_kaydet.Size = New System.Drawing.Size(110, 24)
        Me.btn_kaydet.TabIndex = 10
        Me.btn_kaydet.Text = "Kaydet"
        '
        'btn_vazgec
        '
        Me.btn_vazgec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_vazgec.Location = New System.Drawing.Point(126, 262)
        Me.btn_vazgec.Name = "btn_vazgec"
        Me.btn_vazgec.Size = New System.Drawing.Size(110, 24)
        Me.btn_vazgec.TabIndex = 11
        Me.btn_vazgec.Text = "Vazgeç"
        '
        'frm_Bordro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btn_vazgec
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.btn_vazgec)
        Me.Controls.Add(Me.btn_kaydet)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btn_sil)
        Me.Controls.Add(Me.btn_ekle)
        Me.Controls.Add(Me.txt_lTutar)
        Me.Controls.Add(Me.txt_sAciklama1)
        Me.Controls.Add(Me.lbl_sFirmaAciklama)
        Me.Controls.Add(Me.btn_firma)
        Me.Controls.Add(Me.txt_sFirmaKodu)
        Me.Controls.Add(Me.txt_lBordroNo)
        Me.Controls.Add(Me.txt_dteBordroTarihi)
        Me.Name = "frm_Bordro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bordro"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_dteBordroTarihi As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txt_lBordroNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_sFirmaKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_firma As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbl_sFirmaAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sAciklama1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_lTutar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_ekle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_sil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents collTutar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btn_kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_vazgec As DevExpress.XtraEditors.SimpleButton
End Class
