<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_tbStokIade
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_tbStokIade))
        Me.Label1 = New DevExpress.XtraEditors.LabelControl
        Me.Label3 = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dg = New Resco.Controls.SmartGrid.SmartGrid
        Me.colsKodu = New Resco.Controls.SmartGrid.Column
        Me.colsStokAciklama = New Resco.Controls.SmartGrid.Column
        Me.nStokIadeID = New Resco.Controls.SmartGrid.Column
        Me.collMiktar = New Resco.Controls.SmartGrid.Column
        Me.colsAciklama = New Resco.Controls.SmartGrid.Column
        Me.coldteIadeEdilecek = New Resco.Controls.SmartGrid.Column
        Me.colsRenkAdi = New Resco.Controls.SmartGrid.Column
        Me.colsFirmaKodu = New Resco.Controls.SmartGrid.Column
        Me.colsFirmaAciklama = New Resco.Controls.SmartGrid.Column
        Me.txt_musterino = New DevExpress.XtraEditors.TextEdit
        Me.sec_sTarih = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txt_dteFisTarihi1 = New System.Windows.Forms.DateTimePicker
        Me.txt_dteFisTarihi2 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.sec_bIadeEdildi = New System.Windows.Forms.CheckBox
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.sec_depo = New System.Windows.Forms.ComboBox
        Me.lbl_info = New DevExpress.XtraEditors.LabelControl
        Me.btn_degistir = New DevExpress.XtraEditors.SimpleButton
        Me.txt_sAra = New DevExpress.XtraEditors.TextEdit
        Me.sec_sKod = New System.Windows.Forms.ComboBox
        Me.txt_dteTarih1 = New System.Windows.Forms.DateTimePicker
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        CType(Me.txt_musterino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_sTarih.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Hesap:"
        '
        'Label3
        '
        Me.Label3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label3.Location = New System.Drawing.Point(2, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Depo:"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'dg
        '
        Me.dg.ActiveColumnIndex = -1
        Me.dg.ActiveRowIndex = -1
        Me.dg.AutoFocusOnClick = True
        Me.dg.Columns.Add(Me.colsKodu)
        Me.dg.Columns.Add(Me.colsStokAciklama)
        Me.dg.Columns.Add(Me.nStokIadeID)
        Me.dg.Columns.Add(Me.collMiktar)
        Me.dg.Columns.Add(Me.colsAciklama)
        Me.dg.Columns.Add(Me.coldteIadeEdilecek)
        Me.dg.Columns.Add(Me.colsRenkAdi)
        Me.dg.Columns.Add(Me.colsFirmaKodu)
        Me.dg.Columns.Add(Me.colsFirmaAciklama)
        Me.dg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg.Location = New System.Drawing.Point(0, 109)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(240, 130)
        Me.dg.TabIndex = 127
        Me.dg.Text = "SmartGrid1"
        '
        'colsKodu
        '
        Me.colsKodu.DataMember = "sKodu"
        Me.colsKodu.HeaderText = "Kod"
        Me.colsKodu.MinimumWidth = 0
        Me.colsKodu.Name = "colsKodu"
        '
        'colsStokAciklama
        '
        Me.colsStokAciklama.DataMember = "sStokAciklama"
        Me.colsStokAciklama.HeaderText = "StokAdı"
        Me.colsStokAciklama.Name = "colsStokAciklama"
        Me.colsStokAciklama.Width = 54
        '
        'nStokIadeID
        '
        Me.nStokIadeID.DataMember = "sDepo"
        Me.nStokIadeID.HeaderText = "Depo"
        Me.nStokIadeID.MinimumWidth = 0
        Me.nStokIadeID.Name = "nStokIadeID"
        Me.nStokIadeID.Width = 45
        '
        'collMiktar
        '
        Me.collMiktar.CellEdit = Resco.Controls.SmartGrid.CellEditType.Custom
        Me.collMiktar.DataMember = "lMiktar"
        Me.collMiktar.HeaderText = "Miktar"
        Me.collMiktar.MinimumWidth = 0
        Me.collMiktar.Name = "collMiktar"
        Me.collMiktar.Width = 47
        '
        'colsAciklama
        '
        Me.colsAciklama.CellEdit = Resco.Controls.SmartGrid.CellEditType.Custom
        Me.colsAciklama.DataMember = "sAciklama"
        Me.colsAciklama.HeaderText = "Açıklama"
        Me.colsAciklama.Name = "colsAciklama"
        Me.colsAciklama.Width = 61
        '
        'coldteIadeEdilecek
        '
        Me.coldteIadeEdilecek.DataMember = "dteIadeEdilecek"
        Me.coldteIadeEdilecek.HeaderText = "IadeEdilecek"
        Me.coldteIadeEdilecek.Name = "coldteIadeEdilecek"
        Me.coldteIadeEdilecek.Width = 82
        '
        'colsRenkAdi
        '
        Me.colsRenkAdi.DataMember = "sRenkAdi"
        Me.colsRenkAdi.HeaderText = "Renk"
        Me.colsRenkAdi.Name = "colsRenkAdi"
        Me.colsRenkAdi.Width = 50
        '
        'colsFirmaKodu
        '
        Me.colsFirmaKodu.DataMember = "sFirmaKodu"
        Me.colsFirmaKodu.HeaderText = "FirmaKodu"
        Me.colsFirmaKodu.Name = "colsFirmaKodu"
        Me.colsFirmaKodu.Width = 60
        '
        'colsFirmaAciklama
        '
        Me.colsFirmaAciklama.DataMember = "sFirmaAciklama"
        Me.colsFirmaAciklama.HeaderText = "Firma"
        Me.colsFirmaAciklama.Name = "colsFirmaAciklama"
        Me.colsFirmaAciklama.Width = 100
        '
        'txt_musterino
        '
        Me.txt_musterino.Location = New System.Drawing.Point(52, 1)
        Me.txt_musterino.Name = "txt_musterino"
        Me.txt_musterino.Size = New System.Drawing.Size(143, 20)
        Me.txt_musterino.TabIndex = 128
        '
        'sec_sTarih
        '
        Me.sec_sTarih.EditValue = "Tarih:"
        Me.sec_sTarih.Location = New System.Drawing.Point(3, 21)
        Me.sec_sTarih.Name = "sec_sTarih"
        Me.sec_sTarih.Properties.Items.AddRange(New Object() {"Tarih:", "IadeEdilecek:", "IadeEdilen:"})
        Me.sec_sTarih.Size = New System.Drawing.Size(50, 20)
        Me.sec_sTarih.TabIndex = 129
        '
        'txt_dteFisTarihi1
        '
        Me.txt_dteFisTarihi1.CustomFormat = "dd/MM/yy"
        Me.txt_dteFisTarihi1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi1.Location = New System.Drawing.Point(52, 21)
        Me.txt_dteFisTarihi1.Name = "txt_dteFisTarihi1"
        Me.txt_dteFisTarihi1.Size = New System.Drawing.Size(79, 21)
        Me.txt_dteFisTarihi1.TabIndex = 130
        '
        'txt_dteFisTarihi2
        '
        Me.txt_dteFisTarihi2.CustomFormat = "dd/MM/yy"
        Me.txt_dteFisTarihi2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteFisTarihi2.Location = New System.Drawing.Point(131, 21)
        Me.txt_dteFisTarihi2.Name = "txt_dteFisTarihi2"
        Me.txt_dteFisTarihi2.Size = New System.Drawing.Size(79, 21)
        Me.txt_dteFisTarihi2.TabIndex = 131
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(195, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 23)
        Me.Button1.TabIndex = 132
        Me.Button1.Text = "?"
        '
        'sec_bIadeEdildi
        '
        Me.sec_bIadeEdildi.AutoSize = True
        Me.sec_bIadeEdildi.Location = New System.Drawing.Point(51, 63)
        Me.sec_bIadeEdildi.Name = "sec_bIadeEdildi"
        Me.sec_bIadeEdildi.Size = New System.Drawing.Size(75, 17)
        Me.sec_bIadeEdildi.TabIndex = 134
        Me.sec_bIadeEdildi.Text = "İade Edildi"
        Me.sec_bIadeEdildi.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(131, 62)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 20)
        Me.Button2.TabIndex = 135
        Me.Button2.Text = "Listele"
        '
        'sec_depo
        '
        Me.sec_depo.DisplayMember = "sDepo"
        Me.sec_depo.FormattingEnabled = True
        Me.sec_depo.Location = New System.Drawing.Point(51, 41)
        Me.sec_depo.Name = "sec_depo"
        Me.sec_depo.Size = New System.Drawing.Size(159, 21)
        Me.sec_depo.TabIndex = 136
        Me.sec_depo.ValueMember = "sDepo"
        '
        'lbl_info
        '
        Me.lbl_info.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_info.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl_info.Location = New System.Drawing.Point(2, 8)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(23, 13)
        Me.lbl_info.TabIndex = 210
        Me.lbl_info.Text = "Ekle"
        '
        'btn_degistir
        '
        Me.btn_degistir.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btn_degistir.Appearance.Options.UseFont = True
        Me.btn_degistir.Enabled = False
        Me.btn_degistir.Location = New System.Drawing.Point(160, 5)
        Me.btn_degistir.Name = "btn_degistir"
        Me.btn_degistir.Size = New System.Drawing.Size(66, 18)
        Me.btn_degistir.TabIndex = 208
        Me.btn_degistir.Text = "&Degistir"
        '
        'txt_sAra
        '
        Me.txt_sAra.Location = New System.Drawing.Point(49, 5)
        Me.txt_sAra.Name = "txt_sAra"
        Me.txt_sAra.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_sAra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.txt_sAra.Properties.Appearance.Options.UseBackColor = True
        Me.txt_sAra.Properties.Appearance.Options.UseFont = True
        Me.txt_sAra.Size = New System.Drawing.Size(112, 18)
        Me.txt_sAra.TabIndex = 207
        '
        'sec_sKod
        '
        Me.sec_sKod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.sec_sKod.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.sec_sKod.Location = New System.Drawing.Point(49, 6)
        Me.sec_sKod.Name = "sec_sKod"
        Me.sec_sKod.Size = New System.Drawing.Size(112, 19)
        Me.sec_sKod.TabIndex = 211
        Me.sec_sKod.Visible = False
        '
        'txt_dteTarih1
        '
        Me.txt_dteTarih1.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.txt_dteTarih1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_dteTarih1.Location = New System.Drawing.Point(49, 5)
        Me.txt_dteTarih1.Name = "txt_dteTarih1"
        Me.txt_dteTarih1.Size = New System.Drawing.Size(110, 19)
        Me.txt_dteTarih1.TabIndex = 212
        Me.txt_dteTarih1.Visible = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 11
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "İade Bekleyenler"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem2.Caption = "Saat"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Ekle"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "O"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "S"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem6.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "K"
        Me.BarButtonItem7.Id = 6
        Me.BarButtonItem7.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem7.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "E"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem8.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "H"
        Me.BarButtonItem9.Id = 8
        Me.BarButtonItem9.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem9.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "F"
        Me.BarButtonItem10.Id = 9
        Me.BarButtonItem10.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem10.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem11.Caption = "Çıkış"
        Me.BarButtonItem11.Id = 10
        Me.BarButtonItem11.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem11.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem11.Name = "BarButtonItem11"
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
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Y"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.sec_depo)
        Me.PanelControl1.Controls.Add(Me.sec_bIadeEdildi)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.txt_musterino)
        Me.PanelControl1.Controls.Add(Me.sec_sTarih)
        Me.PanelControl1.Controls.Add(Me.txt_dteFisTarihi1)
        Me.PanelControl1.Controls.Add(Me.txt_dteFisTarihi2)
        Me.PanelControl1.Controls.Add(Me.Button2)
        Me.PanelControl1.Controls.Add(Me.Button1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 25)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(240, 84)
        Me.PanelControl1.TabIndex = 217
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.txt_dteTarih1)
        Me.PanelControl2.Controls.Add(Me.txt_sAra)
        Me.PanelControl2.Controls.Add(Me.btn_degistir)
        Me.PanelControl2.Controls.Add(Me.sec_sKod)
        Me.PanelControl2.Controls.Add(Me.lbl_info)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 239)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(240, 29)
        Me.PanelControl2.TabIndex = 218
        '
        'frm_tbStokIade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_tbStokIade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.txt_musterino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_sTarih.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents dg As Resco.Controls.SmartGrid.SmartGrid
    Friend WithEvents txt_musterino As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_sTarih As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txt_dteFisTarihi1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_dteFisTarihi2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sec_bIadeEdildi As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sec_depo As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btn_degistir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txt_sAra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_sKod As System.Windows.Forms.ComboBox
    Friend WithEvents txt_dteTarih1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents colsKodu As Resco.Controls.SmartGrid.Column
    Friend WithEvents colsStokAciklama As Resco.Controls.SmartGrid.Column
    Friend WithEvents nStokIadeID As Resco.Controls.SmartGrid.Column
    Friend WithEvents collMiktar As Resco.Controls.SmartGrid.Column
    Friend WithEvents colsAciklama As Resco.Controls.SmartGrid.Column
    Friend WithEvents coldteIadeEdilecek As Resco.Controls.SmartGrid.Column
    Friend WithEvents colsRenkAdi As Resco.Controls.SmartGrid.Column
    Friend WithEvents colsFirmaKodu As Resco.Controls.SmartGrid.Column
    Friend WithEvents colsFirmaAciklama As Resco.Controls.SmartGrid.Column
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
End Class
