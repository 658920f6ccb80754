<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Musteri_Liste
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
        Me.txt_sAra = New DevExpress.XtraEditors.TextEdit
        Me.sec_konum = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.dg = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.collKodu = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsMusteri = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsGSM = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colsEvTelefonu = New System.Windows.Forms.DataGridTextBoxColumn
        Me.lbl_info = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_konum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_sAra
        '
        Me.txt_sAra.Location = New System.Drawing.Point(8, 8)
        Me.txt_sAra.Name = "txt_sAra"
        Me.txt_sAra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_sAra.Properties.Appearance.Options.UseFont = True
        Me.txt_sAra.Size = New System.Drawing.Size(117, 20)
        Me.txt_sAra.TabIndex = 0
        '
        'sec_konum
        '
        Me.sec_konum.Location = New System.Drawing.Point(128, 8)
        Me.sec_konum.Name = "sec_konum"
        Me.sec_konum.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.sec_konum.Properties.Appearance.Options.UseFont = True
        Me.sec_konum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_konum.Properties.Items.AddRange(New Object() {"Kodu", "Adı+Soyadı", "Adı", "Soyadı"})
        Me.sec_konum.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.sec_konum.Size = New System.Drawing.Size(68, 20)
        Me.sec_konum.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Location = New System.Drawing.Point(199, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 21)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Ara"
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
        Me.dg.HeaderBackColor = System.Drawing.Color.Black
        Me.dg.HeaderForeColor = System.Drawing.Color.White
        Me.dg.Location = New System.Drawing.Point(8, 33)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.SelectionBackColor = System.Drawing.Color.Firebrick
        Me.dg.SelectionForeColor = System.Drawing.Color.White
        Me.dg.Size = New System.Drawing.Size(225, 208)
        Me.dg.TabIndex = 3
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.DataGrid = Me.dg
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.collKodu, Me.colsMusteri, Me.colsGSM, Me.colsEvTelefonu})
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
        'colsGSM
        '
        Me.colsGSM.Format = ""
        Me.colsGSM.FormatInfo = Nothing
        Me.colsGSM.HeaderText = "GSM"
        Me.colsGSM.MappingName = "sGSM"
        Me.colsGSM.Width = 75
        '
        'colsEvTelefonu
        '
        Me.colsEvTelefonu.Format = ""
        Me.colsEvTelefonu.FormatInfo = Nothing
        Me.colsEvTelefonu.HeaderText = "EvTelefonu"
        Me.colsEvTelefonu.MappingName = "sEvTelefonu"
        Me.colsEvTelefonu.Width = 75
        '
        'lbl_info
        '
        Me.lbl_info.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lbl_info.Location = New System.Drawing.Point(8, 246)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(6, 11)
        Me.lbl_info.TabIndex = 4
        Me.lbl_info.Text = "*"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem7})
        Me.BarManager1.MaxItemId = 1
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem7.Caption = "Vazgeç"
        Me.BarButtonItem7.Id = 0
        Me.BarButtonItem7.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BarButtonItem7.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(240, 0)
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
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 268)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(240, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 268)
        '
        'frm_Musteri_Liste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.lbl_info)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.sec_konum)
        Me.Controls.Add(Me.txt_sAra)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frm_Musteri_Liste"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Müşteri Listesi"
        CType(Me.txt_sAra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_konum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_sAra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sec_konum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents collKodu As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsMusteri As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsGSM As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colsEvTelefonu As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lbl_info As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
