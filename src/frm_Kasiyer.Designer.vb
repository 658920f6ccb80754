<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Kasiyer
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
        Me.sec_kasa = New DevExpress.XtraEditors.LookUpEdit
        Me.sec_magaza = New DevExpress.XtraEditors.LookUpEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        CType(Me.sec_kasa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sec_magaza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sec_kasa
        '
        Me.sec_kasa.Location = New System.Drawing.Point(4, 4)
        Me.sec_kasa.Name = "sec_kasa"
        Me.sec_kasa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_kasa.Properties.NullText = ""
        Me.sec_kasa.Size = New System.Drawing.Size(232, 20)
        Me.sec_kasa.TabIndex = 0
        '
        'sec_magaza
        '
        Me.sec_magaza.Location = New System.Drawing.Point(4, 28)
        Me.sec_magaza.Name = "sec_magaza"
        Me.sec_magaza.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sec_magaza.Properties.NullText = ""
        Me.sec_magaza.Size = New System.Drawing.Size(232, 20)
        Me.sec_magaza.TabIndex = 1
        '
        'DateEdit1
        '
        Me.DateEdit1.Location = New System.Drawing.Point(4, 52)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.DateEdit1.Size = New System.Drawing.Size(232, 20)
        Me.DateEdit1.TabIndex = 2
        '
        'frm_Kasiyer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 290)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.sec_magaza)
        Me.Controls.Add(Me.sec_kasa)
        Me.Name = "frm_Kasiyer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kasiyer"
        CType(Me.sec_kasa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sec_magaza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sec_kasa As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents sec_magaza As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
End Class
