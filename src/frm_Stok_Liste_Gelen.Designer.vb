<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stok_Liste_Gelen
    Inherits DevExpress.XtraEditors.XtraForm

    'Form "Dispose" geçersiz kılmaya göre bileşen listesini bir temizlemek için tanımlanan
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form Tasarımcısı için gerekli
    Private components As System.ComponentModel.IContainer

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısını kullanarak değiştirilebilir. 
    'Kod düzenleyicasını kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Stok_Liste_Gelen))
        Me.btn_ara = New DevExpress.XtraEditors.SimpleButton
        Me.txt_dteFisTarihi2 = New System.Windows.Forms.DateTimePicker
        Me.txt_dteFisTarihi1 = New System.Windows.Forms.DateTimePicker
        Me.dg = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.colsDurum = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsKodu = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsAciklama = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsRenkAdi = New System.Windows.Forms.DataGridTextBoxColumn
        Me.collGirisMiktar1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.collMevcut = New System.Windows.Forms.DataGridTextBoxColumn
        Me.collBekleyen = New System.Windows.Forms.DataGridTextBoxColumn
        Me.collNetMevcut = New System.Windows.Forms.DataGridTextBoxColumn
        Me.sec_sDepo = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txt_sMusteri = New DevExpress.XtraEditors.TextEdit
        Me.sec_sKriter = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl_sAciklama = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sKodu = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Net = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Bekleyen = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Mevcut = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sMusteri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_sKriter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_ara
        '
        Me.btn_ara.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn_ara.Appearance.Options.UseFont = True
        Me.btn_ara.Location = New System.Drawing.Point(196, 45)
        Me.btn_ara.Name = "btn_ara"
        Me.btn_ara.Size = New System.Drawing.Size(34, 20)
        Me.btn_ara.TabIndex = 131
        Me.btn_ara.Text = "Ara"
        '
        'txt_dteFisTarihi2
        '
        Me.txt_dteFisTarihi2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi2.Location = New System.Drawing.Point(110, 23)
        Me.txt_dteFisTarihi2.Name = "txt_dteFisTarihi2"
        Me.txt_dteFisTarihi2.Size = New System.Drawing.Size(85, 20)
        Me.txt_dteFisTarihi2.TabIndex = 127
        '
        'txt_dteFisTarihi1
        '
        Me.txt_dteFisTarihi1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi1.Location = New System.Drawing.Point(6, 23)
        Me.txt_dteFisTarihi1.Name = "txt_dteFisTarihi1"
        Me.txt_dteFisTarihi1.Size = New System.Drawing.Size(90, 20)
        Me.txt_dteFisTarihi1.TabIndex = 126
        '
        'dg
        '
        Me.dg.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dg.BackColor = System.Drawing.Color.Gainsboro
        Me.dg.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dg.CaptionBackColor = System.Drawing.Color.DarkKhaki
        Me.dg.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dg.CaptionForeColor = System.Drawing.Color.Black
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = ""
        Me.dg.FlatMode = True
        Me.dg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dg.ForeColor = System.Drawing.Color.Black
        Me.dg.GridLineColor = System.Drawing.Color.Silver
        Me.dg.HeaderBackColor = System.Drawing.Color.Black
        Me.dg.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dg.HeaderForeColor = System.Drawing.Color.White
        Me.dg.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.dg.Location = New System.Drawing.Point(6, 65)
        Me.dg.Name = "dg"
        Me.dg.ParentRowsBackColor = System.Drawing.Color.LightGray
        Me.dg.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dg.ReadOnly = True
        Me.dg.SelectionBackColor = System.Drawing.Color.Firebrick
        Me.dg.SelectionForeColor = System.Drawing.Color.White
        Me.dg.Size = New System.Drawing.Size(225, 170)
        Me.dg.TabIndex = 123
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.dg
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colsDurum, Me.colsKodu, Me.colsAciklama, Me.colsRenkAdi, Me.collGirisMiktar1, Me.collMevcut, Me.collBekleyen, Me.collNetMevcut})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "TABLE1"
        Me.DataGridTableStyle1.ReadOnly = True
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'colsDurum
        '
        Me.colsDurum.Format = ""
        Me.colsDurum.FormatInfo = Nothing
        Me.colsDurum.HeaderText = "Durum"
        Me.colsDurum.MappingName = "Durum"
        Me.colsDurum.Width = 50
        '
        'colsKodu
        '
        Me.colsKodu.Format = ""
        Me.colsKodu.FormatInfo = Nothing
        Me.colsKodu.HeaderText = "Kodu"
        Me.colsKodu.MappingName = "sKodu"
        Me.colsKodu.Width = 75
        '
        'colsAciklama
        '
        Me.colsAciklama.Format = ""
        Me.colsAciklama.FormatInfo = Nothing
        Me.colsAciklama.HeaderText = "Açıklama"
        Me.colsAciklama.MappingName = "sAciklama"
        Me.colsAciklama.Width = 150
        '
        'colsRenkAdi
        '
        Me.colsRenkAdi.Format = ""
        Me.colsRenkAdi.FormatInfo = Nothing
        Me.colsRenkAdi.HeaderText = "Renk"
        Me.colsRenkAdi.MappingName = "sRenkAdi"
        Me.colsRenkAdi.Width = 75
        '
        'collGirisMiktar1
        '
        Me.collGirisMiktar1.Format = "#,#.##"
        Me.collGirisMiktar1.FormatInfo = Nothing
        Me.collGirisMiktar1.HeaderText = "Gelen"
        Me.collGirisMiktar1.MappingName = "lGirisMiktar1"
        Me.collGirisMiktar1.Width = 50
        '
        'collMevcut
        '
        Me.collMevcut.Format = "#,#.##"
        Me.collMevcut.FormatInfo = Nothing
        Me.collMevcut.HeaderText = "Mevcut"
        Me.collMevcut.MappingName = "lMevcut"
        Me.collMevcut.Width = 50
        '
        'collBekleyen
        '
        Me.collBekleyen.Format = "#,#.##"
        Me.collBekleyen.FormatInfo = Nothing
        Me.collBekleyen.HeaderText = "Bekleyen"
        Me.collBekleyen.MappingName = "lBekleyen"
        Me.collBekleyen.Width = 50
        '
        'collNetMevcut
        '
        Me.collNetMevcut.Format = "#,#.##"
        Me.collNetMevcut.FormatInfo = Nothing
        Me.collNetMevcut.HeaderText = "NetMevcut"
        Me.collNetMevcut.MappingName = "lNetMevcut"
        Me.collNetMevcut.Width = 50
        '
        'sec_sDepo
        '
        Me.sec_sDepo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sec_sDepo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sec_sDepo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec_sDepo.Location = New System.Drawing.Point(150, 44)
        Me.sec_sDepo.Name = "sec_sDepo"
        Me.sec_sDepo.Size = New System.Drawing.Size(46, 21)
        Me.sec_sDepo.TabIndex = 149
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'txt_sMusteri
        '
        Me.txt_sMusteri.Location = New System.Drawing.Point(6, 44)
        Me.txt_sMusteri.Name = "txt_sMusteri"
        Me.txt_sMusteri.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_sMusteri.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_sMusteri.Properties.Appearance.Options.UseBackColor = True
        Me.txt_sMusteri.Properties.Appearance.Options.UseFont = True
        Me.txt_sMusteri.Properties.MaxLength = 50
        Me.txt_sMusteri.Size = New System.Drawing.Size(90, 20)
        Me.txt_sMusteri.TabIndex = 153
        '
        'sec_sKriter
        '
        Me.sec_sKriter.Location = New System.Drawing.Point(96, 44)
        Me.sec_sKriter.Name = "sec_sKriter"
        Me.sec_sKriter.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sec_sKriter.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec_sKriter.Properties.Appearance.Options.UseBackColor = True
        Me.sec_sKriter.Properties.Appearance.Options.UseFont = True
        Me.sec_sKriter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_sKriter.Properties.Items.AddRange(New Object() {"Kodu", "Adı", "Barkodu"})
        Me.sec_sKriter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sec_sKriter.Size = New System.Drawing.Size(54, 20)
        Me.sec_sKriter.TabIndex = 213
        '
        'lbl_sAciklama
        '
        Me.lbl_sAciklama.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_sAciklama.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbl_sAciklama.Location = New System.Drawing.Point(4, 252)
        Me.lbl_sAciklama.Name = "lbl_sAciklama"
        Me.lbl_sAciklama.Size = New System.Drawing.Size(6, 11)
        Me.lbl_sAciklama.TabIndex = 216
        Me.lbl_sAciklama.Text = "*"
        '
        'lbl_sKodu
        '
        Me.lbl_sKodu.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_sKodu.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lbl_sKodu.Location = New System.Drawing.Point(4, 238)
        Me.lbl_sKodu.Name = "lbl_sKodu"
        Me.lbl_sKodu.Size = New System.Drawing.Size(6, 11)
        Me.lbl_sKodu.TabIndex = 215
        Me.lbl_sKodu.Text = "*"
        '
        'lbl_Net
        '
        Me.lbl_Net.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Net.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Net.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lbl_Net.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Net.Location = New System.Drawing.Point(188, 238)
        Me.lbl_Net.Name = "lbl_Net"
        Me.lbl_Net.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Net.TabIndex = 219
        Me.lbl_Net.Text = "*"
        '
        'lbl_Bekleyen
        '
        Me.lbl_Bekleyen.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Bekleyen.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Bekleyen.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Bekleyen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Bekleyen.Location = New System.Drawing.Point(143, 238)
        Me.lbl_Bekleyen.Name = "lbl_Bekleyen"
        Me.lbl_Bekleyen.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Bekleyen.TabIndex = 218
        Me.lbl_Bekleyen.Text = "*"
        '
        'lbl_Mevcut
        '
        Me.lbl_Mevcut.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Mevcut.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Mevcut.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Mevcut.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Mevcut.Location = New System.Drawing.Point(102, 238)
        Me.lbl_Mevcut.Name = "lbl_Mevcut"
        Me.lbl_Mevcut.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Mevcut.TabIndex = 217
        Me.lbl_Mevcut.Text = "*"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 7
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
        Me.BarButtonItem5.Caption = "Gelen Stoklar"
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
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "E"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Y"
        Me.BarButtonItem7.Id = 6
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "B"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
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
        'frm_Stok_Liste_Gelen
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_sKodu)
        Me.Controls.Add(Me.lbl_Net)
        Me.Controls.Add(Me.lbl_Bekleyen)
        Me.Controls.Add(Me.lbl_Mevcut)
        Me.Controls.Add(Me.sec_sKriter)
        Me.Controls.Add(Me.txt_sMusteri)
        Me.Controls.Add(Me.sec_sDepo)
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Stok_Liste_Gelen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Stok_Liste_Gelen"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sMusteri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_sKriter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_ara As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txt_dteFisTarihi2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_dteFisTarihi1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents sec_sDepo As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txt_sMusteri As DevExpress.XtraEditors.TextEdit
    Friend WithEvents colsKodu As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsAciklama As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsRenkAdi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents collGirisMiktar1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents collMevcut As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents collBekleyen As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents collNetMevcut As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents sec_sKriter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl_sAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Net As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Bekleyen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Mevcut As DevExpress.XtraEditors.LabelControl
    Friend WithEvents colsDurum As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
End Class
