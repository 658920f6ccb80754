<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stok_Envanter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Stok_Envanter))
        Me.Label1 = New DevExpress.XtraEditors.LabelControl
        Me.Label2 = New DevExpress.XtraEditors.LabelControl
        Me.Label3 = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sKodu = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sAciklama = New DevExpress.XtraEditors.LabelControl
        Me.lbl_sRenkAdi = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Net = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Bekleyen = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Mevcut = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.sec_bSatisli = New DevExpress.XtraEditors.CheckEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colsDepo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colsAciklama = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGIREN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCIKAN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colKALAN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMEVCUT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBEKLEYEN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiste = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGAY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBAY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collBulunmasin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collAsgariMiktar = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collAzamiMiktar = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collIhtiyac = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOAY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIADE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colH = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHH = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSST = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colKALAN2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colnM2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colnM3 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.sec_bSatisli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "StokNo:"
        '
        'Label2
        '
        Me.Label2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label2.Location = New System.Drawing.Point(1, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "StokAdı:"
        '
        'Label3
        '
        Me.Label3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Label3.Location = New System.Drawing.Point(13, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Renk:"
        '
        'lbl_sKodu
        '
        Me.lbl_sKodu.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sKodu.Location = New System.Drawing.Point(52, 1)
        Me.lbl_sKodu.Name = "lbl_sKodu"
        Me.lbl_sKodu.Size = New System.Drawing.Size(7, 13)
        Me.lbl_sKodu.TabIndex = 3
        Me.lbl_sKodu.Text = "*"
        '
        'lbl_sAciklama
        '
        Me.lbl_sAciklama.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sAciklama.Location = New System.Drawing.Point(52, 20)
        Me.lbl_sAciklama.Name = "lbl_sAciklama"
        Me.lbl_sAciklama.Size = New System.Drawing.Size(7, 13)
        Me.lbl_sAciklama.TabIndex = 2
        Me.lbl_sAciklama.Text = "*"
        '
        'lbl_sRenkAdi
        '
        Me.lbl_sRenkAdi.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sRenkAdi.Location = New System.Drawing.Point(52, 39)
        Me.lbl_sRenkAdi.Name = "lbl_sRenkAdi"
        Me.lbl_sRenkAdi.Size = New System.Drawing.Size(7, 13)
        Me.lbl_sRenkAdi.TabIndex = 1
        Me.lbl_sRenkAdi.Text = "*"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lbl_Net
        '
        Me.lbl_Net.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Net.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Net.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lbl_Net.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Net.Location = New System.Drawing.Point(165, 5)
        Me.lbl_Net.Name = "lbl_Net"
        Me.lbl_Net.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Net.TabIndex = 82
        Me.lbl_Net.Text = "*"
        '
        'lbl_Bekleyen
        '
        Me.lbl_Bekleyen.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Bekleyen.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Bekleyen.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Bekleyen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Bekleyen.Location = New System.Drawing.Point(116, 5)
        Me.lbl_Bekleyen.Name = "lbl_Bekleyen"
        Me.lbl_Bekleyen.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Bekleyen.TabIndex = 81
        Me.lbl_Bekleyen.Text = "*"
        '
        'lbl_Mevcut
        '
        Me.lbl_Mevcut.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Mevcut.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_Mevcut.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Mevcut.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl_Mevcut.Location = New System.Drawing.Point(67, 5)
        Me.lbl_Mevcut.Name = "lbl_Mevcut"
        Me.lbl_Mevcut.Size = New System.Drawing.Size(6, 11)
        Me.lbl_Mevcut.TabIndex = 80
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 5
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Envanter Dağılımı"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem5.Caption = "Saat"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Bekleyenler"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem2.Caption = "Tamam"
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
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(240, 22)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 267)
        Me.barDockControlBottom.Size = New System.Drawing.Size(240, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 22)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 245)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(240, 22)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 245)
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lbl_sRenkAdi)
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.lbl_sKodu)
        Me.PanelControl1.Controls.Add(Me.lbl_sAciklama)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 22)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(240, 58)
        Me.PanelControl1.TabIndex = 132
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.sec_bSatisli)
        Me.PanelControl2.Controls.Add(Me.lbl_Mevcut)
        Me.PanelControl2.Controls.Add(Me.lbl_Bekleyen)
        Me.PanelControl2.Controls.Add(Me.lbl_Net)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 245)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(240, 22)
        Me.PanelControl2.TabIndex = 133
        '
        'sec_bSatisli
        '
        Me.sec_bSatisli.Location = New System.Drawing.Point(2, 1)
        Me.sec_bSatisli.Name = "sec_bSatisli"
        Me.sec_bSatisli.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec_bSatisli.Properties.Appearance.Options.UseFont = True
        Me.sec_bSatisli.Properties.Caption = "Analiz"
        Me.sec_bSatisli.Size = New System.Drawing.Size(47, 19)
        Me.sec_bSatisli.TabIndex = 83
        '
        'GridControl1
        '
        Me.GridControl1.DataMember = Nothing
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 80)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(240, 165)
        Me.GridControl1.TabIndex = 134
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colsDepo, Me.colsAciklama, Me.colGIREN, Me.colCIKAN, Me.colKALAN, Me.colMEVCUT, Me.colBEKLEYEN, Me.colServiste, Me.colGAY, Me.colBAY, Me.colOS, Me.collBulunmasin, Me.colAS, Me.colVS, Me.collAsgariMiktar, Me.collAzamiMiktar, Me.collIhtiyac, Me.colOAY, Me.colIADE, Me.colH, Me.colHH, Me.colSST, Me.colKALAN2, Me.colnM2, Me.colnM3})
        Me.GridView1.CustomizationFormBounds = New System.Drawing.Rectangle(806, 484, 208, 170)
        Me.GridView1.DetailHeight = 160
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupFormat = "{0}: {1} {2}"
        Me.GridView1.GroupPanelText = "Gruplamak İstediğiniz Kolonu Buraya Sürükleyiniz..."
        Me.GridView1.IndicatorWidth = 45
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsDetail.ShowDetailTabs = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'colsDepo
        '
        Me.colsDepo.Caption = "Depo"
        Me.colsDepo.FieldName = "sDepo"
        Me.colsDepo.Name = "colsDepo"
        Me.colsDepo.Visible = True
        Me.colsDepo.VisibleIndex = 0
        Me.colsDepo.Width = 36
        '
        'colsAciklama
        '
        Me.colsAciklama.Caption = "Açıklama"
        Me.colsAciklama.FieldName = "sAciklama"
        Me.colsAciklama.Name = "colsAciklama"
        Me.colsAciklama.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "sAciklama", "{0} ")})
        Me.colsAciklama.Visible = True
        Me.colsAciklama.VisibleIndex = 1
        Me.colsAciklama.Width = 86
        '
        'colGIREN
        '
        Me.colGIREN.Caption = "Giren"
        Me.colGIREN.DisplayFormat.FormatString = "#,0.####"
        Me.colGIREN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colGIREN.FieldName = "GIREN"
        Me.colGIREN.Name = "colGIREN"
        Me.colGIREN.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GIREN", "{0:#,0.####}")})
        Me.colGIREN.Width = 74
        '
        'colCIKAN
        '
        Me.colCIKAN.Caption = "Çıkan"
        Me.colCIKAN.DisplayFormat.FormatString = "#,0.####"
        Me.colCIKAN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCIKAN.FieldName = "CIKAN"
        Me.colCIKAN.Name = "colCIKAN"
        Me.colCIKAN.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "CIKAN", "{0:#,0.####}")})
        Me.colCIKAN.Width = 72
        '
        'colKALAN
        '
        Me.colKALAN.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.colKALAN.AppearanceCell.ForeColor = System.Drawing.Color.Red
        Me.colKALAN.AppearanceCell.Options.UseFont = True
        Me.colKALAN.AppearanceCell.Options.UseForeColor = True
        Me.colKALAN.Caption = "Depo Mevcudu"
        Me.colKALAN.DisplayFormat.FormatString = "#,#.##"
        Me.colKALAN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colKALAN.FieldName = "KALAN"
        Me.colKALAN.Name = "colKALAN"
        Me.colKALAN.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "KALAN", "{0:#,0.####}")})
        Me.colKALAN.Visible = True
        Me.colKALAN.VisibleIndex = 3
        Me.colKALAN.Width = 57
        '
        'colMEVCUT
        '
        Me.colMEVCUT.Caption = "Mevcut"
        Me.colMEVCUT.DisplayFormat.FormatString = "#,0.####"
        Me.colMEVCUT.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMEVCUT.FieldName = "MEVCUT"
        Me.colMEVCUT.Name = "colMEVCUT"
        Me.colMEVCUT.Width = 93
        '
        'colBEKLEYEN
        '
        Me.colBEKLEYEN.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.colBEKLEYEN.AppearanceCell.ForeColor = System.Drawing.Color.Navy
        Me.colBEKLEYEN.AppearanceCell.Options.UseFont = True
        Me.colBEKLEYEN.AppearanceCell.Options.UseForeColor = True
        Me.colBEKLEYEN.Caption = "Bekleyen"
        Me.colBEKLEYEN.CustomizationCaption = "Bekleyen"
        Me.colBEKLEYEN.DisplayFormat.FormatString = "#,#.##"
        Me.colBEKLEYEN.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBEKLEYEN.FieldName = "BEKLEYEN"
        Me.colBEKLEYEN.Name = "colBEKLEYEN"
        Me.colBEKLEYEN.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BEKLEYEN", "{0:#,0.##}")})
        Me.colBEKLEYEN.Visible = True
        Me.colBEKLEYEN.VisibleIndex = 2
        Me.colBEKLEYEN.Width = 52
        '
        'colServiste
        '
        Me.colServiste.Caption = "Serviste"
        Me.colServiste.DisplayFormat.FormatString = "#,0.####"
        Me.colServiste.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colServiste.FieldName = "Serviste"
        Me.colServiste.Name = "colServiste"
        Me.colServiste.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Serviste", "{0:#,0.####}")})
        Me.colServiste.Width = 155
        '
        'colGAY
        '
        Me.colGAY.Caption = "GAY"
        Me.colGAY.DisplayFormat.FormatString = "#,#.###"
        Me.colGAY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colGAY.FieldName = "GAY"
        Me.colGAY.Name = "colGAY"
        Me.colGAY.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "GAY", "{0:#,0.###}")})
        Me.colGAY.Visible = True
        Me.colGAY.VisibleIndex = 5
        Me.colGAY.Width = 40
        '
        'colBAY
        '
        Me.colBAY.Caption = "BAY"
        Me.colBAY.DisplayFormat.FormatString = "#,#.###"
        Me.colBAY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBAY.FieldName = "BAY"
        Me.colBAY.Name = "colBAY"
        Me.colBAY.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BAY", "{0:#,0.###}")})
        Me.colBAY.Visible = True
        Me.colBAY.VisibleIndex = 6
        Me.colBAY.Width = 40
        '
        'colOS
        '
        Me.colOS.Caption = "OS"
        Me.colOS.DisplayFormat.FormatString = "#,#.###"
        Me.colOS.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colOS.FieldName = "OS"
        Me.colOS.Name = "colOS"
        Me.colOS.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "OS", "{0:#,0.###}")})
        Me.colOS.Width = 55
        '
        'collBulunmasin
        '
        Me.collBulunmasin.Caption = "Bulunmasin?"
        Me.collBulunmasin.FieldName = "bBulunmasin"
        Me.collBulunmasin.Name = "collBulunmasin"
        Me.collBulunmasin.Visible = True
        Me.collBulunmasin.VisibleIndex = 14
        Me.collBulunmasin.Width = 45
        '
        'colAS
        '
        Me.colAS.Caption = "AS"
        Me.colAS.DisplayFormat.FormatString = "#,#.###"
        Me.colAS.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAS.FieldName = "lAS"
        Me.colAS.Name = "colAS"
        Me.colAS.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lAS", "{0:#,0.###}")})
        Me.colAS.Visible = True
        Me.colAS.VisibleIndex = 11
        Me.colAS.Width = 40
        '
        'colVS
        '
        Me.colVS.Caption = "VS"
        Me.colVS.DisplayFormat.FormatString = "#,#.###"
        Me.colVS.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colVS.FieldName = "lVS"
        Me.colVS.Name = "colVS"
        Me.colVS.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lVS", "{0:#,0.###}")})
        Me.colVS.Visible = True
        Me.colVS.VisibleIndex = 12
        Me.colVS.Width = 40
        '
        'collAsgariMiktar
        '
        Me.collAsgariMiktar.Caption = "Asgari"
        Me.collAsgariMiktar.DisplayFormat.FormatString = "#,#.##"
        Me.collAsgariMiktar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collAsgariMiktar.FieldName = "lAsgariMiktar"
        Me.collAsgariMiktar.Name = "collAsgariMiktar"
        Me.collAsgariMiktar.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lAsgariMiktar", "{0:#,0.###}")})
        Me.collAsgariMiktar.Visible = True
        Me.collAsgariMiktar.VisibleIndex = 9
        Me.collAsgariMiktar.Width = 40
        '
        'collAzamiMiktar
        '
        Me.collAzamiMiktar.Caption = "Azami"
        Me.collAzamiMiktar.DisplayFormat.FormatString = "#,#.##"
        Me.collAzamiMiktar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collAzamiMiktar.FieldName = "lAzamiMiktar"
        Me.collAzamiMiktar.Name = "collAzamiMiktar"
        Me.collAzamiMiktar.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lAzamiMiktar", "{0:#,0.###}")})
        Me.collAzamiMiktar.Visible = True
        Me.collAzamiMiktar.VisibleIndex = 10
        Me.collAzamiMiktar.Width = 40
        '
        'collIhtiyac
        '
        Me.collIhtiyac.Caption = "Ihtiyac"
        Me.collIhtiyac.DisplayFormat.FormatString = "#,#.##"
        Me.collIhtiyac.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.collIhtiyac.FieldName = "lIHTIYAC"
        Me.collIhtiyac.Name = "collIhtiyac"
        Me.collIhtiyac.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lIHTIYAC", "{0:#,#.##}")})
        Me.collIhtiyac.Visible = True
        Me.collIhtiyac.VisibleIndex = 15
        Me.collIhtiyac.Width = 45
        '
        'colOAY
        '
        Me.colOAY.Caption = "OAY"
        Me.colOAY.DisplayFormat.FormatString = "#,#.###"
        Me.colOAY.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colOAY.FieldName = "OAY"
        Me.colOAY.Name = "colOAY"
        Me.colOAY.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "OAY", "{0:#,0.###}")})
        Me.colOAY.Visible = True
        Me.colOAY.VisibleIndex = 4
        Me.colOAY.Width = 40
        '
        'colIADE
        '
        Me.colIADE.Caption = "IADE"
        Me.colIADE.DisplayFormat.FormatString = "#,#.###"
        Me.colIADE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIADE.FieldName = "IADE"
        Me.colIADE.Name = "colIADE"
        Me.colIADE.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IADE", "{0:#,0.###}")})
        Me.colIADE.Visible = True
        Me.colIADE.VisibleIndex = 13
        Me.colIADE.Width = 37
        '
        'colH
        '
        Me.colH.Caption = "H"
        Me.colH.DisplayFormat.FormatString = "#,#.##"
        Me.colH.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colH.FieldName = "H"
        Me.colH.Name = "colH"
        Me.colH.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "H", "{0:#,#.##}")})
        Me.colH.Visible = True
        Me.colH.VisibleIndex = 8
        Me.colH.Width = 40
        '
        'colHH
        '
        Me.colHH.Caption = "HH"
        Me.colHH.DisplayFormat.FormatString = "#,#.##"
        Me.colHH.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colHH.FieldName = "HH"
        Me.colHH.Name = "colHH"
        Me.colHH.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "HH", "{0:#,#.##}")})
        Me.colHH.Visible = True
        Me.colHH.VisibleIndex = 7
        Me.colHH.Width = 40
        '
        'colSST
        '
        Me.colSST.Caption = "SST"
        Me.colSST.DisplayFormat.FormatString = "dd/MM/yy"
        Me.colSST.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colSST.FieldName = "SST"
        Me.colSST.Name = "colSST"
        Me.colSST.Visible = True
        Me.colSST.VisibleIndex = 16
        Me.colSST.Width = 72
        '
        'colKALAN2
        '
        Me.colKALAN2.Caption = "Depo Mevcudu2"
        Me.colKALAN2.DisplayFormat.FormatString = "#,#.##"
        Me.colKALAN2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colKALAN2.FieldName = "KALAN2"
        Me.colKALAN2.Name = "colKALAN2"
        Me.colKALAN2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "KALAN2", "{0:#,#.##}")})
        '
        'colnM2
        '
        Me.colnM2.Caption = "M2"
        Me.colnM2.DisplayFormat.FormatString = "#,0.##"
        Me.colnM2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colnM2.FieldName = "colnM2"
        Me.colnM2.Name = "colnM2"
        Me.colnM2.UnboundExpression = "[KALAN]*([nEn]*[nBoy])"
        Me.colnM2.UnboundType = DevExpress.Data.UnboundColumnType.Object
        '
        'colnM3
        '
        Me.colnM3.Caption = "M3"
        Me.colnM3.DisplayFormat.FormatString = "#,0.##"
        Me.colnM3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colnM3.FieldName = "colnM3"
        Me.colnM3.Name = "colnM3"
        Me.colnM3.UnboundExpression = "[KALAN]*([nEn]*[nBoy]*[nYukseklik])"
        Me.colnM3.UnboundType = DevExpress.Data.UnboundColumnType.Object
        '
        'frm_Stok_Envanter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Stok_Envanter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.sec_bSatisli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sKodu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_sRenkAdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_Net As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Bekleyen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Mevcut As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colsDepo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsAciklama As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGIREN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIKAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKALAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMEVCUT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBEKLEYEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiste As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGAY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBAY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collBulunmasin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collAsgariMiktar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collAzamiMiktar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collIhtiyac As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOAY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIADE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKALAN2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colnM2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colnM3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sec_bSatisli As DevExpress.XtraEditors.CheckEdit
End Class
