<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stok_Kart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Stok_Kart))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_sKodu = New DevExpress.XtraEditors.LabelControl
        Me.Label3 = New DevExpress.XtraEditors.LabelControl
        Me.txt_sNot = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New DevExpress.XtraEditors.LabelControl
        Me.txt_sAdi = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New DevExpress.XtraEditors.LabelControl
        Me.txt_sKodu = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New DevExpress.XtraEditors.LabelControl
        Me.txt_sKisaAdi = New DevExpress.XtraEditors.TextEdit
        Me.sec_sBirimCinsi = New System.Windows.Forms.ComboBox
        Me.Label5 = New DevExpress.XtraEditors.LabelControl
        Me.sec_sBirimCinsi2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New DevExpress.XtraEditors.LabelControl
        Me.sec_sAsortiTipi = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label7 = New DevExpress.XtraEditors.LabelControl
        Me.sec_sKdvTipi = New System.Windows.Forms.ComboBox
        Me.Label8 = New DevExpress.XtraEditors.LabelControl
        Me.bEksiyeDusulebilir = New System.Windows.Forms.CheckBox
        Me.bEksiyeDusunceUyar = New System.Windows.Forms.CheckBox
        Me.txt_nAsgari = New System.Windows.Forms.NumericUpDown
        Me.txt_nAzami = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New DevExpress.XtraEditors.LabelControl
        Me.Label10 = New DevExpress.XtraEditors.LabelControl
        Me.txt_nTeminSuresi = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New DevExpress.XtraEditors.LabelControl
        Me.Label12 = New DevExpress.XtraEditors.LabelControl
        Me.txt_PerakendeIskonto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New DevExpress.XtraEditors.LabelControl
        Me.txt_ToptanIskonto = New System.Windows.Forms.NumericUpDown
        Me.sec_nFiyatlandirma = New System.Windows.Forms.ComboBox
        Me.Label14 = New DevExpress.XtraEditors.LabelControl
        Me.sec_nStokTipi = New System.Windows.Forms.ComboBox
        Me.Label15 = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.txt_sNot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sAdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sKisaAdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_sAsortiTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_nAsgari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_nAzami, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_nTeminSuresi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_PerakendeIskonto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_ToptanIskonto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lbl_sKodu
        '
        Me.lbl_sKodu.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_sKodu.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbl_sKodu.Location = New System.Drawing.Point(202, 31)
        Me.lbl_sKodu.Name = "lbl_sKodu"
        Me.lbl_sKodu.Size = New System.Drawing.Size(6, 13)
        Me.lbl_sKodu.TabIndex = 91
        Me.lbl_sKodu.Text = "*"
        '
        'Label3
        '
        Me.Label3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label3.Location = New System.Drawing.Point(2, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "OzelNot:"
        '
        'txt_sNot
        '
        Me.txt_sNot.Location = New System.Drawing.Point(50, 67)
        Me.txt_sNot.Name = "txt_sNot"
        Me.txt_sNot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_sNot.Properties.Appearance.Options.UseFont = True
        Me.txt_sNot.Properties.MaxLength = 60
        Me.txt_sNot.Size = New System.Drawing.Size(181, 20)
        Me.txt_sNot.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label2.Location = New System.Drawing.Point(25, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Adı:"
        '
        'txt_sAdi
        '
        Me.txt_sAdi.Location = New System.Drawing.Point(50, 49)
        Me.txt_sAdi.Name = "txt_sAdi"
        Me.txt_sAdi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_sAdi.Properties.Appearance.Options.UseFont = True
        Me.txt_sAdi.Properties.MaxLength = 60
        Me.txt_sAdi.Size = New System.Drawing.Size(181, 20)
        Me.txt_sAdi.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1.Location = New System.Drawing.Point(16, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Kodu:"
        '
        'txt_sKodu
        '
        Me.txt_sKodu.Location = New System.Drawing.Point(50, 31)
        Me.txt_sKodu.Name = "txt_sKodu"
        Me.txt_sKodu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_sKodu.Properties.Appearance.Options.UseFont = True
        Me.txt_sKodu.Properties.MaxLength = 20
        Me.txt_sKodu.Properties.ReadOnly = True
        Me.txt_sKodu.Size = New System.Drawing.Size(154, 20)
        Me.txt_sKodu.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label4.Location = New System.Drawing.Point(6, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "KisaAdi:"
        '
        'txt_sKisaAdi
        '
        Me.txt_sKisaAdi.Location = New System.Drawing.Point(50, 85)
        Me.txt_sKisaAdi.Name = "txt_sKisaAdi"
        Me.txt_sKisaAdi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_sKisaAdi.Properties.Appearance.Options.UseFont = True
        Me.txt_sKisaAdi.Properties.MaxLength = 60
        Me.txt_sKisaAdi.Size = New System.Drawing.Size(181, 20)
        Me.txt_sKisaAdi.TabIndex = 14
        '
        'sec_sBirimCinsi
        '
        Me.sec_sBirimCinsi.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_sBirimCinsi.Location = New System.Drawing.Point(50, 102)
        Me.sec_sBirimCinsi.Name = "sec_sBirimCinsi"
        Me.sec_sBirimCinsi.Size = New System.Drawing.Size(78, 21)
        Me.sec_sBirimCinsi.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label5.Location = New System.Drawing.Point(18, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "Birim:"
        '
        'sec_sBirimCinsi2
        '
        Me.sec_sBirimCinsi2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_sBirimCinsi2.Location = New System.Drawing.Point(156, 102)
        Me.sec_sBirimCinsi2.Name = "sec_sBirimCinsi2"
        Me.sec_sBirimCinsi2.Size = New System.Drawing.Size(75, 21)
        Me.sec_sBirimCinsi2.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label6.Location = New System.Drawing.Point(129, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 99
        Me.Label6.Text = "2:"
        '
        'sec_sAsortiTipi
        '
        Me.sec_sAsortiTipi.Location = New System.Drawing.Point(50, 120)
        Me.sec_sAsortiTipi.Name = "sec_sAsortiTipi"
        Me.sec_sAsortiTipi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_sAsortiTipi.Properties.Appearance.Options.UseFont = True
        Me.sec_sAsortiTipi.Size = New System.Drawing.Size(78, 20)
        Me.sec_sAsortiTipi.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label7.Location = New System.Drawing.Point(12, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Asorti:"
        '
        'sec_sKdvTipi
        '
        Me.sec_sKdvTipi.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_sKdvTipi.Location = New System.Drawing.Point(156, 120)
        Me.sec_sKdvTipi.Name = "sec_sKdvTipi"
        Me.sec_sKdvTipi.Size = New System.Drawing.Size(75, 21)
        Me.sec_sKdvTipi.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label8.Location = New System.Drawing.Point(129, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Kdv:"
        '
        'bEksiyeDusulebilir
        '
        Me.bEksiyeDusulebilir.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.bEksiyeDusulebilir.Location = New System.Drawing.Point(47, 140)
        Me.bEksiyeDusulebilir.Name = "bEksiyeDusulebilir"
        Me.bEksiyeDusulebilir.Size = New System.Drawing.Size(184, 20)
        Me.bEksiyeDusulebilir.TabIndex = 34
        Me.bEksiyeDusulebilir.Text = "Eksiye Dusulebilir?"
        '
        'bEksiyeDusunceUyar
        '
        Me.bEksiyeDusunceUyar.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.bEksiyeDusunceUyar.Location = New System.Drawing.Point(47, 156)
        Me.bEksiyeDusunceUyar.Name = "bEksiyeDusunceUyar"
        Me.bEksiyeDusunceUyar.Size = New System.Drawing.Size(184, 20)
        Me.bEksiyeDusunceUyar.TabIndex = 35
        Me.bEksiyeDusunceUyar.Text = "Eksiye DusunceUyar?"
        '
        'txt_nAsgari
        '
        Me.txt_nAsgari.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_nAsgari.Location = New System.Drawing.Point(50, 175)
        Me.txt_nAsgari.Name = "txt_nAsgari"
        Me.txt_nAsgari.Size = New System.Drawing.Size(48, 20)
        Me.txt_nAsgari.TabIndex = 36
        '
        'txt_nAzami
        '
        Me.txt_nAzami.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_nAzami.Location = New System.Drawing.Point(121, 175)
        Me.txt_nAzami.Name = "txt_nAzami"
        Me.txt_nAzami.Size = New System.Drawing.Size(48, 20)
        Me.txt_nAzami.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label9.Location = New System.Drawing.Point(33, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 13)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "A:"
        '
        'Label10
        '
        Me.Label10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label10.Location = New System.Drawing.Point(99, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Z:"
        '
        'txt_nTeminSuresi
        '
        Me.txt_nTeminSuresi.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_nTeminSuresi.Location = New System.Drawing.Point(183, 175)
        Me.txt_nTeminSuresi.Name = "txt_nTeminSuresi"
        Me.txt_nTeminSuresi.Size = New System.Drawing.Size(48, 20)
        Me.txt_nTeminSuresi.TabIndex = 43
        '
        'Label11
        '
        Me.Label11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label11.Location = New System.Drawing.Point(168, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 13)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "T:"
        '
        'Label12
        '
        Me.Label12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label12.Location = New System.Drawing.Point(22, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "Pisk:"
        '
        'txt_PerakendeIskonto
        '
        Me.txt_PerakendeIskonto.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_PerakendeIskonto.Location = New System.Drawing.Point(50, 197)
        Me.txt_PerakendeIskonto.Name = "txt_PerakendeIskonto"
        Me.txt_PerakendeIskonto.Size = New System.Drawing.Size(48, 20)
        Me.txt_PerakendeIskonto.TabIndex = 46
        '
        'Label13
        '
        Me.Label13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label13.Location = New System.Drawing.Point(99, 197)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "Tisk"
        '
        'txt_ToptanIskonto
        '
        Me.txt_ToptanIskonto.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txt_ToptanIskonto.Location = New System.Drawing.Point(121, 196)
        Me.txt_ToptanIskonto.Name = "txt_ToptanIskonto"
        Me.txt_ToptanIskonto.Size = New System.Drawing.Size(48, 20)
        Me.txt_ToptanIskonto.TabIndex = 49
        '
        'sec_nFiyatlandirma
        '
        Me.sec_nFiyatlandirma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sec_nFiyatlandirma.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_nFiyatlandirma.Location = New System.Drawing.Point(50, 222)
        Me.sec_nFiyatlandirma.Name = "sec_nFiyatlandirma"
        Me.sec_nFiyatlandirma.Size = New System.Drawing.Size(181, 21)
        Me.sec_nFiyatlandirma.TabIndex = 52
        '
        'Label14
        '
        Me.Label14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label14.Location = New System.Drawing.Point(-6, 226)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "Fiyatlama:"
        '
        'sec_nStokTipi
        '
        Me.sec_nStokTipi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sec_nStokTipi.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.sec_nStokTipi.Location = New System.Drawing.Point(50, 238)
        Me.sec_nStokTipi.Name = "sec_nStokTipi"
        Me.sec_nStokTipi.Size = New System.Drawing.Size(181, 21)
        Me.sec_nStokTipi.TabIndex = 55
        '
        'Label15
        '
        Me.Label15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label15.Location = New System.Drawing.Point(3, 242)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "StokTipi:"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3, Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7})
        Me.BarManager1.MainMenu = Me.Bar1
        Me.BarManager1.MaxItemId = 7
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, "Klavye"), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "Tamam", True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Klayv"
        Me.BarButtonItem1.Glyph = My.Resources.Resources.Keyboard_l
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Sil"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Son Kod"
        Me.BarButtonItem7.Id = 6
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem2.Caption = "Kaydet"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Vazgeç"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.AllowRename = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Yeni Stok Kartı"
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 264)
        Me.barDockControlBottom.Size = New System.Drawing.Size(240, 26)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 25)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 239)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(240, 25)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 239)
        '
        'frm_Stok_Kart
        '
        Me.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.sec_nStokTipi)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.sec_nFiyatlandirma)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txt_ToptanIskonto)
        Me.Controls.Add(Me.txt_PerakendeIskonto)
        Me.Controls.Add(Me.txt_nTeminSuresi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_nAzami)
        Me.Controls.Add(Me.txt_nAsgari)
        Me.Controls.Add(Me.bEksiyeDusunceUyar)
        Me.Controls.Add(Me.bEksiyeDusulebilir)
        Me.Controls.Add(Me.sec_sKdvTipi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.sec_sAsortiTipi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_sKisaAdi)
        Me.Controls.Add(Me.lbl_sKodu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_sNot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_sAdi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_sKodu)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.sec_sBirimCinsi2)
        Me.Controls.Add(Me.sec_sBirimCinsi)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Stok_Kart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Stok_Kart"
        CType(Me.txt_sNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sAdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sKisaAdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_sAsortiTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_nAsgari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_nAzami, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_nTeminSuresi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_PerakendeIskonto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_ToptanIskonto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_sKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sNot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sAdi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_sKisaAdi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_sBirimCinsi As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_sBirimCinsi2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_sAsortiTipi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_sKdvTipi As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bEksiyeDusulebilir As System.Windows.Forms.CheckBox
    Friend WithEvents bEksiyeDusunceUyar As System.Windows.Forms.CheckBox
    Friend WithEvents txt_nAsgari As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt_nAzami As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_nTeminSuresi As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_PerakendeIskonto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txt_ToptanIskonto As System.Windows.Forms.NumericUpDown
    Friend WithEvents sec_nFiyatlandirma As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sec_nStokTipi As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem

End Class
