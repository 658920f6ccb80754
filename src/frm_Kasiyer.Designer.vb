<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Kasiyer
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
        Me.sec_kasa = New DevExpress.XtraEditors.LookUpEdit
        Me.sec_magaza = New DevExpress.XtraEditors.LookUpEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.txt_lKodu = New DevExpress.XtraEditors.TextEdit
        Me.lbl_Musteri = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btn_Tamam = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Vazgec = New DevExpress.XtraEditors.SimpleButton
        CType(Me.sec_kasa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_magaza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_lKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(4, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Kasa"
        '
        'sec_kasa
        '
        Me.sec_kasa.EnterMoveNextControl = True
        Me.sec_kasa.Location = New System.Drawing.Point(70, 4)
        Me.sec_kasa.Name = "sec_kasa"
        Me.sec_kasa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_kasa.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("nKasaNo", 60, "nKasaNo")})
        Me.sec_kasa.Properties.NullText = ""
        Me.sec_kasa.Properties.ShowFooter = False
        Me.sec_kasa.Properties.ShowHeader = False
        Me.sec_kasa.Size = New System.Drawing.Size(166, 20)
        Me.sec_kasa.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(4, 32)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "Mağaza"
        '
        'sec_magaza
        '
        Me.sec_magaza.EnterMoveNextControl = True
        Me.sec_magaza.Location = New System.Drawing.Point(70, 28)
        Me.sec_magaza.Name = "sec_magaza"
        Me.sec_magaza.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_magaza.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sDepo", 60, "sDepo")})
        Me.sec_magaza.Properties.NullText = ""
        Me.sec_magaza.Properties.ShowFooter = False
        Me.sec_magaza.Properties.ShowHeader = False
        Me.sec_magaza.Size = New System.Drawing.Size(166, 20)
        Me.sec_magaza.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(4, 56)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Tarih"
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(70, 52)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.DateEdit1.Size = New System.Drawing.Size(166, 20)
        Me.DateEdit1.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(4, 80)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "Müşteri No"
        '
        'txt_lKodu
        '
        Me.txt_lKodu.Location = New System.Drawing.Point(70, 76)
        Me.txt_lKodu.Name = "txt_lKodu"
        Me.txt_lKodu.Size = New System.Drawing.Size(166, 20)
        Me.txt_lKodu.TabIndex = 3
        '
        'lbl_Musteri
        '
        Me.lbl_Musteri.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Musteri.Appearance.Options.UseFont = True
        Me.lbl_Musteri.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl_Musteri.Location = New System.Drawing.Point(4, 102)
        Me.lbl_Musteri.Name = "lbl_Musteri"
        Me.lbl_Musteri.Size = New System.Drawing.Size(232, 40)
        Me.lbl_Musteri.TabIndex = 11
        '
        'btn_Tamam
        '
        Me.btn_Tamam.Location = New System.Drawing.Point(4, 240)
        Me.btn_Tamam.Name = "btn_Tamam"
        Me.btn_Tamam.Size = New System.Drawing.Size(114, 46)
        Me.btn_Tamam.TabIndex = 4
        Me.btn_Tamam.Text = "Tamam"
        '
        'btn_Vazgec
        '
        Me.btn_Vazgec.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Vazgec.Location = New System.Drawing.Point(122, 240)
        Me.btn_Vazgec.Name = "btn_Vazgec"
        Me.btn_Vazgec.Size = New System.Drawing.Size(114, 46)
        Me.btn_Vazgec.TabIndex = 5
        Me.btn_Vazgec.Text = "Vazgeç"
        '
        'frm_Kasiyer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btn_Vazgec
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.btn_Vazgec)
        Me.Controls.Add(Me.btn_Tamam)
        Me.Controls.Add(Me.lbl_Musteri)
        Me.Controls.Add(Me.txt_lKodu)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.sec_magaza)
        Me.Controls.Add(Me.sec_kasa)
        Me.Name = "frm_Kasiyer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kasiyer"
        CType(Me.sec_kasa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_magaza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_lKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sec_kasa As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents sec_magaza As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txt_lKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_Musteri As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btn_Tamam As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Vazgec As DevExpress.XtraEditors.SimpleButton
End Class
