' Declares the controls and non-visual components of a Windows Forms window as Friend WithEvents
' fields of Form1, which derives from Form. They include a menu strip, a tool strip, a status
' strip, tab pages, group boxes, combo boxes, check boxes, text boxes, numeric up-down boxes and
' data grids with typed columns, plus OpenFileDialog1, SaveFileDialog1, Timer1 and SerialPort1.
' Each field is form-instance state that every method of the class reads through the same
' reference. Because every field is WithEvents, a method with a Handles clause naming a field
' receives events from whatever object the field currently holds.
Imports System.Threading
Imports System.IO.Ports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls. Disposing an IContainer disposes every component
    ''' added to it, so anything registered here is released together with it. The field is Nothing
    ''' until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Top-level menu bar. Like every field below, it is Nothing until assigned. A Handles clause
    ''' on one of these fields attaches only while the field holds an object. Reassigning the field
    ''' moves the handler from the old object to the new one.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The menu items are plain ToolStripMenuItem references. Which item appears under which comes
    ''' from the DropDownItems collections they are added to, not from the order of these
    ''' declarations.
    ''' </summary>
    Friend WithEvents 文件FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStripMenuItem with ShortcutKeys set raises Click when that key combination is pressed
    ''' while the form has focus, even if the menu is closed.
    ''' </summary>
    Friend WithEvents 新建NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 退出XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读频RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 写频WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于TCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is an ordinary menu item. A ToolStripComboBox such as the next field is itself a
    ''' ToolStripItem, so it can sit in a menu item's DropDownItems like any other item.
    ''' </summary>
    Friend WithEvents 通信端口CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its MenuItem suffix, this field is a ToolStripComboBox, so it exposes Items,
    ''' SelectedItem, SelectedIndex and Text. SelectedIndex is -1 and SelectedItem is Nothing while
    ''' nothing is chosen, so code that uses the selection must handle that case first.
    ''' </summary>
    Friend WithEvents COMToolStripMenuItem As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' These toolbar buttons are identified only by number. A ToolStripButton raises Click like a
    ''' menu item, and with CheckOnClick set it also toggles its Checked state on each click.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Status-strip labels only display text. Windows Forms does not allow a control's Text to be
    ''' set from a thread other than the one that created it. Any update made from a SerialPort1
    ''' event handler therefore has to go through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel端口 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. FileName is
    ''' meaningful only in that case, because Cancel leaves it at its previous value.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' OverwritePrompt defaults to True, so the dialog asks before an existing file is chosen for
    ''' replacement. As with the open dialog, FileName should be used only after ShowDialog returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. A Tick handler
    ''' may therefore touch controls directly, but it freezes the window while it runs. Tick fires
    ''' only while Enabled is True, and Interval is in milliseconds: 500 gives at most about two
    ''' ticks a second.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Tab page names carry only numbers. The order on screen comes from each page's position in a
    ''' TabControl's TabPages collection. Setting TabPage.Visible to False does not hide the tab
    ''' header; hiding a page means removing it from that collection.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CheckBox exposes Checked as a Boolean. CheckedChanged fires on every change, including
    ''' changes made by code, so loading stored values into these boxes also runs their handlers.
    ''' </summary>
    Friend WithEvents CheckBox省电 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox按键音 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A ComboBox reports the chosen entry as SelectedIndex, which is -1 when nothing is selected.
    ''' Assigning an index at or above Items.Count throws ArgumentOutOfRangeException: with 10
    ''' items, only -1 through 9 are accepted. Setting the index from code also raises
    ''' SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents ComboBox超时禁发 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox声控增益 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox静噪等级 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' When AllowUserToAddRows is True, a DataGridView keeps a trailing new row, so Rows.Count is
    ''' one more than the number of filled rows. For example, 16 filled rows give a count of 17.
    ''' Loops over Rows must skip the row whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A TabControl's SelectedIndex is a position in TabPages. Selecting fires before the switch
    ''' and can be cancelled with e.Cancel = True, while Selected fires after the new page is shown.
    ''' </summary>
    Friend WithEvents TabControl嵌入信息 As System.Windows.Forms.TabControl
    Friend WithEvents ComboBox声控延时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox功率 As System.Windows.Forms.ComboBox
    Friend WithEvents Label功率 As System.Windows.Forms.Label
    Friend WithEvents CheckBox扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox语音报号 As System.Windows.Forms.ComboBox
    Friend WithEvents Label语音报号 As System.Windows.Forms.Label
    Friend WithEvents ComboBox脱网模式 As System.Windows.Forms.ComboBox
    Friend WithEvents Label脱网模式 As System.Windows.Forms.Label
    Friend WithEvents ComboBox省电模式 As System.Windows.Forms.ComboBox
    Friend WithEvents Label省电模式 As System.Windows.Forms.Label
    Friend WithEvents ComboBox双监控信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label双监控信道 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTOT预报警时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTOT预报警时间 As System.Windows.Forms.Label
    Friend WithEvents ComboBox可再键时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label可再键时间 As System.Windows.Forms.Label
    Friend WithEvents CheckBox报警并发PTTID As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox扫描指定信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label扫描指定信道 As System.Windows.Forms.Label
    Friend WithEvents ComboBox扫描回复信道模式 As System.Windows.Forms.ComboBox
    Friend WithEvents Label主信道 As System.Windows.Forms.Label
    Friend WithEvents ComboBox主信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label扫描回复信道模式 As System.Windows.Forms.Label
    Friend WithEvents ComboBox指定信道报警 As System.Windows.Forms.ComboBox
    Friend WithEvents Label指定信道报警 As System.Windows.Forms.Label
    Friend WithEvents ComboBox单独工作时间表 As System.Windows.Forms.ComboBox
    Friend WithEvents Label单独工作时间表 As System.Windows.Forms.Label
    Friend WithEvents ComboBox长按时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label长按时间 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripLabel only displays text unless IsLink is True. It still raises Click, so a
    ''' handler can react to it like a button.
    ''' </summary>
    Friend WithEvents ToolStripLabel繁 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Text boxes hold only strings. MaxLength limits what the user can type, but text assigned
    ''' from code is not truncated by it.
    ''' </summary>
    Friend WithEvents TextBox电子串号 As System.Windows.Forms.TextBox
    Friend WithEvents Label电子串号 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox参数 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Password-style boxes are ordinary TextBox fields. Masking comes only from PasswordChar or
    ''' UseSystemPasswordChar, and Text returns the unmasked characters either way.
    ''' </summary>
    Friend WithEvents TextBox密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label密码 As System.Windows.Forms.Label
    ''' <summary>
    ''' Values in these boxes are text. Integer.Parse throws FormatException on empty or non-numeric
    ''' input. Integer.TryParse returns False and yields 0 instead, so a blank box becomes 0 unless
    ''' the caller checks the result.
    ''' </summary>
    Friend WithEvents TextBox390电调电压 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox370电调电压 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox350电调电压 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' A button raises Click when pressed and when PerformClick is called. Work done inside the
    ''' Click handler runs on the UI thread, so the window does not repaint or respond until the
    ''' handler returns.
    ''' </summary>
    Friend WithEvents Button参数写频 As System.Windows.Forms.Button
    Friend WithEvents Button参数读频 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox参考晶体 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox监听 As System.Windows.Forms.ComboBox
    Friend WithEvents Label监听 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel频率范围 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These boxes hold text, so any numeric use needs parsing. Double.Parse uses the current
    ''' culture: "145.500" reads as 145.5 where the decimal separator is a period. Where the period
    ''' is a group separator, the same text reads as 145500. CultureInfo.InvariantCulture gives the
    ''' same result everywhere.
    ''' </summary>
    Friend WithEvents TextBoxFreqL As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFreqH As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFreqM As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel最后编程日期 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel版本 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel序列号 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These status labels are numbered only. In a StatusStrip, a label with Spring set to True
    ''' takes up whatever width the other items leave free.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Group boxes frame and group their child controls. Setting Enabled to False on a group box
    ''' disables every control inside it at once.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox功率调试 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox高频率低功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox高频率中功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox高频率高功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox高频率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频率低功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频率中功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频率高功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox低频率低功率 As System.Windows.Forms.TextBox
    Friend WithEvents Label低功率 As System.Windows.Forms.Label
    Friend WithEvents TextBox低频率中功率 As System.Windows.Forms.TextBox
    Friend WithEvents Label中功率 As System.Windows.Forms.Label
    Friend WithEvents TextBox低频率高功率 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox低频率 As System.Windows.Forms.TextBox
    Friend WithEvents Label高功率 As System.Windows.Forms.Label
    Friend WithEvents Label功率调整频率 As System.Windows.Forms.Label
    Friend WithEvents GroupBox调试窄带 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each box in this narrow-band group has a counterpart with the same suffix in GroupBox调试宽带,
    ''' with 窄 replaced by 宽 in the field name. Code handling one set by field name has to name the
    ''' other set's fields separately.
    ''' </summary>
    Friend WithEvents TextBox窄4550MHZ频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄4095MHZ频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄1750幅度 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄DTMF幅度 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄DCS频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄CTC频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox窄频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox发射最高电压 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox晶体偏差 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox发射2级 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox发射1级 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox发射低压 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox待机2级 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox待机1级 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox待机低压 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox调试VOX等级9级 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox调试VOX等级1级 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox调试静噪等级9级 As System.Windows.Forms.TextBox
    Friend WithEvents Label调试静噪等级9级 As System.Windows.Forms.Label
    Friend WithEvents TextBox调试静噪等级1级 As System.Windows.Forms.TextBox
    Friend WithEvents Label调试静噪等级1级 As System.Windows.Forms.Label
    Friend WithEvents Label调试静噪等级 As System.Windows.Forms.Label
    Friend WithEvents GroupBox调试宽带 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox宽4550MHZ频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽4095MHZ频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽1750幅度 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽DTMF幅度 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽DCS频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽CTC频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBox宽频偏 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SerialPort raises DataReceived, ErrorReceived and PinChanged on a secondary thread, not the
    ''' UI thread, so their handlers must not touch controls directly. Open throws
    ''' InvalidOperationException if the port is already open, and UnauthorizedAccessException if
    ''' another process holds it. Read and ReadByte throw TimeoutException once ReadTimeout elapses
    ''' without data.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal. Typed input is clamped to Minimum..Maximum, but assigning
    ''' an out-of-range value in code throws ArgumentOutOfRangeException. With Minimum 0 and Maximum
    ''' 255, assigning 255 is kept while 256 throws, so values from outside should be clamped first.
    ''' </summary>
    Friend WithEvents NumericUpDown_SQL1_NOISE_SHUT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_NOISE_OPEN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_49H_SHUT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_49H_OPEN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_NOISE_SHUT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_NOISE_OPEN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_49H_SHUT As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_49H_OPEN As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' The _N fields repeat the eight SQL1/SQL9 names above with an _N suffix, forming a second set
    ''' of independent controls. Code that fills or reads both sets must name each field exactly.
    ''' </summary>
    Friend WithEvents NumericUpDown_SQL9_NOISE_SHUT_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_NOISE_OPEN_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_49H_SHUT_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL9_49H_OPEN_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_NOISE_SHUT_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_NOISE_OPEN_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_49H_SHUT_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_SQL1_49H_OPEN_N As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CheckBox启用调试模式 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox启用读SQL数据 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DecimalPlaces affects only display, and Value keeps full Decimal precision. Turning it into
    ''' a whole number needs a conversion such as CInt, which rounds halves to even: 2.5 becomes 2
    ''' and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents NumericUpDown_voice_gain_rx As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label79 As System.Windows.Forms.Label
    ''' <summary>
    ''' If ThreeState is True, a CheckBox can be Indeterminate, and Checked still returns True in
    ''' that state. Code that must tell all three states apart has to read CheckState.
    ''' </summary>
    Friend WithEvents CheckBox_41H_14BIT As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_pow_gain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_voice_gain_tx As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_gain_tx As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_pga_gain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Hexadecimal set to True changes only how the value is shown and typed. Value remains an
    ''' ordinary Decimal, so 1F typed in hex mode reads back as 31.
    ''' </summary>
    Friend WithEvents NumericUpDown_40H As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxsq_fm_modu_w As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxsq_pkdet_w As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxsq_pkdet_n As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxsq_fm_modu_n As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The th_l and th_h fields come in pairs for each name stem and each _w or _n suffix. Every
    ''' field is a separate NumericUpDown with its own Minimum, Maximum and ValueChanged event.
    ''' </summary>
    Friend WithEvents NumericUpDownnnoise2_th_l_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownnoise2_th_h_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownrssi3_th_l_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownrssi3_th_h_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownpkdet_th_l_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownpkdet_th_h_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownwnmodu_th_l_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownmodu_th_h_w As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownwnmodu_th_l_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownmodu_th_h_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownnnoise2_th_l_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownnoise2_th_h_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownrssi3_th_l_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownrssi3_th_h_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownpkdet_th_l_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownpkdet_th_h_n As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents ButtonDebugMode As System.Windows.Forms.Button
    Friend WithEvents TextBoxDebugParrword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Button启动调试 As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownHP_HF As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownHP_MF As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' DropDownStyle decides how text relates to the list. With DropDownList the user can only pick
    ''' an item. With DropDown, arbitrary text can be entered while SelectedIndex stays -1, so
    ''' reading SelectedIndex alone would miss typed text.
    ''' </summary>
    Friend WithEvents ComboBox侧键3短按 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox侧键2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键2长按 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键2短按 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox侧键1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label侧键1长按 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键1长按 As System.Windows.Forms.ComboBox
    Friend WithEvents Label侧键1短按 As System.Windows.Forms.Label
    Friend WithEvents ComboBox侧键1短按 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous one. Disposing the old
    ''' image, when nothing else uses it, is up to the code that replaces it.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxCall2Dtmf As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCall1Dtmf As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents ComboBox回讲信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents ComboBox发射保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents ComboBox接收保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ComboBox优先信道回扫时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents ComboBox键时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents CheckBox记录仪 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox蓝牙 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox手电筒 As System.Windows.Forms.CheckBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TextBox软件版本 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox最后编程日期 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox显示模式 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxSCAN As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxRecoderr As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox震动退出时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents ComboBox震动保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPOW_ON_SELECT_CH As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label双音码静音时间 As System.Windows.Forms.Label
    Friend WithEvents ComboBox双音码静音时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label首位码延时时间 As System.Windows.Forms.Label
    Friend WithEvents ComboBox首位码延时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label双音码延时时间 As System.Windows.Forms.Label
    Friend WithEvents ComboBox双音码延时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPTTID As System.Windows.Forms.Label
    Friend WithEvents CheckBox侧音 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxPTTID As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPTTID码 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPTTID码 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox预载波时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox特殊码延时 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox自动复位时间 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox组码 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDTMF工作状态 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox遥晕 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox遥毙 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox激活 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox发送ANI As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A text box column stores whatever object is put in the cell. A cell the user has edited
    ''' holds a String, but an untouched cell's Value is Nothing, so calling ToString on it needs a
    ''' Nothing check first.
    ''' </summary>
    Friend WithEvents ColumnDTMF码1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column别名1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxDTMF As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxD_CodeAssignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDigitTimer As System.Windows.Forms.ComboBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPer_Timer As System.Windows.Forms.ComboBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxToneTimer As System.Windows.Forms.ComboBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDTMFHoldTimer As System.Windows.Forms.ComboBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxIntervalTimer As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    ''' <summary>
    ''' CellValueChanged fires only after an edit is committed. For a combo box cell that happens
    ''' when the cell loses focus, unless CommitEdit is called from CurrentCellDirtyStateChanged.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column别名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDTMF码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox机子型号 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox声控开关 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1750信令 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox开机提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox拒绝紧急报警 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox从机报警间隔 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox信道播报 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CheckBox自动联系 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox从机超时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox耳语 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1750 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox主机发码间隔 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox尾音消除 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label紧急呼叫开关 As System.Windows.Forms.Label
    Friend WithEvents ComboBox紧急呼叫开关 As System.Windows.Forms.ComboBox
    Friend WithEvents Label尾音消除 As System.Windows.Forms.Label
    Friend WithEvents ComboBox自动联系身份 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox扫描恢复 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_发射预警 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_按键锁定 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxQuickTail As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMenuPrograming As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox背景灯 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxVibration As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox耳机喇叭开关 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox喇叭开关 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_开机显示 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_特殊亚音选组 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox优先信道开关 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox优先信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label优先信道 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox发射结束码 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox发射开始码 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox写频密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button修改 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox写频新密码 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_PTTID延时 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label126 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text here becomes bytes only through an explicit Encoding. Encoding.ASCII replaces each
    ''' non-ASCII character with "?", so text containing Chinese characters does not survive an
    ''' ASCII round trip.
    ''' </summary>
    Friend WithEvents TextBox_握手字符串 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A count held here is a Decimal and needs conversion to Integer before use as a loop bound or
    ''' array size. A count of 0 gives an empty loop: For i = 0 To 0 - 1 runs no iterations.
    ''' </summary>
    Friend WithEvents NumericUpDown_信道总数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents TextBox_万能密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_开机显示 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PTTID延时 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_特殊亚音选组 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_尾音消除 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_发射结束提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PTTID As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_功率标志 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PTTID发射结束码 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PTTID发射开始码 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_侧键2长按 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_侧键2短按 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_侧键1长按 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_侧键1短按 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These buttons only raise Click. How rows move or are removed depends on their handlers and
    ''' the grid's Rows collection.
    ''' </summary>
    Friend WithEvents Button_向下移动 As System.Windows.Forms.Button
    Friend WithEvents Button_向上移动 As System.Windows.Forms.Button
    Friend WithEvents Button_移除 As System.Windows.Forms.Button
    Friend WithEvents Button_增加 As System.Windows.Forms.Button
    ''' <summary>
    ''' Removing rows from a DataGridView shifts the later rows down by one. Removing index 2 of 5
    ''' moves the old index 3 to 2, so a forward loop skips it; walking from the last index down
    ''' avoids that.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_侧键配置选择 As System.Windows.Forms.ComboBox
    Friend WithEvents Column_别名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column_索引号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column功能名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column索引号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button_保存配置 As System.Windows.Forms.Button
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_省电模式 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_省电模式 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Minimum and Maximum constrain each other. Setting Minimum above the current Maximum raises
    ''' Maximum to match, and Value is pulled into the new range, which raises ValueChanged.
    ''' </summary>
    Friend WithEvents NumericUpDown_最大频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_最小频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_设置选项隐藏 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_扰频器备份 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_扰频器激活 As System.Windows.Forms.CheckBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPTT_ID_MODE As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_VOX音调 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_接收禁止VOX As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_取消操作 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox咪灵敏度 As System.Windows.Forms.ComboBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are text columns, so their cells accept any text. Checks on the input belong in
    ''' CellValidating, where setting e.Cancel to True keeps focus in the cell until the value
    ''' passes.
    ''' </summary>
    Friend WithEvents Column接收频率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column发射频率 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewComboBoxColumn cell must hold a value that appears in the column's Items or
    ''' DataSource. Any other value makes the grid raise DataError when the cell is formatted or
    ''' painted. Without a DataError handler, the grid shows a default error dialog.
    ''' </summary>
    Friend WithEvents Column亚音频解码 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column亚音频编码 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column信道 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column信令 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column繁忙禁发 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column_DTMF As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column_FSK As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column发射功率 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnDTMF As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column扫描添加 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column扰频 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column压扩 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column宽窄带 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column扰频选组 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column特殊亚音 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnCallTone As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnANI As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' This is a text column among the combo columns. MaxInputLength limits only what is typed in
    ''' the editing control, not values assigned from code.
    ''' </summary>
    Friend WithEvents Column信道名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A column's position comes from the order it is added to the grid's Columns collection and
    ''' from its DisplayIndex, not from the order of these field declarations. A column's Index
    ''' cannot be read off this list.
    ''' </summary>
    Friend WithEvents Column静噪模式 As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
