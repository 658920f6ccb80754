<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pos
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_Musteri = New DevExpress.XtraEditors.LabelControl
        Me.txt_sKodu = New DevExpress.XtraEditors.TextEdit
        Me.txt_lMiktar = New DevExpress.XtraEditors.TextEdit
        Me.btn_Stok = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Ek = New DevExpress.XtraEditors.SimpleButton
        Me.gridcontrol1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colsKodu = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colsAciklama = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collMiktar = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collFiyat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collTutar = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_lToplam = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txt_lOdeme = New DevExpress.XtraEditors.TextEdit
        Me.btn_Kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Sil = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Vazgec = New DevExpress.XtraEditors.SimpleButton
        Me.Panel1.SuspendLayout()
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_lMiktar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridcontrol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txt_lOdeme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_Musteri)
        Me.Panel1.Controls.Add(Me.txt_sKodu)
        Me.Panel1.Controls.Add(Me.txt_lMiktar)
        Me.Panel1.Controls.Add(Me.btn_Stok)
        Me.Panel1.Controls.Add(Me.btn_Ek)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 44)
        Me.Panel1.TabIndex = 0
        '
        'lbl_Musteri
        '
        Me.lbl_Musteri.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_Musteri.Location = New System.Drawing.Point(2, 2)
        Me.lbl_Musteri.Name = "lbl_Musteri"
        Me.lbl_Musteri.Size = New System.Drawing.Size(176, 16)
        Me.lbl_Musteri.TabIndex = 3
        '
        'txt_sKodu
        '
        Me.txt_sKodu.Location = New System.Drawing.Point(0, 21)
        Me.txt_sKodu.Name = "txt_sKodu"
        Me.txt_sKodu.Size = New System.Drawing.Size(132, 20)
        Me.txt_sKodu.TabIndex = 0
        '
        'txt_lMiktar
        '
        Me.txt_lMiktar.Location = New System.Drawing.Point(134, 21)
        Me.txt_lMiktar.Name = "txt_lMiktar"
        Me.txt_lMiktar.Size = New System.Drawing.Size(44, 20)
        Me.txt_lMiktar.TabIndex = 1
        Me.txt_lMiktar.Text = "1"
        '
        'btn_Stok
        '
        Me.btn_Stok.Location = New System.Drawing.Point(180, 20)
        Me.btn_Stok.Name = "btn_Stok"
        Me.btn_Stok.Size = New System.Drawing.Size(58, 22)
        Me.btn_Stok.TabIndex = 2
        Me.btn_Stok.Text = "Stok"
        '
        'btn_Ek
        '
        Me.btn_Ek.Location = New System.Drawing.Point(180, 0)
        Me.btn_Ek.Name = "btn_Ek"
        Me.btn_Ek.Size = New System.Drawing.Size(58, 19)
        Me.btn_Ek.TabIndex = 4
        Me.btn_Ek.Text = "Ekler"
        '
        'gridcontrol1
        '
        Me.gridcontrol1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridcontrol1.Location = New System.Drawing.Point(0, 44)
        Me.gridcontrol1.MainView = Me.GridView1
        Me.gridcontrol1.Name = "gridcontrol1"
        Me.gridcontrol1.Size = New System.Drawing.Size(240, 166)
        Me.gridcontrol1.TabIndex = 1
        Me.gridcontrol1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colsKodu, Me.colsAciklama, Me.collMiktar, Me.collFiyat, Me.collTutar})
        Me.GridView1.GridControl = Me.gridcontrol1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'colsKodu
        '
        Me.colsKodu.Caption = "Kodu"
        Me.colsKodu.FieldName = "sKodu"
        Me.colsKodu.Name = "colsKodu"
        Me.colsKodu.OptionsColumn.AllowEdit = False
        Me.colsKodu.Visible = True
        Me.colsKodu.VisibleIndex = 0
        Me.colsKodu.Width = 50
        '
        'colsAciklama
        '
        Me.colsAciklama.Caption = "Açıklama"
        Me.colsAciklama.FieldName = "sAciklama"
        Me.colsAciklama.Name = "colsAciklama"
        Me.colsAciklama.OptionsColumn.AllowEdit = False
        Me.colsAciklama.Visible = True
        Me.colsAciklama.VisibleIndex = 1
        Me.colsAciklama.Width = 70
        '
        'collMiktar
        '
        Me.collMiktar.Caption = "Miktar"
        Me.collMiktar.DisplayFormat.FormatString = "#,0.##"
        Me.collMiktar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collMiktar.FieldName = "lMiktar"
        Me.collMiktar.Name = "collMiktar"
        Me.collMiktar.Visible = True
        Me.collMiktar.VisibleIndex = 2
        Me.collMiktar.Width = 36
        '
        'collFiyat
        '
        Me.collFiyat.Caption = "Fiyat"
        Me.collFiyat.DisplayFormat.FormatString = "#,0.00"
        Me.collFiyat.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collFiyat.FieldName = "lFiyat"
        Me.collFiyat.Name = "collFiyat"
        Me.collFiyat.Visible = True
        Me.collFiyat.VisibleIndex = 3
        Me.collFiyat.Width = 40
        '
        'collTutar
        '
        Me.collTutar.Caption = "Tutar"
        Me.collTutar.DisplayFormat.FormatString = "#,0.00"
        Me.collTutar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collTutar.FieldName = "lTutar"
        Me.collTutar.Name = "collTutar"
        Me.collTutar.OptionsColumn.AllowEdit = False
        Me.collTutar.Visible = True
        Me.collTutar.VisibleIndex = 4
        Me.collTutar.Width = 44
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_lToplam)
        Me.Panel2.Controls.Add(Me.LabelControl1)
        Me.Panel2.Controls.Add(Me.txt_lOdeme)
        Me.Panel2.Controls.Add(Me.btn_Kaydet)
        Me.Panel2.Controls.Add(Me.btn_Sil)
        Me.Panel2.Controls.Add(Me.btn_Vazgec)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 210)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 80)
        Me.Panel2.TabIndex = 2
        '
        'lbl_lToplam
        '
        Me.lbl_lToplam.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_lToplam.Appearance.Options.UseFont = True
        Me.lbl_lToplam.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_lToplam.Location = New System.Drawing.Point(2, 4)
        Me.lbl_lToplam.Name = "lbl_lToplam"
        Me.lbl_lToplam.Size = New System.Drawing.Size(118, 20)
        Me.lbl_lToplam.TabIndex = 5
        Me.lbl_lToplam.Text = "0.00"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(122, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Ödenen"
        '
        'txt_lOdeme
        '
        Me.txt_lOdeme.Location = New System.Drawing.Point(166, 3)
        Me.txt_lOdeme.Name = "txt_lOdeme"
        Me.txt_lOdeme.Size = New System.Drawing.Size(72, 20)
        Me.txt_lOdeme.TabIndex = 0
        '
        'btn_Kaydet
        '
        Me.btn_Kaydet.Location = New System.Drawing.Point(2, 30)
        Me.btn_Kaydet.Name = "btn_Kaydet"
        Me.btn_Kaydet.Size = New System.Drawing.Size(76, 46)
        Me.btn_Kaydet.TabIndex = 1
        Me.btn_Kaydet.Text = "Öde"
        '
        'btn_Sil
        '
        Me.btn_Sil.Location = New System.Drawing.Point(82, 30)
        Me.btn_Sil.Name = "btn_Sil"
        Me.btn_Sil.Size = New System.Drawing.Size(76, 46)
        Me.btn_Sil.TabIndex = 2
        Me.btn_Sil.Text = "Sil"
        '
        'btn_Vazgec
        '
        Me.btn_Vazgec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Vazgec.Location = New System.Drawing.Point(162, 30)
        Me.btn_Vazgec.Name = "btn_Vazgec"
        Me.btn_Vazgec.Size = New System.Drawing.Size(76, 46)
        Me.btn_Vazgec.TabIndex = 3
        Me.btn_Vazgec.Text = "Vazgeç"
        '
        'frm_Pos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btn_Vazgec
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.gridcontrol1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frm_Pos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Satış"
        Me.Panel1.ResumeLayout(False)
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_lMiktar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridcontrol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.txt_lOdeme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Musteri As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txt_lMiktar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_Stok As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Ek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridcontrol1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colsKodu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsAciklama As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collMiktar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collFiyat As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collTutar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_lToplam As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_lOdeme As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btn_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Sil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Vazgec As DevExpress.XtraEditors.SimpleButton
End Class
