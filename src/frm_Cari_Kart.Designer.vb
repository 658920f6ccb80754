<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Cari_Kart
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Cari_Kart))
        Me.DetailView1 = New Resco.Controls.DetailView.DetailView()
        Me.Separator1 = New Resco.Controls.DetailView.Item()
        Me.Header1 = New Resco.Controls.DetailView.Item()
        Me.colsKodu = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAciklama = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAdres1 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAdres2 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsSemt = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsPostaKodu = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsIl = New Resco.Controls.DetailView.ItemComboBox()
        Me.colsUlke = New Resco.Controls.DetailView.ItemComboBox()
        Me.colsOzelNot = New Resco.Controls.DetailView.ItemTextBox()
        Me.Header2 = New Resco.Controls.DetailView.Item()
        Me.colsVergiDairesi = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsVergiNo = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsTCNO = New Resco.Controls.DetailView.ItemTextBox()
        Me.Page1 = New Resco.Controls.DetailView.ItemPageBreak()
        Me.Separator2 = New Resco.Controls.DetailView.Item()
        Me.Header3 = New Resco.Controls.DetailView.Item()
        Me.colnOzelIskontosu = New Resco.Controls.DetailView.ItemNumeric()
        Me.colnOzelIskontosu2 = New Resco.Controls.DetailView.ItemNumeric()
        Me.colnOzelIskontosu3 = New Resco.Controls.DetailView.ItemNumeric()
        Me.ıtemNumeric1 = New Resco.Controls.DetailView.ItemNumeric()
        Me.colnVadeGun = New Resco.Controls.DetailView.ItemNumeric()
        Me.Header4 = New Resco.Controls.DetailView.Item()
        Me.collKrediLimiti = New Resco.Controls.DetailView.ItemTextBox()
        Me.coldteMutabakatTarihi = New Resco.Controls.DetailView.ItemTouchDateTime()
        Me.colsDepo = New Resco.Controls.DetailView.ItemComboBox()
        Me.colsFiyatTipi = New Resco.Controls.DetailView.ItemComboBox()
        Me.colsSaticiRumuzu = New Resco.Controls.DetailView.ItemComboBox()
        Me.colsDovizCinsi = New Resco.Controls.DetailView.ItemComboBox()
        Me.colbSatisYapilamaz = New Resco.Controls.DetailView.ItemCheckBox()
        Me.colbTahsilatYapilamaz = New Resco.Controls.DetailView.ItemCheckBox()
        Me.colbAktif = New Resco.Controls.DetailView.ItemCheckBox()
        Me.Page2 = New Resco.Controls.DetailView.ItemPageBreak()
        Me.Separator3 = New Resco.Controls.DetailView.Item()
        Me.Header5 = New Resco.Controls.DetailView.Item()
        Me.colsAciklama1 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAciklama2 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAciklama3 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAciklama4 = New Resco.Controls.DetailView.ItemTextBox()
        Me.colsAciklama5 = New Resco.Controls.DetailView.ItemTextBox()
        Me.Item43 = New Resco.Controls.DetailView.Item()
        Me.colnZiyaret = New Resco.Controls.DetailView.ItemTextBox()
        Me.colnPeriyod = New Resco.Controls.DetailView.ItemTextBox()
        Me.Item48 = New Resco.Controls.DetailView.Item()
        Me.colnEnlem = New Resco.Controls.DetailView.ItemTextBox()
        Me.colnBoylam = New Resco.Controls.DetailView.ItemTextBox()
        Me.Page3 = New Resco.Controls.DetailView.ItemPageBreak()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.ToolbarItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DetailView1
        '
        Me.DetailView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DetailView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailView1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.DetailView1.Items.Add(Me.Separator1)
        Me.DetailView1.Items.Add(Me.Header1)
        Me.DetailView1.Items.Add(Me.colsKodu)
        Me.DetailView1.Items.Add(Me.colsAciklama)
        Me.DetailView1.Items.Add(Me.colsAdres1)
        Me.DetailView1.Items.Add(Me.colsAdres2)
        Me.DetailView1.Items.Add(Me.colsSemt)
        Me.DetailView1.Items.Add(Me.colsPostaKodu)
        Me.DetailView1.Items.Add(Me.colsIl)
        Me.DetailView1.Items.Add(Me.colsUlke)
        Me.DetailView1.Items.Add(Me.colsOzelNot)
        Me.DetailView1.Items.Add(Me.Header2)
        Me.DetailView1.Items.Add(Me.colsVergiDairesi)
        Me.DetailView1.Items.Add(Me.colsVergiNo)
        Me.DetailView1.Items.Add(Me.colsTCNO)
        Me.DetailView1.Items.Add(Me.Page1)
        Me.DetailView1.Items.Add(Me.Separator2)
        Me.DetailView1.Items.Add(Me.Header3)
        Me.DetailView1.Items.Add(Me.colnOzelIskontosu)
        Me.DetailView1.Items.Add(Me.colnOzelIskontosu2)
        Me.DetailView1.Items.Add(Me.colnOzelIskontosu3)
        Me.DetailView1.Items.Add(Me.ıtemNumeric1)
        Me.DetailView1.Items.Add(Me.colnVadeGun)
        Me.DetailView1.Items.Add(Me.Header4)
        Me.DetailView1.Items.Add(Me.collKrediLimiti)
        Me.DetailView1.Items.Add(Me.coldteMutabakatTarihi)
        Me.DetailView1.Items.Add(Me.colsDepo)
        Me.DetailView1.Items.Add(Me.colsFiyatTipi)
        Me.DetailView1.Items.Add(Me.colsSaticiRumuzu)
        Me.DetailView1.Items.Add(Me.colsDovizCinsi)
        Me.DetailView1.Items.Add(Me.colbSatisYapilamaz)
        Me.DetailView1.Items.Add(Me.colbTahsilatYapilamaz)
        Me.DetailView1.Items.Add(Me.colbAktif)
        Me.DetailView1.Items.Add(Me.Page2)
        Me.DetailView1.Items.Add(Me.Separator3)
        Me.DetailView1.Items.Add(Me.Header5)
        Me.DetailView1.Items.Add(Me.colsAciklama1)
        Me.DetailView1.Items.Add(Me.colsAciklama2)
        Me.DetailView1.Items.Add(Me.colsAciklama3)
        Me.DetailView1.Items.Add(Me.colsAciklama4)
        Me.DetailView1.Items.Add(Me.colsAciklama5)
        Me.DetailView1.Items.Add(Me.Item43)
        Me.DetailView1.Items.Add(Me.colnZiyaret)
        Me.DetailView1.Items.Add(Me.colnPeriyod)
        Me.DetailView1.Items.Add(Me.Item48)
        Me.DetailView1.Items.Add(Me.colnEnlem)
        Me.DetailView1.Items.Add(Me.colnBoylam)
        Me.DetailView1.Items.Add(Me.Page3)
        Me.DetailView1.KeyNavigation = True
        Me.DetailView1.LabelWidth = 60
        Me.DetailView1.Location = New System.Drawing.Point(0, 25)
        Me.DetailView1.Name = "DetailView1"
        Me.DetailView1.PagingStyle = Resco.Controls.DetailView.RescoPageStyle.DotsNoButtons
        Me.DetailView1.SeparatorWidth = 0
        Me.DetailView1.Size = New System.Drawing.Size(240, 239)
        Me.DetailView1.TabIndex = 0
        Me.DetailView1.TabStop = False
        Me.DetailView1.TouchScrolling = True
        Me.DetailView1.UseClickVisualize = True
        '
        'Separator1
        '
        Me.Separator1.Height = 0
        Me.Separator1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Separator1.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Separator1.LabelHeight = 3
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        Me.Separator1.TextBackColor = System.Drawing.Color.Black
        '
        'Header1
        '
        Me.Header1.Height = 0
        Me.Header1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Header1.Label = "Hesap Bilgileri"
        Me.Header1.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header1.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Header1.LabelFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Header1.Name = "Header1"
        Me.Header1.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'colsKodu
        '
        Me.colsKodu.DataMember = "sKodu"
        Me.colsKodu.Label = "Kodu:"
        Me.colsKodu.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsKodu.Name = "colsKodu"
        '
        'colsAciklama
        '
        Me.colsAciklama.DataMember = "sAciklama"
        Me.colsAciklama.Label = "Açıklama:"
        Me.colsAciklama.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama.Name = "colsAciklama"
        '
        'colsAdres1
        '
        Me.colsAdres1.DataMember = "sAdres1"
        Me.colsAdres1.Label = "Adres1:"
        Me.colsAdres1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAdres1.Name = "colsAdres1"
        '
        'colsAdres2
        '
        Me.colsAdres2.DataMember = "sAdres2"
        Me.colsAdres2.Label = "Adres2:"
        Me.colsAdres2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAdres2.Name = "colsAdres2"
        '
        'colsSemt
        '
        Me.colsSemt.DataMember = "sSemt"
        Me.colsSemt.Label = "Semt:"
        Me.colsSemt.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsSemt.Name = "colsSemt"
        '
        'colsPostaKodu
        '
        Me.colsPostaKodu.DataMember = "sPostaKodu"
        Me.colsPostaKodu.Label = "PostaKodu:"
        Me.colsPostaKodu.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsPostaKodu.Name = "colsPostaKodu"
        '
        'colsIl
        '
        Me.colsIl.DataMember = "sIl"
        Me.colsIl.DataSourceName = Nothing
        Me.colsIl.DisplayMember = "sIl"
        Me.colsIl.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsIl.Label = "İl"
        Me.colsIl.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsIl.Name = "colsIl"
        Me.colsIl.ValueMember = "sIl"
        '
        'colsUlke
        '
        Me.colsUlke.DataMember = "sUlke"
        Me.colsUlke.DataSourceName = Nothing
        Me.colsUlke.DisplayMember = "sUlke"
        Me.colsUlke.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsUlke.Label = "Ülke:"
        Me.colsUlke.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsUlke.Name = "colsUlke"
        Me.colsUlke.ValueMember = "sUlke"
        '
        'colsOzelNot
        '
        Me.colsOzelNot.DataMember = "sOzelNot"
        Me.colsOzelNot.Label = "ÖzelNot:"
        Me.colsOzelNot.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsOzelNot.Name = "colsOzelNot"
        '
        'Header2
        '
        Me.Header2.Height = 0
        Me.Header2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Header2.Label = "Vergi Bilgileri"
        Me.Header2.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header2.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Header2.LabelFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Header2.Name = "Header2"
        Me.Header2.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'colsVergiDairesi
        '
        Me.colsVergiDairesi.DataMember = "sVergiDairesi"
        Me.colsVergiDairesi.Label = "VergiD:"
        Me.colsVergiDairesi.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsVergiDairesi.Name = "colsVergiDairesi"
        '
        'colsVergiNo
        '
        Me.colsVergiNo.DataMember = "sVergiNo"
        Me.colsVergiNo.Label = "VergiNo:"
        Me.colsVergiNo.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsVergiNo.Name = "colsVergiNo"
        '
        'colsTCNO
        '
        Me.colsTCNO.Label = "TcNo:"
        Me.colsTCNO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsTCNO.Name = "colsTCNO"
        '
        'Page1
        '
        Me.Page1.Name = "Page1"
        Me.Page1.TabPageColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Page1.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        '
        'Separator2
        '
        Me.Separator2.Height = 0
        Me.Separator2.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Separator2.LabelHeight = 3
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'Header3
        '
        Me.Header3.Height = 0
        Me.Header3.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Header3.Label = "Fiyatlandırma:"
        Me.Header3.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header3.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Header3.LabelFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Header3.Name = "Header3"
        Me.Header3.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'colnOzelIskontosu
        '
        Me.colnOzelIskontosu.DataMember = "nOzelIskontosu"
        Me.colnOzelIskontosu.Label = "Isk1%:"
        Me.colnOzelIskontosu.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnOzelIskontosu.Name = "colnOzelIskontosu"
        '
        'colnOzelIskontosu2
        '
        Me.colnOzelIskontosu2.DataMember = "nOzelIskontosu2"
        Me.colnOzelIskontosu2.Label = "Isk2%:"
        Me.colnOzelIskontosu2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnOzelIskontosu2.Name = "colnOzelIskontosu2"
        '
        'colnOzelIskontosu3
        '
        Me.colnOzelIskontosu3.DataMember = "nOzelIskontosu3"
        Me.colnOzelIskontosu3.Label = "Isk3%:"
        Me.colnOzelIskontosu3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnOzelIskontosu3.Name = "colnOzelIskontosu3"
        '
        'ıtemNumeric1
        '
        Me.ıtemNumeric1.DataMember = "nOzelIskontosu4"
        Me.ıtemNumeric1.Label = "Isk4%:"
        Me.ıtemNumeric1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ıtemNumeric1.Name = "ıtemNumeric1"
        '
        'colnVadeGun
        '
        Me.colnVadeGun.DataMember = "nVadeGun"
        Me.colnVadeGun.Label = "VadeGün:"
        Me.colnVadeGun.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnVadeGun.Name = "colnVadeGun"
        '
        'Header4
        '
        Me.Header4.Height = 0
        Me.Header4.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Header4.Label = "Diğer Bilgiler"
        Me.Header4.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header4.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Header4.LabelFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Header4.Name = "Header4"
        Me.Header4.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'collKrediLimiti
        '
        Me.collKrediLimiti.DataMember = "lKrediLimiti"
        Me.collKrediLimiti.Label = "KrediLimiti:"
        Me.collKrediLimiti.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.collKrediLimiti.Name = "collKrediLimiti"
        '
        'coldteMutabakatTarihi
        '
        Me.coldteMutabakatTarihi.DataMember = "dteMutabakatTarihi"
        Me.coldteMutabakatTarihi.DateTime = New Date(2012, 6, 1, 19, 13, 44, 0)
        Me.coldteMutabakatTarihi.Format = "dd/MM/yyyy"
        Me.coldteMutabakatTarihi.Label = "Mutabakat:"
        Me.coldteMutabakatTarihi.Name = "coldteMutabakatTarihi"
        Me.coldteMutabakatTarihi.TodayText = "Bugün"
        '
        'colsDepo
        '
        Me.colsDepo.DataMember = "sDepo"
        Me.colsDepo.DataSourceName = Nothing
        Me.colsDepo.DisplayMember = "sDepo"
        Me.colsDepo.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsDepo.Label = "Depo:"
        Me.colsDepo.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsDepo.Name = "colsDepo"
        Me.colsDepo.ValueMember = "sDepo"
        '
        'colsFiyatTipi
        '
        Me.colsFiyatTipi.DataMember = "sFiyatTipi"
        Me.colsFiyatTipi.DataSourceName = Nothing
        Me.colsFiyatTipi.DisplayMember = "sFiyatTipi"
        Me.colsFiyatTipi.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsFiyatTipi.Label = "FiyatTipi:"
        Me.colsFiyatTipi.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsFiyatTipi.Name = "colsFiyatTipi"
        Me.colsFiyatTipi.ValueMember = "sFiyatTipi"
        '
        'colsSaticiRumuzu
        '
        Me.colsSaticiRumuzu.DataMember = "sSaticiRumuzu"
        Me.colsSaticiRumuzu.DataSourceName = Nothing
        Me.colsSaticiRumuzu.DisplayMember = "sSaticiRumuzu"
        Me.colsSaticiRumuzu.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsSaticiRumuzu.Label = "SaticiRumuzu:"
        Me.colsSaticiRumuzu.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsSaticiRumuzu.Name = "colsSaticiRumuzu"
        Me.colsSaticiRumuzu.ValueMember = "sSaticiRumuzu"
        '
        'colsDovizCinsi
        '
        Me.colsDovizCinsi.DataMember = "sDovizCinsi"
        Me.colsDovizCinsi.DataSourceName = Nothing
        Me.colsDovizCinsi.DisplayMember = "sDovizCinsi"
        Me.colsDovizCinsi.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.colsDovizCinsi.Label = "DövizCinsi:"
        Me.colsDovizCinsi.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsDovizCinsi.Name = "colsDovizCinsi"
        Me.colsDovizCinsi.ValueMember = "sDovizCinsi"
        '
        'colbSatisYapilamaz
        '
        Me.colbSatisYapilamaz.DataMember = "bSatisYapilamaz"
        Me.colbSatisYapilamaz.Label = "Satış Yasak:"
        Me.colbSatisYapilamaz.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colbSatisYapilamaz.Name = "colbSatisYapilamaz"
        '
        'colbTahsilatYapilamaz
        '
        Me.colbTahsilatYapilamaz.DataMember = "bTahsilatYapilamaz"
        Me.colbTahsilatYapilamaz.Label = "Tahsilat Yasak:"
        Me.colbTahsilatYapilamaz.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colbTahsilatYapilamaz.Name = "colbTahsilatYapilamaz"
        '
        'colbAktif
        '
        Me.colbAktif.DataMember = "bAktif"
        Me.colbAktif.Label = "Aktif:"
        Me.colbAktif.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colbAktif.Name = "colbAktif"
        '
        'Page2
        '
        Me.Page2.Name = "Page2"
        Me.Page2.TabPageColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Page2.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        '
        'Separator3
        '
        Me.Separator3.Height = 0
        Me.Separator3.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Separator3.LabelHeight = 3
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'Header5
        '
        Me.Header5.Height = 0
        Me.Header5.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Header5.Label = "Notlar:"
        Me.Header5.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header5.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Header5.LabelFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Header5.Name = "Header5"
        Me.Header5.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        '
        'colsAciklama1
        '
        Me.colsAciklama1.DataMember = "sAciklama1"
        Me.colsAciklama1.Label = "Açıklama1:"
        Me.colsAciklama1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama1.Name = "colsAciklama1"
        '
        'colsAciklama2
        '
        Me.colsAciklama2.DataMember = "sAciklama2"
        Me.colsAciklama2.Label = "Açıklama2:"
        Me.colsAciklama2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama2.Name = "colsAciklama2"
        '
        'colsAciklama3
        '
        Me.colsAciklama3.DataMember = "sAciklama3"
        Me.colsAciklama3.Label = "Açıklama3:"
        Me.colsAciklama3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama3.Name = "colsAciklama3"
        '
        'colsAciklama4
        '
        Me.colsAciklama4.DataMember = "sAciklama4"
        Me.colsAciklama4.Label = "Açıklama4:"
        Me.colsAciklama4.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama4.Name = "colsAciklama4"
        '
        'colsAciklama5
        '
        Me.colsAciklama5.DataMember = "sAciklama5"
        Me.colsAciklama5.Label = "Açıklama5:"
        Me.colsAciklama5.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colsAciklama5.Name = "colsAciklama5"
        '
        'Item43
        '
        Me.Item43.Height = 0
        Me.Item43.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.Item43.Label = "Ziyaret:"
        Me.Item43.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Item43.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Item43.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Item43.Name = "Item43"
        Me.Item43.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        Me.Item43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'colnZiyaret
        '
        Me.colnZiyaret.DataMember = "nZiyaret"
        Me.colnZiyaret.Label = "Ziyaret:"
        Me.colnZiyaret.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnZiyaret.Name = "colnZiyaret"
        '
        'colnPeriyod
        '
        Me.colnPeriyod.DataMember = "nPeriyod"
        Me.colnPeriyod.Label = "Periyod:"
        Me.colnPeriyod.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnPeriyod.Name = "colnPeriyod"
        '
        'Item48
        '
        Me.Item48.Height = 0
        Me.Item48.Label = "Gprs:"
        Me.Item48.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.Item48.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Item48.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Item48.Name = "Item48"
        Me.Item48.Style = Resco.Controls.DetailView.RescoItemStyle.HorizontalLine
        Me.Item48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'colnEnlem
        '
        Me.colnEnlem.DataMember = "nEnlem"
        Me.colnEnlem.Label = "Enlem:"
        Me.colnEnlem.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnEnlem.Name = "colnEnlem"
        '
        'colnBoylam
        '
        Me.colnBoylam.DataMember = "nBoylam"
        Me.colnBoylam.Label = "Boylam:"
        Me.colnBoylam.LabelFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.colnBoylam.Name = "colnBoylam"
        '
        'Page3
        '
        Me.Page3.Name = "Page3"
        Me.Page3.TabPageColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Page3.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3, Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.ToolbarItem7, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem2, Me.BarButtonItem5, Me.BarButtonItem6})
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
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToolbarItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Klavye"
        Me.BarButtonItem1.Glyph = My.Resources.Keyboard_l
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'ToolbarItem7
        '
        Me.ToolbarItem7.Caption = "Sil"
        Me.ToolbarItem7.Id = 1
        Me.ToolbarItem7.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ToolbarItem7.ItemAppearance.Normal.Options.UseFont = True
        Me.ToolbarItem7.Name = "ToolbarItem7"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Son Kod"
        Me.BarButtonItem6.Id = 6
        Me.BarButtonItem6.Name = "BarButtonItem6"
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
        'Bar1
        '
        Me.Bar1.BarName = "Main"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.AllowRename = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Cari Kart"
        Me.BarButtonItem2.Id = 4
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem5.Caption = "Saat"
        Me.BarButtonItem5.Id = 5
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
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
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frm_Cari_Kart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.DetailView1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Cari_Kart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DetailView1 As Resco.Controls.DetailView.DetailView
    Friend WithEvents Separator1 As Resco.Controls.DetailView.Item
    Friend WithEvents Header1 As Resco.Controls.DetailView.Item
    Friend WithEvents colsKodu As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAciklama As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAdres1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAdres2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsSemt As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsPostaKodu As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsIl As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colsUlke As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colsOzelNot As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Header2 As Resco.Controls.DetailView.Item
    Friend WithEvents colsVergiDairesi As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsVergiNo As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsTCNO As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Page1 As Resco.Controls.DetailView.ItemPageBreak
    Friend WithEvents Separator2 As Resco.Controls.DetailView.Item
    Friend WithEvents Header3 As Resco.Controls.DetailView.Item
    Friend WithEvents colnOzelIskontosu As Resco.Controls.DetailView.ItemNumeric
    Friend WithEvents colnOzelIskontosu2 As Resco.Controls.DetailView.ItemNumeric
    Friend WithEvents colnOzelIskontosu3 As Resco.Controls.DetailView.ItemNumeric
    Friend WithEvents ıtemNumeric1 As Resco.Controls.DetailView.ItemNumeric
    Friend WithEvents colnVadeGun As Resco.Controls.DetailView.ItemNumeric
    Friend WithEvents Header4 As Resco.Controls.DetailView.Item
    Friend WithEvents collKrediLimiti As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents coldteMutabakatTarihi As Resco.Controls.DetailView.ItemTouchDateTime
    Friend WithEvents colsDepo As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colsFiyatTipi As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colsSaticiRumuzu As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colsDovizCinsi As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents colbSatisYapilamaz As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents colbTahsilatYapilamaz As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents colbAktif As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents Page2 As Resco.Controls.DetailView.ItemPageBreak
    Friend WithEvents Separator3 As Resco.Controls.DetailView.Item
    Friend WithEvents Header5 As Resco.Controls.DetailView.Item
    Friend WithEvents colsAciklama1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAciklama2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAciklama3 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAciklama4 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colsAciklama5 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Item43 As Resco.Controls.DetailView.Item
    Friend WithEvents colnZiyaret As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colnPeriyod As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Item48 As Resco.Controls.DetailView.Item
    Friend WithEvents colnEnlem As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents colnBoylam As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Page3 As Resco.Controls.DetailView.ItemPageBreak
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolbarItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
