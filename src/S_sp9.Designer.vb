<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_sp9
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LB9 = New System.Windows.Forms.Label()
        Me.LB8 = New System.Windows.Forms.Label()
        Me.LB7 = New System.Windows.Forms.Label()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LB101 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OPA2 = New System.Windows.Forms.RadioButton()
        Me.OPA1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.LB105 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OPB2 = New System.Windows.Forms.RadioButton()
        Me.OPB1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OPC2 = New System.Windows.Forms.RadioButton()
        Me.OPC1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB9
        '
        Me.LB9.AutoSize = True
        Me.LB9.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB9.Location = New System.Drawing.Point(257, 210)
        Me.LB9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB9.Name = "LB9"
        Me.LB9.Size = New System.Drawing.Size(35, 11)
        Me.LB9.TabIndex = 138
        Me.LB9.Text = "*****"
        Me.LB9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB8
        '
        Me.LB8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB8.Location = New System.Drawing.Point(34, 196)
        Me.LB8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB8.Name = "LB8"
        Me.LB8.Size = New System.Drawing.Size(286, 19)
        Me.LB8.TabIndex = 137
        Me.LB8.Text = "スタートして"
        Me.LB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB7
        '
        Me.LB7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB7.Location = New System.Drawing.Point(34, 49)
        Me.LB7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB7.Name = "LB7"
        Me.LB7.Size = New System.Drawing.Size(286, 19)
        Me.LB7.TabIndex = 136
        Me.LB7.Text = "すろろっと抽選会"
        Me.LB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PIC1
        '
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.Location = New System.Drawing.Point(17, 39)
        Me.PIC1.Margin = New System.Windows.Forms.Padding(4)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(320, 188)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC1.TabIndex = 135
        Me.PIC1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "抽選画面"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(372, 95)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "大きさ"
        '
        'LB101
        '
        Me.LB101.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB101.Location = New System.Drawing.Point(14, 264)
        Me.LB101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB101.Name = "LB101"
        Me.LB101.Size = New System.Drawing.Size(323, 19)
        Me.LB101.TabIndex = 147
        Me.LB101.Text = "LB101-画面解像度"
        Me.LB101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OPA2)
        Me.GroupBox2.Controls.Add(Me.OPA1)
        Me.GroupBox2.Location = New System.Drawing.Point(468, 32)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(220, 40)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'OPA2
        '
        Me.OPA2.AutoSize = True
        Me.OPA2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPA2.Location = New System.Drawing.Point(120, 15)
        Me.OPA2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPA2.Name = "OPA2"
        Me.OPA2.Size = New System.Drawing.Size(55, 19)
        Me.OPA2.TabIndex = 1
        Me.OPA2.TabStop = True
        Me.OPA2.Text = "任意"
        Me.ToolTip1.SetToolTip(Me.OPA2, "ドラムサイズを任意に設定します。")
        Me.OPA2.UseVisualStyleBackColor = True
        '
        'OPA1
        '
        Me.OPA1.AutoSize = True
        Me.OPA1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPA1.Location = New System.Drawing.Point(25, 15)
        Me.OPA1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPA1.Name = "OPA1"
        Me.OPA1.Size = New System.Drawing.Size(55, 19)
        Me.OPA1.TabIndex = 0
        Me.OPA1.TabStop = True
        Me.OPA1.Text = "自動"
        Me.ToolTip1.SetToolTip(Me.OPA1, "ドラムサイズを自動にします。")
        Me.OPA1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(372, 49)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 15)
        Me.Label6.TabIndex = 148
        Me.Label6.Text = "サイズ"
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(600, 265)
        Me.CmdUpd.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 150
        Me.CmdUpd.Text = "登録(&U)"
        Me.ToolTip1.SetToolTip(Me.CmdUpd, "設定を登録します。")
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'NUM1
        '
        Me.NUM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUM1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM1.Location = New System.Drawing.Point(468, 93)
        Me.NUM1.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUM1.Minimum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(60, 22)
        Me.NUM1.TabIndex = 1
        Me.NUM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUM1.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'LB105
        '
        Me.LB105.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB105.Location = New System.Drawing.Point(550, 93)
        Me.LB105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB105.Name = "LB105"
        Me.LB105.Size = New System.Drawing.Size(159, 19)
        Me.LB105.TabIndex = 157
        Me.LB105.Text = "(0000-0000)"
        Me.LB105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OPB2)
        Me.GroupBox1.Controls.Add(Me.OPB1)
        Me.GroupBox1.Location = New System.Drawing.Point(468, 132)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(220, 40)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'OPB2
        '
        Me.OPB2.AutoSize = True
        Me.OPB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPB2.Location = New System.Drawing.Point(120, 15)
        Me.OPB2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPB2.Name = "OPB2"
        Me.OPB2.Size = New System.Drawing.Size(70, 19)
        Me.OPB2.TabIndex = 1
        Me.OPB2.TabStop = True
        Me.OPB2.Text = "非表示"
        Me.ToolTip1.SetToolTip(Me.OPB2, "表題文字を非表示にします。")
        Me.OPB2.UseVisualStyleBackColor = True
        '
        'OPB1
        '
        Me.OPB1.AutoSize = True
        Me.OPB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPB1.Location = New System.Drawing.Point(25, 15)
        Me.OPB1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPB1.Name = "OPB1"
        Me.OPB1.Size = New System.Drawing.Size(55, 19)
        Me.OPB1.TabIndex = 0
        Me.OPB1.TabStop = True
        Me.OPB1.Text = "表示"
        Me.ToolTip1.SetToolTip(Me.OPB1, "表題文字を表示します。")
        Me.OPB1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(372, 149)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "表題文字"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OPC2)
        Me.GroupBox3.Controls.Add(Me.OPC1)
        Me.GroupBox3.Location = New System.Drawing.Point(468, 187)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(220, 40)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'OPC2
        '
        Me.OPC2.AutoSize = True
        Me.OPC2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC2.Location = New System.Drawing.Point(120, 15)
        Me.OPC2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC2.Name = "OPC2"
        Me.OPC2.Size = New System.Drawing.Size(70, 19)
        Me.OPC2.TabIndex = 1
        Me.OPC2.TabStop = True
        Me.OPC2.Text = "非表示"
        Me.ToolTip1.SetToolTip(Me.OPC2, "状態文字を非表示にします。")
        Me.OPC2.UseVisualStyleBackColor = True
        '
        'OPC1
        '
        Me.OPC1.AutoSize = True
        Me.OPC1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC1.Location = New System.Drawing.Point(25, 15)
        Me.OPC1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC1.Name = "OPC1"
        Me.OPC1.Size = New System.Drawing.Size(55, 19)
        Me.OPC1.TabIndex = 0
        Me.OPC1.TabStop = True
        Me.OPC1.Text = "表示"
        Me.ToolTip1.SetToolTip(Me.OPC1, "状態文字を表示します。")
        Me.OPC1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(372, 204)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "状態文字"
        '
        'S_sp9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 300)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LB105)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LB101)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LB9)
        Me.Controls.Add(Me.LB8)
        Me.Controls.Add(Me.LB7)
        Me.Controls.Add(Me.PIC1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S_sp9"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－ドラムサイズ"
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB9 As System.Windows.Forms.Label
    Friend WithEvents LB8 As System.Windows.Forms.Label
    Friend WithEvents LB7 As System.Windows.Forms.Label
    Friend WithEvents PIC1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LB101 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OPA2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPA1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB105 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OPB2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPB1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OPC2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPC1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
