<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sltmain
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
        Me.WakuTmr = New System.Windows.Forms.Timer(Me.components)
        Me.LB1 = New System.Windows.Forms.Label()
        Me.BOT1 = New System.Windows.Forms.Label()
        Me.CmdLV = New System.Windows.Forms.Button()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.PicBack = New System.Windows.Forms.PictureBox()
        Me.Drmg0 = New System.Windows.Forms.PictureBox()
        Me.Drmg1 = New System.Windows.Forms.PictureBox()
        Me.Drmg2 = New System.Windows.Forms.PictureBox()
        Me.SndLLL = New System.Windows.Forms.Button()
        Me.DMLB1 = New System.Windows.Forms.Label()
        Me.DMLB2 = New System.Windows.Forms.Label()
        Me.CmdSample = New System.Windows.Forms.Label()
        CType(Me.PicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Drmg0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Drmg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Drmg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WakuTmr
        '
        '
        'LB1
        '
        Me.LB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB1.Location = New System.Drawing.Point(142, 51)
        Me.LB1.Name = "LB1"
        Me.LB1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.LB1.Size = New System.Drawing.Size(99, 44)
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "LB1"
        Me.LB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BOT1
        '
        Me.BOT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BOT1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BOT1.Location = New System.Drawing.Point(508, 290)
        Me.BOT1.Name = "BOT1"
        Me.BOT1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.BOT1.Size = New System.Drawing.Size(69, 32)
        Me.BOT1.TabIndex = 1
        Me.BOT1.Text = "BOT1"
        Me.BOT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdLV
        '
        Me.CmdLV.Location = New System.Drawing.Point(29, 145)
        Me.CmdLV.Name = "CmdLV"
        Me.CmdLV.Size = New System.Drawing.Size(204, 27)
        Me.CmdLV.TabIndex = 2
        Me.CmdLV.Text = "回転チェック用　表示"
        Me.CmdLV.UseVisualStyleBackColor = True
        Me.CmdLV.Visible = False
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(291, 72)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(25, 12)
        Me.LB2.TabIndex = 4
        Me.LB2.Text = "LB2"
        '
        'PicBack
        '
        Me.PicBack.Location = New System.Drawing.Point(318, 94)
        Me.PicBack.Name = "PicBack"
        Me.PicBack.Size = New System.Drawing.Size(372, 127)
        Me.PicBack.TabIndex = 8
        Me.PicBack.TabStop = False
        '
        'Drmg0
        '
        Me.Drmg0.Location = New System.Drawing.Point(634, 265)
        Me.Drmg0.Name = "Drmg0"
        Me.Drmg0.Size = New System.Drawing.Size(56, 48)
        Me.Drmg0.TabIndex = 9
        Me.Drmg0.TabStop = False
        '
        'Drmg1
        '
        Me.Drmg1.Location = New System.Drawing.Point(707, 265)
        Me.Drmg1.Name = "Drmg1"
        Me.Drmg1.Size = New System.Drawing.Size(56, 48)
        Me.Drmg1.TabIndex = 10
        Me.Drmg1.TabStop = False
        '
        'Drmg2
        '
        Me.Drmg2.Location = New System.Drawing.Point(785, 265)
        Me.Drmg2.Name = "Drmg2"
        Me.Drmg2.Size = New System.Drawing.Size(56, 48)
        Me.Drmg2.TabIndex = 11
        Me.Drmg2.TabStop = False
        '
        'SndLLL
        '
        Me.SndLLL.Location = New System.Drawing.Point(725, 28)
        Me.SndLLL.Name = "SndLLL"
        Me.SndLLL.Size = New System.Drawing.Size(98, 20)
        Me.SndLLL.TabIndex = 13
        Me.SndLLL.Text = "マイク入力チェック用"
        Me.SndLLL.UseVisualStyleBackColor = True
        Me.SndLLL.Visible = False
        '
        'DMLB1
        '
        Me.DMLB1.Location = New System.Drawing.Point(65, 51)
        Me.DMLB1.Name = "DMLB1"
        Me.DMLB1.Size = New System.Drawing.Size(50, 28)
        Me.DMLB1.TabIndex = 14
        Me.DMLB1.Text = "DMLB1"
        Me.DMLB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DMLB1.Visible = False
        '
        'DMLB2
        '
        Me.DMLB2.Location = New System.Drawing.Point(65, 79)
        Me.DMLB2.Name = "DMLB2"
        Me.DMLB2.Size = New System.Drawing.Size(50, 28)
        Me.DMLB2.TabIndex = 15
        Me.DMLB2.Text = "DMLB2"
        Me.DMLB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DMLB2.Visible = False
        '
        'CmdSample
        '
        Me.CmdSample.BackColor = System.Drawing.Color.White
        Me.CmdSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmdSample.ForeColor = System.Drawing.Color.Black
        Me.CmdSample.Location = New System.Drawing.Point(254, 341)
        Me.CmdSample.Name = "CmdSample"
        Me.CmdSample.Size = New System.Drawing.Size(365, 24)
        Me.CmdSample.TabIndex = 17
        Me.CmdSample.Text = "*** 試用版のテスト中 ***"
        Me.CmdSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sltmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 527)
        Me.Controls.Add(Me.CmdSample)
        Me.Controls.Add(Me.DMLB2)
        Me.Controls.Add(Me.DMLB1)
        Me.Controls.Add(Me.SndLLL)
        Me.Controls.Add(Me.Drmg2)
        Me.Controls.Add(Me.Drmg1)
        Me.Controls.Add(Me.Drmg0)
        Me.Controls.Add(Me.PicBack)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.CmdLV)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.BOT1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Sltmain"
        Me.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽選画面"
        CType(Me.PicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Drmg0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Drmg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Drmg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WakuTmr As System.Windows.Forms.Timer
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents BOT1 As System.Windows.Forms.Label
    Friend WithEvents CmdLV As System.Windows.Forms.Button
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents PicBack As System.Windows.Forms.PictureBox
    Friend WithEvents Drmg0 As System.Windows.Forms.PictureBox
    Friend WithEvents Drmg1 As System.Windows.Forms.PictureBox
    Friend WithEvents Drmg2 As System.Windows.Forms.PictureBox
    Friend WithEvents SndLLL As System.Windows.Forms.Button
    Friend WithEvents DMLB1 As System.Windows.Forms.Label
    Friend WithEvents DMLB2 As System.Windows.Forms.Label
    Friend WithEvents CmdSample As System.Windows.Forms.Label
End Class
