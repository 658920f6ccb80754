<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_tbTalep_Liste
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
        Me.components = New System.ComponentModel.Container
        Me.sec_sIslem = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btn_ara = New DevExpress.XtraEditors.SimpleButton
        Me.txt_dteFisTarihi2 = New System.Windows.Forms.DateTimePicker
        Me.txt_dteFisTarihi1 = New System.Windows.Forms.DateTimePicker
        Me.dg = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.collFisNo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.coldteFisTarihi = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsDepo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colnKalem = New System.Windows.Forms.DataGridTextBoxColumn
        Me.collMiktar = New System.Windows.Forms.DataGridTextBoxColumn
        Me.lbl_sAciklama = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.sec_sIslem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sec_sIslem
        '
        Me.sec_sIslem.Location = New System.Drawing.Point(6, 27)
        Me.sec_sIslem.Name = "sec_sIslem"
        Me.sec_sIslem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_sIslem.Properties.Items.AddRange(New Object() {"Etiket", "Lojistik", "Transfer"})
        Me.sec_sIslem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sec_sIslem.Size = New System.Drawing.Size(225, 20)
        Me.sec_sIslem.TabIndex = 0
        '
        'btn_ara
        '
        Me.btn_ara.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn_ara.Appearance.Options.UseFont = True
        Me.btn_ara.Location = New System.Drawing.Point(196, 49)
        Me.btn_ara.Name = "btn_ara"
        Me.btn_ara.Size = New System.Drawing.Size(34, 20)
        Me.btn_ara.TabIndex = 3
        Me.btn_ara.Text = "Ara"
        '
        'txt_dteFisTarihi2
        '
        Me.txt_dteFisTarihi2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi2.Location = New System.Drawing.Point(100, 49)
        Me.txt_dteFisTarihi2.Name = "txt_dteFisTarihi2"
        Me.txt_dteFisTarihi2.Size = New System.Drawing.Size(90, 20)
        Me.txt_dteFisTarihi2.TabIndex = 2
        '
        'txt_dteFisTarihi1
        '
        Me.txt_dteFisTarihi1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi1.Location = New System.Drawing.Point(6, 49)
        Me.txt_dteFisTarihi1.Name = "txt_dteFisTarihi1"
        Me.txt_dteFisTarihi1.Size = New System.Drawing.Size(90, 20)
        Me.txt_dteFisTarihi1.TabIndex = 1
        '
        'dg
        '
        Me.dg.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dg.BackColor = System.Drawing.Color.Gainsboro
        Me.dg.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = ""
        Me.dg.FlatMode = True
        Me.dg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dg.ForeColor = System.Drawing.Color.Black
        Me.dg.GridLineColor = System.Drawing.Color.Silver
        Me.dg.HeaderBackColor = System.Drawing.Color.Black
        Me.dg.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dg.HeaderForeColor = System.Drawing.Color.White
        Me.dg.Location = New System.Drawing.Point(6, 72)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.SelectionBackColor = System.Drawing.Color.Firebrick
        Me.dg.SelectionForeColor = System.Drawing.Color.White
        Me.dg.Size = New System.Drawing.Size(225, 165)
        Me.dg.TabIndex = 4
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.dg
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.collFisNo, Me.coldteFisTarihi, Me.colsDepo, Me.colnKalem, Me.collMiktar})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "TABLE1"
        Me.DataGridTableStyle1.ReadOnly = True
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'collFisNo
        '
        Me.collFisNo.Format = ""
        Me.collFisNo.FormatInfo = Nothing
        Me.collFisNo.HeaderText = "Fiş No"
        Me.collFisNo.MappingName = "lFisNo"
        Me.collFisNo.Width = 45
        '
        'coldteFisTarihi
        '
        Me.coldteFisTarihi.Format = "d"
        Me.coldteFisTarihi.FormatInfo = Nothing
        Me.coldteFisTarihi.HeaderText = "Tarih"
        Me.coldteFisTarihi.MappingName = "dteFisTarihi"
        Me.coldteFisTarihi.Width = 65
        '
        'colsDepo
        '
        Me.colsDepo.Format = ""
        Me.colsDepo.FormatInfo = Nothing
        Me.colsDepo.HeaderText = "Depo"
        Me.colsDepo.MappingName = "sDepo"
        Me.colsDepo.Width = 40
        '
        'colnKalem
        '
        Me.colnKalem.Format = ""
        Me.colnKalem.FormatInfo = Nothing
        Me.colnKalem.HeaderText = "Kalem"
        Me.colnKalem.MappingName = "nKalem"
        Me.colnKalem.Width = 35
        '
        'collMiktar
        '
        Me.collMiktar.Format = "#,#.##"
        Me.collMiktar.FormatInfo = Nothing
        Me.collMiktar.HeaderText = "Miktar"
        Me.collMiktar.MappingName = "lMiktar"
        Me.collMiktar.Width = 50
        '
        'lbl_sAciklama
        '
        Me.lbl_sAciklama.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_sAciklama.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbl_sAciklama.Location = New System.Drawing.Point(4, 242)
        Me.lbl_sAciklama.Name = "lbl_sAciklama"
        Me.lbl_sAciklama.Size = New System.Drawing.Size(6, 11)
        Me.lbl_sAciklama.TabIndex = 5
        Me.lbl_sAciklama.Text = "*"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 6
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Talepler"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem6.Caption = "Saat"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem6.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem3.Caption = "Tamam"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Vazgeç"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(240, 25)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 268)
        Me.barDockControlBottom.Size = New System.Drawing.Size(240, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 25)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 243)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(240, 25)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 243)
        '
        'frm_tbTalep_Liste
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.sec_sIslem)
        Me.Controls.Add(Me.btn_ara)
        Me.Controls.Add(Me.txt_dteFisTarihi2)
        Me.Controls.Add(Me.txt_dteFisTarihi1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.lbl_sAciklama)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_tbTalep_Liste"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Talepler"
        CType(Me.sec_sIslem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sec_sIslem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btn_ara As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txt_dteFisTarihi2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_dteFisTarihi1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents collFisNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents coldteFisTarihi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsDepo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colnKalem As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents collMiktar As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lbl_sAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
End Class
