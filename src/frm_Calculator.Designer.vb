<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Calculator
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
        Dim Layout1 As Resco.Controls.Keyboard.Layout = New Resco.Controls.Keyboard.Layout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Calculator))
        Me.KDDisplay = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor1 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor2 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDMC = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor7 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor8 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor3 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDDivide = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDCe = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor4 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor5 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor6 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor9 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDC = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor10 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor11 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor12 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor13 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDEquals = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor0 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KeyDescriptor14 = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDPlusMinus = New Resco.Controls.Keyboard.KeyDescriptor
        Me.KDPlus = New Resco.Controls.Keyboard.KeyDescriptor
        Me.textbox1 = New DevExpress.XtraEditors.TextEdit
        Me.cmdClearAll = New DevExpress.XtraEditors.SimpleButton
        Me.cmdBackspace = New DevExpress.XtraEditors.SimpleButton
        Me.cmdClearEntry = New DevExpress.XtraEditors.SimpleButton
        Me.cmd7 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd8 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd9 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdDivide = New DevExpress.XtraEditors.SimpleButton
        Me.cmdPowerOf = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSqrRoot = New DevExpress.XtraEditors.SimpleButton
        Me.cmdMultiply = New DevExpress.XtraEditors.SimpleButton
        Me.cmd6 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd5 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd4 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdInverse = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSubtract = New DevExpress.XtraEditors.SimpleButton
        Me.cmd3 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd2 = New DevExpress.XtraEditors.SimpleButton
        Me.cmd1 = New DevExpress.XtraEditors.SimpleButton
        Me.cmdEqual = New DevExpress.XtraEditors.SimpleButton
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdDecimal = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSign = New DevExpress.XtraEditors.SimpleButton
        Me.cmd0 = New DevExpress.XtraEditors.SimpleButton
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_baslik = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Saat = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CustomKeyboard1 = New Resco.Controls.Keyboard.CustomKeyboard
        CType(Me.textbox1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KDDisplay
        '
        Me.KDDisplay.BorderColor = System.Drawing.Color.DarkKhaki
        Me.KDDisplay.Bounds = New System.Drawing.Rectangle(96, 1, 142, 30)
        Me.KDDisplay.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDDisplay.Enabled = True
        Me.KDDisplay.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.KDDisplay.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.PaleGoldenrod, System.Drawing.Color.DarkKhaki, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDDisplay.IsIrregularKey = True
        Me.KDDisplay.KeyText = "Display"
        Me.KDDisplay.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDDisplay.Name = Nothing
        Me.KDDisplay.SelectedForeColor = System.Drawing.Color.Black
        Me.KDDisplay.Text = "-12345.678"
        Me.KDDisplay.TextAlignment = Resco.Controls.Keyboard.Alignment.Right
        '
        'KeyDescriptor1
        '
        Me.KeyDescriptor1.BorderColor = System.Drawing.Color.DarkRed
        Me.KeyDescriptor1.Bounds = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.KeyDescriptor1.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor1.Enabled = True
        Me.KeyDescriptor1.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor1.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor1.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DarkRed, System.Drawing.Color.IndianRed, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor1.IsIrregularKey = True
        Me.KeyDescriptor1.KeyText = "MPlus"
        Me.KeyDescriptor1.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KeyDescriptor1.Name = "KDMPlus"
        Me.KeyDescriptor1.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor1.Text = "M+"
        Me.KeyDescriptor1.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor2
        '
        Me.KeyDescriptor2.BorderColor = System.Drawing.Color.DarkRed
        Me.KeyDescriptor2.Bounds = New System.Drawing.Rectangle(32, 1, 30, 30)
        Me.KeyDescriptor2.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor2.Enabled = True
        Me.KeyDescriptor2.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor2.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor2.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DarkRed, System.Drawing.Color.IndianRed, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor2.IsIrregularKey = True
        Me.KeyDescriptor2.KeyText = "MR"
        Me.KeyDescriptor2.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KeyDescriptor2.Name = "KDMR"
        Me.KeyDescriptor2.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor2.Text = "MR"
        Me.KeyDescriptor2.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDMC
        '
        Me.KDMC.BorderColor = System.Drawing.Color.DarkRed
        Me.KDMC.Bounds = New System.Drawing.Rectangle(63, 1, 30, 30)
        Me.KDMC.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDMC.Enabled = True
        Me.KDMC.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold)
        Me.KDMC.ForeColor = System.Drawing.Color.White
        Me.KDMC.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DarkRed, System.Drawing.Color.IndianRed, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDMC.IsIrregularKey = True
        Me.KDMC.KeyText = "MC"
        Me.KDMC.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDMC.Name = Nothing
        Me.KDMC.SelectedForeColor = System.Drawing.Color.White
        Me.KDMC.Text = "MC"
        Me.KDMC.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor7
        '
        Me.KeyDescriptor7.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor7.Bounds = New System.Drawing.Rectangle(1, 33, 45, 40)
        Me.KeyDescriptor7.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor7.Enabled = True
        Me.KeyDescriptor7.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor7.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor7.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor7.Keys = System.Windows.Forms.Keys.D7
        Me.KeyDescriptor7.KeyText = "D7"
        Me.KeyDescriptor7.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor7.Name = Nothing
        Me.KeyDescriptor7.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor7.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor7.Text = "7"
        Me.KeyDescriptor7.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor8
        '
        Me.KeyDescriptor8.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor8.Bounds = New System.Drawing.Rectangle(49, 33, 45, 40)
        Me.KeyDescriptor8.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor8.Enabled = True
        Me.KeyDescriptor8.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor8.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor8.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor8.Keys = System.Windows.Forms.Keys.D8
        Me.KeyDescriptor8.KeyText = "D8"
        Me.KeyDescriptor8.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor8.Name = Nothing
        Me.KeyDescriptor8.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor8.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor8.Text = "8"
        Me.KeyDescriptor8.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor3
        '
        Me.KeyDescriptor3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor3.Bounds = New System.Drawing.Rectangle(97, 33, 45, 40)
        Me.KeyDescriptor3.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor3.Enabled = True
        Me.KeyDescriptor3.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor3.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor3.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor3.Keys = System.Windows.Forms.Keys.D9
        Me.KeyDescriptor3.KeyText = "D9"
        Me.KeyDescriptor3.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor3.Name = "KeyDescriptor9"
        Me.KeyDescriptor3.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor3.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor3.Text = "9"
        Me.KeyDescriptor3.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDDivide
        '
        Me.KDDivide.BackColor = System.Drawing.Color.Gainsboro
        Me.KDDivide.BorderColor = System.Drawing.Color.DimGray
        Me.KDDivide.Bounds = New System.Drawing.Rectangle(145, 33, 45, 40)
        Me.KDDivide.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDDivide.Enabled = True
        Me.KDDivide.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.KDDivide.ForeColor = System.Drawing.Color.White
        Me.KDDivide.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDDivide.IsIrregularKey = True
        Me.KDDivide.KeyText = "Divide"
        Me.KDDivide.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDDivide.Name = Nothing
        Me.KDDivide.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDDivide.SelectedForeColor = System.Drawing.Color.White
        Me.KDDivide.Text = "/"
        Me.KDDivide.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDCe
        '
        Me.KDCe.BackColor = System.Drawing.Color.Khaki
        Me.KDCe.BorderColor = System.Drawing.Color.Peru
        Me.KDCe.Bounds = New System.Drawing.Rectangle(194, 33, 45, 40)
        Me.KDCe.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDCe.Enabled = True
        Me.KDCe.Font = New System.Drawing.Font("Courier New", 16.0!, System.Drawing.FontStyle.Bold)
        Me.KDCe.ForeColor = System.Drawing.Color.White
        Me.KDCe.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Peru, System.Drawing.Color.Tan, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDCe.IsIrregularKey = True
        Me.KDCe.KeyText = "CE"
        Me.KDCe.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDCe.Name = Nothing
        Me.KDCe.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDCe.SelectedForeColor = System.Drawing.Color.White
        Me.KDCe.Text = "CE"
        Me.KDCe.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor4
        '
        Me.KeyDescriptor4.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor4.Bounds = New System.Drawing.Rectangle(1, 75, 45, 40)
        Me.KeyDescriptor4.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor4.Enabled = True
        Me.KeyDescriptor4.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor4.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor4.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor4.Keys = System.Windows.Forms.Keys.D4
        Me.KeyDescriptor4.KeyText = "D4"
        Me.KeyDescriptor4.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor4.Name = "KeyDescriptor4"
        Me.KeyDescriptor4.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor4.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor4.Text = "4"
        Me.KeyDescriptor4.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor5
        '
        Me.KeyDescriptor5.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor5.Bounds = New System.Drawing.Rectangle(49, 75, 45, 40)
        Me.KeyDescriptor5.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor5.Enabled = True
        Me.KeyDescriptor5.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor5.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor5.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor5.Keys = System.Windows.Forms.Keys.D5
        Me.KeyDescriptor5.KeyText = "D5"
        Me.KeyDescriptor5.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor5.Name = Nothing
        Me.KeyDescriptor5.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor5.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor5.Text = "5"
        Me.KeyDescriptor5.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor6
        '
        Me.KeyDescriptor6.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor6.Bounds = New System.Drawing.Rectangle(97, 75, 45, 40)
        Me.KeyDescriptor6.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor6.Enabled = True
        Me.KeyDescriptor6.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor6.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor6.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor6.Keys = System.Windows.Forms.Keys.D6
        Me.KeyDescriptor6.KeyText = "D6"
        Me.KeyDescriptor6.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor6.Name = Nothing
        Me.KeyDescriptor6.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor6.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor6.Text = "6"
        Me.KeyDescriptor6.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor9
        '
        Me.KeyDescriptor9.BackColor = System.Drawing.Color.Gainsboro
        Me.KeyDescriptor9.BorderColor = System.Drawing.Color.DimGray
        Me.KeyDescriptor9.Bounds = New System.Drawing.Rectangle(145, 75, 45, 40)
        Me.KeyDescriptor9.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor9.Enabled = True
        Me.KeyDescriptor9.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor9.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor9.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor9.IsIrregularKey = True
        Me.KeyDescriptor9.KeyText = "Multiply"
        Me.KeyDescriptor9.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KeyDescriptor9.Name = "KDMultiply"
        Me.KeyDescriptor9.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor9.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor9.Text = "*"
        Me.KeyDescriptor9.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDC
        '
        Me.KDC.BackColor = System.Drawing.Color.Khaki
        Me.KDC.BorderColor = System.Drawing.Color.Peru
        Me.KDC.Bounds = New System.Drawing.Rectangle(194, 75, 45, 40)
        Me.KDC.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDC.Enabled = True
        Me.KDC.Font = New System.Drawing.Font("Courier New", 16.0!, System.Drawing.FontStyle.Bold)
        Me.KDC.ForeColor = System.Drawing.Color.White
        Me.KDC.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Peru, System.Drawing.Color.Tan, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDC.IsIrregularKey = True
        Me.KDC.KeyText = "C"
        Me.KDC.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDC.Name = Nothing
        Me.KDC.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDC.SelectedForeColor = System.Drawing.Color.White
        Me.KDC.Text = "C"
        Me.KDC.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor10
        '
        Me.KeyDescriptor10.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor10.BorderWidth = 4.0!
        Me.KeyDescriptor10.Bounds = New System.Drawing.Rectangle(1, 117, 45, 40)
        Me.KeyDescriptor10.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor10.Enabled = True
        Me.KeyDescriptor10.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor10.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor10.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor10.Keys = System.Windows.Forms.Keys.D1
        Me.KeyDescriptor10.KeyText = "D1"
        Me.KeyDescriptor10.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor10.Name = Nothing
        Me.KeyDescriptor10.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor10.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor10.Text = "1"
        Me.KeyDescriptor10.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor11
        '
        Me.KeyDescriptor11.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor11.Bounds = New System.Drawing.Rectangle(49, 117, 45, 40)
        Me.KeyDescriptor11.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor11.Enabled = True
        Me.KeyDescriptor11.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor11.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor11.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor11.Keys = System.Windows.Forms.Keys.D2
        Me.KeyDescriptor11.KeyText = "D2"
        Me.KeyDescriptor11.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor11.Name = Nothing
        Me.KeyDescriptor11.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor11.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor11.Text = "2"
        Me.KeyDescriptor11.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor12
        '
        Me.KeyDescriptor12.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor12.Bounds = New System.Drawing.Rectangle(97, 117, 45, 40)
        Me.KeyDescriptor12.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor12.Enabled = True
        Me.KeyDescriptor12.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor12.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor12.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor12.Keys = System.Windows.Forms.Keys.D3
        Me.KeyDescriptor12.KeyText = "D3"
        Me.KeyDescriptor12.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor12.Name = Nothing
        Me.KeyDescriptor12.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor12.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor12.Text = "3"
        Me.KeyDescriptor12.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor13
        '
        Me.KeyDescriptor13.BackColor = System.Drawing.Color.Gainsboro
        Me.KeyDescriptor13.BorderColor = System.Drawing.Color.DimGray
        Me.KeyDescriptor13.Bounds = New System.Drawing.Rectangle(145, 117, 45, 40)
        Me.KeyDescriptor13.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor13.Enabled = True
        Me.KeyDescriptor13.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor13.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor13.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor13.IsIrregularKey = True
        Me.KeyDescriptor13.KeyText = "Minus"
        Me.KeyDescriptor13.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KeyDescriptor13.Name = "KDMinus"
        Me.KeyDescriptor13.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor13.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor13.Text = "-"
        Me.KeyDescriptor13.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDEquals
        '
        Me.KDEquals.BackColor = System.Drawing.Color.DarkRed
        Me.KDEquals.BorderColor = System.Drawing.Color.DarkGreen
        Me.KDEquals.Bounds = New System.Drawing.Rectangle(194, 117, 45, 82)
        Me.KDEquals.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDEquals.Enabled = True
        Me.KDEquals.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.KDEquals.ForeColor = System.Drawing.Color.White
        Me.KDEquals.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DarkGreen, System.Drawing.Color.PaleGreen, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDEquals.IsIrregularKey = True
        Me.KDEquals.KeyText = "Enter"
        Me.KDEquals.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDEquals.Name = Nothing
        Me.KDEquals.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDEquals.SelectedForeColor = System.Drawing.Color.White
        Me.KDEquals.Text = "="
        Me.KDEquals.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor0
        '
        Me.KeyDescriptor0.BackColor = System.Drawing.Color.LightSeaGreen
        Me.KeyDescriptor0.Bounds = New System.Drawing.Rectangle(1, 159, 45, 40)
        Me.KeyDescriptor0.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor0.Enabled = True
        Me.KeyDescriptor0.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor0.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor0.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor0.Keys = System.Windows.Forms.Keys.D0
        Me.KeyDescriptor0.KeyText = "D0"
        Me.KeyDescriptor0.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.Keys
        Me.KeyDescriptor0.Name = Nothing
        Me.KeyDescriptor0.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor0.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor0.Text = "0"
        Me.KeyDescriptor0.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KeyDescriptor14
        '
        Me.KeyDescriptor14.BackColor = System.Drawing.Color.Gainsboro
        Me.KeyDescriptor14.BorderColor = System.Drawing.Color.DimGray
        Me.KeyDescriptor14.Bounds = New System.Drawing.Rectangle(49, 159, 45, 40)
        Me.KeyDescriptor14.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor14.Enabled = True
        Me.KeyDescriptor14.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold)
        Me.KeyDescriptor14.ForeColor = System.Drawing.Color.White
        Me.KeyDescriptor14.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KeyDescriptor14.IsIrregularKey = True
        Me.KeyDescriptor14.KeyText = "Comma"
        Me.KeyDescriptor14.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KeyDescriptor14.Name = "KDComma"
        Me.KeyDescriptor14.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KeyDescriptor14.SelectedForeColor = System.Drawing.Color.White
        Me.KeyDescriptor14.Text = "."
        Me.KeyDescriptor14.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDPlusMinus
        '
        Me.KDPlusMinus.BackColor = System.Drawing.Color.Gainsboro
        Me.KDPlusMinus.BorderColor = System.Drawing.Color.DimGray
        Me.KDPlusMinus.Bounds = New System.Drawing.Rectangle(97, 159, 45, 40)
        Me.KDPlusMinus.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDPlusMinus.Enabled = True
        Me.KDPlusMinus.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold)
        Me.KDPlusMinus.ForeColor = System.Drawing.Color.White
        Me.KDPlusMinus.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDPlusMinus.IsIrregularKey = True
        Me.KDPlusMinus.KeyText = "PlusMinus"
        Me.KDPlusMinus.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDPlusMinus.Name = Nothing
        Me.KDPlusMinus.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDPlusMinus.SelectedForeColor = System.Drawing.Color.White
        Me.KDPlusMinus.Text = "+/-"
        Me.KDPlusMinus.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'KDPlus
        '
        Me.KDPlus.BackColor = System.Drawing.Color.Gainsboro
        Me.KDPlus.BorderColor = System.Drawing.Color.DimGray
        Me.KDPlus.Bounds = New System.Drawing.Rectangle(145, 159, 45, 40)
        Me.KDPlus.DisabledGradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.DarkGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDPlus.Enabled = True
        Me.KDPlus.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.KDPlus.ForeColor = System.Drawing.Color.White
        Me.KDPlus.GradientBackColor = New Resco.Controls.Keyboard.GradientColor(System.Drawing.Color.DimGray, System.Drawing.Color.LightGray, Resco.Controls.Keyboard.FillDirection.ToRight)
        Me.KDPlus.IsIrregularKey = True
        Me.KDPlus.KeyText = "Plus"
        Me.KDPlus.KeyValueSource = Resco.Controls.Keyboard.KeyDescriptor.KeyDataSource.KeyText
        Me.KDPlus.Name = Nothing
        Me.KDPlus.SelectedBackColor = System.Drawing.Color.YellowGreen
        Me.KDPlus.SelectedForeColor = System.Drawing.Color.White
        Me.KDPlus.Text = "+"
        Me.KDPlus.TextAlignment = Resco.Controls.Keyboard.Alignment.Center
        '
        'textbox1
        '
        Me.textbox1.Location = New System.Drawing.Point(20, 33)
        Me.textbox1.Name = "textbox1"
        Me.textbox1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.textbox1.Properties.Appearance.Options.UseBackColor = True
        Me.textbox1.Properties.Appearance.Options.UseFont = True
        Me.textbox1.Properties.MaxLength = 20
        Me.textbox1.Size = New System.Drawing.Size(209, 40)
        Me.textbox1.TabIndex = 108
        '
        'cmdClearAll
        '
        Me.cmdClearAll.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClearAll.Appearance.Options.UseFont = True
        Me.cmdClearAll.Location = New System.Drawing.Point(175, 91)
        Me.cmdClearAll.Name = "cmdClearAll"
        Me.cmdClearAll.Size = New System.Drawing.Size(54, 23)
        Me.cmdClearAll.TabIndex = 114
        Me.cmdClearAll.Text = "C"
        '
        'cmdBackspace
        '
        Me.cmdBackspace.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBackspace.Appearance.Options.UseFont = True
        Me.cmdBackspace.Location = New System.Drawing.Point(20, 91)
        Me.cmdBackspace.Name = "cmdBackspace"
        Me.cmdBackspace.Size = New System.Drawing.Size(87, 23)
        Me.cmdBackspace.TabIndex = 113
        Me.cmdBackspace.Text = " Geri Al"
        '
        'cmdClearEntry
        '
        Me.cmdClearEntry.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClearEntry.Appearance.Options.UseFont = True
        Me.cmdClearEntry.Location = New System.Drawing.Point(113, 91)
        Me.cmdClearEntry.Name = "cmdClearEntry"
        Me.cmdClearEntry.Size = New System.Drawing.Size(56, 23)
        Me.cmdClearEntry.TabIndex = 115
        Me.cmdClearEntry.Text = "CE"
        '
        'cmd7
        '
        Me.cmd7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd7.Appearance.Options.UseFont = True
        Me.cmd7.Location = New System.Drawing.Point(20, 120)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(35, 23)
        Me.cmd7.TabIndex = 116
        Me.cmd7.Text = "7"
        '
        'cmd8
        '
        Me.cmd8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd8.Appearance.Options.UseFont = True
        Me.cmd8.Location = New System.Drawing.Point(61, 120)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(35, 23)
        Me.cmd8.TabIndex = 117
        Me.cmd8.Text = "8"
        '
        'cmd9
        '
        Me.cmd9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd9.Appearance.Options.UseFont = True
        Me.cmd9.Location = New System.Drawing.Point(102, 120)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(35, 23)
        Me.cmd9.TabIndex = 118
        Me.cmd9.Text = "9"
        '
        'cmdDivide
        '
        Me.cmdDivide.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdDivide.Appearance.Options.UseFont = True
        Me.cmdDivide.Location = New System.Drawing.Point(153, 120)
        Me.cmdDivide.Name = "cmdDivide"
        Me.cmdDivide.Size = New System.Drawing.Size(35, 23)
        Me.cmdDivide.TabIndex = 119
        Me.cmdDivide.Text = "/"
        '
        'cmdPowerOf
        '
        Me.cmdPowerOf.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPowerOf.Appearance.Options.UseFont = True
        Me.cmdPowerOf.Location = New System.Drawing.Point(194, 120)
        Me.cmdPowerOf.Name = "cmdPowerOf"
        Me.cmdPowerOf.Size = New System.Drawing.Size(35, 23)
        Me.cmdPowerOf.TabIndex = 120
        Me.cmdPowerOf.Text = "x^"
        '
        'cmdSqrRoot
        '
        Me.cmdSqrRoot.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSqrRoot.Appearance.Options.UseFont = True
        Me.cmdSqrRoot.Location = New System.Drawing.Point(194, 149)
        Me.cmdSqrRoot.Name = "cmdSqrRoot"
        Me.cmdSqrRoot.Size = New System.Drawing.Size(35, 23)
        Me.cmdSqrRoot.TabIndex = 125
        Me.cmdSqrRoot.Text = "sqrt"
        '
        'cmdMultiply
        '
        Me.cmdMultiply.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMultiply.Appearance.Options.UseFont = True
        Me.cmdMultiply.Location = New System.Drawing.Point(153, 149)
        Me.cmdMultiply.Name = "cmdMultiply"
        Me.cmdMultiply.Size = New System.Drawing.Size(35, 23)
        Me.cmdMultiply.TabIndex = 124
        Me.cmdMultiply.Text = "*"
        '
        'cmd6
        '
        Me.cmd6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd6.Appearance.Options.UseFont = True
        Me.cmd6.Location = New System.Drawing.Point(102, 149)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(35, 23)
        Me.cmd6.TabIndex = 123
        Me.cmd6.Text = "6"
        '
        'cmd5
        '
        Me.cmd5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd5.Appearance.Options.UseFont = True
        Me.cmd5.Location = New System.Drawing.Point(61, 149)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(35, 23)
        Me.cmd5.TabIndex = 122
        Me.cmd5.Text = "5"
        '
        'cmd4
        '
        Me.cmd4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd4.Appearance.Options.UseFont = True
        Me.cmd4.Location = New System.Drawing.Point(20, 149)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(35, 23)
        Me.cmd4.TabIndex = 121
        Me.cmd4.Text = "4"
        '
        'cmdInverse
        '
        Me.cmdInverse.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdInverse.Appearance.Options.UseFont = True
        Me.cmdInverse.Location = New System.Drawing.Point(194, 178)
        Me.cmdInverse.Name = "cmdInverse"
        Me.cmdInverse.Size = New System.Drawing.Size(35, 23)
        Me.cmdInverse.TabIndex = 130
        Me.cmdInverse.Text = "1/x"
        '
        'cmdSubtract
        '
        Me.cmdSubtract.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSubtract.Appearance.Options.UseFont = True
        Me.cmdSubtract.Location = New System.Drawing.Point(153, 178)
        Me.cmdSubtract.Name = "cmdSubtract"
        Me.cmdSubtract.Size = New System.Drawing.Size(35, 23)
        Me.cmdSubtract.TabIndex = 129
        Me.cmdSubtract.Text = "-"
        '
        'cmd3
        '
        Me.cmd3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd3.Appearance.Options.UseFont = True
        Me.cmd3.Location = New System.Drawing.Point(102, 178)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(35, 23)
        Me.cmd3.TabIndex = 128
        Me.cmd3.Text = "3"
        '
        'cmd2
        '
        Me.cmd2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd2.Appearance.Options.UseFont = True
        Me.cmd2.Location = New System.Drawing.Point(61, 178)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(35, 23)
        Me.cmd2.TabIndex = 127
        Me.cmd2.Text = "2"
        '
        'cmd1
        '
        Me.cmd1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd1.Appearance.Options.UseFont = True
        Me.cmd1.Location = New System.Drawing.Point(20, 178)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(35, 23)
        Me.cmd1.TabIndex = 126
        Me.cmd1.Text = "1"
        '
        'cmdEqual
        '
        Me.cmdEqual.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdEqual.Appearance.ForeColor = System.Drawing.Color.Red
        Me.cmdEqual.Appearance.Options.UseFont = True
        Me.cmdEqual.Appearance.Options.UseForeColor = True
        Me.cmdEqual.Location = New System.Drawing.Point(194, 207)
        Me.cmdEqual.Name = "cmdEqual"
        Me.cmdEqual.Size = New System.Drawing.Size(35, 23)
        Me.cmdEqual.TabIndex = 135
        Me.cmdEqual.Text = "="
        '
        'cmdAdd
        '
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.Location = New System.Drawing.Point(153, 207)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(35, 23)
        Me.cmdAdd.TabIndex = 134
        Me.cmdAdd.Text = "+"
        '
        'cmdDecimal
        '
        Me.cmdDecimal.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdDecimal.Appearance.Options.UseFont = True
        Me.cmdDecimal.Location = New System.Drawing.Point(102, 207)
        Me.cmdDecimal.Name = "cmdDecimal"
        Me.cmdDecimal.Size = New System.Drawing.Size(35, 23)
        Me.cmdDecimal.TabIndex = 133
        Me.cmdDecimal.Text = "."
        '
        'cmdSign
        '
        Me.cmdSign.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSign.Appearance.Options.UseFont = True
        Me.cmdSign.Location = New System.Drawing.Point(61, 207)
        Me.cmdSign.Name = "cmdSign"
        Me.cmdSign.Size = New System.Drawing.Size(35, 23)
        Me.cmdSign.TabIndex = 132
        Me.cmdSign.Text = "+/-"
        '
        'cmd0
        '
        Me.cmd0.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmd0.Appearance.Options.UseFont = True
        Me.cmd0.Location = New System.Drawing.Point(20, 207)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(35, 23)
        Me.cmd0.TabIndex = 131
        Me.cmd0.Text = "0"
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Location = New System.Drawing.Point(20, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 23)
        Me.Button1.TabIndex = 136
        Me.Button1.Text = "&Tamam"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Location = New System.Drawing.Point(158, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 23)
        Me.Button2.TabIndex = 137
        Me.Button2.Text = "&Vazgeç"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lbl_baslik)
        Me.Panel1.Controls.Add(Me.lbl_Saat)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 14)
        Me.Panel1.TabIndex = 0
        '
        'lbl_baslik
        '
        Me.lbl_baslik.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_baslik.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_baslik.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl_baslik.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_baslik.Location = New System.Drawing.Point(0, 0)
        Me.lbl_baslik.Name = "lbl_baslik"
        Me.lbl_baslik.Size = New System.Drawing.Size(7, 13)
        Me.lbl_baslik.TabIndex = 0
        Me.lbl_baslik.Text = "*"
        '
        'lbl_Saat
        '
        Me.lbl_Saat.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_Saat.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Saat.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl_Saat.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl_Saat.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_Saat.Location = New System.Drawing.Point(233, 0)
        Me.lbl_Saat.Name = "lbl_Saat"
        Me.lbl_Saat.Size = New System.Drawing.Size(7, 13)
        Me.lbl_Saat.TabIndex = 1
        Me.lbl_Saat.Text = "*"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'CustomKeyboard1
        '
        Me.CustomKeyboard1.ActiveLayoutIndex = 0
        Me.CustomKeyboard1.BackColor = System.Drawing.Color.LightGray
        Me.CustomKeyboard1.DebugMode = False
        Layout1.Height = 207
        Layout1.KeyDescriptors.Add(Me.KDDisplay)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor1)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor2)
        Layout1.KeyDescriptors.Add(Me.KDMC)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor7)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor8)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor3)
        Layout1.KeyDescriptors.Add(Me.KDDivide)
        Layout1.KeyDescriptors.Add(Me.KDCe)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor4)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor5)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor6)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor9)
        Layout1.KeyDescriptors.Add(Me.KDC)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor10)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor11)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor12)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor13)
        Layout1.KeyDescriptors.Add(Me.KDEquals)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor0)
        Layout1.KeyDescriptors.Add(Me.KeyDescriptor14)
        Layout1.KeyDescriptors.Add(Me.KDPlusMinus)
        Layout1.KeyDescriptors.Add(Me.KDPlus)
        Layout1.Name = "Layout1"
        Layout1.Skin = Nothing
        Layout1.SkinDisabled = Nothing
        Layout1.SkinSelected = Nothing
        Layout1.UseSkin = Resco.Controls.Keyboard.SkinType.All
        Layout1.Width = 240
        Me.CustomKeyboard1.KeyboardLayouts.Add(Layout1)
        Me.CustomKeyboard1.Location = New System.Drawing.Point(3, 56)
        Me.CustomKeyboard1.Name = "CustomKeyboard1"
        Me.CustomKeyboard1.Size = New System.Drawing.Size(240, 207)
        Me.CustomKeyboard1.TabIndex = 2
        Me.CustomKeyboard1.TabStop = False
        '
        'frm_Calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.CustomKeyboard1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdEqual)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdDecimal)
        Me.Controls.Add(Me.cmdSign)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmdInverse)
        Me.Controls.Add(Me.cmdSubtract)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmdSqrRoot)
        Me.Controls.Add(Me.cmdMultiply)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmdPowerOf)
        Me.Controls.Add(Me.cmdDivide)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmdClearEntry)
        Me.Controls.Add(Me.cmdClearAll)
        Me.Controls.Add(Me.cmdBackspace)
        Me.Controls.Add(Me.textbox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Calculator"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Calculator"
        CType(Me.textbox1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents textbox1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdClearAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdBackspace As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClearEntry As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDivide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPowerOf As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSqrRoot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdMultiply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdInverse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSubtract As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEqual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDecimal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmd0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_baslik As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_Saat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CustomKeyboard1 As Resco.Controls.Keyboard.CustomKeyboard
    Friend WithEvents KDDisplay As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor1 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor2 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDMC As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor7 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor8 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor3 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDDivide As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDCe As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor4 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor5 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor6 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor9 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDC As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor10 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor11 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor12 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor13 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDEquals As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor0 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KeyDescriptor14 As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDPlusMinus As Resco.Controls.Keyboard.KeyDescriptor
    Friend WithEvents KDPlus As Resco.Controls.Keyboard.KeyDescriptor

End Class
