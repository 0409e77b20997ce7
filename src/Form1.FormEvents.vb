' Handles the main form's load and key events. On load it sets both progress bars to a 0–100 scale
' and hides several tab pages. It then selects the first listed serial port, applies the stored
' language, reads the configuration and default-parameter settings, sizes both grids and fills the
' key-function lists. It sets F_Init last. F8 and the Ctrl key start write actions only when their
' shortcut check box is ticked and the write dialog's Button1 is enabled.
Imports System.Math
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub Form1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If CheckBox整机快捷键.Checked = True Then
                ' The write dialog's Timer1 is started before the whole-unit write handler is
                ' called.
                If 写频提示框.Button1.Enabled = True Then
                    写频提示框.Timer1.Enabled = True
                    ButtonAll_Write_Click(sender, e)
                End If
            End If
        End If
        If e.KeyCode = Keys.ControlKey Then
            If CheckBox写频快捷键Alt.Checked = True Then
                If 写频提示框.Button1.Enabled = True Then
                    写频提示框.Timer1.Enabled = True
                    ToolStripButton4_Click(sender, e)
                End If
            End If
        End If
    End Sub
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        读频提示框.ProgressBar读频.Maximum = 100
        写频提示框.ProgressBar写频.Maximum = 100

        ' Setting Parent to Nothing detaches a tab from its TabControl, hiding it from the user.
        TabPage3.Parent = Nothing
        TabPage4.Parent = Nothing
        TabPage5.Parent = Nothing
        TabPage6.Parent = Nothing
        TabPage8.Parent = Nothing
        TabPage10.Parent = Nothing

        Type_Option_Reset()

        GetSerialPortNames()
        COMToolStripMenuItem.ComboBox.SelectedIndex = 0
        ChangeCOM_Count = 0
        COM_SelectIndex = CUInt(COMToolStripMenuItem.ComboBox.SelectedIndex)
        ' If the combo box text is not accepted as a port name, the port falls back to "COM1".
        Try
            SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text
        Catch ex As Exception
            SerialPort1.PortName = "COM1"
        End Try
        ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text
        '语言
        Try
            ReadLine_Text("语言")
        Catch ex As Exception
            WriteLine_Text("语言")
        End Try

        ' Any language value other than the three listed is reset to zh-CHS before its label
        ' handler runs.
        Select Case Language
            Case "zh-CHS"
                ToolStripLabel1_Click(sender, e)
            Case "en"
                ToolStripLabel2_Click(sender, e)
            Case "zh-CHT"
                ToolStripLabel繁_Click(sender, e)
            Case Else
                Language = "zh-CHS"
                ToolStripLabel1_Click(sender, e)
        End Select
        Try
            ReadLine_Text("配置表")
        Catch ex As Exception
            WriteLine_Text("配置表")
        End Try
        Try
            ReadLine_Text("默认参数")
        Catch ex As Exception
            WriteLine_Text("默认参数")
        End Try

        DataGridView1.RowCount = CHANNELNUMBEL

        DataGridView2.RowCount = 8

        ComboBox_侧键配置选择.SelectedIndex = 0
        KeyFuncList_Init(0)
        KeyComboBoxItems(0)
        KeyComboBoxItems(1)
        KeyComboBoxItems(2)
        KeyComboBoxItems(3)
        If CheckBox_设置选项隐藏.Checked = True Then
            TabPage11.Parent = Nothing
        End If
        F_Init = True

    End Sub

End Class
