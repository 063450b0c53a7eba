<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Panel_main = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.topPanel = New System.Windows.Forms.Panel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_zhuce = New System.Windows.Forms.LinkLabel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Min_L = New System.Windows.Forms.Label()
        Me.Close_L = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.访问天傲网ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.注册ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.关于我们ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.UserControl_notes1 = New pribelix.UserControl_notes()
        Me.UserControl_history1 = New pribelix.UserControl_history()
        Me.UserControl_fupan1 = New pribelix.UserControl_fupan()
        Me.UserControl_BaseInfor1 = New pribelix.UserControl_BaseInfor()
        Me.Panel_main.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.topPanel.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_main
        '
        Me.Panel_main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_main.Controls.Add(Me.Panel5)
        Me.Panel_main.Controls.Add(Me.Panel4)
        Me.Panel_main.Controls.Add(Me.Panel3)
        Me.Panel_main.Controls.Add(Me.Panel2)
        Me.Panel_main.Controls.Add(Me.Panel1)
        Me.Panel_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_main.Location = New System.Drawing.Point(0, 100)
        Me.Panel_main.Name = "Panel_main"
        Me.Panel_main.Size = New System.Drawing.Size(900, 500)
        Me.Panel_main.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(419, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(89, 156)
        Me.Panel5.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.UserControl_notes1)
        Me.Panel4.Location = New System.Drawing.Point(318, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(97, 156)
        Me.Panel4.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.UserControl_history1)
        Me.Panel3.Location = New System.Drawing.Point(216, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(89, 156)
        Me.Panel3.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UserControl_fupan1)
        Me.Panel2.Location = New System.Drawing.Point(120, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(90, 156)
        Me.Panel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UserControl_BaseInfor1)
        Me.Panel1.Location = New System.Drawing.Point(25, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(89, 156)
        Me.Panel1.TabIndex = 0
        '
        'topPanel
        '
        Me.topPanel.BackgroundImage = CType(resources.GetObject("topPanel.BackgroundImage"), System.Drawing.Image)
        Me.topPanel.Controls.Add(Me.PictureBox7)
        Me.topPanel.Controls.Add(Me.LinkLabel3)
        Me.topPanel.Controls.Add(Me.LinkLabel_zhuce)
        Me.topPanel.Controls.Add(Me.PictureBox5)
        Me.topPanel.Controls.Add(Me.Label3)
        Me.topPanel.Controls.Add(Me.Label2)
        Me.topPanel.Controls.Add(Me.LinkLabel2)
        Me.topPanel.Controls.Add(Me.LinkLabel1)
        Me.topPanel.Controls.Add(Me.Label1)
        Me.topPanel.Controls.Add(Me.Min_L)
        Me.topPanel.Controls.Add(Me.Close_L)
        Me.topPanel.Controls.Add(Me.PictureBox6)
        Me.topPanel.Controls.Add(Me.PictureBox4)
        Me.topPanel.Controls.Add(Me.PictureBox3)
        Me.topPanel.Controls.Add(Me.PictureBox2)
        Me.topPanel.Controls.Add(Me.PictureBox1)
        Me.topPanel.Controls.Add(Me.Button5)
        Me.topPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topPanel.Location = New System.Drawing.Point(0, 0)
        Me.topPanel.Name = "topPanel"
        Me.topPanel.Size = New System.Drawing.Size(900, 100)
        Me.topPanel.TabIndex = 0
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(819, 4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.TabIndex = 22
        Me.PictureBox7.TabStop = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.White
        Me.LinkLabel3.Location = New System.Drawing.Point(185, 79)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel3.TabIndex = 21
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "清空记录"
        '
        'LinkLabel_zhuce
        '
        Me.LinkLabel_zhuce.AutoSize = True
        Me.LinkLabel_zhuce.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel_zhuce.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel_zhuce.LinkColor = System.Drawing.Color.White
        Me.LinkLabel_zhuce.Location = New System.Drawing.Point(827, 78)
        Me.LinkLabel_zhuce.Name = "LinkLabel_zhuce"
        Me.LinkLabel_zhuce.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel_zhuce.TabIndex = 20
        Me.LinkLabel_zhuce.TabStop = True
        Me.LinkLabel_zhuce.Text = "注册"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 28)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(66, 63)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 19
        Me.PictureBox5.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "pribelix3.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(91, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "签名：以史为鉴，可以知兴替。"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.White
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Location = New System.Drawing.Point(126, 79)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel2.TabIndex = 16
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "修改密码"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(91, 79)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "注销"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(91, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "账号：天傲设计小组"
        '
        'Min_L
        '
        Me.Min_L.AutoSize = True
        Me.Min_L.BackColor = System.Drawing.Color.Transparent
        Me.Min_L.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Min_L.ForeColor = System.Drawing.Color.White
        Me.Min_L.Location = New System.Drawing.Point(842, 6)
        Me.Min_L.Name = "Min_L"
        Me.Min_L.Size = New System.Drawing.Size(20, 19)
        Me.Min_L.TabIndex = 13
        Me.Min_L.Text = "-"
        '
        'Close_L
        '
        Me.Close_L.AutoSize = True
        Me.Close_L.BackColor = System.Drawing.Color.Transparent
        Me.Close_L.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Close_L.ForeColor = System.Drawing.Color.White
        Me.Close_L.Location = New System.Drawing.Point(868, 6)
        Me.Close_L.Name = "Close_L"
        Me.Close_L.Size = New System.Drawing.Size(29, 19)
        Me.Close_L.TabIndex = 12
        Me.Close_L.Text = "×"
        '
        'PictureBox6
        '
        Me.PictureBox6.ErrorImage = CType(resources.GetObject("PictureBox6.ErrorImage"), System.Drawing.Image)
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.InitialImage = CType(resources.GetObject("PictureBox6.InitialImage"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(673, 28)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 72)
        Me.PictureBox6.TabIndex = 10
        Me.PictureBox6.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.ErrorImage = CType(resources.GetObject("PictureBox4.ErrorImage"), System.Drawing.Image)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.InitialImage = CType(resources.GetObject("PictureBox4.InitialImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(571, 29)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 72)
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.ErrorImage = CType(resources.GetObject("PictureBox3.ErrorImage"), System.Drawing.Image)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.InitialImage = CType(resources.GetObject("PictureBox3.InitialImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(472, 28)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 72)
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.ErrorImage = CType(resources.GetObject("PictureBox2.ErrorImage"), System.Drawing.Image)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(372, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 72)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(271, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 72)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(948, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(105, 67)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "分割转换"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.访问天傲网ToolStripMenuItem, Me.注册ToolStripMenuItem, Me.ToolStripSeparator1, Me.关于我们ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 76)
        '
        '访问天傲网ToolStripMenuItem
        '
        Me.访问天傲网ToolStripMenuItem.Name = "访问天傲网ToolStripMenuItem"
        Me.访问天傲网ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.访问天傲网ToolStripMenuItem.Text = "访问天傲网"
        '
        '注册ToolStripMenuItem
        '
        Me.注册ToolStripMenuItem.Name = "注册ToolStripMenuItem"
        Me.注册ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.注册ToolStripMenuItem.Text = "注册"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        '关于我们ToolStripMenuItem
        '
        Me.关于我们ToolStripMenuItem.Name = "关于我们ToolStripMenuItem"
        Me.关于我们ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.关于我们ToolStripMenuItem.Text = "关于..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'UserControl_notes1
        '
        Me.UserControl_notes1.BackColor = System.Drawing.Color.White
        Me.UserControl_notes1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserControl_notes1.Location = New System.Drawing.Point(0, 0)
        Me.UserControl_notes1.Name = "UserControl_notes1"
        Me.UserControl_notes1.Size = New System.Drawing.Size(97, 156)
        Me.UserControl_notes1.TabIndex = 0
        '
        'UserControl_history1
        '
        Me.UserControl_history1.BackColor = System.Drawing.Color.White
        Me.UserControl_history1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserControl_history1.Location = New System.Drawing.Point(0, 0)
        Me.UserControl_history1.Name = "UserControl_history1"
        Me.UserControl_history1.Size = New System.Drawing.Size(89, 156)
        Me.UserControl_history1.TabIndex = 0
        '
        'UserControl_fupan1
        '
        Me.UserControl_fupan1.BackgroundImage = CType(resources.GetObject("UserControl_fupan1.BackgroundImage"), System.Drawing.Image)
        Me.UserControl_fupan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserControl_fupan1.Location = New System.Drawing.Point(0, 0)
        Me.UserControl_fupan1.Name = "UserControl_fupan1"
        Me.UserControl_fupan1.Size = New System.Drawing.Size(90, 156)
        Me.UserControl_fupan1.TabIndex = 0
        '
        'UserControl_BaseInfor1
        '
        Me.UserControl_BaseInfor1.BackgroundImage = CType(resources.GetObject("UserControl_BaseInfor1.BackgroundImage"), System.Drawing.Image)
        Me.UserControl_BaseInfor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserControl_BaseInfor1.Location = New System.Drawing.Point(0, 0)
        Me.UserControl_BaseInfor1.Name = "UserControl_BaseInfor1"
        Me.UserControl_BaseInfor1.Size = New System.Drawing.Size(89, 156)
        Me.UserControl_BaseInfor1.TabIndex = 0
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.Panel_main)
        Me.Controls.Add(Me.topPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "pribelix"
        Me.Panel_main.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.topPanel.ResumeLayout(False)
        Me.topPanel.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents topPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel_main As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Min_L As System.Windows.Forms.Label
    Friend WithEvents Close_L As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UserControl_notes1 As pribelix.UserControl_notes
    Friend WithEvents UserControl_history1 As pribelix.UserControl_history
    Friend WithEvents UserControl_fupan1 As pribelix.UserControl_fupan
    Friend WithEvents UserControl_BaseInfor1 As pribelix.UserControl_BaseInfor
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel_zhuce As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 访问天傲网ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注册ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 关于我们ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
End Class
