<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Perakende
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Perakende))
        Me.btn_ReyonFisi = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Etiket = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Sayim = New DevExpress.XtraEditors.SimpleButton
        Me.btn_FiyatGor = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Lojistik = New DevExpress.XtraEditors.SimpleButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btn_Iadeler = New DevExpress.XtraEditors.SimpleButton
        Me.btn_YazdirEtiket = New DevExpress.XtraEditors.SimpleButton
        Me.btn_SatisKalan = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Teslimatlar = New DevExpress.XtraEditors.SimpleButton
        Me.btn_BekleyenMusteri = New DevExpress.XtraEditors.SimpleButton
        Me.btn_GelenStoklar = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Paket = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Transfer = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Stok = New DevExpress.XtraEditors.SimpleButton
        Me.btn_Musteri = New DevExpress.XtraEditors.SimpleButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.Panel2.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_ReyonFisi
        '
        Me.btn_ReyonFisi.AllowFocus = False
        Me.btn_ReyonFisi.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_ReyonFisi.Appearance.Options.UseFont = True
        Me.btn_ReyonFisi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_ReyonFisi.Location = New System.Drawing.Point(0, 52)
        Me.btn_ReyonFisi.Name = "btn_ReyonFisi"
        Me.btn_ReyonFisi.Size = New System.Drawing.Size(80, 46)
        Me.btn_ReyonFisi.TabIndex = 18
        Me.btn_ReyonFisi.Text = "Reyon Fişi"
        '
        'btn_Etiket
        '
        Me.btn_Etiket.AllowFocus = False
        Me.btn_Etiket.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Etiket.Appearance.Options.UseFont = True
        Me.btn_Etiket.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Etiket.Location = New System.Drawing.Point(80, 52)
        Me.btn_Etiket.Name = "btn_Etiket"
        Me.btn_Etiket.Size = New System.Drawing.Size(80, 46)
        Me.btn_Etiket.TabIndex = 15
        Me.btn_Etiket.Text = "Etiket"
        '
        'btn_Sayim
        '
        Me.btn_Sayim.AllowFocus = False
        Me.btn_Sayim.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Sayim.Appearance.Options.UseFont = True
        Me.btn_Sayim.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Sayim.Location = New System.Drawing.Point(80, 98)
        Me.btn_Sayim.Name = "btn_Sayim"
        Me.btn_Sayim.Size = New System.Drawing.Size(80, 46)
        Me.btn_Sayim.TabIndex = 14
        Me.btn_Sayim.Text = "Satış"
        '
        'btn_FiyatGor
        '
        Me.btn_FiyatGor.AllowFocus = False
        Me.btn_FiyatGor.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_FiyatGor.Appearance.Options.UseFont = True
        Me.btn_FiyatGor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_FiyatGor.Location = New System.Drawing.Point(0, 98)
        Me.btn_FiyatGor.Name = "btn_FiyatGor"
        Me.btn_FiyatGor.Size = New System.Drawing.Size(80, 46)
        Me.btn_FiyatGor.TabIndex = 13
        Me.btn_FiyatGor.Text = "Fiyat Gör"
        '
        'btn_Lojistik
        '
        Me.btn_Lojistik.AllowFocus = False
        Me.btn_Lojistik.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Lojistik.Appearance.Options.UseFont = True
        Me.btn_Lojistik.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Lojistik.Location = New System.Drawing.Point(160, 52)
        Me.btn_Lojistik.Name = "btn_Lojistik"
        Me.btn_Lojistik.Size = New System.Drawing.Size(80, 46)
        Me.btn_Lojistik.TabIndex = 12
        Me.btn_Lojistik.Text = "Lojistik"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn_Iadeler)
        Me.Panel2.Controls.Add(Me.btn_YazdirEtiket)
        Me.Panel2.Controls.Add(Me.btn_SatisKalan)
        Me.Panel2.Controls.Add(Me.btn_Teslimatlar)
        Me.Panel2.Controls.Add(Me.btn_BekleyenMusteri)
        Me.Panel2.Controls.Add(Me.btn_GelenStoklar)
        Me.Panel2.Controls.Add(Me.btn_Paket)
        Me.Panel2.Controls.Add(Me.btn_ReyonFisi)
        Me.Panel2.Controls.Add(Me.btn_Etiket)
        Me.Panel2.Controls.Add(Me.btn_Sayim)
        Me.Panel2.Controls.Add(Me.btn_FiyatGor)
        Me.Panel2.Controls.Add(Me.btn_Lojistik)
        Me.Panel2.Controls.Add(Me.btn_Transfer)
        Me.Panel2.Controls.Add(Me.btn_Stok)
        Me.Panel2.Controls.Add(Me.btn_Musteri)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 239)
        Me.Panel2.TabIndex = 2
        '
        'btn_Iadeler
        '
        Me.btn_Iadeler.AllowFocus = False
        Me.btn_Iadeler.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Iadeler.Appearance.Options.UseFont = True
        Me.btn_Iadeler.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Iadeler.Location = New System.Drawing.Point(160, 190)
        Me.btn_Iadeler.Name = "btn_Iadeler"
        Me.btn_Iadeler.Size = New System.Drawing.Size(80, 46)
        Me.btn_Iadeler.TabIndex = 26
        Me.btn_Iadeler.Text = "Iadeler"
        '
        'btn_YazdirEtiket
        '
        Me.btn_YazdirEtiket.AllowFocus = False
        Me.btn_YazdirEtiket.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_YazdirEtiket.Appearance.Options.UseFont = True
        Me.btn_YazdirEtiket.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_YazdirEtiket.Location = New System.Drawing.Point(80, 190)
        Me.btn_YazdirEtiket.Name = "btn_YazdirEtiket"
        Me.btn_YazdirEtiket.Size = New System.Drawing.Size(80, 46)
        Me.btn_YazdirEtiket.TabIndex = 25
        Me.btn_YazdirEtiket.Text = "Etiket Yazdır"
        '
        'btn_SatisKalan
        '
        Me.btn_SatisKalan.AllowFocus = False
        Me.btn_SatisKalan.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_SatisKalan.Appearance.Options.UseFont = True
        Me.btn_SatisKalan.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_SatisKalan.Location = New System.Drawing.Point(0, 190)
        Me.btn_SatisKalan.Name = "btn_SatisKalan"
        Me.btn_SatisKalan.Size = New System.Drawing.Size(80, 46)
        Me.btn_SatisKalan.TabIndex = 24
        Me.btn_SatisKalan.Text = "Satış Kalan"
        '
        'btn_Teslimatlar
        '
        Me.btn_Teslimatlar.AllowFocus = False
        Me.btn_Teslimatlar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Teslimatlar.Appearance.Options.UseFont = True
        Me.btn_Teslimatlar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Teslimatlar.Location = New System.Drawing.Point(160, 144)
        Me.btn_Teslimatlar.Name = "btn_Teslimatlar"
        Me.btn_Teslimatlar.Size = New System.Drawing.Size(80, 46)
        Me.btn_Teslimatlar.TabIndex = 23
        Me.btn_Teslimatlar.Text = "Teslimatlar"
        '
        'btn_BekleyenMusteri
        '
        Me.btn_BekleyenMusteri.AllowFocus = False
        Me.btn_BekleyenMusteri.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_BekleyenMusteri.Appearance.Options.UseFont = True
        Me.btn_BekleyenMusteri.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_BekleyenMusteri.Location = New System.Drawing.Point(80, 144)
        Me.btn_BekleyenMusteri.Name = "btn_BekleyenMusteri"
        Me.btn_BekleyenMusteri.Size = New System.Drawing.Size(80, 46)
        Me.btn_BekleyenMusteri.TabIndex = 22
        Me.btn_BekleyenMusteri.Text = "Bekleyen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Müşteri"
        '
        'btn_GelenStoklar
        '
        Me.btn_GelenStoklar.AllowFocus = False
        Me.btn_GelenStoklar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_GelenStoklar.Appearance.Options.UseFont = True
        Me.btn_GelenStoklar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_GelenStoklar.Location = New System.Drawing.Point(0, 144)
        Me.btn_GelenStoklar.Name = "btn_GelenStoklar"
        Me.btn_GelenStoklar.Size = New System.Drawing.Size(80, 46)
        Me.btn_GelenStoklar.TabIndex = 21
        Me.btn_GelenStoklar.Text = "Gelen Stoklar"
        '
        'btn_Paket
        '
        Me.btn_Paket.AllowFocus = False
        Me.btn_Paket.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Paket.Appearance.Options.UseFont = True
        Me.btn_Paket.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Paket.Location = New System.Drawing.Point(160, 98)
        Me.btn_Paket.Name = "btn_Paket"
        Me.btn_Paket.Size = New System.Drawing.Size(80, 46)
        Me.btn_Paket.TabIndex = 20
        Me.btn_Paket.Text = "Paket"
        '
        'btn_Transfer
        '
        Me.btn_Transfer.AllowFocus = False
        Me.btn_Transfer.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Transfer.Appearance.Options.UseFont = True
        Me.btn_Transfer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Transfer.Location = New System.Drawing.Point(160, 6)
        Me.btn_Transfer.Name = "btn_Transfer"
        Me.btn_Transfer.Size = New System.Drawing.Size(80, 46)
        Me.btn_Transfer.TabIndex = 6
        Me.btn_Transfer.Text = "Transfer"
        '
        'btn_Stok
        '
        Me.btn_Stok.AllowFocus = False
        Me.btn_Stok.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Stok.Appearance.Options.UseFont = True
        Me.btn_Stok.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Stok.Location = New System.Drawing.Point(80, 6)
        Me.btn_Stok.Name = "btn_Stok"
        Me.btn_Stok.Size = New System.Drawing.Size(80, 46)
        Me.btn_Stok.TabIndex = 2
        Me.btn_Stok.Text = "Stok"
        '
        'btn_Musteri
        '
        Me.btn_Musteri.AllowFocus = False
        Me.btn_Musteri.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btn_Musteri.Appearance.Options.UseFont = True
        Me.btn_Musteri.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Musteri.Location = New System.Drawing.Point(0, 6)
        Me.btn_Musteri.Name = "btn_Musteri"
        Me.btn_Musteri.Size = New System.Drawing.Size(80, 46)
        Me.btn_Musteri.TabIndex = 1
        Me.btn_Musteri.Text = "Müşteri"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem7, Me.BarButtonItem5, Me.BarButtonItem6})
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Tarih"
        Me.BarButtonItem5.Id = 6
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem6.Caption = "Saat"
        Me.BarButtonItem6.Id = 7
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
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Hesap Makinası"
        Me.BarButtonItem1.Glyph = My.Resources.Resources.calculator
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Kasa"
        Me.BarButtonItem7.Id = 8
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem2.Caption = "Çıkış"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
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
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Tarih"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem4.Caption = "Saat"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'frm_Perakende
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Perakende"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_ReyonFisi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Etiket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Sayim As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_FiyatGor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Lojistik As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_Transfer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Stok As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Musteri As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btn_Paket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Teslimatlar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_BekleyenMusteri As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_GelenStoklar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_Iadeler As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_YazdirEtiket As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn_SatisKalan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
End Class
