<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatForm
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StatForm))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblMediaInitialCounter = New System.Windows.Forms.Label
        Me.lblMediaCounter = New System.Windows.Forms.Label
        Me.lblMedia = New System.Windows.Forms.Label
        Me.lblSheets = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblStatusExplain = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblLifeCounter = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lblFirmwareVer = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblCWDchksum600 = New System.Windows.Forms.Label
        Me.lblCWDVer600 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCWDchksum300 = New System.Windows.Forms.Label
        Me.lblCWDVer300 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblMediaInitialCounter)
        Me.GroupBox3.Controls.Add(Me.lblMediaCounter)
        Me.GroupBox3.Controls.Add(Me.lblMedia)
        Me.GroupBox3.Controls.Add(Me.lblSheets)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.ProgressBar1)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(464, 86)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メディア情報"
        '
        'lblMediaInitialCounter
        '
        Me.lblMediaInitialCounter.Location = New System.Drawing.Point(170, 15)
        Me.lblMediaInitialCounter.Name = "lblMediaInitialCounter"
        Me.lblMediaInitialCounter.Size = New System.Drawing.Size(40, 18)
        Me.lblMediaInitialCounter.TabIndex = 20
        Me.lblMediaInitialCounter.Text = "---"
        Me.lblMediaInitialCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMediaCounter
        '
        Me.lblMediaCounter.Location = New System.Drawing.Point(120, 15)
        Me.lblMediaCounter.Name = "lblMediaCounter"
        Me.lblMediaCounter.Size = New System.Drawing.Size(40, 18)
        Me.lblMediaCounter.TabIndex = 19
        Me.lblMediaCounter.Text = "---"
        Me.lblMediaCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMedia
        '
        Me.lblMedia.Font = New System.Drawing.Font("MS UI Gothic", 18.0!)
        Me.lblMedia.Location = New System.Drawing.Point(11, 20)
        Me.lblMedia.Name = "lblMedia"
        Me.lblMedia.Size = New System.Drawing.Size(86, 50)
        Me.lblMedia.TabIndex = 18
        Me.lblMedia.Text = "5x3.5"
        Me.lblMedia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSheets
        '
        Me.lblSheets.ForeColor = System.Drawing.Color.Black
        Me.lblSheets.Location = New System.Drawing.Point(215, 15)
        Me.lblSheets.Name = "lblSheets"
        Me.lblSheets.Size = New System.Drawing.Size(100, 18)
        Me.lblSheets.TabIndex = 17
        Me.lblSheets.Text = "枚"
        Me.lblSheets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(257, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 19)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "50%"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(397, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 19)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "100%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(123, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 19)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "0%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(120, 37)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(330, 25)
        Me.ProgressBar1.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(160, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 19)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "/"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblStatusExplain)
        Me.GroupBox4.Controls.Add(Me.txtStatus)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(9, 98)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(464, 116)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "プリンターステータス"
        '
        'lblStatusExplain
        '
        Me.lblStatusExplain.Location = New System.Drawing.Point(120, 42)
        Me.lblStatusExplain.Name = "lblStatusExplain"
        Me.lblStatusExplain.Size = New System.Drawing.Size(330, 60)
        Me.lblStatusExplain.TabIndex = 6
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(120, 18)
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(330, 19)
        Me.txtStatus.TabIndex = 4
        Me.txtStatus.TabStop = False
        Me.txtStatus.Text = "オフライン"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 70)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblLifeCounter)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(8, 220)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 45)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "トータルカウント"
        '
        'lblLifeCounter
        '
        Me.lblLifeCounter.Location = New System.Drawing.Point(14, 18)
        Me.lblLifeCounter.Name = "lblLifeCounter"
        Me.lblLifeCounter.Size = New System.Drawing.Size(76, 18)
        Me.lblLifeCounter.TabIndex = 9
        Me.lblLifeCounter.Text = "---"
        Me.lblLifeCounter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblFirmwareVer)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(227, 220)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(246, 45)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "プリンタファームウェアバージョン"
        '
        'lblFirmwareVer
        '
        Me.lblFirmwareVer.Location = New System.Drawing.Point(13, 18)
        Me.lblFirmwareVer.Name = "lblFirmwareVer"
        Me.lblFirmwareVer.Size = New System.Drawing.Size(219, 18)
        Me.lblFirmwareVer.TabIndex = 13
        Me.lblFirmwareVer.Text = "---"
        Me.lblFirmwareVer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblSerialNo)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(8, 271)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(465, 39)
        Me.GroupBox7.TabIndex = 22
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "プリンタシリアルナンバー"
        '
        'lblSerialNo
        '
        Me.lblSerialNo.Location = New System.Drawing.Point(11, 16)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(440, 16)
        Me.lblSerialNo.TabIndex = 7
        Me.lblSerialNo.Text = "---"
        Me.lblSerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox2)
        Me.GroupBox8.Controls.Add(Me.GroupBox1)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(8, 316)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(465, 127)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "色制御データ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblCWDchksum600)
        Me.GroupBox2.Controls.Add(Me.lblCWDVer600)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(6, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(453, 50)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " 600dpi"
        '
        'lblCWDchksum600
        '
        Me.lblCWDchksum600.Location = New System.Drawing.Point(390, 12)
        Me.lblCWDchksum600.Name = "lblCWDchksum600"
        Me.lblCWDchksum600.Size = New System.Drawing.Size(50, 32)
        Me.lblCWDchksum600.TabIndex = 24
        Me.lblCWDchksum600.Text = "---"
        Me.lblCWDchksum600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCWDVer600
        '
        Me.lblCWDVer600.Location = New System.Drawing.Point(91, 12)
        Me.lblCWDVer600.Name = "lblCWDVer600"
        Me.lblCWDVer600.Size = New System.Drawing.Size(180, 32)
        Me.lblCWDVer600.TabIndex = 23
        Me.lblCWDVer600.Text = "---"
        Me.lblCWDVer600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(273, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 32)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "チェックサム"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(7, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "バージョン"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(6, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(445, 30)
        Me.Label12.TabIndex = 22
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCWDchksum300)
        Me.GroupBox1.Controls.Add(Me.lblCWDVer300)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 50)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " 300dpi"
        '
        'lblCWDchksum300
        '
        Me.lblCWDchksum300.Location = New System.Drawing.Point(390, 12)
        Me.lblCWDchksum300.Name = "lblCWDchksum300"
        Me.lblCWDchksum300.Size = New System.Drawing.Size(50, 32)
        Me.lblCWDchksum300.TabIndex = 22
        Me.lblCWDchksum300.Text = "---"
        Me.lblCWDchksum300.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCWDVer300
        '
        Me.lblCWDVer300.Location = New System.Drawing.Point(91, 12)
        Me.lblCWDVer300.Name = "lblCWDVer300"
        Me.lblCWDVer300.Size = New System.Drawing.Size(180, 32)
        Me.lblCWDVer300.TabIndex = 21
        Me.lblCWDVer300.Text = "---"
        Me.lblCWDVer300.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(273, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 32)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "チェックサム"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(7, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "バージョン"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(445, 30)
        Me.Label11.TabIndex = 20
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Name = "StatForm"
        Me.Size = New System.Drawing.Size(486, 452)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSheets As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblStatusExplain As System.Windows.Forms.Label
    Friend WithEvents lblLifeCounter As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareVer As System.Windows.Forms.Label
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblCWDVer300 As System.Windows.Forms.Label
    Friend WithEvents lblCWDchksum600 As System.Windows.Forms.Label
    Friend WithEvents lblCWDVer600 As System.Windows.Forms.Label
    Friend WithEvents lblCWDchksum300 As System.Windows.Forms.Label
    Friend WithEvents lblMedia As System.Windows.Forms.Label
    Friend WithEvents lblMediaInitialCounter As System.Windows.Forms.Label
    Friend WithEvents lblMediaCounter As System.Windows.Forms.Label

End Class
