Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.文件FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新建NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打开OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.退出XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.编辑PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.读频RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.写频WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.通信端口CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COMToolStripMenuItem = New System.Windows.Forms.ToolStripComboBox
        Me.帮助HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.关于TCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel繁 = New System.Windows.Forms.ToolStripLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel端口 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel频率范围 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl嵌入信息 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column接收频率 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column发射频率 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column亚音频解码 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column亚音频编码 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column信道 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column信令 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column繁忙禁发 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column_DTMF = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column_FSK = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column发射功率 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColumnDTMF = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column扫描添加 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column扰频 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column压扩 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column宽窄带 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column扰频选组 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column特殊亚音 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColumnCallTone = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColumnANI = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column信道名称 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column静噪模式 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox静噪等级 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox超时禁发 = New System.Windows.Forms.ComboBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.ComboBox_发射预警 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox声控增益 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox声控延时时间 = New System.Windows.Forms.ComboBox
        Me.Label语音报号 = New System.Windows.Forms.Label
        Me.ComboBox语音报号 = New System.Windows.Forms.ComboBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.ComboBoxPTT_ID_MODE = New System.Windows.Forms.ComboBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.ComboBox咪灵敏度 = New System.Windows.Forms.ComboBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.ComboBox_省电模式 = New System.Windows.Forms.ComboBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.ComboBox_特殊亚音选组 = New System.Windows.Forms.ComboBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.ComboBox_开机显示 = New System.Windows.Forms.ComboBox
        Me.Label1机型 = New System.Windows.Forms.Label
        Me.ComboBox机型 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox省电 = New System.Windows.Forms.CheckBox
        Me.CheckBox按键音 = New System.Windows.Forms.CheckBox
        Me.CheckBox_按键锁定 = New System.Windows.Forms.CheckBox
        Me.CheckBox_扰频器激活 = New System.Windows.Forms.CheckBox
        Me.CheckBox_扰频器备份 = New System.Windows.Forms.CheckBox
        Me.CheckBox_取消操作 = New System.Windows.Forms.CheckBox
        Me.CheckBox_接收禁止VOX = New System.Windows.Forms.CheckBox
        Me.CheckBox_VOX音调 = New System.Windows.Forms.CheckBox
        Me.CheckBoxRoger = New System.Windows.Forms.CheckBox
        Me.CheckBox消尾音 = New System.Windows.Forms.CheckBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox写频密码 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox写频新密码 = New System.Windows.Forms.TextBox
        Me.Button修改 = New System.Windows.Forms.Button
        Me.GroupBox侧键1 = New System.Windows.Forms.GroupBox
        Me.Label侧键1短按 = New System.Windows.Forms.Label
        Me.ComboBox侧键1短按 = New System.Windows.Forms.ComboBox
        Me.Label侧键1长按 = New System.Windows.Forms.Label
        Me.ComboBox侧键1长按 = New System.Windows.Forms.ComboBox
        Me.CheckBox锁侧键1 = New System.Windows.Forms.CheckBox
        Me.GroupBox侧键2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox侧键2短按 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox侧键2长按 = New System.Windows.Forms.ComboBox
        Me.CheckBox锁侧键2 = New System.Windows.Forms.CheckBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TextBox发射开始码 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TextBox发射结束码 = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.ComboBox_PTTID延时 = New System.Windows.Forms.ComboBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Label126 = New System.Windows.Forms.Label
        Me.TextBox_握手字符串 = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.NumericUpDown_信道总数 = New System.Windows.Forms.NumericUpDown
        Me.Label127 = New System.Windows.Forms.Label
        Me.TextBox_万能密码 = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.NumericUpDown_最小频率 = New System.Windows.Forms.NumericUpDown
        Me.Label132 = New System.Windows.Forms.Label
        Me.NumericUpDown_最大频率 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox_设置选项隐藏 = New System.Windows.Forms.CheckBox
        Me.ButtonAll_Write = New System.Windows.Forms.Button
        Me.CheckBox整机快捷键 = New System.Windows.Forms.CheckBox
        Me.CheckBox写频快捷键Alt = New System.Windows.Forms.CheckBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.CheckBox_功率标志 = New System.Windows.Forms.CheckBox
        Me.CheckBox_PTTID = New System.Windows.Forms.CheckBox
        Me.CheckBox_发射结束提示音 = New System.Windows.Forms.CheckBox
        Me.CheckBox_尾音消除 = New System.Windows.Forms.CheckBox
        Me.CheckBox_特殊亚音选组 = New System.Windows.Forms.CheckBox
        Me.CheckBox_PTTID延时 = New System.Windows.Forms.CheckBox
        Me.CheckBox_开机显示 = New System.Windows.Forms.CheckBox
        Me.CheckBox_侧键1短按 = New System.Windows.Forms.CheckBox
        Me.CheckBox_侧键1长按 = New System.Windows.Forms.CheckBox
        Me.CheckBox_侧键2短按 = New System.Windows.Forms.CheckBox
        Me.CheckBox_侧键2长按 = New System.Windows.Forms.CheckBox
        Me.CheckBox_PTTID发射开始码 = New System.Windows.Forms.CheckBox
        Me.CheckBox_PTTID发射结束码 = New System.Windows.Forms.CheckBox
        Me.CheckBox_省电模式 = New System.Windows.Forms.CheckBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.ComboBox_侧键配置选择 = New System.Windows.Forms.ComboBox
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.Column_别名 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column_索引号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.Column功能名称 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column索引号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button_增加 = New System.Windows.Forms.Button
        Me.Button_移除 = New System.Windows.Forms.Button
        Me.Button_向上移动 = New System.Windows.Forms.Button
        Me.Button_向下移动 = New System.Windows.Forms.Button
        Me.Button_保存配置 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBoxDTMF = New System.Windows.Forms.GroupBox
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column别名 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDTMF码 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ComboBox机子型号 = New System.Windows.Forms.ComboBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.ComboBoxRecoderr = New System.Windows.Forms.ComboBox
        Me.CheckBox蓝牙 = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.CheckBox优先信道开关 = New System.Windows.Forms.CheckBox
        Me.ComboBox优先信道 = New System.Windows.Forms.ComboBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件FToolStripMenuItem, Me.编辑PToolStripMenuItem, Me.通信端口CToolStripMenuItem, Me.帮助HToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        '文件FToolStripMenuItem
        Me.文件FToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新建NToolStripMenuItem, Me.打开OToolStripMenuItem, Me.保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.退出XToolStripMenuItem})
        resources.ApplyResources(Me.文件FToolStripMenuItem, "文件FToolStripMenuItem")
        Me.文件FToolStripMenuItem.Name = "文件FToolStripMenuItem"
        '新建NToolStripMenuItem
        resources.ApplyResources(Me.新建NToolStripMenuItem, "新建NToolStripMenuItem")
        Me.新建NToolStripMenuItem.Name = "新建NToolStripMenuItem"
        '打开OToolStripMenuItem
        resources.ApplyResources(Me.打开OToolStripMenuItem, "打开OToolStripMenuItem")
        Me.打开OToolStripMenuItem.Name = "打开OToolStripMenuItem"
        '保存SToolStripMenuItem
        resources.ApplyResources(Me.保存SToolStripMenuItem, "保存SToolStripMenuItem")
        Me.保存SToolStripMenuItem.Name = "保存SToolStripMenuItem"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '退出XToolStripMenuItem
        resources.ApplyResources(Me.退出XToolStripMenuItem, "退出XToolStripMenuItem")
        Me.退出XToolStripMenuItem.Name = "退出XToolStripMenuItem"
        '编辑PToolStripMenuItem
        Me.编辑PToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.读频RToolStripMenuItem, Me.写频WToolStripMenuItem})
        resources.ApplyResources(Me.编辑PToolStripMenuItem, "编辑PToolStripMenuItem")
        Me.编辑PToolStripMenuItem.Name = "编辑PToolStripMenuItem"
        '读频RToolStripMenuItem
        resources.ApplyResources(Me.读频RToolStripMenuItem, "读频RToolStripMenuItem")
        Me.读频RToolStripMenuItem.Name = "读频RToolStripMenuItem"
        '写频WToolStripMenuItem
        resources.ApplyResources(Me.写频WToolStripMenuItem, "写频WToolStripMenuItem")
        Me.写频WToolStripMenuItem.Name = "写频WToolStripMenuItem"
        '通信端口CToolStripMenuItem
        Me.通信端口CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMToolStripMenuItem})
        resources.ApplyResources(Me.通信端口CToolStripMenuItem, "通信端口CToolStripMenuItem")
        Me.通信端口CToolStripMenuItem.Name = "通信端口CToolStripMenuItem"
        'COMToolStripMenuItem
        Me.COMToolStripMenuItem.Name = "COMToolStripMenuItem"
        '帮助HToolStripMenuItem
        Me.帮助HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于TCToolStripMenuItem})
        resources.ApplyResources(Me.帮助HToolStripMenuItem, "帮助HToolStripMenuItem")
        Me.帮助HToolStripMenuItem.Name = "帮助HToolStripMenuItem"
        '关于TCToolStripMenuItem
        resources.ApplyResources(Me.关于TCToolStripMenuItem, "关于TCToolStripMenuItem")
        Me.关于TCToolStripMenuItem.Name = "关于TCToolStripMenuItem"
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStripSeparator5, Me.ToolStripLabel繁})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        'ToolStripButton1
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        'ToolStripButton2
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        'ToolStripButton3
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        'ToolStripButton4
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        'ToolStripButton5
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        'ToolStripLabel1
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        'ToolStripLabel2
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        'ToolStripLabel繁
        resources.ApplyResources(Me.ToolStripLabel繁, "ToolStripLabel繁")
        Me.ToolStripLabel繁.Name = "ToolStripLabel繁"
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel端口, Me.ToolStripStatusLabel频率范围})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 478)
        Me.StatusStrip1.Name = "StatusStrip1"
        'ToolStripStatusLabel端口
        Me.ToolStripStatusLabel端口.Name = "ToolStripStatusLabel端口"
        'ToolStripStatusLabel频率范围
        Me.ToolStripStatusLabel频率范围.Name = "ToolStripStatusLabel频率范围"
        'TabControl嵌入信息
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage1)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage2)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage11)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage3)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage4)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage5)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage6)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage8)
        Me.TabControl嵌入信息.Controls.Add(Me.TabPage10)
        Me.TabControl嵌入信息.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl嵌入信息.Name = "TabControl嵌入信息"
        'TabPage1
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        'DataGridView1
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column接收频率, Me.Column发射频率, Me.Column亚音频解码, Me.Column亚音频编码, Me.Column信道, Me.Column信令, Me.Column繁忙禁发, Me.Column_DTMF, Me.Column_FSK, Me.Column发射功率, Me.ColumnDTMF, Me.Column扫描添加, Me.Column扰频, Me.Column压扩, Me.Column宽窄带, Me.Column扰频选组, Me.Column特殊亚音, Me.ColumnCallTone, Me.ColumnANI, Me.Column信道名称, Me.Column静噪模式})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.RowHeadersWidth = 50
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.Name = "DataGridView1"
        'Column接收频率
        resources.ApplyResources(Me.Column接收频率, "Column接收频率")
        Me.Column接收频率.Width = 80
        Me.Column接收频率.Name = "Column接收频率"
        'Column发射频率
        resources.ApplyResources(Me.Column发射频率, "Column发射频率")
        Me.Column发射频率.Width = 80
        Me.Column发射频率.Name = "Column发射频率"
        'Column亚音频解码
        ' Tone list: OFF, the CTCSSTBL tones, then the DCS codes of CTCDCSTAB (from index 39) as DnnnN, then as DnnnI.
        Dim tones As New List(Of Object) From {"OFF"}
        For Each tone As Double In CTCSSTBL
            tones.Add(String.Format("{0:###.0}", tone))
        Next
        For Each polarity As String In New String() {"N", "I"}
            For i As Integer = 39 To UBound(CTCDCSTAB)
                tones.Add("D" & Format(CTCDCSTAB(i), "000") & polarity)
            Next
        Next
        resources.ApplyResources(Me.Column亚音频解码, "Column亚音频解码")
        Me.Column亚音频解码.Width = 85
        Me.Column亚音频解码.Items.AddRange(tones.ToArray())
        Me.Column亚音频解码.Name = "Column亚音频解码"
        'Column亚音频编码
        resources.ApplyResources(Me.Column亚音频编码, "Column亚音频编码")
        Me.Column亚音频编码.Width = 85
        Me.Column亚音频编码.Items.AddRange(tones.ToArray())
        Me.Column亚音频编码.Name = "Column亚音频编码"
        'Column信道
        resources.ApplyResources(Me.Column信道, "Column信道")
        Me.Column信道.Width = 60
        Me.Column信道.Name = "Column信道"
        'Column信令
        resources.ApplyResources(Me.Column信令, "Column信令")
        Me.Column信令.Width = 75
        Me.Column信令.Items.AddRange(tones.ToArray())
        Me.Column信令.Name = "Column信令"
        'Column繁忙禁发
        resources.ApplyResources(Me.Column繁忙禁发, "Column繁忙禁发")
        Me.Column繁忙禁发.Width = 75
        Me.Column繁忙禁发.Name = "Column繁忙禁发"
        'Column_DTMF
        resources.ApplyResources(Me.Column_DTMF, "Column_DTMF")
        Me.Column_DTMF.Visible = False
        Me.Column_DTMF.Items.AddRange(New Object() {"OFF", "ON"})
        Me.Column_DTMF.Name = "Column_DTMF"
        'Column_FSK
        resources.ApplyResources(Me.Column_FSK, "Column_FSK")
        Me.Column_FSK.Visible = False
        Me.Column_FSK.Items.AddRange(New Object() {"OFF", "ON"})
        Me.Column_FSK.Name = "Column_FSK"
        'Column发射功率
        resources.ApplyResources(Me.Column发射功率, "Column发射功率")
        Me.Column发射功率.Width = 65
        Me.Column发射功率.Name = "Column发射功率"
        'ColumnDTMF
        resources.ApplyResources(Me.ColumnDTMF, "ColumnDTMF")
        Me.ColumnDTMF.Width = 85
        Me.ColumnDTMF.Name = "ColumnDTMF"
        'Column扫描添加
        resources.ApplyResources(Me.Column扫描添加, "Column扫描添加")
        Me.Column扫描添加.Width = 65
        Me.Column扫描添加.Name = "Column扫描添加"
        'Column扰频
        resources.ApplyResources(Me.Column扰频, "Column扰频")
        Me.Column扰频.Visible = False
        Me.Column扰频.Name = "Column扰频"
        'Column压扩
        resources.ApplyResources(Me.Column压扩, "Column压扩")
        Me.Column压扩.Visible = False
        Me.Column压扩.Name = "Column压扩"
        'Column宽窄带
        resources.ApplyResources(Me.Column宽窄带, "Column宽窄带")
        Me.Column宽窄带.Width = 65
        Me.Column宽窄带.Name = "Column宽窄带"
        'Column扰频选组
        resources.ApplyResources(Me.Column扰频选组, "Column扰频选组")
        Me.Column扰频选组.Visible = False
        Me.Column扰频选组.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.Column扰频选组.Name = "Column扰频选组"
        'Column特殊亚音
        resources.ApplyResources(Me.Column特殊亚音, "Column特殊亚音")
        Me.Column特殊亚音.Width = 75
        Me.Column特殊亚音.Name = "Column特殊亚音"
        'ColumnCallTone
        resources.ApplyResources(Me.ColumnCallTone, "ColumnCallTone")
        Me.ColumnCallTone.Visible = False
        Me.ColumnCallTone.Name = "ColumnCallTone"
        'ColumnANI
        resources.ApplyResources(Me.ColumnANI, "ColumnANI")
        Me.ColumnANI.Visible = False
        Me.ColumnANI.Name = "ColumnANI"
        'Column信道名称
        resources.ApplyResources(Me.Column信道名称, "Column信道名称")
        Me.Column信道名称.Visible = False
        Me.Column信道名称.Name = "Column信道名称"
        'Column静噪模式
        resources.ApplyResources(Me.Column静噪模式, "Column静噪模式")
        Me.Column静噪模式.Visible = False
        Me.Column静噪模式.Name = "Column静噪模式"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox20)
        Me.TabPage2.Controls.Add(Me.GroupBox侧键1)
        Me.TabPage2.Controls.Add(Me.GroupBox侧键2)
        Me.TabPage2.Controls.Add(Me.GroupBox19)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox静噪等级)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox超时禁发)
        Me.GroupBox1.Controls.Add(Me.Label122)
        Me.GroupBox1.Controls.Add(Me.ComboBox_发射预警)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ComboBox声控增益)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox声控延时时间)
        Me.GroupBox1.Controls.Add(Me.Label语音报号)
        Me.GroupBox1.Controls.Add(Me.ComboBox语音报号)
        Me.GroupBox1.Controls.Add(Me.Label68)
        Me.GroupBox1.Controls.Add(Me.ComboBoxPTT_ID_MODE)
        Me.GroupBox1.Controls.Add(Me.Label95)
        Me.GroupBox1.Controls.Add(Me.ComboBox咪灵敏度)
        Me.GroupBox1.Controls.Add(Me.Label129)
        Me.GroupBox1.Controls.Add(Me.ComboBox_省电模式)
        Me.GroupBox1.Controls.Add(Me.Label123)
        Me.GroupBox1.Controls.Add(Me.ComboBox_特殊亚音选组)
        Me.GroupBox1.Controls.Add(Me.Label124)
        Me.GroupBox1.Controls.Add(Me.ComboBox_开机显示)
        Me.GroupBox1.Controls.Add(Me.Label1机型)
        Me.GroupBox1.Controls.Add(Me.ComboBox机型)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(470, 195)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Name = "GroupBox1"
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        'ComboBox静噪等级
        Me.ComboBox静噪等级.Items.AddRange(New Object() {resources.GetString("ComboBox静噪等级.Items"), resources.GetString("ComboBox静噪等级.Items1"), resources.GetString("ComboBox静噪等级.Items2"), resources.GetString("ComboBox静噪等级.Items3"), resources.GetString("ComboBox静噪等级.Items4"), resources.GetString("ComboBox静噪等级.Items5"), resources.GetString("ComboBox静噪等级.Items6"), resources.GetString("ComboBox静噪等级.Items7"), resources.GetString("ComboBox静噪等级.Items8"), resources.GetString("ComboBox静噪等级.Items9")})
        Me.ComboBox静噪等级.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox静噪等级.Location = New System.Drawing.Point(115, 20)
        Me.ComboBox静噪等级.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox静噪等级.TabIndex = 0
        Me.ComboBox静噪等级.Name = "ComboBox静噪等级"
        'Label4
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 52)
        Me.Label4.Name = "Label4"
        'ComboBox超时禁发
        Me.ComboBox超时禁发.Items.AddRange(New Object() {resources.GetString("ComboBox超时禁发.Items"), resources.GetString("ComboBox超时禁发.Items1"), resources.GetString("ComboBox超时禁发.Items2"), resources.GetString("ComboBox超时禁发.Items3"), resources.GetString("ComboBox超时禁发.Items4"), resources.GetString("ComboBox超时禁发.Items5"), resources.GetString("ComboBox超时禁发.Items6")})
        Me.ComboBox超时禁发.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox超时禁发.Location = New System.Drawing.Point(115, 48)
        Me.ComboBox超时禁发.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox超时禁发.TabIndex = 1
        Me.ComboBox超时禁发.Name = "ComboBox超时禁发"
        'Label122
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(10, 80)
        Me.Label122.Name = "Label122"
        'ComboBox_发射预警
        Me.ComboBox_发射预警.Items.AddRange(New Object() {resources.GetString("ComboBox_发射预警.Items"), resources.GetString("ComboBox_发射预警.Items1"), resources.GetString("ComboBox_发射预警.Items2"), resources.GetString("ComboBox_发射预警.Items3"), resources.GetString("ComboBox_发射预警.Items4"), resources.GetString("ComboBox_发射预警.Items5")})
        Me.ComboBox_发射预警.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_发射预警.Location = New System.Drawing.Point(115, 76)
        Me.ComboBox_发射预警.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox_发射预警.TabIndex = 2
        Me.ComboBox_发射预警.Name = "ComboBox_发射预警"
        'Label2
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 108)
        Me.Label2.Name = "Label2"
        'ComboBox声控增益
        Me.ComboBox声控增益.Items.AddRange(New Object() {resources.GetString("ComboBox声控增益.Items"), resources.GetString("ComboBox声控增益.Items1"), resources.GetString("ComboBox声控增益.Items2"), resources.GetString("ComboBox声控增益.Items3"), resources.GetString("ComboBox声控增益.Items4"), resources.GetString("ComboBox声控增益.Items5")})
        Me.ComboBox声控增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox声控增益.Location = New System.Drawing.Point(115, 104)
        Me.ComboBox声控增益.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox声控增益.TabIndex = 3
        Me.ComboBox声控增益.Name = "ComboBox声控增益"
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 136)
        Me.Label3.Name = "Label3"
        'ComboBox声控延时时间
        Me.ComboBox声控延时时间.Items.AddRange(New Object() {resources.GetString("ComboBox声控延时时间.Items"), resources.GetString("ComboBox声控延时时间.Items1"), resources.GetString("ComboBox声控延时时间.Items2"), resources.GetString("ComboBox声控延时时间.Items3"), resources.GetString("ComboBox声控延时时间.Items4"), resources.GetString("ComboBox声控延时时间.Items5")})
        Me.ComboBox声控延时时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox声控延时时间.Location = New System.Drawing.Point(115, 132)
        Me.ComboBox声控延时时间.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox声控延时时间.TabIndex = 4
        Me.ComboBox声控延时时间.Name = "ComboBox声控延时时间"
        'Label语音报号
        resources.ApplyResources(Me.Label语音报号, "Label语音报号")
        Me.Label语音报号.AutoSize = True
        Me.Label语音报号.Location = New System.Drawing.Point(10, 164)
        Me.Label语音报号.Name = "Label语音报号"
        'ComboBox语音报号
        Me.ComboBox语音报号.Items.AddRange(New Object() {resources.GetString("ComboBox语音报号.Items"), resources.GetString("ComboBox语音报号.Items1"), resources.GetString("ComboBox语音报号.Items2")})
        Me.ComboBox语音报号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox语音报号.Location = New System.Drawing.Point(115, 160)
        Me.ComboBox语音报号.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox语音报号.TabIndex = 5
        Me.ComboBox语音报号.Name = "ComboBox语音报号"
        'Label68
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(240, 24)
        Me.Label68.Name = "Label68"
        'ComboBoxPTT_ID_MODE
        Me.ComboBoxPTT_ID_MODE.Items.AddRange(New Object() {resources.GetString("ComboBoxPTT_ID_MODE.Items"), resources.GetString("ComboBoxPTT_ID_MODE.Items1"), resources.GetString("ComboBoxPTT_ID_MODE.Items2"), resources.GetString("ComboBoxPTT_ID_MODE.Items3")})
        Me.ComboBoxPTT_ID_MODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPTT_ID_MODE.Location = New System.Drawing.Point(345, 20)
        Me.ComboBoxPTT_ID_MODE.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxPTT_ID_MODE.TabIndex = 6
        Me.ComboBoxPTT_ID_MODE.Name = "ComboBoxPTT_ID_MODE"
        'Label95
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(240, 52)
        Me.Label95.Name = "Label95"
        'ComboBox咪灵敏度
        Me.ComboBox咪灵敏度.Items.AddRange(New Object() {resources.GetString("ComboBox咪灵敏度.Items"), resources.GetString("ComboBox咪灵敏度.Items1")})
        Me.ComboBox咪灵敏度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox咪灵敏度.Location = New System.Drawing.Point(345, 48)
        Me.ComboBox咪灵敏度.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox咪灵敏度.TabIndex = 7
        Me.ComboBox咪灵敏度.Name = "ComboBox咪灵敏度"
        'Label129
        resources.ApplyResources(Me.Label129, "Label129")
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(240, 80)
        Me.Label129.Name = "Label129"
        'ComboBox_省电模式
        Me.ComboBox_省电模式.Items.AddRange(New Object() {resources.GetString("ComboBox_省电模式.Items"), resources.GetString("ComboBox_省电模式.Items1"), resources.GetString("ComboBox_省电模式.Items2"), resources.GetString("ComboBox_省电模式.Items3")})
        Me.ComboBox_省电模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_省电模式.Location = New System.Drawing.Point(345, 76)
        Me.ComboBox_省电模式.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox_省电模式.TabIndex = 8
        Me.ComboBox_省电模式.Name = "ComboBox_省电模式"
        'Label123
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(240, 108)
        Me.Label123.Name = "Label123"
        'ComboBox_特殊亚音选组
        Me.ComboBox_特殊亚音选组.Items.AddRange(New Object() {resources.GetString("ComboBox_特殊亚音选组.Items"), resources.GetString("ComboBox_特殊亚音选组.Items1"), resources.GetString("ComboBox_特殊亚音选组.Items2"), resources.GetString("ComboBox_特殊亚音选组.Items3")})
        Me.ComboBox_特殊亚音选组.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_特殊亚音选组.Location = New System.Drawing.Point(345, 104)
        Me.ComboBox_特殊亚音选组.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox_特殊亚音选组.TabIndex = 9
        Me.ComboBox_特殊亚音选组.Name = "ComboBox_特殊亚音选组"
        'Label124
        resources.ApplyResources(Me.Label124, "Label124")
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(240, 136)
        Me.Label124.Name = "Label124"
        'ComboBox_开机显示
        Me.ComboBox_开机显示.Items.AddRange(New Object() {resources.GetString("ComboBox_开机显示.Items"), resources.GetString("ComboBox_开机显示.Items1")})
        Me.ComboBox_开机显示.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_开机显示.Location = New System.Drawing.Point(345, 132)
        Me.ComboBox_开机显示.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox_开机显示.TabIndex = 10
        Me.ComboBox_开机显示.Name = "ComboBox_开机显示"
        'Label1机型
        resources.ApplyResources(Me.Label1机型, "Label1机型")
        Me.Label1机型.AutoSize = True
        Me.Label1机型.Location = New System.Drawing.Point(240, 164)
        Me.Label1机型.Name = "Label1机型"
        'ComboBox机型
        Me.ComboBox机型.Items.AddRange(New Object() {resources.GetString("ComboBox机型.Items"), resources.GetString("ComboBox机型.Items1")})
        Me.ComboBox机型.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox机型.Location = New System.Drawing.Point(345, 160)
        Me.ComboBox机型.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox机型.TabIndex = 11
        Me.ComboBox机型.Name = "ComboBox机型"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.CheckBox省电)
        Me.GroupBox2.Controls.Add(Me.CheckBox按键音)
        Me.GroupBox2.Controls.Add(Me.CheckBox_按键锁定)
        Me.GroupBox2.Controls.Add(Me.CheckBox_扰频器激活)
        Me.GroupBox2.Controls.Add(Me.CheckBox_扰频器备份)
        Me.GroupBox2.Controls.Add(Me.CheckBox_取消操作)
        Me.GroupBox2.Controls.Add(Me.CheckBox_接收禁止VOX)
        Me.GroupBox2.Controls.Add(Me.CheckBox_VOX音调)
        Me.GroupBox2.Controls.Add(Me.CheckBoxRoger)
        Me.GroupBox2.Controls.Add(Me.CheckBox消尾音)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Location = New System.Drawing.Point(482, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(300, 195)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Name = "GroupBox2"
        'CheckBox省电
        resources.ApplyResources(Me.CheckBox省电, "CheckBox省电")
        Me.CheckBox省电.AutoSize = True
        Me.CheckBox省电.Location = New System.Drawing.Point(10, 22)
        Me.CheckBox省电.TabIndex = 0
        Me.CheckBox省电.Name = "CheckBox省电"
        'CheckBox按键音
        resources.ApplyResources(Me.CheckBox按键音, "CheckBox按键音")
        Me.CheckBox按键音.AutoSize = True
        Me.CheckBox按键音.Location = New System.Drawing.Point(10, 54)
        Me.CheckBox按键音.TabIndex = 1
        Me.CheckBox按键音.Name = "CheckBox按键音"
        'CheckBox_按键锁定
        resources.ApplyResources(Me.CheckBox_按键锁定, "CheckBox_按键锁定")
        Me.CheckBox_按键锁定.AutoSize = True
        Me.CheckBox_按键锁定.Location = New System.Drawing.Point(10, 86)
        Me.CheckBox_按键锁定.TabIndex = 2
        Me.CheckBox_按键锁定.Name = "CheckBox_按键锁定"
        'CheckBox_扰频器激活
        resources.ApplyResources(Me.CheckBox_扰频器激活, "CheckBox_扰频器激活")
        Me.CheckBox_扰频器激活.AutoSize = True
        Me.CheckBox_扰频器激活.Location = New System.Drawing.Point(10, 118)
        Me.CheckBox_扰频器激活.TabIndex = 3
        Me.CheckBox_扰频器激活.Name = "CheckBox_扰频器激活"
        'CheckBox_扰频器备份
        resources.ApplyResources(Me.CheckBox_扰频器备份, "CheckBox_扰频器备份")
        Me.CheckBox_扰频器备份.AutoSize = True
        Me.CheckBox_扰频器备份.Location = New System.Drawing.Point(10, 150)
        Me.CheckBox_扰频器备份.TabIndex = 4
        Me.CheckBox_扰频器备份.Name = "CheckBox_扰频器备份"
        'CheckBox_取消操作
        resources.ApplyResources(Me.CheckBox_取消操作, "CheckBox_取消操作")
        Me.CheckBox_取消操作.AutoSize = True
        Me.CheckBox_取消操作.Location = New System.Drawing.Point(155, 22)
        Me.CheckBox_取消操作.TabIndex = 5
        Me.CheckBox_取消操作.Name = "CheckBox_取消操作"
        'CheckBox_接收禁止VOX
        resources.ApplyResources(Me.CheckBox_接收禁止VOX, "CheckBox_接收禁止VOX")
        Me.CheckBox_接收禁止VOX.AutoSize = True
        Me.CheckBox_接收禁止VOX.Location = New System.Drawing.Point(155, 54)
        Me.CheckBox_接收禁止VOX.TabIndex = 6
        Me.CheckBox_接收禁止VOX.Name = "CheckBox_接收禁止VOX"
        'CheckBox_VOX音调
        resources.ApplyResources(Me.CheckBox_VOX音调, "CheckBox_VOX音调")
        Me.CheckBox_VOX音调.AutoSize = True
        Me.CheckBox_VOX音调.Location = New System.Drawing.Point(155, 86)
        Me.CheckBox_VOX音调.TabIndex = 7
        Me.CheckBox_VOX音调.Name = "CheckBox_VOX音调"
        'CheckBoxRoger
        resources.ApplyResources(Me.CheckBoxRoger, "CheckBoxRoger")
        Me.CheckBoxRoger.AutoSize = True
        Me.CheckBoxRoger.Location = New System.Drawing.Point(155, 118)
        Me.CheckBoxRoger.TabIndex = 8
        Me.CheckBoxRoger.Name = "CheckBoxRoger"
        'CheckBox消尾音
        resources.ApplyResources(Me.CheckBox消尾音, "CheckBox消尾音")
        Me.CheckBox消尾音.AutoSize = True
        Me.CheckBox消尾音.Location = New System.Drawing.Point(155, 150)
        Me.CheckBox消尾音.TabIndex = 9
        Me.CheckBox消尾音.Name = "CheckBox消尾音"
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.Label26)
        Me.GroupBox20.Controls.Add(Me.TextBox写频密码)
        Me.GroupBox20.Controls.Add(Me.Label27)
        Me.GroupBox20.Controls.Add(Me.TextBox写频新密码)
        Me.GroupBox20.Controls.Add(Me.Button修改)
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Location = New System.Drawing.Point(788, 6)
        Me.GroupBox20.Size = New System.Drawing.Size(212, 195)
        Me.GroupBox20.TabIndex = 2
        Me.GroupBox20.Name = "GroupBox20"
        'Label26
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 28)
        Me.Label26.Name = "Label26"
        'TextBox写频密码
        Me.TextBox写频密码.Location = New System.Drawing.Point(90, 24)
        Me.TextBox写频密码.MaxLength = 6
        Me.TextBox写频密码.Size = New System.Drawing.Size(110, 21)
        Me.TextBox写频密码.TabIndex = 0
        Me.TextBox写频密码.Name = "TextBox写频密码"
        'Label27
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 60)
        Me.Label27.Name = "Label27"
        'TextBox写频新密码
        Me.TextBox写频新密码.Location = New System.Drawing.Point(90, 56)
        Me.TextBox写频新密码.MaxLength = 6
        Me.TextBox写频新密码.Size = New System.Drawing.Size(110, 21)
        Me.TextBox写频新密码.TabIndex = 1
        Me.TextBox写频新密码.Name = "TextBox写频新密码"
        'Button修改
        resources.ApplyResources(Me.Button修改, "Button修改")
        Me.Button修改.Location = New System.Drawing.Point(90, 90)
        Me.Button修改.Size = New System.Drawing.Size(110, 25)
        Me.Button修改.TabIndex = 2
        Me.Button修改.Name = "Button修改"
        'GroupBox侧键1
        Me.GroupBox侧键1.Controls.Add(Me.Label侧键1短按)
        Me.GroupBox侧键1.Controls.Add(Me.ComboBox侧键1短按)
        Me.GroupBox侧键1.Controls.Add(Me.Label侧键1长按)
        Me.GroupBox侧键1.Controls.Add(Me.ComboBox侧键1长按)
        Me.GroupBox侧键1.Controls.Add(Me.CheckBox锁侧键1)
        resources.ApplyResources(Me.GroupBox侧键1, "GroupBox侧键1")
        Me.GroupBox侧键1.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox侧键1.Size = New System.Drawing.Size(300, 110)
        Me.GroupBox侧键1.TabIndex = 3
        Me.GroupBox侧键1.Name = "GroupBox侧键1"
        'Label侧键1短按
        resources.ApplyResources(Me.Label侧键1短按, "Label侧键1短按")
        Me.Label侧键1短按.AutoSize = True
        Me.Label侧键1短按.Location = New System.Drawing.Point(10, 28)
        Me.Label侧键1短按.Name = "Label侧键1短按"
        'ComboBox侧键1短按
        Me.ComboBox侧键1短按.Items.AddRange(New Object() {resources.GetString("ComboBox侧键1短按.Items"), resources.GetString("ComboBox侧键1短按.Items1"), resources.GetString("ComboBox侧键1短按.Items2"), resources.GetString("ComboBox侧键1短按.Items3"), resources.GetString("ComboBox侧键1短按.Items4"), resources.GetString("ComboBox侧键1短按.Items5"), resources.GetString("ComboBox侧键1短按.Items6"), resources.GetString("ComboBox侧键1短按.Items7"), resources.GetString("ComboBox侧键1短按.Items8"), resources.GetString("ComboBox侧键1短按.Items9"), resources.GetString("ComboBox侧键1短按.Items10"), resources.GetString("ComboBox侧键1短按.Items11"), resources.GetString("ComboBox侧键1短按.Items12"), resources.GetString("ComboBox侧键1短按.Items13"), resources.GetString("ComboBox侧键1短按.Items14"), resources.GetString("ComboBox侧键1短按.Items15"), resources.GetString("ComboBox侧键1短按.Items16"), resources.GetString("ComboBox侧键1短按.Items17")})
        Me.ComboBox侧键1短按.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox侧键1短按.Location = New System.Drawing.Point(70, 24)
        Me.ComboBox侧键1短按.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox侧键1短按.TabIndex = 0
        Me.ComboBox侧键1短按.Name = "ComboBox侧键1短按"
        'Label侧键1长按
        resources.ApplyResources(Me.Label侧键1长按, "Label侧键1长按")
        Me.Label侧键1长按.AutoSize = True
        Me.Label侧键1长按.Location = New System.Drawing.Point(10, 60)
        Me.Label侧键1长按.Name = "Label侧键1长按"
        'ComboBox侧键1长按
        Me.ComboBox侧键1长按.Items.AddRange(New Object() {resources.GetString("ComboBox侧键1长按.Items"), resources.GetString("ComboBox侧键1长按.Items1"), resources.GetString("ComboBox侧键1长按.Items2"), resources.GetString("ComboBox侧键1长按.Items3"), resources.GetString("ComboBox侧键1长按.Items4"), resources.GetString("ComboBox侧键1长按.Items5"), resources.GetString("ComboBox侧键1长按.Items6"), resources.GetString("ComboBox侧键1长按.Items7"), resources.GetString("ComboBox侧键1长按.Items8"), resources.GetString("ComboBox侧键1长按.Items9"), resources.GetString("ComboBox侧键1长按.Items10"), resources.GetString("ComboBox侧键1长按.Items11"), resources.GetString("ComboBox侧键1长按.Items12"), resources.GetString("ComboBox侧键1长按.Items13"), resources.GetString("ComboBox侧键1长按.Items14"), resources.GetString("ComboBox侧键1长按.Items15"), resources.GetString("ComboBox侧键1长按.Items16"), resources.GetString("ComboBox侧键1长按.Items17")})
        Me.ComboBox侧键1长按.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox侧键1长按.Location = New System.Drawing.Point(70, 56)
        Me.ComboBox侧键1长按.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox侧键1长按.TabIndex = 1
        Me.ComboBox侧键1长按.Name = "ComboBox侧键1长按"
        'CheckBox锁侧键1
        resources.ApplyResources(Me.CheckBox锁侧键1, "CheckBox锁侧键1")
        Me.CheckBox锁侧键1.AutoSize = True
        Me.CheckBox锁侧键1.Location = New System.Drawing.Point(228, 26)
        Me.CheckBox锁侧键1.TabIndex = 2
        Me.CheckBox锁侧键1.Name = "CheckBox锁侧键1"
        'GroupBox侧键2
        Me.GroupBox侧键2.Controls.Add(Me.Label6)
        Me.GroupBox侧键2.Controls.Add(Me.ComboBox侧键2短按)
        Me.GroupBox侧键2.Controls.Add(Me.Label5)
        Me.GroupBox侧键2.Controls.Add(Me.ComboBox侧键2长按)
        Me.GroupBox侧键2.Controls.Add(Me.CheckBox锁侧键2)
        resources.ApplyResources(Me.GroupBox侧键2, "GroupBox侧键2")
        Me.GroupBox侧键2.Location = New System.Drawing.Point(312, 207)
        Me.GroupBox侧键2.Size = New System.Drawing.Size(300, 110)
        Me.GroupBox侧键2.TabIndex = 4
        Me.GroupBox侧键2.Name = "GroupBox侧键2"
        'Label6
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 28)
        Me.Label6.Name = "Label6"
        'ComboBox侧键2短按
        Me.ComboBox侧键2短按.Items.AddRange(New Object() {resources.GetString("ComboBox侧键2短按.Items"), resources.GetString("ComboBox侧键2短按.Items1"), resources.GetString("ComboBox侧键2短按.Items2"), resources.GetString("ComboBox侧键2短按.Items3"), resources.GetString("ComboBox侧键2短按.Items4"), resources.GetString("ComboBox侧键2短按.Items5"), resources.GetString("ComboBox侧键2短按.Items6"), resources.GetString("ComboBox侧键2短按.Items7"), resources.GetString("ComboBox侧键2短按.Items8"), resources.GetString("ComboBox侧键2短按.Items9"), resources.GetString("ComboBox侧键2短按.Items10"), resources.GetString("ComboBox侧键2短按.Items11"), resources.GetString("ComboBox侧键2短按.Items12"), resources.GetString("ComboBox侧键2短按.Items13"), resources.GetString("ComboBox侧键2短按.Items14"), resources.GetString("ComboBox侧键2短按.Items15"), resources.GetString("ComboBox侧键2短按.Items16"), resources.GetString("ComboBox侧键2短按.Items17")})
        Me.ComboBox侧键2短按.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox侧键2短按.Location = New System.Drawing.Point(70, 24)
        Me.ComboBox侧键2短按.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox侧键2短按.TabIndex = 0
        Me.ComboBox侧键2短按.Name = "ComboBox侧键2短按"
        'Label5
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 60)
        Me.Label5.Name = "Label5"
        'ComboBox侧键2长按
        Me.ComboBox侧键2长按.Items.AddRange(New Object() {resources.GetString("ComboBox侧键2长按.Items"), resources.GetString("ComboBox侧键2长按.Items1"), resources.GetString("ComboBox侧键2长按.Items2"), resources.GetString("ComboBox侧键2长按.Items3"), resources.GetString("ComboBox侧键2长按.Items4"), resources.GetString("ComboBox侧键2长按.Items5"), resources.GetString("ComboBox侧键2长按.Items6"), resources.GetString("ComboBox侧键2长按.Items7"), resources.GetString("ComboBox侧键2长按.Items8"), resources.GetString("ComboBox侧键2长按.Items9"), resources.GetString("ComboBox侧键2长按.Items10"), resources.GetString("ComboBox侧键2长按.Items11"), resources.GetString("ComboBox侧键2长按.Items12"), resources.GetString("ComboBox侧键2长按.Items13"), resources.GetString("ComboBox侧键2长按.Items14"), resources.GetString("ComboBox侧键2长按.Items15"), resources.GetString("ComboBox侧键2长按.Items16"), resources.GetString("ComboBox侧键2长按.Items17")})
        Me.ComboBox侧键2长按.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox侧键2长按.Location = New System.Drawing.Point(70, 56)
        Me.ComboBox侧键2长按.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox侧键2长按.TabIndex = 1
        Me.ComboBox侧键2长按.Name = "ComboBox侧键2长按"
        'CheckBox锁侧键2
        resources.ApplyResources(Me.CheckBox锁侧键2, "CheckBox锁侧键2")
        Me.CheckBox锁侧键2.AutoSize = True
        Me.CheckBox锁侧键2.Location = New System.Drawing.Point(228, 26)
        Me.CheckBox锁侧键2.TabIndex = 2
        Me.CheckBox锁侧键2.Name = "CheckBox锁侧键2"
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.Label69)
        Me.GroupBox19.Controls.Add(Me.TextBox发射开始码)
        Me.GroupBox19.Controls.Add(Me.Label70)
        Me.GroupBox19.Controls.Add(Me.TextBox发射结束码)
        Me.GroupBox19.Controls.Add(Me.Label125)
        Me.GroupBox19.Controls.Add(Me.ComboBox_PTTID延时)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Location = New System.Drawing.Point(618, 207)
        Me.GroupBox19.Size = New System.Drawing.Size(382, 110)
        Me.GroupBox19.TabIndex = 5
        Me.GroupBox19.Name = "GroupBox19"
        'Label69
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 24)
        Me.Label69.Name = "Label69"
        'TextBox发射开始码
        Me.TextBox发射开始码.Location = New System.Drawing.Point(110, 20)
        Me.TextBox发射开始码.MaxLength = 16
        Me.TextBox发射开始码.Size = New System.Drawing.Size(150, 21)
        Me.TextBox发射开始码.TabIndex = 0
        Me.TextBox发射开始码.Name = "TextBox发射开始码"
        'Label70
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 52)
        Me.Label70.Name = "Label70"
        'TextBox发射结束码
        Me.TextBox发射结束码.Location = New System.Drawing.Point(110, 48)
        Me.TextBox发射结束码.MaxLength = 16
        Me.TextBox发射结束码.Size = New System.Drawing.Size(150, 21)
        Me.TextBox发射结束码.TabIndex = 1
        Me.TextBox发射结束码.Name = "TextBox发射结束码"
        'Label125
        resources.ApplyResources(Me.Label125, "Label125")
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(10, 80)
        Me.Label125.Name = "Label125"
        'ComboBox_PTTID延时
        Me.ComboBox_PTTID延时.Items.AddRange(New Object() {resources.GetString("ComboBox_PTTID延时.Items"), resources.GetString("ComboBox_PTTID延时.Items1"), resources.GetString("ComboBox_PTTID延时.Items2"), resources.GetString("ComboBox_PTTID延时.Items3")})
        Me.ComboBox_PTTID延时.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_PTTID延时.Location = New System.Drawing.Point(110, 76)
        Me.ComboBox_PTTID延时.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox_PTTID延时.TabIndex = 2
        Me.ComboBox_PTTID延时.Name = "ComboBox_PTTID延时"
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBoxDTMF)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox蓝牙)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        'GroupBoxDTMF
        Me.GroupBoxDTMF.Controls.Add(Me.DataGridView2)
        resources.ApplyResources(Me.GroupBoxDTMF, "GroupBoxDTMF")
        Me.GroupBoxDTMF.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxDTMF.Size = New System.Drawing.Size(300, 260)
        Me.GroupBoxDTMF.TabIndex = 0
        Me.GroupBoxDTMF.Name = "GroupBoxDTMF"
        'DataGridView2
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column别名, Me.ColumnDTMF码})
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.TabIndex = 0
        Me.DataGridView2.Name = "DataGridView2"
        'Column别名
        resources.ApplyResources(Me.Column别名, "Column别名")
        Me.Column别名.Name = "Column别名"
        'ColumnDTMF码
        resources.ApplyResources(Me.ColumnDTMF码, "ColumnDTMF码")
        Me.ColumnDTMF码.Name = "ColumnDTMF码"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.ComboBox机子型号)
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Location = New System.Drawing.Point(312, 6)
        Me.GroupBox14.Size = New System.Drawing.Size(200, 56)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.Name = "GroupBox14"
        'ComboBox机子型号
        Me.ComboBox机子型号.Items.AddRange(New Object() {resources.GetString("ComboBox机子型号.Items"), resources.GetString("ComboBox机子型号.Items1")})
        Me.ComboBox机子型号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox机子型号.Location = New System.Drawing.Point(10, 24)
        Me.ComboBox机子型号.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox机子型号.TabIndex = 0
        Me.ComboBox机子型号.Name = "ComboBox机子型号"
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.Label105)
        Me.GroupBox13.Controls.Add(Me.ComboBoxRecoderr)
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Location = New System.Drawing.Point(312, 68)
        Me.GroupBox13.Size = New System.Drawing.Size(200, 56)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.Name = "GroupBox13"
        'Label105
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(10, 28)
        Me.Label105.Name = "Label105"
        'ComboBoxRecoderr
        Me.ComboBoxRecoderr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRecoderr.Location = New System.Drawing.Point(80, 24)
        Me.ComboBoxRecoderr.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxRecoderr.TabIndex = 0
        Me.ComboBoxRecoderr.Name = "ComboBoxRecoderr"
        'CheckBox蓝牙
        resources.ApplyResources(Me.CheckBox蓝牙, "CheckBox蓝牙")
        Me.CheckBox蓝牙.AutoSize = True
        Me.CheckBox蓝牙.Location = New System.Drawing.Point(312, 132)
        Me.CheckBox蓝牙.TabIndex = 3
        Me.CheckBox蓝牙.Name = "CheckBox蓝牙"
        'TabPage4
        Me.TabPage4.Name = "TabPage4"
        'TabPage5
        Me.TabPage5.Name = "TabPage5"
        'TabPage6
        Me.TabPage6.Name = "TabPage6"
        'TabPage8
        Me.TabPage8.Controls.Add(Me.GroupBox18)
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.Name = "TabPage8"
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.CheckBox优先信道开关)
        Me.GroupBox18.Controls.Add(Me.ComboBox优先信道)
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox18.Size = New System.Drawing.Size(200, 80)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.Name = "GroupBox18"
        'CheckBox优先信道开关
        resources.ApplyResources(Me.CheckBox优先信道开关, "CheckBox优先信道开关")
        Me.CheckBox优先信道开关.AutoSize = True
        Me.CheckBox优先信道开关.Location = New System.Drawing.Point(10, 24)
        Me.CheckBox优先信道开关.TabIndex = 0
        Me.CheckBox优先信道开关.Name = "CheckBox优先信道开关"
        'ComboBox优先信道
        Me.ComboBox优先信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox优先信道.Location = New System.Drawing.Point(10, 48)
        Me.ComboBox优先信道.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox优先信道.TabIndex = 1
        Me.ComboBox优先信道.Name = "ComboBox优先信道"
        'TabPage10
        Me.TabPage10.Name = "TabPage10"
        'Timer1
        Me.Timer1.Interval = 10
        'SerialPort1
        'OpenFileDialog1
        'SaveFileDialog1
        'TabPage11
        Me.TabPage11.Controls.Add(Me.Label126)
        Me.TabPage11.Controls.Add(Me.TextBox_握手字符串)
        Me.TabPage11.Controls.Add(Me.Label128)
        Me.TabPage11.Controls.Add(Me.NumericUpDown_信道总数)
        Me.TabPage11.Controls.Add(Me.Label127)
        Me.TabPage11.Controls.Add(Me.TextBox_万能密码)
        Me.TabPage11.Controls.Add(Me.Label130)
        Me.TabPage11.Controls.Add(Me.NumericUpDown_最小频率)
        Me.TabPage11.Controls.Add(Me.Label132)
        Me.TabPage11.Controls.Add(Me.NumericUpDown_最大频率)
        Me.TabPage11.Controls.Add(Me.CheckBox_设置选项隐藏)
        Me.TabPage11.Controls.Add(Me.ButtonAll_Write)
        Me.TabPage11.Controls.Add(Me.CheckBox整机快捷键)
        Me.TabPage11.Controls.Add(Me.CheckBox写频快捷键Alt)
        Me.TabPage11.Controls.Add(Me.GroupBox21)
        Me.TabPage11.Controls.Add(Me.GroupBox22)
        resources.ApplyResources(Me.TabPage11, "TabPage11")
        Me.TabPage11.Name = "TabPage11"
        'Label126
        resources.ApplyResources(Me.Label126, "Label126")
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(10, 14)
        Me.Label126.Name = "Label126"
        'TextBox_握手字符串
        Me.TextBox_握手字符串.Location = New System.Drawing.Point(125, 10)
        Me.TextBox_握手字符串.Size = New System.Drawing.Size(145, 21)
        Me.TextBox_握手字符串.TabIndex = 0
        Me.TextBox_握手字符串.Name = "TextBox_握手字符串"
        'Label128
        resources.ApplyResources(Me.Label128, "Label128")
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(10, 42)
        Me.Label128.Name = "Label128"
        'Label127
        resources.ApplyResources(Me.Label127, "Label127")
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(10, 70)
        Me.Label127.Name = "Label127"
        'TextBox_万能密码
        Me.TextBox_万能密码.Location = New System.Drawing.Point(125, 66)
        Me.TextBox_万能密码.Size = New System.Drawing.Size(145, 21)
        Me.TextBox_万能密码.TabIndex = 2
        Me.TextBox_万能密码.Name = "TextBox_万能密码"
        'Label130
        resources.ApplyResources(Me.Label130, "Label130")
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(10, 98)
        Me.Label130.Name = "Label130"
        'NumericUpDown_最小频率
        Me.NumericUpDown_最小频率.Increment = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown_最小频率.Location = New System.Drawing.Point(125, 94)
        Me.NumericUpDown_最小频率.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown_最小频率.Size = New System.Drawing.Size(145, 21)
        Me.NumericUpDown_最小频率.TabIndex = 3
        Me.NumericUpDown_最小频率.Value = New Decimal(New Integer() {40000000, 0, 0, 0})
        Me.NumericUpDown_最小频率.Name = "NumericUpDown_最小频率"
        'Label132
        resources.ApplyResources(Me.Label132, "Label132")
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(10, 126)
        Me.Label132.Name = "Label132"
        'NumericUpDown_最大频率
        Me.NumericUpDown_最大频率.Increment = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown_最大频率.Location = New System.Drawing.Point(125, 122)
        Me.NumericUpDown_最大频率.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown_最大频率.Size = New System.Drawing.Size(145, 21)
        Me.NumericUpDown_最大频率.TabIndex = 4
        Me.NumericUpDown_最大频率.Value = New Decimal(New Integer() {47000000, 0, 0, 0})
        Me.NumericUpDown_最大频率.Name = "NumericUpDown_最大频率"
        'CheckBox_设置选项隐藏
        resources.ApplyResources(Me.CheckBox_设置选项隐藏, "CheckBox_设置选项隐藏")
        Me.CheckBox_设置选项隐藏.AutoSize = True
        Me.CheckBox_设置选项隐藏.Location = New System.Drawing.Point(10, 152)
        Me.CheckBox_设置选项隐藏.TabIndex = 5
        Me.CheckBox_设置选项隐藏.Name = "CheckBox_设置选项隐藏"
        'ButtonAll_Write
        resources.ApplyResources(Me.ButtonAll_Write, "ButtonAll_Write")
        Me.ButtonAll_Write.Location = New System.Drawing.Point(10, 182)
        Me.ButtonAll_Write.Size = New System.Drawing.Size(120, 25)
        Me.ButtonAll_Write.TabIndex = 6
        Me.ButtonAll_Write.Name = "ButtonAll_Write"
        'CheckBox整机快捷键
        resources.ApplyResources(Me.CheckBox整机快捷键, "CheckBox整机快捷键")
        Me.CheckBox整机快捷键.AutoSize = True
        Me.CheckBox整机快捷键.Location = New System.Drawing.Point(10, 216)
        Me.CheckBox整机快捷键.TabIndex = 7
        Me.CheckBox整机快捷键.Name = "CheckBox整机快捷键"
        'CheckBox写频快捷键Alt
        resources.ApplyResources(Me.CheckBox写频快捷键Alt, "CheckBox写频快捷键Alt")
        Me.CheckBox写频快捷键Alt.AutoSize = True
        Me.CheckBox写频快捷键Alt.Location = New System.Drawing.Point(10, 240)
        Me.CheckBox写频快捷键Alt.TabIndex = 8
        Me.CheckBox写频快捷键Alt.Name = "CheckBox写频快捷键Alt"
        'GroupBox21
        Me.GroupBox21.Controls.Add(Me.CheckBox_功率标志)
        Me.GroupBox21.Controls.Add(Me.CheckBox_PTTID)
        Me.GroupBox21.Controls.Add(Me.CheckBox_发射结束提示音)
        Me.GroupBox21.Controls.Add(Me.CheckBox_尾音消除)
        Me.GroupBox21.Controls.Add(Me.CheckBox_特殊亚音选组)
        Me.GroupBox21.Controls.Add(Me.CheckBox_PTTID延时)
        Me.GroupBox21.Controls.Add(Me.CheckBox_开机显示)
        Me.GroupBox21.Controls.Add(Me.CheckBox_侧键1短按)
        Me.GroupBox21.Controls.Add(Me.CheckBox_侧键1长按)
        Me.GroupBox21.Controls.Add(Me.CheckBox_侧键2短按)
        Me.GroupBox21.Controls.Add(Me.CheckBox_侧键2长按)
        Me.GroupBox21.Controls.Add(Me.CheckBox_PTTID发射开始码)
        Me.GroupBox21.Controls.Add(Me.CheckBox_PTTID发射结束码)
        Me.GroupBox21.Controls.Add(Me.CheckBox_省电模式)
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.Location = New System.Drawing.Point(280, 6)
        Me.GroupBox21.Size = New System.Drawing.Size(300, 200)
        Me.GroupBox21.TabIndex = 9
        Me.GroupBox21.Name = "GroupBox21"
        'CheckBox_功率标志
        resources.ApplyResources(Me.CheckBox_功率标志, "CheckBox_功率标志")
        Me.CheckBox_功率标志.AutoSize = True
        Me.CheckBox_功率标志.Checked = True
        Me.CheckBox_功率标志.Location = New System.Drawing.Point(10, 20)
        Me.CheckBox_功率标志.TabIndex = 0
        Me.CheckBox_功率标志.Name = "CheckBox_功率标志"
        'CheckBox_PTTID
        resources.ApplyResources(Me.CheckBox_PTTID, "CheckBox_PTTID")
        Me.CheckBox_PTTID.AutoSize = True
        Me.CheckBox_PTTID.Checked = True
        Me.CheckBox_PTTID.Location = New System.Drawing.Point(10, 45)
        Me.CheckBox_PTTID.TabIndex = 1
        Me.CheckBox_PTTID.Name = "CheckBox_PTTID"
        'CheckBox_发射结束提示音
        resources.ApplyResources(Me.CheckBox_发射结束提示音, "CheckBox_发射结束提示音")
        Me.CheckBox_发射结束提示音.AutoSize = True
        Me.CheckBox_发射结束提示音.Checked = True
        Me.CheckBox_发射结束提示音.Location = New System.Drawing.Point(10, 70)
        Me.CheckBox_发射结束提示音.TabIndex = 2
        Me.CheckBox_发射结束提示音.Name = "CheckBox_发射结束提示音"
        'CheckBox_尾音消除
        resources.ApplyResources(Me.CheckBox_尾音消除, "CheckBox_尾音消除")
        Me.CheckBox_尾音消除.AutoSize = True
        Me.CheckBox_尾音消除.Checked = True
        Me.CheckBox_尾音消除.Location = New System.Drawing.Point(10, 95)
        Me.CheckBox_尾音消除.TabIndex = 3
        Me.CheckBox_尾音消除.Name = "CheckBox_尾音消除"
        'CheckBox_特殊亚音选组
        resources.ApplyResources(Me.CheckBox_特殊亚音选组, "CheckBox_特殊亚音选组")
        Me.CheckBox_特殊亚音选组.AutoSize = True
        Me.CheckBox_特殊亚音选组.Checked = True
        Me.CheckBox_特殊亚音选组.Location = New System.Drawing.Point(10, 120)
        Me.CheckBox_特殊亚音选组.TabIndex = 4
        Me.CheckBox_特殊亚音选组.Name = "CheckBox_特殊亚音选组"
        'CheckBox_PTTID延时
        resources.ApplyResources(Me.CheckBox_PTTID延时, "CheckBox_PTTID延时")
        Me.CheckBox_PTTID延时.AutoSize = True
        Me.CheckBox_PTTID延时.Checked = True
        Me.CheckBox_PTTID延时.Location = New System.Drawing.Point(10, 145)
        Me.CheckBox_PTTID延时.TabIndex = 5
        Me.CheckBox_PTTID延时.Name = "CheckBox_PTTID延时"
        'CheckBox_开机显示
        resources.ApplyResources(Me.CheckBox_开机显示, "CheckBox_开机显示")
        Me.CheckBox_开机显示.AutoSize = True
        Me.CheckBox_开机显示.Checked = True
        Me.CheckBox_开机显示.Location = New System.Drawing.Point(10, 170)
        Me.CheckBox_开机显示.TabIndex = 6
        Me.CheckBox_开机显示.Name = "CheckBox_开机显示"
        'CheckBox_侧键1短按
        resources.ApplyResources(Me.CheckBox_侧键1短按, "CheckBox_侧键1短按")
        Me.CheckBox_侧键1短按.AutoSize = True
        Me.CheckBox_侧键1短按.Checked = True
        Me.CheckBox_侧键1短按.Location = New System.Drawing.Point(155, 20)
        Me.CheckBox_侧键1短按.TabIndex = 7
        Me.CheckBox_侧键1短按.Name = "CheckBox_侧键1短按"
        'CheckBox_侧键1长按
        resources.ApplyResources(Me.CheckBox_侧键1长按, "CheckBox_侧键1长按")
        Me.CheckBox_侧键1长按.AutoSize = True
        Me.CheckBox_侧键1长按.Checked = True
        Me.CheckBox_侧键1长按.Location = New System.Drawing.Point(155, 45)
        Me.CheckBox_侧键1长按.TabIndex = 8
        Me.CheckBox_侧键1长按.Name = "CheckBox_侧键1长按"
        'CheckBox_侧键2短按
        resources.ApplyResources(Me.CheckBox_侧键2短按, "CheckBox_侧键2短按")
        Me.CheckBox_侧键2短按.AutoSize = True
        Me.CheckBox_侧键2短按.Checked = True
        Me.CheckBox_侧键2短按.Location = New System.Drawing.Point(155, 70)
        Me.CheckBox_侧键2短按.TabIndex = 9
        Me.CheckBox_侧键2短按.Name = "CheckBox_侧键2短按"
        'CheckBox_侧键2长按
        resources.ApplyResources(Me.CheckBox_侧键2长按, "CheckBox_侧键2长按")
        Me.CheckBox_侧键2长按.AutoSize = True
        Me.CheckBox_侧键2长按.Checked = True
        Me.CheckBox_侧键2长按.Location = New System.Drawing.Point(155, 95)
        Me.CheckBox_侧键2长按.TabIndex = 10
        Me.CheckBox_侧键2长按.Name = "CheckBox_侧键2长按"
        'CheckBox_PTTID发射开始码
        resources.ApplyResources(Me.CheckBox_PTTID发射开始码, "CheckBox_PTTID发射开始码")
        Me.CheckBox_PTTID发射开始码.AutoSize = True
        Me.CheckBox_PTTID发射开始码.Checked = True
        Me.CheckBox_PTTID发射开始码.Location = New System.Drawing.Point(155, 120)
        Me.CheckBox_PTTID发射开始码.TabIndex = 11
        Me.CheckBox_PTTID发射开始码.Name = "CheckBox_PTTID发射开始码"
        'CheckBox_PTTID发射结束码
        resources.ApplyResources(Me.CheckBox_PTTID发射结束码, "CheckBox_PTTID发射结束码")
        Me.CheckBox_PTTID发射结束码.AutoSize = True
        Me.CheckBox_PTTID发射结束码.Checked = True
        Me.CheckBox_PTTID发射结束码.Location = New System.Drawing.Point(155, 145)
        Me.CheckBox_PTTID发射结束码.TabIndex = 12
        Me.CheckBox_PTTID发射结束码.Name = "CheckBox_PTTID发射结束码"
        'CheckBox_省电模式
        resources.ApplyResources(Me.CheckBox_省电模式, "CheckBox_省电模式")
        Me.CheckBox_省电模式.AutoSize = True
        Me.CheckBox_省电模式.Checked = True
        Me.CheckBox_省电模式.Location = New System.Drawing.Point(155, 170)
        Me.CheckBox_省电模式.TabIndex = 13
        Me.CheckBox_省电模式.Name = "CheckBox_省电模式"
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.Label131)
        Me.GroupBox22.Controls.Add(Me.ComboBox_侧键配置选择)
        Me.GroupBox22.Controls.Add(Me.DataGridView3)
        Me.GroupBox22.Controls.Add(Me.DataGridView4)
        Me.GroupBox22.Controls.Add(Me.Button_增加)
        Me.GroupBox22.Controls.Add(Me.Button_移除)
        Me.GroupBox22.Controls.Add(Me.Button_向上移动)
        Me.GroupBox22.Controls.Add(Me.Button_向下移动)
        Me.GroupBox22.Controls.Add(Me.Button_保存配置)
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.Location = New System.Drawing.Point(586, 6)
        Me.GroupBox22.Size = New System.Drawing.Size(414, 370)
        Me.GroupBox22.TabIndex = 10
        Me.GroupBox22.Name = "GroupBox22"
        'Label131
        resources.ApplyResources(Me.Label131, "Label131")
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(10, 24)
        Me.Label131.Name = "Label131"
        'ComboBox_侧键配置选择
        Me.ComboBox_侧键配置选择.Items.AddRange(New Object() {resources.GetString("ComboBox_侧键配置选择.Items"), resources.GetString("ComboBox_侧键配置选择.Items1"), resources.GetString("ComboBox_侧键配置选择.Items2"), resources.GetString("ComboBox_侧键配置选择.Items3")})
        Me.ComboBox_侧键配置选择.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_侧键配置选择.Location = New System.Drawing.Point(70, 20)
        Me.ComboBox_侧键配置选择.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox_侧键配置选择.TabIndex = 0
        Me.ComboBox_侧键配置选择.Name = "ComboBox_侧键配置选择"
        'DataGridView3
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column_别名, Me.Column_索引号})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.Location = New System.Drawing.Point(10, 50)
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersWidth = 35
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(195, 280)
        Me.DataGridView3.TabIndex = 1
        Me.DataGridView3.Name = "DataGridView3"
        'Column_别名
        resources.ApplyResources(Me.Column_别名, "Column_别名")
        Me.Column_别名.Width = 105
        Me.Column_别名.Name = "Column_别名"
        'Column_索引号
        resources.ApplyResources(Me.Column_索引号, "Column_索引号")
        Me.Column_索引号.Width = 35
        Me.Column_索引号.Name = "Column_索引号"
        'DataGridView4
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column功能名称, Me.Column索引号})
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.Location = New System.Drawing.Point(209, 50)
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersWidth = 35
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Size = New System.Drawing.Size(195, 280)
        Me.DataGridView4.TabIndex = 2
        Me.DataGridView4.Name = "DataGridView4"
        'Column功能名称
        resources.ApplyResources(Me.Column功能名称, "Column功能名称")
        Me.Column功能名称.Width = 105
        Me.Column功能名称.Name = "Column功能名称"
        'Column索引号
        resources.ApplyResources(Me.Column索引号, "Column索引号")
        Me.Column索引号.Width = 35
        Me.Column索引号.Name = "Column索引号"
        'Button_增加
        resources.ApplyResources(Me.Button_增加, "Button_增加")
        Me.Button_增加.Location = New System.Drawing.Point(10, 336)
        Me.Button_增加.Size = New System.Drawing.Size(75, 25)
        Me.Button_增加.TabIndex = 3
        Me.Button_增加.Name = "Button_增加"
        'Button_移除
        resources.ApplyResources(Me.Button_移除, "Button_移除")
        Me.Button_移除.Location = New System.Drawing.Point(89, 336)
        Me.Button_移除.Size = New System.Drawing.Size(75, 25)
        Me.Button_移除.TabIndex = 4
        Me.Button_移除.Name = "Button_移除"
        'Button_向上移动
        resources.ApplyResources(Me.Button_向上移动, "Button_向上移动")
        Me.Button_向上移动.Location = New System.Drawing.Point(168, 336)
        Me.Button_向上移动.Size = New System.Drawing.Size(75, 25)
        Me.Button_向上移动.TabIndex = 5
        Me.Button_向上移动.Name = "Button_向上移动"
        'Button_向下移动
        resources.ApplyResources(Me.Button_向下移动, "Button_向下移动")
        Me.Button_向下移动.Location = New System.Drawing.Point(247, 336)
        Me.Button_向下移动.Size = New System.Drawing.Size(75, 25)
        Me.Button_向下移动.TabIndex = 6
        Me.Button_向下移动.Name = "Button_向下移动"
        'Button_保存配置
        resources.ApplyResources(Me.Button_保存配置, "Button_保存配置")
        Me.Button_保存配置.Location = New System.Drawing.Point(326, 336)
        Me.Button_保存配置.Size = New System.Drawing.Size(75, 25)
        Me.Button_保存配置.TabIndex = 7
        Me.Button_保存配置.Name = "Button_保存配置"
        'NumericUpDown_信道总数
        Me.NumericUpDown_信道总数.Location = New System.Drawing.Point(125, 38)
        Me.NumericUpDown_信道总数.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDown_信道总数.TabIndex = 1
        Me.NumericUpDown_信道总数.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_信道总数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_信道总数.Value = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_信道总数.Name = "NumericUpDown_信道总数"
        'Form1
        resources.ApplyResources(Me, "$this")
        Me.ClientSize = New System.Drawing.Size(1014, 500)
        Me.Controls.Add(Me.TabControl嵌入信息)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents NumericUpDownHP_LF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMP_HF As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownMP_MF As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownMP_LF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLP_HF As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownLP_MF As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownLP_LF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Button退出调试 As System.Windows.Forms.Button
    Friend WithEvents ButtonAll_Write As System.Windows.Forms.Button
    Friend WithEvents CheckBox整机快捷键 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox写频快捷键Alt As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox信息 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox对讲机名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRoger As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox消尾音 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox信道名 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxName As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPTT_TONE开关 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox震动开关 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox步进值 As System.Windows.Forms.ComboBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents CheckBox锁侧键2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox锁侧键1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox锁信道 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox锁侧键4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox锁侧键3 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label1机型 As System.Windows.Forms.Label
    Friend WithEvents ComboBox机型 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox侧键 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox侧键4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键4长按 As System.Windows.Forms.ComboBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键4短按 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox侧键3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键3长按 As System.Windows.Forms.ComboBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
End Class
