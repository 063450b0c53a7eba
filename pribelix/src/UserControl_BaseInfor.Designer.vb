<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_BaseInfor
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl_BaseInfor))
		Me.Label_jyts = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label_zzj = New System.Windows.Forms.Label
		Me.Label_cszj = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label_C2 = New System.Windows.Forms.Label
		Me.Label_C1 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label_zhange = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label_meirizhangfu = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label_zhangfu = New System.Windows.Forms.Label
		Me.Label_A3 = New System.Windows.Forms.Label
		Me.Label_A4 = New System.Windows.Forms.Label
		Me.Label_A5 = New System.Windows.Forms.Label
		Me.Label_A6 = New System.Windows.Forms.Label
		Me.Label_A7 = New System.Windows.Forms.Label
		Me.Label_A8 = New System.Windows.Forms.Label
		Me.Label_B1 = New System.Windows.Forms.Label
		Me.Label_B2 = New System.Windows.Forms.Label
		Me.Label_B3 = New System.Windows.Forms.Label
		Me.Label_B4 = New System.Windows.Forms.Label
		Me.Label_B5 = New System.Windows.Forms.Label
		Me.Label_C4 = New System.Windows.Forms.Label
		Me.Label_C3 = New System.Windows.Forms.Label
		Me.Label_C6 = New System.Windows.Forms.Label
		Me.Label_C5 = New System.Windows.Forms.Label
		Me.Label_A1 = New System.Windows.Forms.Label
		Me.Label_A2 = New System.Windows.Forms.Label
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label_jyts
		'
		Me.Label_jyts.AutoSize = True
		Me.Label_jyts.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_jyts.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_jyts.ForeColor = System.Drawing.Color.Silver
		Me.Label_jyts.Location = New System.Drawing.Point(708, 78)
		Me.Label_jyts.Name = "Label_jyts"
		Me.Label_jyts.Size = New System.Drawing.Size(23, 14)
		Me.Label_jyts.TabIndex = 7
		Me.Label_jyts.Text = "--"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Silver
		Me.Label4.Location = New System.Drawing.Point(620, 76)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(82, 14)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "交易天数："
		'
		'Label_zzj
		'
		Me.Label_zzj.AutoSize = True
		Me.Label_zzj.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_zzj.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_zzj.Location = New System.Drawing.Point(263, 68)
		Me.Label_zzj.Name = "Label_zzj"
		Me.Label_zzj.Size = New System.Drawing.Size(36, 24)
		Me.Label_zzj.TabIndex = 5
		Me.Label_zzj.Text = "--"
		'
		'Label_cszj
		'
		Me.Label_cszj.AutoSize = True
		Me.Label_cszj.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_cszj.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_cszj.ForeColor = System.Drawing.Color.Silver
		Me.Label_cszj.Location = New System.Drawing.Point(264, 112)
		Me.Label_cszj.Name = "Label_cszj"
		Me.Label_cszj.Size = New System.Drawing.Size(23, 14)
		Me.Label_cszj.TabIndex = 4
		Me.Label_cszj.Text = "--"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label3.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label3.Location = New System.Drawing.Point(170, 68)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(98, 21)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "总资金："
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Silver
		Me.Label2.Location = New System.Drawing.Point(172, 113)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(82, 14)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "初始资金："
		'
		'Label_C2
		'
		Me.Label_C2.AutoSize = True
		Me.Label_C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C2.Location = New System.Drawing.Point(652, 234)
		Me.Label_C2.Name = "Label_C2"
		Me.Label_C2.Size = New System.Drawing.Size(119, 12)
		Me.Label_C2.TabIndex = 1
		Me.Label_C2.Text = "跌幅超过8%的天数：0"
		'
		'Label_C1
		'
		Me.Label_C1.AutoSize = True
		Me.Label_C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C1.Location = New System.Drawing.Point(650, 207)
		Me.Label_C1.Name = "Label_C1"
		Me.Label_C1.Size = New System.Drawing.Size(119, 12)
		Me.Label_C1.TabIndex = 0
		Me.Label_C1.Text = "涨幅超过8%的天数：0"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 10000
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(47, 57)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(107, 71)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 8
		Me.PictureBox1.TabStop = False
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Silver
		Me.Label5.Location = New System.Drawing.Point(402, 76)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(67, 14)
		Me.Label5.TabIndex = 11
		Me.Label5.Text = "涨跌额："
		'
		'Label_zhange
		'
		Me.Label_zhange.AutoSize = True
		Me.Label_zhange.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_zhange.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_zhange.ForeColor = System.Drawing.Color.Silver
		Me.Label_zhange.Location = New System.Drawing.Point(471, 76)
		Me.Label_zhange.Name = "Label_zhange"
		Me.Label_zhange.Size = New System.Drawing.Size(23, 14)
		Me.Label_zhange.TabIndex = 12
		Me.Label_zhange.Text = "--"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.Silver
		Me.Label12.Location = New System.Drawing.Point(590, 110)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(112, 14)
		Me.Label12.TabIndex = 13
		Me.Label12.Text = "平均每日涨幅："
		'
		'Label_meirizhangfu
		'
		Me.Label_meirizhangfu.AutoSize = True
		Me.Label_meirizhangfu.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_meirizhangfu.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_meirizhangfu.ForeColor = System.Drawing.Color.Silver
		Me.Label_meirizhangfu.Location = New System.Drawing.Point(708, 109)
		Me.Label_meirizhangfu.Name = "Label_meirizhangfu"
		Me.Label_meirizhangfu.Size = New System.Drawing.Size(23, 14)
		Me.Label_meirizhangfu.TabIndex = 14
		Me.Label_meirizhangfu.Text = "--"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label14.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.Silver
		Me.Label14.Location = New System.Drawing.Point(402, 109)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(67, 14)
		Me.Label14.TabIndex = 11
		Me.Label14.Text = "涨跌幅："
		'
		'Label_zhangfu
		'
		Me.Label_zhangfu.AutoSize = True
		Me.Label_zhangfu.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_zhangfu.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label_zhangfu.ForeColor = System.Drawing.Color.Silver
		Me.Label_zhangfu.Location = New System.Drawing.Point(471, 109)
		Me.Label_zhangfu.Name = "Label_zhangfu"
		Me.Label_zhangfu.Size = New System.Drawing.Size(23, 14)
		Me.Label_zhangfu.TabIndex = 12
		Me.Label_zhangfu.Text = "--"
		'
		'Label_A3
		'
		Me.Label_A3.AutoSize = True
		Me.Label_A3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A3.Location = New System.Drawing.Point(341, 263)
		Me.Label_A3.Name = "Label_A3"
		Me.Label_A3.Size = New System.Drawing.Size(179, 12)
		Me.Label_A3.TabIndex = 15
		Me.Label_A3.Text = "最大亏损（或最小盈利）金额：0"
		'
		'Label_A4
		'
		Me.Label_A4.AutoSize = True
		Me.Label_A4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A4.Location = New System.Drawing.Point(341, 298)
		Me.Label_A4.Name = "Label_A4"
		Me.Label_A4.Size = New System.Drawing.Size(179, 12)
		Me.Label_A4.TabIndex = 16
		Me.Label_A4.Text = "最大盈利（或最小亏损）金额：0"
		'
		'Label_A5
		'
		Me.Label_A5.AutoSize = True
		Me.Label_A5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A5.Location = New System.Drawing.Point(341, 335)
		Me.Label_A5.Name = "Label_A5"
		Me.Label_A5.Size = New System.Drawing.Size(95, 12)
		Me.Label_A5.TabIndex = 17
		Me.Label_A5.Text = "最长持仓天数：0"
		'
		'Label_A6
		'
		Me.Label_A6.AutoSize = True
		Me.Label_A6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A6.Location = New System.Drawing.Point(341, 375)
		Me.Label_A6.Name = "Label_A6"
		Me.Label_A6.Size = New System.Drawing.Size(95, 12)
		Me.Label_A6.TabIndex = 18
		Me.Label_A6.Text = "平均持仓时间：0"
		'
		'Label_A7
		'
		Me.Label_A7.AutoSize = True
		Me.Label_A7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A7.Location = New System.Drawing.Point(341, 408)
		Me.Label_A7.Name = "Label_A7"
		Me.Label_A7.Size = New System.Drawing.Size(125, 12)
		Me.Label_A7.TabIndex = 19
		Me.Label_A7.Text = "最大浮动亏损比例：0%"
		'
		'Label_A8
		'
		Me.Label_A8.AutoSize = True
		Me.Label_A8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A8.Location = New System.Drawing.Point(341, 436)
		Me.Label_A8.Name = "Label_A8"
		Me.Label_A8.Size = New System.Drawing.Size(125, 12)
		Me.Label_A8.TabIndex = 20
		Me.Label_A8.Text = "最大浮动盈利比例：0%"
		'
		'Label_B1
		'
		Me.Label_B1.AutoSize = True
		Me.Label_B1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_B1.Location = New System.Drawing.Point(35, 200)
		Me.Label_B1.Name = "Label_B1"
		Me.Label_B1.Size = New System.Drawing.Size(119, 12)
		Me.Label_B1.TabIndex = 21
		Me.Label_B1.Text = "今日复盘交易次数：0"
		'
		'Label_B2
		'
		Me.Label_B2.AutoSize = True
		Me.Label_B2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_B2.Location = New System.Drawing.Point(34, 234)
		Me.Label_B2.Name = "Label_B2"
		Me.Label_B2.Size = New System.Drawing.Size(101, 12)
		Me.Label_B2.TabIndex = 22
		Me.Label_B2.Text = "今天复盘总收益:0"
		'
		'Label_B3
		'
		Me.Label_B3.AutoSize = True
		Me.Label_B3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_B3.Location = New System.Drawing.Point(34, 270)
		Me.Label_B3.Name = "Label_B3"
		Me.Label_B3.Size = New System.Drawing.Size(113, 12)
		Me.Label_B3.TabIndex = 23
		Me.Label_B3.Text = "今天复盘交易天数:0"
		'
		'Label_B4
		'
		Me.Label_B4.AutoSize = True
		Me.Label_B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_B4.Location = New System.Drawing.Point(34, 305)
		Me.Label_B4.Name = "Label_B4"
		Me.Label_B4.Size = New System.Drawing.Size(155, 12)
		Me.Label_B4.TabIndex = 24
		Me.Label_B4.Text = "今日平均每个交易日收益：0"
		'
		'Label_B5
		'
		Me.Label_B5.AutoSize = True
		Me.Label_B5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_B5.Location = New System.Drawing.Point(34, 340)
		Me.Label_B5.Name = "Label_B5"
		Me.Label_B5.Size = New System.Drawing.Size(107, 12)
		Me.Label_B5.TabIndex = 25
		Me.Label_B5.Text = "今日交易股票数：0"
		'
		'Label_C4
		'
		Me.Label_C4.AutoSize = True
		Me.Label_C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C4.Location = New System.Drawing.Point(652, 305)
		Me.Label_C4.Name = "Label_C4"
		Me.Label_C4.Size = New System.Drawing.Size(119, 12)
		Me.Label_C4.TabIndex = 28
		Me.Label_C4.Text = "跌幅超过5%的天数：0"
		'
		'Label_C3
		'
		Me.Label_C3.AutoSize = True
		Me.Label_C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C3.Location = New System.Drawing.Point(652, 270)
		Me.Label_C3.Name = "Label_C3"
		Me.Label_C3.Size = New System.Drawing.Size(119, 12)
		Me.Label_C3.TabIndex = 27
		Me.Label_C3.Text = "涨幅超过5%的天数：0"
		'
		'Label_C6
		'
		Me.Label_C6.AutoSize = True
		Me.Label_C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C6.Location = New System.Drawing.Point(652, 375)
		Me.Label_C6.Name = "Label_C6"
		Me.Label_C6.Size = New System.Drawing.Size(119, 12)
		Me.Label_C6.TabIndex = 30
		Me.Label_C6.Text = "跌幅超过2%的天数：0"
		'
		'Label_C5
		'
		Me.Label_C5.AutoSize = True
		Me.Label_C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_C5.Location = New System.Drawing.Point(652, 340)
		Me.Label_C5.Name = "Label_C5"
		Me.Label_C5.Size = New System.Drawing.Size(119, 12)
		Me.Label_C5.TabIndex = 29
		Me.Label_C5.Text = "涨幅超过2%的天数：0"
		'
		'Label_A1
		'
		Me.Label_A1.AutoSize = True
		Me.Label_A1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A1.Location = New System.Drawing.Point(341, 200)
		Me.Label_A1.Name = "Label_A1"
		Me.Label_A1.Size = New System.Drawing.Size(185, 12)
		Me.Label_A1.TabIndex = 0
		Me.Label_A1.Text = "最大亏损（或最小盈利）比例：0%"
		'
		'Label_A2
		'
		Me.Label_A2.AutoSize = True
		Me.Label_A2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label_A2.Location = New System.Drawing.Point(341, 231)
		Me.Label_A2.Name = "Label_A2"
		Me.Label_A2.Size = New System.Drawing.Size(185, 12)
		Me.Label_A2.TabIndex = 1
		Me.Label_A2.Text = "最大盈利（或最小亏损）比例：0%"
		'
		'UserControl_BaseInfor
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.Controls.Add(Me.Label_C6)
		Me.Controls.Add(Me.Label_C5)
		Me.Controls.Add(Me.Label_C4)
		Me.Controls.Add(Me.Label_C3)
		Me.Controls.Add(Me.Label_B5)
		Me.Controls.Add(Me.Label_B4)
		Me.Controls.Add(Me.Label_B3)
		Me.Controls.Add(Me.Label_B2)
		Me.Controls.Add(Me.Label_B1)
		Me.Controls.Add(Me.Label_A8)
		Me.Controls.Add(Me.Label_A7)
		Me.Controls.Add(Me.Label_A6)
		Me.Controls.Add(Me.Label_A5)
		Me.Controls.Add(Me.Label_A4)
		Me.Controls.Add(Me.Label_A3)
		Me.Controls.Add(Me.Label_meirizhangfu)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label_zhangfu)
		Me.Controls.Add(Me.Label_zhange)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.Label_C2)
		Me.Controls.Add(Me.Label_A2)
		Me.Controls.Add(Me.Label_C1)
		Me.Controls.Add(Me.Label_A1)
		Me.Controls.Add(Me.Label_jyts)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label_zzj)
		Me.Controls.Add(Me.Label_cszj)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Name = "UserControl_BaseInfor"
		Me.Size = New System.Drawing.Size(900, 500)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents Label_jyts As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_zzj As System.Windows.Forms.Label
    Friend WithEvents Label_cszj As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_C2 As System.Windows.Forms.Label
    Friend WithEvents Label_C1 As System.Windows.Forms.Label
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_zhange As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_meirizhangfu As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_zhangfu As System.Windows.Forms.Label
    Friend WithEvents Label_A3 As System.Windows.Forms.Label
    Friend WithEvents Label_A4 As System.Windows.Forms.Label
    Friend WithEvents Label_A5 As System.Windows.Forms.Label
    Friend WithEvents Label_A6 As System.Windows.Forms.Label
    Friend WithEvents Label_A7 As System.Windows.Forms.Label
    Friend WithEvents Label_A8 As System.Windows.Forms.Label
    Friend WithEvents Label_B1 As System.Windows.Forms.Label
    Friend WithEvents Label_B2 As System.Windows.Forms.Label
    Friend WithEvents Label_B3 As System.Windows.Forms.Label
    Friend WithEvents Label_B4 As System.Windows.Forms.Label
    Friend WithEvents Label_B5 As System.Windows.Forms.Label
    Friend WithEvents Label_C4 As System.Windows.Forms.Label
    Friend WithEvents Label_C3 As System.Windows.Forms.Label
    Friend WithEvents Label_C6 As System.Windows.Forms.Label
    Friend WithEvents Label_C5 As System.Windows.Forms.Label
    Friend WithEvents Label_A1 As System.Windows.Forms.Label
    Friend WithEvents Label_A2 As System.Windows.Forms.Label

End Class
