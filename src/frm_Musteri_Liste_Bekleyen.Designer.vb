<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Musteri_Liste_Bekleyen
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents sec_konum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txt_sAra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_kriter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents collKodu As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsMusteri As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsEvAdresi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsEvTelefonu As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsGSM As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colSOZLESME As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsAdi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSoyadi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSinif1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSinif2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSinif3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSinif4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsSinif5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_tarih As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txt_dteFisTarihi2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_dteFisTarihi1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_sSinifAciklama As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_bKefil As System.Windows.Forms.CheckBox
    Friend WithEvents txt_nSinifNo As System.Windows.Forms.NumericUpDown
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem

    Public Sub New()
        Me.sConnection = ""
        Me.sKullanici = ""
        Me.sKodu = ""
        Me.islemstatus = False
        Me.InitializeComponent()

    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Musteri_Liste_Bekleyen))
        Me.dg = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.collKodu = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsMusteri = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsEvAdresi = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsEvTelefonu = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsGSM = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colSOZLESME = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsAdi = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSoyadi = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSinif1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSinif2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSinif3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSinif4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colsSinif5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.sec_konum = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txt_sAra = New DevExpress.XtraEditors.TextEdit()
        Me.sec_kriter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_info = New DevExpress.XtraEditors.LabelControl()
        Me.sec_tarih = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txt_dteFisTarihi2 = New System.Windows.Forms.DateTimePicker()
        Me.txt_dteFisTarihi1 = New System.Windows.Forms.DateTimePicker()
        Me.txt_sSinifAciklama = New DevExpress.XtraEditors.TextEdit()
        Me.sec_bKefil = New System.Windows.Forms.CheckBox()
        Me.txt_nSinifNo = New System.Windows.Forms.NumericUpDown()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_konum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_kriter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_tarih.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sSinifAciklama.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_nSinifNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.dg.Location = New System.Drawing.Point(8, 81)
        Me.dg.Name = "dg"
        Me.dg.ParentRowsBackColor = System.Drawing.Color.LightGray
        Me.dg.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dg.ReadOnly = True
        Me.dg.SelectionBackColor = System.Drawing.Color.Firebrick
        Me.dg.SelectionForeColor = System.Drawing.Color.White
        Me.dg.Size = New System.Drawing.Size(225, 170)
        Me.dg.TabIndex = 74
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.dg
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.collKodu, Me.colsMusteri, Me.colsEvAdresi, Me.colsEvTelefonu, Me.colsGSM, Me.colSOZLESME, Me.colsAdi, Me.colsSoyadi, Me.colsSinif1, Me.colsSinif2, Me.colsSinif3, Me.colsSinif4, Me.colsSinif5})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "TABLE1"
        Me.DataGridTableStyle1.ReadOnly = True
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'collKodu
        '
        Me.collKodu.Format = ""
        Me.collKodu.FormatInfo = Nothing
        Me.collKodu.HeaderText = "Kod"
        Me.collKodu.MappingName = "lKodu"
        Me.collKodu.Width = 40
        '
        'colsMusteri
        '
        Me.colsMusteri.Format = ""
        Me.colsMusteri.FormatInfo = Nothing
        Me.colsMusteri.HeaderText = "Musteri"
        Me.colsMusteri.MappingName = "Musteri"
        Me.colsMusteri.Width = 120
        '
        'colsEvAdresi
        '
        Me.colsEvAdresi.Format = ""
        Me.colsEvAdresi.FormatInfo = Nothing
        Me.colsEvAdresi.HeaderText = "EvAdresi"
        Me.colsEvAdresi.MappingName = "sEvAdresi"
        Me.colsEvAdresi.Width = 200
        '
        'colsEvTelefonu
        '
        Me.colsEvTelefonu.Format = ""
        Me.colsEvTelefonu.FormatInfo = Nothing
        Me.colsEvTelefonu.HeaderText = "EvTelefonu"
        Me.colsEvTelefonu.MappingName = "sEvTelefonu"
        Me.colsEvTelefonu.Width = 75
        '
        'colsGSM
        '
        Me.colsGSM.Format = ""
        Me.colsGSM.FormatInfo = Nothing
        Me.colsGSM.HeaderText = "GSM"
        Me.colsGSM.MappingName = "sGSM"
        Me.colsGSM.Width = 75
        '
        'colSOZLESME
        '
        Me.colSOZLESME.Format = ""
        Me.colSOZLESME.FormatInfo = Nothing
        Me.colSOZLESME.HeaderText = "Sözleşme"
        Me.colSOZLESME.MappingName = "SOZLESME"
        Me.colSOZLESME.NullText = ""
        Me.colSOZLESME.Width = 75
        '
        'colsAdi
        '
        Me.colsAdi.Format = ""
        Me.colsAdi.FormatInfo = Nothing
        Me.colsAdi.HeaderText = "Adı"
        Me.colsAdi.MappingName = "sAdi"
        Me.colsAdi.Width = 75
        '
        'colsSoyadi
        '
        Me.colsSoyadi.Format = ""
        Me.colsSoyadi.FormatInfo = Nothing
        Me.colsSoyadi.HeaderText = "Soyadı"
        Me.colsSoyadi.MappingName = "sSoyadi"
        Me.colsSoyadi.Width = 75
        '
        'colsSinif1
        '
        Me.colsSinif1.Format = ""
        Me.colsSinif1.FormatInfo = Nothing
        Me.colsSinif1.HeaderText = "Sınıf1"
        Me.colsSinif1.MappingName = "Sınıf1"
        Me.colsSinif1.Width = 75
        '
        'colsSinif2
        '
        Me.colsSinif2.Format = ""
        Me.colsSinif2.FormatInfo = Nothing
        Me.colsSinif2.HeaderText = "Sınıf2"
        Me.colsSinif2.MappingName = "Sınıf2"
        Me.colsSinif2.Width = 75
        '
        'colsSinif3
        '
        Me.colsSinif3.Format = ""
        Me.colsSinif3.FormatInfo = Nothing
        Me.colsSinif3.HeaderText = "Sınıf3"
        Me.colsSinif3.MappingName = "Sınıf3"
        Me.colsSinif3.Width = 75
        '
        'colsSinif4
        '
        Me.colsSinif4.Format = ""
        Me.colsSinif4.FormatInfo = Nothing
        Me.colsSinif4.HeaderText = "Sınıf4"
        Me.colsSinif4.MappingName = "Sınıf4"
        Me.colsSinif4.Width = 75
        '
        'colsSinif5
        '
        Me.colsSinif5.Format = ""
        Me.colsSinif5.FormatInfo = Nothing
        Me.colsSinif5.HeaderText = "Sınıf5"
        Me.colsSinif5.MappingName = "Sınıf5"
        Me.colsSinif5.Width = 75
        '
        'sec_konum
        '
        Me.sec_konum.Location = New System.Drawing.Point(112, 40)
        Me.sec_konum.Name = "sec_konum"
        Me.sec_konum.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sec_konum.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec_konum.Properties.Appearance.Options.UseBackColor = True
        Me.sec_konum.Properties.Appearance.Options.UseFont = True
        Me.sec_konum.Properties.Items.AddRange(New Object() {"Kodu", "Adı+Soyadı", "Adı", "Soyadı", "Adres", "İstihbarat", "Sınıf1", "Sınıf2", "Sınıf3", "Sınıf4", "Sınıf5", "GSM", "TCNO"})
        Me.sec_konum.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sec_konum.Size = New System.Drawing.Size(46, 16)
        Me.sec_konum.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Location = New System.Drawing.Point(199, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 21)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Ara"
        '
        'txt_sAra
        '
        Me.txt_sAra.Location = New System.Drawing.Point(8, 40)
        Me.txt_sAra.Name = "txt_sAra"
        Me.txt_sAra.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_sAra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_sAra.Properties.Appearance.Options.UseBackColor = True
        Me.txt_sAra.Properties.Appearance.Options.UseFont = True
        Me.txt_sAra.Size = New System.Drawing.Size(101, 20)
        Me.txt_sAra.TabIndex = 0
        '
        'sec_kriter
        '
        Me.sec_kriter.Location = New System.Drawing.Point(154, 40)
        Me.sec_kriter.Name = "sec_kriter"
        Me.sec_kriter.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sec_kriter.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.sec_kriter.Properties.Appearance.Options.UseBackColor = True
        Me.sec_kriter.Properties.Appearance.Options.UseFont = True
        Me.sec_kriter.Properties.Items.AddRange(New Object() {"Başlar", "Biter", "Eşittir", "İçerir", "Boş", "Dolu", "Farklı", "Büyük", "Küçük", "Aralık"})
        Me.sec_kriter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sec_kriter.Size = New System.Drawing.Size(45, 20)
        Me.sec_kriter.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lbl_info
        '
        Me.lbl_info.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lbl_info.Location = New System.Drawing.Point(6, 252)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(6, 11)
        Me.lbl_info.TabIndex = 77
        Me.lbl_info.Text = "*"
        '
        'sec_tarih
        '
        Me.sec_tarih.Location = New System.Drawing.Point(8, 22)
        Me.sec_tarih.Name = "sec_tarih"
        Me.sec_tarih.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sec_tarih.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.sec_tarih.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.sec_tarih.Properties.Appearance.Options.UseBackColor = True
        Me.sec_tarih.Properties.Appearance.Options.UseFont = True
        Me.sec_tarih.Properties.Appearance.Options.UseForeColor = True
        Me.sec_tarih.Properties.Items.AddRange(New Object() {"Satış:", "Teslimat:"})
        Me.sec_tarih.Size = New System.Drawing.Size(68, 18)
        Me.sec_tarih.TabIndex = 153
        '
        'txt_dteFisTarihi2
        '
        Me.txt_dteFisTarihi2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi2.Location = New System.Drawing.Point(156, 22)
        Me.txt_dteFisTarihi2.Name = "txt_dteFisTarihi2"
        Me.txt_dteFisTarihi2.Size = New System.Drawing.Size(79, 20)
        Me.txt_dteFisTarihi2.TabIndex = 152
        '
        'txt_dteFisTarihi1
        '
        Me.txt_dteFisTarihi1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_dteFisTarihi1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi1.Location = New System.Drawing.Point(75, 22)
        Me.txt_dteFisTarihi1.Name = "txt_dteFisTarihi1"
        Me.txt_dteFisTarihi1.Size = New System.Drawing.Size(81, 20)
        Me.txt_dteFisTarihi1.TabIndex = 151
        '
        'txt_sSinifAciklama
        '
        Me.txt_sSinifAciklama.Location = New System.Drawing.Point(8, 60)
        Me.txt_sSinifAciklama.Name = "txt_sSinifAciklama"
        Me.txt_sSinifAciklama.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_sSinifAciklama.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_sSinifAciklama.Properties.Appearance.Options.UseBackColor = True
        Me.txt_sSinifAciklama.Properties.Appearance.Options.UseFont = True
        Me.txt_sSinifAciklama.Size = New System.Drawing.Size(148, 20)
        Me.txt_sSinifAciklama.TabIndex = 154
        '
        'sec_bKefil
        '
        Me.sec_bKefil.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.sec_bKefil.Location = New System.Drawing.Point(204, 40)
        Me.sec_bKefil.Name = "sec_bKefil"
        Me.sec_bKefil.Size = New System.Drawing.Size(30, 20)
        Me.sec_bKefil.TabIndex = 155
        Me.sec_bKefil.Text = "K"
        '
        'txt_nSinifNo
        '
        Me.txt_nSinifNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nSinifNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_nSinifNo.Location = New System.Drawing.Point(156, 60)
        Me.txt_nSinifNo.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.txt_nSinifNo.Name = "txt_nSinifNo"
        Me.txt_nSinifNo.Size = New System.Drawing.Size(41, 21)
        Me.txt_nSinifNo.TabIndex = 156
        Me.txt_nSinifNo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 9
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Müşteri Bekleyenleri"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem8.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem9.Caption = "Saat"
        Me.BarButtonItem9.Id = 8
        Me.BarButtonItem9.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem9.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Y"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "D"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "B"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "T"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "E"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem6.Caption = "Tamam"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem6.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Vazgeç"
        Me.BarButtonItem7.Id = 6
        Me.BarButtonItem7.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem7.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem7.Name = "BarButtonItem7"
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
        'frm_Musteri_Liste_Bekleyen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.txt_nSinifNo)
        Me.Controls.Add(Me.sec_bKefil)
        Me.Controls.Add(Me.txt_sSinifAciklama)
        Me.Controls.Add(Me.sec_tarih)
        Me.Controls.Add(Me.txt_dteFisTarihi2)
        Me.Controls.Add(Me.txt_dteFisTarihi1)
        Me.Controls.Add(Me.sec_kriter)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.sec_konum)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txt_sAra)
        Me.Controls.Add(Me.lbl_info)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Musteri_Liste_Bekleyen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Musteri_Liste_Bekleyen"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_konum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_kriter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_tarih.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sSinifAciklama.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_nSinifNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
