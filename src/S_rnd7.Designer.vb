<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd7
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
        Me.CmdSSS = New System.Windows.Forms.Button()
        Me.TXT7 = New System.Windows.Forms.TextBox()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdCK = New System.Windows.Forms.Button()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CmdSSS
        '
        Me.CmdSSS.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSSS.Location = New System.Drawing.Point(227, 257)
        Me.CmdSSS.Name = "CmdSSS"
        Me.CmdSSS.Size = New System.Drawing.Size(88, 25)
        Me.CmdSSS.TabIndex = 19
        Me.CmdSSS.Text = "登録(&U)"
        Me.CmdSSS.UseVisualStyleBackColor = True
        '
        'TXT7
        '
        Me.TXT7.BackColor = System.Drawing.SystemColors.Window
        Me.TXT7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT7.Location = New System.Drawing.Point(15, 114)
        Me.TXT7.Multiline = True
        Me.TXT7.Name = "TXT7"
        Me.TXT7.Size = New System.Drawing.Size(304, 85)
        Me.TXT7.TabIndex = 26
        Me.TXT7.TabStop = False
        Me.TXT7.Text = "本ソフトウェアをご使用になりたい場合は、送金の手続きを行ってﾕｰｻﾞｰIDを取得してくだ" & _
    "さい。送金の方法については、添付のREADME.TXTおよびﾍﾙﾌﾟをご参照してください。"
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(16, 221)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(278, 15)
        Me.LB2.TabIndex = 25
        Me.LB2.Text = "※ライト(L2）以前のIDはご使用になれません。"
        '
        'TXT3
        '
        Me.TXT3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT3.Location = New System.Drawing.Point(110, 73)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(205, 22)
        Me.TXT3.TabIndex = 18
        '
        'TXT1
        '
        Me.TXT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TXT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(110, 43)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.ReadOnly = True
        Me.TXT1.Size = New System.Drawing.Size(205, 22)
        Me.TXT1.TabIndex = 24
        Me.TXT1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "ユーザーＩＤ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "識別コード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "識別コードに対応したユーザーＩＤを登録してください。"
        '
        'CmdCK
        '
        Me.CmdCK.Location = New System.Drawing.Point(15, 257)
        Me.CmdCK.Name = "CmdCK"
        Me.CmdCK.Size = New System.Drawing.Size(85, 25)
        Me.CmdCK.TabIndex = 20
        Me.CmdCK.Text = "識別テスト"
        Me.CmdCK.UseVisualStyleBackColor = True
        Me.CmdCK.Visible = False
        '
        'TXT2
        '
        Me.TXT2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT2.Location = New System.Drawing.Point(130, 257)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(74, 22)
        Me.TXT2.TabIndex = 27
        Me.TXT2.Visible = False
        '
        'S_rnd7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 294)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.CmdSSS)
        Me.Controls.Add(Me.TXT7)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdCK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S_rnd7"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ユーザーＩＤ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdSSS As System.Windows.Forms.Button
    Friend WithEvents TXT7 As System.Windows.Forms.TextBox
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdCK As System.Windows.Forms.Button
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
End Class
