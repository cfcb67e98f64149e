<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_spa
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUN1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUN2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUN3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUN4 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NUN5 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUN6 = New System.Windows.Forms.NumericUpDown()
        Me.CmdAuto = New System.Windows.Forms.Button()
        Me.CmdTst1 = New System.Windows.Forms.Button()
        Me.CmdTst2 = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUN6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "回転間隔1"
        '
        'NUN1
        '
        Me.NUN1.Location = New System.Drawing.Point(125, 15)
        Me.NUN1.Name = "NUN1"
        Me.NUN1.Size = New System.Drawing.Size(90, 26)
        Me.NUN1.TabIndex = 1
        Me.NUN1.Minimum = 1
        Me.NUN1.Maximum = 200
        Me.NUN1.Value = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "回転間隔2"
        '
        'NUN2
        '
        Me.NUN2.Location = New System.Drawing.Point(125, 55)
        Me.NUN2.Name = "NUN2"
        Me.NUN2.Size = New System.Drawing.Size(90, 26)
        Me.NUN2.TabIndex = 3
        Me.NUN2.Minimum = 1
        Me.NUN2.Maximum = 200
        Me.NUN2.Value = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "回転間隔3"
        '
        'NUN3
        '
        Me.NUN3.Location = New System.Drawing.Point(125, 95)
        Me.NUN3.Name = "NUN3"
        Me.NUN3.Size = New System.Drawing.Size(90, 26)
        Me.NUN3.TabIndex = 5
        Me.NUN3.Minimum = 1
        Me.NUN3.Maximum = 200
        Me.NUN3.Value = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(255, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "最高速度1"
        '
        'NUN4
        '
        Me.NUN4.Location = New System.Drawing.Point(365, 15)
        Me.NUN4.Name = "NUN4"
        Me.NUN4.Size = New System.Drawing.Size(90, 26)
        Me.NUN4.TabIndex = 7
        Me.NUN4.Minimum = 1
        Me.NUN4.Maximum = 200
        Me.NUN4.Value = 1
        Me.NUN4.DecimalPlaces = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(255, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "最高速度2"
        '
        'NUN5
        '
        Me.NUN5.Location = New System.Drawing.Point(365, 55)
        Me.NUN5.Name = "NUN5"
        Me.NUN5.Size = New System.Drawing.Size(90, 26)
        Me.NUN5.TabIndex = 9
        Me.NUN5.Minimum = 1
        Me.NUN5.Maximum = 200
        Me.NUN5.Value = 1
        Me.NUN5.DecimalPlaces = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(255, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "最高速度3"
        '
        'NUN6
        '
        Me.NUN6.Location = New System.Drawing.Point(365, 95)
        Me.NUN6.Name = "NUN6"
        Me.NUN6.Size = New System.Drawing.Size(90, 26)
        Me.NUN6.TabIndex = 11
        Me.NUN6.Minimum = 1
        Me.NUN6.Maximum = 200
        Me.NUN6.Value = 1
        Me.NUN6.DecimalPlaces = 1
        '
        'CmdAuto
        '
        Me.CmdAuto.Location = New System.Drawing.Point(15, 140)
        Me.CmdAuto.Name = "CmdAuto"
        Me.CmdAuto.Size = New System.Drawing.Size(120, 32)
        Me.CmdAuto.TabIndex = 12
        Me.CmdAuto.Text = "自動設定(&A)"
        '
        'CmdTst1
        '
        Me.CmdTst1.Location = New System.Drawing.Point(145, 140)
        Me.CmdTst1.Name = "CmdTst1"
        Me.CmdTst1.Size = New System.Drawing.Size(120, 32)
        Me.CmdTst1.TabIndex = 13
        Me.CmdTst1.Text = "測定テスト(&M)"
        '
        'CmdTst2
        '
        Me.CmdTst2.Location = New System.Drawing.Point(275, 140)
        Me.CmdTst2.Name = "CmdTst2"
        Me.CmdTst2.Size = New System.Drawing.Size(100, 32)
        Me.CmdTst2.TabIndex = 14
        Me.CmdTst2.Text = "テスト(&T)"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(385, 140)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 15
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_spa
        '
        Me.ClientSize = New System.Drawing.Size(500, 185)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUN1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUN2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUN3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUN4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NUN5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NUN6)
        Me.Controls.Add(Me.CmdAuto)
        Me.Controls.Add(Me.CmdTst1)
        Me.Controls.Add(Me.CmdTst2)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_spa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－ドラムスピード"
        CType(Me.NUN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUN6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUN1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUN2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUN3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUN4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NUN5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUN6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmdAuto As System.Windows.Forms.Button
    Friend WithEvents CmdTst1 As System.Windows.Forms.Button
    Friend WithEvents CmdTst2 As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class
