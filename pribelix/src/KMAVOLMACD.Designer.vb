<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KMAVOLMACD
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KMAVOLMACD))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_week = New System.Windows.Forms.Label()
        Me.Label_date = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.KmaControl1 = New StockControlLibrary.KMAControl()
        Me.ContextMenuStrip_MA = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调整MA参数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolControl1 = New StockControlLibrary.VOLControl()
        Me.ContextMenuStrip_Vol = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调整VOL指标ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.MacdControl1 = New StockControlLibrary.MacdControl()
        Me.ContextMenuStrip_MACD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调整MACD指标ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_control = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label_jindu = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button_Sell = New System.Windows.Forms.Button()
        Me.Button_Buy = New System.Windows.Forms.Button()
        Me.Button_next = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AccountToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ThisToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.ContextMenuStrip_MA.SuspendLayout()
        Me.ContextMenuStrip_Vol.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ContextMenuStrip_MACD.SuspendLayout()
        Me.Panel_control.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Label_week)
        Me.Panel1.Controls.Add(Me.Label_date)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(889, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 730)
        Me.Panel1.TabIndex = 1
        '
        'Label_week
        '
        Me.Label_week.AutoSize = True
        Me.Label_week.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label_week.Location = New System.Drawing.Point(8, 50)
        Me.Label_week.Name = "Label_week"
        Me.Label_week.Size = New System.Drawing.Size(41, 12)
        Me.Label_week.TabIndex = 3
        Me.Label_week.Text = "星期："
        '
        'Label_date
        '
        Me.Label_date.AutoSize = True
        Me.Label_date.BackColor = System.Drawing.Color.Black
        Me.Label_date.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label_date.Location = New System.Drawing.Point(8, 21)
        Me.Label_date.Name = "Label_date"
        Me.Label_date.Size = New System.Drawing.Size(41, 12)
        Me.Label_date.TabIndex = 2
        Me.Label_date.Text = "日期："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(3, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "涨幅："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(3, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "最低价："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(3, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "最高价："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(6, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "开盘价："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(6, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "收盘价："
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 630)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(119, 100)
        Me.Panel2.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Red
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(889, 730)
        Me.SplitContainer1.SplitterDistance = 361
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.KmaControl1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.VolControl1)
        Me.SplitContainer3.Size = New System.Drawing.Size(889, 361)
        Me.SplitContainer3.SplitterDistance = 199
        Me.SplitContainer3.SplitterWidth = 1
        Me.SplitContainer3.TabIndex = 0
        '
        'KmaControl1
        '
        Me.KmaControl1.BackColor = System.Drawing.Color.Black
        Me.KmaControl1.ContextMenuStrip = Me.ContextMenuStrip_MA
        Me.KmaControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KmaControl1.Location = New System.Drawing.Point(0, 0)
        Me.KmaControl1.Name = "KmaControl1"
        Me.KmaControl1.Size = New System.Drawing.Size(889, 199)
        Me.KmaControl1.TabIndex = 0
        '
        'ContextMenuStrip_MA
        '
        Me.ContextMenuStrip_MA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整MA参数ToolStripMenuItem})
        Me.ContextMenuStrip_MA.Name = "ContextMenuStrip_"
        Me.ContextMenuStrip_MA.Size = New System.Drawing.Size(145, 26)
        '
        '调整MA参数ToolStripMenuItem
        '
        Me.调整MA参数ToolStripMenuItem.Name = "调整MA参数ToolStripMenuItem"
        Me.调整MA参数ToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.调整MA参数ToolStripMenuItem.Text = "调整MA参数"
        '
        'VolControl1
        '
        Me.VolControl1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.VolControl1.ContextMenuStrip = Me.ContextMenuStrip_Vol
        Me.VolControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VolControl1.Location = New System.Drawing.Point(0, 0)
        Me.VolControl1.Name = "VolControl1"
        Me.VolControl1.Size = New System.Drawing.Size(889, 161)
        Me.VolControl1.TabIndex = 0
        '
        'ContextMenuStrip_Vol
        '
        Me.ContextMenuStrip_Vol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整VOL指标ToolStripMenuItem})
        Me.ContextMenuStrip_Vol.Name = "ContextMenuStrip_Vol"
        Me.ContextMenuStrip_Vol.Size = New System.Drawing.Size(149, 26)
        '
        '调整VOL指标ToolStripMenuItem
        '
        Me.调整VOL指标ToolStripMenuItem.Name = "调整VOL指标ToolStripMenuItem"
        Me.调整VOL指标ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.调整VOL指标ToolStripMenuItem.Text = "调整VOL指标"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.MacdControl1)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel_control)
        Me.SplitContainer2.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer2.Panel2MinSize = 100
        Me.SplitContainer2.Size = New System.Drawing.Size(889, 368)
        Me.SplitContainer2.SplitterDistance = 267
        Me.SplitContainer2.SplitterWidth = 1
        Me.SplitContainer2.TabIndex = 0
        '
        'MacdControl1
        '
        Me.MacdControl1.BackColor = System.Drawing.Color.Black
        Me.MacdControl1.ContextMenuStrip = Me.ContextMenuStrip_MACD
        Me.MacdControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MacdControl1.Location = New System.Drawing.Point(0, 0)
        Me.MacdControl1.Name = "MacdControl1"
        Me.MacdControl1.Size = New System.Drawing.Size(889, 267)
        Me.MacdControl1.TabIndex = 0
        '
        'ContextMenuStrip_MACD
        '
        Me.ContextMenuStrip_MACD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整MACD指标ToolStripMenuItem})
        Me.ContextMenuStrip_MACD.Name = "ContextMenuStrip_MACD"
        Me.ContextMenuStrip_MACD.Size = New System.Drawing.Size(162, 26)
        '
        '调整MACD指标ToolStripMenuItem
        '
        Me.调整MACD指标ToolStripMenuItem.Name = "调整MACD指标ToolStripMenuItem"
        Me.调整MACD指标ToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.调整MACD指标ToolStripMenuItem.Text = "调整MACD指标"
        '
        'Panel_control
        '
        Me.Panel_control.BackColor = System.Drawing.Color.White
        Me.Panel_control.Controls.Add(Me.LinkLabel1)
        Me.Panel_control.Controls.Add(Me.Label_jindu)
        Me.Panel_control.Controls.Add(Me.Label2)
        Me.Panel_control.Controls.Add(Me.TrackBar1)
        Me.Panel_control.Controls.Add(Me.Label3)
        Me.Panel_control.Controls.Add(Me.Label1)
        Me.Panel_control.Controls.Add(Me.ComboBox1)
        Me.Panel_control.Controls.Add(Me.Button_Sell)
        Me.Panel_control.Controls.Add(Me.Button_Buy)
        Me.Panel_control.Controls.Add(Me.Button_next)
        Me.Panel_control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_control.Location = New System.Drawing.Point(0, 0)
        Me.Panel_control.Name = "Panel_control"
        Me.Panel_control.Size = New System.Drawing.Size(889, 65)
        Me.Panel_control.TabIndex = 4
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(843, 48)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel1.TabIndex = 16
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "信息"
        '
        'Label_jindu
        '
        Me.Label_jindu.AutoSize = True
        Me.Label_jindu.Location = New System.Drawing.Point(94, 12)
        Me.Label_jindu.Name = "Label_jindu"
        Me.Label_jindu.Size = New System.Drawing.Size(35, 12)
        Me.Label_jindu.TabIndex = 15
        Me.Label_jindu.Text = "(0/0)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(492, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "股数："
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(3, 30)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(135, 33)
        Me.TrackBar1.TabIndex = 13
        Me.TrackBar1.TickFrequency = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "设置起始进度："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(778, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.TabIndex = 8
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000", "1500", "2000"})
        Me.ComboBox1.Location = New System.Drawing.Point(539, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox1.TabIndex = 7
        Me.ComboBox1.Text = "500"
        '
        'Button_Sell
        '
        Me.Button_Sell.Enabled = False
        Me.Button_Sell.Image = CType(resources.GetObject("Button_Sell.Image"), System.Drawing.Image)
        Me.Button_Sell.Location = New System.Drawing.Point(737, 6)
        Me.Button_Sell.Name = "Button_Sell"
        Me.Button_Sell.Size = New System.Drawing.Size(100, 60)
        Me.Button_Sell.TabIndex = 6
        Me.Button_Sell.UseVisualStyleBackColor = True
        '
        'Button_Buy
        '
        Me.Button_Buy.Image = CType(resources.GetObject("Button_Buy.Image"), System.Drawing.Image)
        Me.Button_Buy.Location = New System.Drawing.Point(631, 6)
        Me.Button_Buy.Name = "Button_Buy"
        Me.Button_Buy.Size = New System.Drawing.Size(100, 60)
        Me.Button_Buy.TabIndex = 4
        Me.Button_Buy.UseVisualStyleBackColor = True
        '
        'Button_next
        '
        Me.Button_next.Image = CType(resources.GetObject("Button_next.Image"), System.Drawing.Image)
        Me.Button_next.Location = New System.Drawing.Point(158, 0)
        Me.Button_next.Name = "Button_next"
        Me.Button_next.Size = New System.Drawing.Size(217, 60)
        Me.Button_next.TabIndex = 3
        Me.Button_next.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.AccountToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ThisToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 65)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(889, 35)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(157, 30)
        Me.ToolStripStatusLabel1.Text = "账户状态(不含本次交易）："
        '
        'AccountToolStripStatusLabel2
        '
        Me.AccountToolStripStatusLabel2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AccountToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.AccountToolStripStatusLabel2.Name = "AccountToolStripStatusLabel2"
        Me.AccountToolStripStatusLabel2.Size = New System.Drawing.Size(208, 30)
        Me.AccountToolStripStatusLabel2.Text = "                                                  "
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(116, 30)
        Me.ToolStripStatusLabel3.Text = "      本次交易状态："
        '
        'ThisToolStripStatusLabel4
        '
        Me.ThisToolStripStatusLabel4.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ThisToolStripStatusLabel4.ForeColor = System.Drawing.Color.Black
        Me.ThisToolStripStatusLabel4.Name = "ThisToolStripStatusLabel4"
        Me.ThisToolStripStatusLabel4.Size = New System.Drawing.Size(268, 30)
        Me.ThisToolStripStatusLabel4.Text = "仓位为空                                                     "
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'KMAVOLMACD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 726)
        Me.Name = "KMAVOLMACD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "复盘模式           注意：顺势而为，严格止损"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.ContextMenuStrip_MA.ResumeLayout(False)
        Me.ContextMenuStrip_Vol.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ContextMenuStrip_MACD.ResumeLayout(False)
        Me.Panel_control.ResumeLayout(False)
        Me.Panel_control.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents KmaControl1 As StockControlLibrary.KMAControl
    Friend WithEvents VolControl1 As StockControlLibrary.VOLControl
    Friend WithEvents MacdControl1 As StockControlLibrary.MacdControl
    Friend WithEvents Panel_control As System.Windows.Forms.Panel
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Sell As System.Windows.Forms.Button
    Friend WithEvents Button_Buy As System.Windows.Forms.Button
    Friend WithEvents Button_next As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_MA As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 调整MA参数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_Vol As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip_MACD As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 调整VOL指标ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调整MACD指标ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ThisToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_jindu As System.Windows.Forms.Label
    Friend WithEvents Label_week As System.Windows.Forms.Label
    Friend WithEvents Label_date As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
