<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputKeyboard
    Inherits Resco.Controls.Keyboard.CustomKeyboard

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            Me.RemoveKeyDescriptors(MyBase.KeyboardLayouts(InputModeType.Alpha))
            RemoveKeyDescriptors(MyBase.KeyboardLayouts(InputModeType.AlphaShift))
            RemoveKeyDescriptors(MyBase.KeyboardLayouts(InputModeType.Numeric))
            RemoveKeyDescriptors(MyBase.KeyboardLayouts(InputModeType.Symbols))
        Else
            AlphaKeyDescriptors = Nothing
            AlphaShiftKeyDescriptors = Nothing
            NumericKeyDescriptors = Nothing
            SymbolsKeyDescriptors = Nothing
        End If
        If disposing AndAlso (components IsNot Nothing) Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputKeyboard))
        Dim Layout1 As Resco.Controls.Keyboard.Layout = New Resco.Controls.Keyboard.Layout()
        Dim Layout2 As Resco.Controls.Keyboard.Layout = New Resco.Controls.Keyboard.Layout()
        Dim Layout3 As Resco.Controls.Keyboard.Layout = New Resco.Controls.Keyboard.Layout()
        Dim Layout4 As Resco.Controls.Keyboard.Layout = New Resco.Controls.Keyboard.Layout()
        Me.SuspendLayout()
        '
        'InputKeyboard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Layout1.Height = 162
        Layout1.Name = "Alpha"
        Layout1.Skin = My.Resources.Resources.Alpha
        Layout1.SkinDisabled = Nothing
        Layout1.SkinSelected = My.Resources.Resources.AlphaPressed
        Layout1.UseSkin = Resco.Controls.Keyboard.SkinType.AllKeys
        Layout1.Width = 240
        Layout2.Height = 162
        Layout2.Name = "AlphaShift"
        Layout2.Skin = My.Resources.Resources.AlphaShift
        Layout2.SkinDisabled = Nothing
        Layout2.SkinSelected = My.Resources.Resources.AlphaShiftPressed
        Layout2.UseSkin = Resco.Controls.Keyboard.SkinType.AllKeys
        Layout2.Width = 240
        Layout3.Height = 162
        Layout3.Name = "Numeric"
        Layout3.Skin = My.Resources.Resources.Numeric
        Layout3.SkinDisabled = Nothing
        Layout3.SkinSelected = My.Resources.Resources.NumericPressed
        Layout3.UseSkin = Resco.Controls.Keyboard.SkinType.AllKeys
        Layout3.Width = 240
        Layout4.Height = 162
        Layout4.Name = "Symbols"
        Layout4.Skin = My.Resources.Resources.Symbols
        Layout4.SkinDisabled = Nothing
        Layout4.SkinSelected = My.Resources.Resources.SymbolsPressed
        Layout4.UseSkin = Resco.Controls.Keyboard.SkinType.AllKeys
        Layout4.Width = 240
        Me.KeyboardLayouts.Add(Layout1)
        Me.KeyboardLayouts.Add(Layout2)
        Me.KeyboardLayouts.Add(Layout3)
        Me.KeyboardLayouts.Add(Layout4)
        Me.Name = "InputKeyboard"
        Me.ResumeLayout(False)

    End Sub
End Class
