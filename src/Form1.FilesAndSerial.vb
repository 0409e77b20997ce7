' Moves the channel grid and the option controls to and from text files that hold one value per
' line, and runs a serial-port session that reads or writes the radio's memory one block at a
' time. ReadLine_Text and WriteLine_Text choose a file by a keyword, or take the argument as a
' path, and each matching pair of branches must keep the same order of lines. MSCcomm_StartInit
' opens the port, copies the address list, sends the handshake and starts Timer1. Timer1_Tick then
' answers each reply with frames built by Tx_WriteDataCOM_Frame or Tx_ReadDataCOM_Frame until the
' list is done, and RSR232_Exit ends the session. These methods share SendDataBuf,
' ReceivedDataBuf, ReceivedCount, the list index and Channel_Data_Byte, so only one session can
' run at a time.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from a file. The keyword "信道表" reads ChMsg, "默认参数" reads default.dac, "语言"
    ''' reads Language and "配置表" reads Config.ini, all under the startup folder. Any other argument
    ''' is opened as a path in the ChMsg layout. Each channel file holds 12 lines per grid row
    ''' followed by 16 option lines, so the row count and the order of lines must match what
    ''' WriteLine_Text wrote or every later value shifts.
    ''' </summary>
    Sub ReadLine_Text(ByVal File_Name As String)
        Dim rec As Integer = 0
        Dim flag As Boolean = False
        If File_Name = "信道表" Then
            Dim srdTxt As StreamReader = System.IO.File.OpenText(Application.StartupPath & "\ChMsg")

            ' CHANNELNUMBEL sets the number of rows read, and the "配置表" branch sets it from
            ' Config.ini. Config.ini must therefore be loaded first for the count to match the one
            ' used when the file was saved. The grid needs at least that many rows.
            For rec = 0 To CHANNELNUMBEL - 1
                DataGridView1.Item("Column接收频率", rec).Value = srdTxt.ReadLine
                DataGridView1.Item("Column发射频率", rec).Value = srdTxt.ReadLine
                flag = False
                ' A row counts as unused only when both frequency cells are empty. That choice
                ' decides how the next ten lines are read, mirroring the test WriteLine_Text makes
                ' before writing.
                If "" = DataGridView1.Item("Column接收频率", rec).Value Then
                    If "" = DataGridView1.Item("Column发射频率", rec).Value Then
                        flag = True
                    End If
                End If
                If flag Then
                    ' For an unused row the ten lines are stored as text, unchanged, because
                    ' WriteLine_Text writes the raw cell values for such rows instead of item
                    ' indexes.
                    DataGridView1.Item("Column亚音频解码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column亚音频编码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column繁忙禁发", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column特殊亚音", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column宽窄带", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column发射功率", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("ColumnDTMF", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column扫描添加", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信道", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信令", rec).Value = srdTxt.ReadLine
                Else
                    ' An exception anywhere in a used row shows one message and moves on to the
                    ' next row. Lines that row did not read are not skipped, so the next row
                    ' begins reading where this one stopped.
                    Try
                        Dim str As String = srdTxt.ReadLine
                        ' A tone line of "OFF", "关" or "關" selects the column's first item. Any
                        ' other text goes to CTCSSConfig, and its result becomes the cell value.
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频解码", rec).Value = Column亚音频解码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频解码", rec).Value = CTCSSConfig(str)
                        End If
                        ' The encode tone line follows the decode line and is handled the same
                        ' way.
                        str = srdTxt.ReadLine
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频编码", rec).Value = Column亚音频编码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频编码", rec).Value = CTCSSConfig(str)
                        End If
                        ' These lines hold the item index that IndexOf wrote, and the text is
                        ' converted to an integer index. The -1 written for a cell that was empty
                        ' or not in the list gives an empty cell, so every line is read.
                        DataGridView1.Item("Column繁忙禁发", rec).Value = Column繁忙禁发.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column特殊亚音", rec).Value = Column特殊亚音.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column宽窄带", rec).Value = Column宽窄带.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column发射功率", rec).Value = Column发射功率.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("ColumnDTMF", rec).Value = ColumnDTMF.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column扫描添加", rec).Value = Column扫描添加.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信道", rec).Value = Column信道.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信令", rec).Value = Column信令.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                    Catch ex As Exception
                        MsgBox("载入信道数据异常")
                    End Try
                End If
            Next rec
            ' After the rows come sixteen option lines in a fixed order. SelectedIndex converts
            ' the text to an integer, and Checked accepts "True" or "False". The first line that
            ' fails to convert ends the block silently, so that control and every control after it
            ' keep their current values.
            Try
                ComboBox侧键1短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键1长按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2长按.SelectedIndex = srdTxt.ReadLine
                CheckBox_扰频器激活.Checked = srdTxt.ReadLine
                CheckBox_扰频器备份.Checked = srdTxt.ReadLine
                ComboBox语音报号.SelectedIndex = srdTxt.ReadLine
                ComboBox超时禁发.SelectedIndex = srdTxt.ReadLine
                ComboBox_发射预警.SelectedIndex = srdTxt.ReadLine
                ComboBoxPTT_ID_MODE.SelectedIndex = srdTxt.ReadLine
                ComboBox静噪等级.SelectedIndex = srdTxt.ReadLine
                CheckBox省电.Checked = srdTxt.ReadLine
                CheckBox按键音.Checked = srdTxt.ReadLine
                ComboBox声控增益.SelectedIndex = srdTxt.ReadLine
                ComboBox声控延时时间.SelectedIndex = srdTxt.ReadLine
                CheckBox_按键锁定.Checked = srdTxt.ReadLine
            Catch ex As Exception

            End Try

            ' The reader is closed only on this path; an exception in the row loop outside the Try
            ' blocks would skip it.
            srdTxt.Close()

        ElseIf File_Name = "默认参数" Then
            ' default.dac uses exactly the ChMsg layout, so the row and option parsing here must
            ' change together with the other two channel branches.
            Dim srdTxt As StreamReader = New StreamReader(Application.StartupPath & "\default.dac")

            For rec = 0 To CHANNELNUMBEL - 1
                DataGridView1.Item("Column接收频率", rec).Value = srdTxt.ReadLine
                DataGridView1.Item("Column发射频率", rec).Value = srdTxt.ReadLine
                flag = False
                If "" = DataGridView1.Item("Column接收频率", rec).Value Then
                    If "" = DataGridView1.Item("Column发射频率", rec).Value Then
                        flag = True
                    End If
                End If
                If flag Then
                    DataGridView1.Item("Column亚音频解码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column亚音频编码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column繁忙禁发", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column特殊亚音", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column宽窄带", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column发射功率", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("ColumnDTMF", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column扫描添加", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信道", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信令", rec).Value = srdTxt.ReadLine
                Else
                    Try
                        Dim str As String = srdTxt.ReadLine
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频解码", rec).Value = Column亚音频解码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频解码", rec).Value = CTCSSConfig(str)
                        End If
                        str = srdTxt.ReadLine
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频编码", rec).Value = Column亚音频编码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频编码", rec).Value = CTCSSConfig(str)
                        End If
                        DataGridView1.Item("Column繁忙禁发", rec).Value = Column繁忙禁发.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column特殊亚音", rec).Value = Column特殊亚音.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column宽窄带", rec).Value = Column宽窄带.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column发射功率", rec).Value = Column发射功率.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("ColumnDTMF", rec).Value = ColumnDTMF.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column扫描添加", rec).Value = Column扫描添加.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信道", rec).Value = Column信道.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信令", rec).Value = Column信令.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                    Catch ex As Exception
                        MsgBox("载入信道数据异常")
                    End Try
                End If
            Next rec
            Try
                ComboBox侧键1短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键1长按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2长按.SelectedIndex = srdTxt.ReadLine
                CheckBox_扰频器激活.Checked = srdTxt.ReadLine
                CheckBox_扰频器备份.Checked = srdTxt.ReadLine
                ComboBox语音报号.SelectedIndex = srdTxt.ReadLine
                ComboBox超时禁发.SelectedIndex = srdTxt.ReadLine
                ComboBox_发射预警.SelectedIndex = srdTxt.ReadLine
                ComboBoxPTT_ID_MODE.SelectedIndex = srdTxt.ReadLine
                ComboBox静噪等级.SelectedIndex = srdTxt.ReadLine
                CheckBox省电.Checked = srdTxt.ReadLine
                CheckBox按键音.Checked = srdTxt.ReadLine
                ComboBox声控增益.SelectedIndex = srdTxt.ReadLine
                ComboBox声控延时时间.SelectedIndex = srdTxt.ReadLine
                CheckBox_按键锁定.Checked = srdTxt.ReadLine
            Catch ex As Exception

            End Try

            srdTxt.Close()

        ElseIf File_Name = "语言" Then
            ' The whole file becomes Language, which the Select Case blocks compare with "en",
            ' "zh-CHS" and "zh-CHT"; any other text shows no localized messages. WriteLine_Text
            ' writes it with no line break, so the text read back matches what was saved.
            Language = File.ReadAllText(Application.StartupPath & "\Language")
        ElseIf File_Name = "配置表" Then
            ' Config.ini starts with the KeyFuncList_Config table: one row for each item in
            ' ComboBox_侧键配置选择 and UBound(KeyFuncList) + 2 lines per row. For example, a
            ' KeyFuncList with upper bound 9 gives 11 lines per row. Nothing here is inside a Try,
            ' so a line that fails to convert raises an exception to the caller.
            Dim srdTxt As StreamReader = System.IO.File.OpenText(Application.StartupPath & "\Config.ini")
            For I = 0 To ComboBox_侧键配置选择.Items.Count - 1
                For J = 0 To UBound(KeyFuncList) + 1
                    KeyFuncList_Config(I, J) = srdTxt.ReadLine()
                Next
            Next
            ' Assigning a value outside the NumericUpDown's Minimum and Maximum throws
            ' ArgumentOutOfRangeException rather than clamping it.
            NumericUpDown_信道总数.Value = srdTxt.ReadLine
            TextBox_握手字符串.Text = srdTxt.ReadLine
            TextBox_万能密码.Text = srdTxt.ReadLine
            CheckBox_功率标志.Checked = srdTxt.ReadLine
            CheckBox_PTTID.Checked = srdTxt.ReadLine
            CheckBox_发射结束提示音.Checked = srdTxt.ReadLine
            CheckBox_尾音消除.Checked = srdTxt.ReadLine
            CheckBox_特殊亚音选组.Checked = srdTxt.ReadLine
            CheckBox_PTTID延时.Checked = srdTxt.ReadLine
            CheckBox_开机显示.Checked = srdTxt.ReadLine
            CheckBox_侧键1短按.Checked = srdTxt.ReadLine
            CheckBox_侧键1长按.Checked = srdTxt.ReadLine
            CheckBox_侧键2短按.Checked = srdTxt.ReadLine
            CheckBox_侧键2长按.Checked = srdTxt.ReadLine
            CheckBox_PTTID发射开始码.Checked = srdTxt.ReadLine
            CheckBox_PTTID发射结束码.Checked = srdTxt.ReadLine
            CheckBox_省电模式.Checked = srdTxt.ReadLine
            ' The channel count is copied into CHANNELNUMBEL, which bounds every row loop in both
            ' file methods, so it must be set before the channel files are read or written.
            CHANNELNUMBEL = NumericUpDown_信道总数.Value
            NumericUpDown_最小频率.Value = srdTxt.ReadLine
            NumericUpDown_最大频率.Value = srdTxt.ReadLine
            ' MinFreq and MaxFreq take the limits from the controls only after both lines have
            ' been read.
            MinFreq = NumericUpDown_最小频率.Value
            MaxFreq = NumericUpDown_最大频率.Value
            CheckBox_设置选项隐藏.Checked = srdTxt.ReadLine
            srdTxt.Close()
        Else
            ' A caller-chosen path in the ChMsg layout, parsed the same way as the keyword
            ' branches above.
            Dim srdTxt As StreamReader = New StreamReader(File_Name)
            For rec = 0 To CHANNELNUMBEL - 1
                DataGridView1.Item("Column接收频率", rec).Value = srdTxt.ReadLine
                DataGridView1.Item("Column发射频率", rec).Value = srdTxt.ReadLine
                flag = False
                If "" = DataGridView1.Item("Column接收频率", rec).Value Then
                    If "" = DataGridView1.Item("Column发射频率", rec).Value Then
                        flag = True
                    End If
                End If
                If flag Then
                    DataGridView1.Item("Column亚音频解码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column亚音频编码", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column繁忙禁发", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column特殊亚音", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column宽窄带", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column发射功率", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("ColumnDTMF", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column扫描添加", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信道", rec).Value = srdTxt.ReadLine
                    DataGridView1.Item("Column信令", rec).Value = srdTxt.ReadLine
                Else
                    Try
                        Dim str As String = srdTxt.ReadLine
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频解码", rec).Value = Column亚音频解码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频解码", rec).Value = CTCSSConfig(str)
                        End If
                        str = srdTxt.ReadLine
                        If str = "OFF" Or str = "关" Or str = "關" Then
                            DataGridView1.Item("Column亚音频编码", rec).Value = Column亚音频编码.Items(0)
                        Else
                            DataGridView1.Item("Column亚音频编码", rec).Value = CTCSSConfig(str)
                        End If
                        DataGridView1.Item("Column繁忙禁发", rec).Value = Column繁忙禁发.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column特殊亚音", rec).Value = Column特殊亚音.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column宽窄带", rec).Value = Column宽窄带.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column发射功率", rec).Value = Column发射功率.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("ColumnDTMF", rec).Value = ColumnDTMF.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column扫描添加", rec).Value = Column扫描添加.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信道", rec).Value = Column信道.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                        DataGridView1.Item("Column信令", rec).Value = Column信令.Items.Cast(Of Object).ElementAtOrDefault(srdTxt.ReadLine)
                    Catch ex As Exception
                        MsgBox("载入信道数据异常")
                    End Try
                End If
            Next rec
            Try
                ComboBox侧键1短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键1长按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2短按.SelectedIndex = srdTxt.ReadLine
                ComboBox侧键2长按.SelectedIndex = srdTxt.ReadLine
                CheckBox_扰频器激活.Checked = srdTxt.ReadLine
                CheckBox_扰频器备份.Checked = srdTxt.ReadLine
                ComboBox语音报号.SelectedIndex = srdTxt.ReadLine
                ComboBox超时禁发.SelectedIndex = srdTxt.ReadLine
                ComboBox_发射预警.SelectedIndex = srdTxt.ReadLine
                ComboBoxPTT_ID_MODE.SelectedIndex = srdTxt.ReadLine
                ComboBox静噪等级.SelectedIndex = srdTxt.ReadLine
                CheckBox省电.Checked = srdTxt.ReadLine
                CheckBox按键音.Checked = srdTxt.ReadLine
                ComboBox声控增益.SelectedIndex = srdTxt.ReadLine
                ComboBox声控延时时间.SelectedIndex = srdTxt.ReadLine
                CheckBox_按键锁定.Checked = srdTxt.ReadLine
            Catch ex As Exception
            End Try
            srdTxt.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the form to the file picked by the same keywords as ReadLine_Text, or to a path. Each
    ''' branch writes values in the exact order its reader expects. The channel and default files
    ''' get 12 lines per row plus 16 option lines.
    ''' </summary>
    Sub WriteLine_Text(ByVal File_Name As String)
        Dim rec As Integer = 0
        Dim flag As Boolean = False
        If File_Name = "信道表" Then
            Dim SWTxt As StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\ChMsg")
            Try

                For rec = 0 To CHANNELNUMBEL - 1
                    ' CType of an empty cell gives Nothing, and in Visual Basic "" = Nothing is
                    ' True, so a cell that was never set also counts as empty. A row is unused
                    ' only when both frequency cells are empty.
                    Dim txtstr As String = CType(DataGridView1.Item("Column接收频率", rec).Value, String)
                    flag = False
                    If "" = txtstr Then
                        txtstr = CType(DataGridView1.Item("Column发射频率", rec).Value, String)
                        If "" = txtstr Then
                            flag = True
                        End If
                    End If
                    ' An unused row is written as its twelve raw cell values, and ReadLine_Text
                    ' reads its last ten back as plain text.
                    If flag Then
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column繁忙禁发", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column特殊亚音", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column宽窄带", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射功率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("ColumnDTMF", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column扫描添加", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信道", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信令", rec).Value)
                    Else
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        ' Both tone cells are saved as their text, because ReadLine_Text maps that
                        ' text back through the "OFF" check or CTCSSConfig rather than through an
                        ' index.
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        ' The remaining cells are saved as item positions. For example, a cell
                        ' holding the third item in Column繁忙禁发 writes "2", and a value not in the
                        ' list writes -1.
                        SWTxt.WriteLine(Column繁忙禁发.Items.IndexOf(DataGridView1.Item("Column繁忙禁发", rec).Value))
                        SWTxt.WriteLine(Column特殊亚音.Items.IndexOf(DataGridView1.Item("Column特殊亚音", rec).Value))
                        SWTxt.WriteLine(Column宽窄带.Items.IndexOf(DataGridView1.Item("Column宽窄带", rec).Value))
                        SWTxt.WriteLine(Column发射功率.Items.IndexOf(DataGridView1.Item("Column发射功率", rec).Value))
                        SWTxt.WriteLine(ColumnDTMF.Items.IndexOf(DataGridView1.Item("ColumnDTMF", rec).Value))
                        SWTxt.WriteLine(Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", rec).Value))
                        SWTxt.WriteLine(Column信道.Items.IndexOf(DataGridView1.Item("Column信道", rec).Value))
                        SWTxt.WriteLine(Column信令.Items.IndexOf(DataGridView1.Item("Column信令", rec).Value))
                    End If
                Next rec
                ' Sixteen option lines follow, in the order ReadLine_Text reads them. A combo box
                ' with nothing selected writes -1, and check boxes write True or False.
                SWTxt.WriteLine(ComboBox侧键1短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键1长按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2长按.SelectedIndex)
                SWTxt.WriteLine(CheckBox_扰频器激活.Checked)
                SWTxt.WriteLine(CheckBox_扰频器备份.Checked)
                SWTxt.WriteLine(ComboBox语音报号.SelectedIndex)
                SWTxt.WriteLine(ComboBox超时禁发.SelectedIndex)
                SWTxt.WriteLine(ComboBox_发射预警.SelectedIndex)
                SWTxt.WriteLine(ComboBoxPTT_ID_MODE.SelectedIndex)
                SWTxt.WriteLine(ComboBox静噪等级.SelectedIndex)
                SWTxt.WriteLine(CheckBox省电.Checked)
                SWTxt.WriteLine(CheckBox按键音.Checked)
                SWTxt.WriteLine(ComboBox声控增益.SelectedIndex)
                SWTxt.WriteLine(ComboBox声控延时时间.SelectedIndex)
                SWTxt.WriteLine(CheckBox_按键锁定.Checked)
            Catch ex As Exception

            End Try
            ' Close flushes what is buffered. CreateText has already emptied any earlier ChMsg, so
            ' an exception swallowed above leaves only the lines written before it.
            SWTxt.Close()
        ElseIf File_Name = "默认参数" Then
            ' Opening default.dac with a new StreamWriter overwrites it; the lines that follow
            ' must keep the ChMsg order.
            Dim SWTxt As StreamWriter = New StreamWriter(Application.StartupPath & "\default.dac")
            Try

                For rec = 0 To CHANNELNUMBEL - 1
                    Dim txtstr As String = CType(DataGridView1.Item("Column接收频率", rec).Value, String)
                    flag = False
                    If "" = txtstr Then
                        txtstr = CType(DataGridView1.Item("Column发射频率", rec).Value, String)
                        If "" = txtstr Then
                            flag = True
                        End If
                    End If
                    If flag Then
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column繁忙禁发", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column特殊亚音", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column宽窄带", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射功率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("ColumnDTMF", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column扫描添加", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信道", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信令", rec).Value)
                    Else
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        SWTxt.WriteLine(Column繁忙禁发.Items.IndexOf(DataGridView1.Item("Column繁忙禁发", rec).Value))
                        SWTxt.WriteLine(Column特殊亚音.Items.IndexOf(DataGridView1.Item("Column特殊亚音", rec).Value))
                        SWTxt.WriteLine(Column宽窄带.Items.IndexOf(DataGridView1.Item("Column宽窄带", rec).Value))
                        SWTxt.WriteLine(Column发射功率.Items.IndexOf(DataGridView1.Item("Column发射功率", rec).Value))
                        SWTxt.WriteLine(ColumnDTMF.Items.IndexOf(DataGridView1.Item("ColumnDTMF", rec).Value))
                        SWTxt.WriteLine(Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", rec).Value))
                        SWTxt.WriteLine(Column信道.Items.IndexOf(DataGridView1.Item("Column信道", rec).Value))
                        SWTxt.WriteLine(Column信令.Items.IndexOf(DataGridView1.Item("Column信令", rec).Value))
                    End If
                Next rec
                SWTxt.WriteLine(ComboBox侧键1短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键1长按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2长按.SelectedIndex)
                SWTxt.WriteLine(CheckBox_扰频器激活.Checked)
                SWTxt.WriteLine(CheckBox_扰频器备份.Checked)
                SWTxt.WriteLine(ComboBox语音报号.SelectedIndex)
                SWTxt.WriteLine(ComboBox超时禁发.SelectedIndex)
                SWTxt.WriteLine(ComboBox_发射预警.SelectedIndex)
                SWTxt.WriteLine(ComboBoxPTT_ID_MODE.SelectedIndex)
                SWTxt.WriteLine(ComboBox静噪等级.SelectedIndex)
                SWTxt.WriteLine(CheckBox省电.Checked)
                SWTxt.WriteLine(CheckBox按键音.Checked)
                SWTxt.WriteLine(ComboBox声控增益.SelectedIndex)
                SWTxt.WriteLine(ComboBox声控延时时间.SelectedIndex)
                SWTxt.WriteLine(CheckBox_按键锁定.Checked)

            Catch ex As Exception

            End Try
            SWTxt.Close()

        ElseIf File_Name = "语言" Then
            ' Written with no trailing line break, so ReadAllText in ReadLine_Text returns exactly
            ' this string.
            File.WriteAllText(Application.StartupPath & "\Language", Language)
        ElseIf File_Name = "配置表" Then
            ' The order here is the order the "配置表" branch of ReadLine_Text reads: the key table,
            ' the channel count, texts and flags, then the two frequency limits and the last flag.
            ' Moving a line in one method means moving it in the other.
            Dim SWTxt As StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\Config.ini")
            For I = 0 To ComboBox_侧键配置选择.Items.Count - 1
                For J = 0 To UBound(KeyFuncList) + 1
                    SWTxt.WriteLine(KeyFuncList_Config(I, J))
                Next
            Next
            SWTxt.WriteLine(NumericUpDown_信道总数.Value)
            SWTxt.WriteLine(TextBox_握手字符串.Text)
            SWTxt.WriteLine(TextBox_万能密码.Text)
            SWTxt.WriteLine(CheckBox_功率标志.Checked)
            SWTxt.WriteLine(CheckBox_PTTID.Checked)
            SWTxt.WriteLine(CheckBox_发射结束提示音.Checked)
            SWTxt.WriteLine(CheckBox_尾音消除.Checked)
            SWTxt.WriteLine(CheckBox_特殊亚音选组.Checked)
            SWTxt.WriteLine(CheckBox_PTTID延时.Checked)
            SWTxt.WriteLine(CheckBox_开机显示.Checked)
            SWTxt.WriteLine(CheckBox_侧键1短按.Checked)
            SWTxt.WriteLine(CheckBox_侧键1长按.Checked)
            SWTxt.WriteLine(CheckBox_侧键2短按.Checked)
            SWTxt.WriteLine(CheckBox_侧键2长按.Checked)
            SWTxt.WriteLine(CheckBox_PTTID发射开始码.Checked)
            SWTxt.WriteLine(CheckBox_PTTID发射结束码.Checked)
            SWTxt.WriteLine(CheckBox_省电模式.Checked)
            SWTxt.WriteLine(NumericUpDown_最小频率.Value)
            SWTxt.WriteLine(NumericUpDown_最大频率.Value)
            SWTxt.WriteLine(CheckBox_设置选项隐藏.Checked)
            SWTxt.Close()
        Else
            ' Writes to a caller-chosen path in the ChMsg layout.
            Dim SWTxt As StreamWriter = New StreamWriter(File_Name)
            Try
                For rec = 0 To CHANNELNUMBEL - 1
                    Dim txtstr As String = CType(DataGridView1.Item("Column接收频率", rec).Value, String)
                    flag = False
                    If "" = txtstr Then
                        txtstr = CType(DataGridView1.Item("Column发射频率", rec).Value, String)
                        If "" = txtstr Then
                            flag = True
                        End If
                    End If
                    If flag Then
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column繁忙禁发", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column特殊亚音", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column宽窄带", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射功率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("ColumnDTMF", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column扫描添加", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信道", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column信令", rec).Value)
                    Else
                        SWTxt.WriteLine(DataGridView1.Item("Column接收频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column发射频率", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频解码", rec).Value)
                        SWTxt.WriteLine(DataGridView1.Item("Column亚音频编码", rec).Value)
                        SWTxt.WriteLine(Column繁忙禁发.Items.IndexOf(DataGridView1.Item("Column繁忙禁发", rec).Value))
                        SWTxt.WriteLine(Column特殊亚音.Items.IndexOf(DataGridView1.Item("Column特殊亚音", rec).Value))
                        SWTxt.WriteLine(Column宽窄带.Items.IndexOf(DataGridView1.Item("Column宽窄带", rec).Value))
                        SWTxt.WriteLine(Column发射功率.Items.IndexOf(DataGridView1.Item("Column发射功率", rec).Value))
                        SWTxt.WriteLine(ColumnDTMF.Items.IndexOf(DataGridView1.Item("ColumnDTMF", rec).Value))
                        SWTxt.WriteLine(Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", rec).Value))
                        SWTxt.WriteLine(Column信道.Items.IndexOf(DataGridView1.Item("Column信道", rec).Value))
                        SWTxt.WriteLine(Column信令.Items.IndexOf(DataGridView1.Item("Column信令", rec).Value))
                    End If
                Next rec
                SWTxt.WriteLine(ComboBox侧键1短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键1长按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2短按.SelectedIndex)
                SWTxt.WriteLine(ComboBox侧键2长按.SelectedIndex)
                SWTxt.WriteLine(CheckBox_扰频器激活.Checked)
                SWTxt.WriteLine(CheckBox_扰频器备份.Checked)
                SWTxt.WriteLine(ComboBox语音报号.SelectedIndex)
                SWTxt.WriteLine(ComboBox超时禁发.SelectedIndex)
                SWTxt.WriteLine(ComboBox_发射预警.SelectedIndex)
                SWTxt.WriteLine(ComboBoxPTT_ID_MODE.SelectedIndex)
                SWTxt.WriteLine(ComboBox静噪等级.SelectedIndex)
                SWTxt.WriteLine(CheckBox省电.Checked)
                SWTxt.WriteLine(CheckBox按键音.Checked)
                SWTxt.WriteLine(ComboBox声控增益.SelectedIndex)
                SWTxt.WriteLine(ComboBox声控延时时间.SelectedIndex)
                SWTxt.WriteLine(CheckBox_按键锁定.Checked)
            Catch ex As Exception

            End Try
            SWTxt.Close()
        End If
    End Sub



    ''' <summary>
    ''' Builds the 7-byte handshake: 0x50 followed by six bytes, each parsed from two hex characters
    ''' of UartHandshakeComStr. Visual Basic converts a string such as "&amp;h0A" to 10 and
    ''' "&amp;hFF" to 255. The string needs at least 12 characters, or Substring throws.
    ''' </summary>
    Public Sub rsr232_Send_HandshakeConnect()
        SendDataBuf(0) = &H50
        SendDataBuf(1) = CType("&h" & UartHandshakeComStr.Substring(0, 2), Byte)
        SendDataBuf(2) = CType("&h" & UartHandshakeComStr.Substring(2, 2), Byte)
        SendDataBuf(3) = CType("&h" & UartHandshakeComStr.Substring(4, 2), Byte)
        SendDataBuf(4) = CType("&h" & UartHandshakeComStr.Substring(6, 2), Byte)
        SendDataBuf(5) = CType("&h" & UartHandshakeComStr.Substring(8, 2), Byte)
        SendDataBuf(6) = CType("&h" & UartHandshakeComStr.Substring(10, 2), Byte)
        SerialPort1.Write(SendDataBuf, 0, 7)
    End Sub

    ''' <summary>
    ''' A write frame is 0x57, the address of the current list entry split into high and low bytes,
    ''' the length, and then that many bytes copied from Channel_Data_Byte starting at that address.
    ''' For example, address 288 with length 16 sends 01 20 10 after the 0x57, plus 16 data bytes,
    ''' 20 in all.
    ''' </summary>
    Public Sub Tx_WriteDataCOM_Frame()
        SendDataBuf(0) = &H57
        SendDataBuf(1) = (Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) \ 256)
        SendDataBuf(2) = (Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) Mod 256)
        SendDataBuf(3) = Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 1)
        For n As UInteger = 0 To SendDataBuf(3) - 1
            SendDataBuf(4 + n) = Channel_Data_Byte(Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) + n)
        Next
        ' Only a one-byte answer is expected after a write; Timer1_Tick compares it with
        ' Rx_CRC_DATA_OK(0).
        ReceivedCount = 1
        SerialPort1.Write(SendDataBuf, 0, 4 + SendDataBuf(3))
    End Sub

    ''' <summary>
    ''' A read frame sends only the four header bytes, in the same layout as a write frame.
    ''' </summary>
    Public Sub Tx_ReadDataCOM_Frame()
        SendDataBuf(0) = &H52
        SendDataBuf(1) = (Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) \ 256)
        SendDataBuf(2) = (Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) Mod 256)
        SendDataBuf(3) = Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 1)
        SerialPort1.Write(SendDataBuf, 0, 4)
        ' The answer echoes the four header bytes before the data, so Timer1_Tick waits for length
        ' + 4 bytes. A 16-byte block waits for 20.
        ReceivedCount = SendDataBuf(3) + 4
    End Sub

    ''' <summary>
    ''' Copies the data after the reply's 4-byte header into Channel_Data_Byte at the current
    ''' entry's address. The count comes from the length byte in the reply, ReceivedDataBuf(3), not
    ''' from the request.
    ''' </summary>
    Public Sub WriteDataToPC_EEPROM_Byte()
        For n As UInteger = 0 To ReceivedDataBuf(3) - 1
            Channel_Data_Byte(Rw_EEPROM_Add_Length_List(Rw_EEPROM_Add_Length_ListIndex, 0) + n) = ReceivedDataBuf(4 + n)
        Next
    End Sub


    ''' <summary>
    ''' Starts a session. The return variable serves first as a failure flag: it becomes True when
    ''' the port is already open or Open throws, and the method then shows a localized message and
    ''' returns False. On success it resets the session state, copies AddressList, sends the
    ''' handshake and enables Timer1, returning True.
    ''' </summary>
    Public Function MSCcomm_StartInit(ByVal MscommComStr As String, ByVal AddressList(,) As UInteger) As Boolean
        MSCcomm_StartInit = False
        Try
            If (SerialPort1.IsOpen = False) Then
                SerialPort1.Open()
            Else
                MSCcomm_StartInit = True
            End If
        Catch ex As Exception
            MSCcomm_StartInit = True
        End Try
        If MSCcomm_StartInit Then
            Select Case Language
                Case "en"
                    MsgBox("Can not open serial port, check whether the port is occupied by other programs!!!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
                Case "zh-CHS"
                    MsgBox("无法打开串口,请检查端口是否被其它程序占用!!!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
                Case "zh-CHT"
                    MsgBox("無法打開串口，請檢查端口是否被其它程序占用!!!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
            End Select
            Return False
        End If
        F_MSCommStop = False
        MSCommTimeOut = C_MSCommTimeOut_Tx_Connect
        MSCommReconnectionCount = 0
        ChangeCOM_Count = 0
        MSCommStatus = 0
        MscommCom = MscommComStr
        ReceivedCount = 1
        UART_RX_Index = 0

        Rw_EEPROM_Add_Length_ListIndex = 0
        ' UBound on a two-dimensional array gives the upper bound of the first dimension, so an
        ' AddressList declared (9, 1) gives 10 entries of address and length.
        Rw_EEPROM_Add_Length_ListSum = UBound(AddressList) + 1
        Select Case MscommCom
            Case "Write"

        End Select
        ' Rw_EEPROM_Add_Length_List must have at least as many rows as AddressList, or this copy
        ' goes out of range.
        For i As UInteger = 0 To Rw_EEPROM_Add_Length_ListSum - 1
            Rw_EEPROM_Add_Length_List(i, 0) = AddressList(i, 0)
            Rw_EEPROM_Add_Length_List(i, 1) = AddressList(i, 1)
        Next
        ' The password is taken once here, so step 1 of Timer1_Tick compares against this text
        ' even if the box changes while the session runs.
        Rw_PasswordStr = TextBox写频密码.Text
        ' ReceivedCount was set to 1 above, so the first tick after this waits for a single answer
        ' byte to the handshake.
        rsr232_Send_HandshakeConnect()
        Timer1.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Runs one session with the radio, a step a tick. MSCommStatus 0 waits for the answer to the
    ''' handshake, 1 for the password block, 4 for the answer to each frame of the address list,
    ''' and 6 (set by Dialog_InputPassword) ends on a refused password. A step takes the answer
    ''' once ReceivedCount bytes have come; until then MSCommTimeOut counts down.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim A1(), B1() As Byte
        Dim Message() As String = Nothing
        ' Waiting is decided once per tick: nothing is read until the whole expected reply is
        ' buffered. For example, with ReceivedCount at 20 and 12 bytes in the buffer, the tick
        ' only counts down.
        Dim Waiting As Boolean = SerialPort1.BytesToRead < ReceivedCount
        If MSCommStatus = 6 Then
            Message = New String() {"Password error!!!", "密码错误!!!", "密碼錯誤!!!"}
        ElseIf Waiting Then
            ' MSCommTimeOut counts ticks, so the real wait is that count times Timer1's interval,
            ' and each accepted reply sets it again.
            If MSCommTimeOut > 0 Then
                MSCommTimeOut = MSCommTimeOut - 1
            ElseIf MSCommStatus = 0 And MSCommReconnectionCount < 2 Then
                ' The handshake is sent three times in all before the session gives up.
                MSCommReconnectionCount = MSCommReconnectionCount + 1
                ' The countdown is refreshed before each repeated handshake.
                MSCommTimeOut = C_MSCommTimeOut_Tx_Connect
                rsr232_Send_HandshakeConnect()
            Else
                ' Outside step 0, or once the handshake has been repeated twice, the first expired
                ' countdown ends the session.
                Message = New String() {"The radio does not answer, check the cable, the port and the radio!!!", "对讲机没有应答,请检查连接线、端口和对讲机!!!", "對講機沒有應答，請檢查連接線、端口和對講機!!!"}
            End If
        End If
        ' The session ends with the message in the language shown (English, 简体, 繁體).
        If Message IsNot Nothing Then
            ' The timer stops before MsgBox because the box's message loop would otherwise keep
            ' raising ticks while it is shown.
            Timer1.Enabled = False
            Select Case Language
                Case "en"
                    MsgBox(Message(0), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
                Case "zh-CHS"
                    MsgBox(Message(1), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
                Case "zh-CHT"
                    MsgBox(Message(2), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
            End Select
            ' With a Language other than the three cases, no box is shown but the session still
            ' closes.
            RSR232_Exit()
        End If
        If Message IsNot Nothing Or Waiting Then Exit Sub
        ' Exactly ReceivedCount bytes are taken, so any extra bytes stay in the port buffer for
        ' the next tick.
        SerialPort1.Read(ReceivedDataBuf, 0, ReceivedCount)
        Select Case MSCommStatus
            Case 0
                ' Any other first byte leaves step 0 with ReceivedCount at 1, so each later tick
                ' reads one more byte until the right one arrives or the countdown ends.
                If ReceivedDataBuf(0) = Rx_CRC_DATA_OK(0) Then
                    ' The password block is read first.
                    SendDataBuf(0) = &H52
                    ' The password block's address and length come from the first row of
                    ' WR_Parrword_EEPROM_Add_Lendgth_List, and the answer is awaited as header
                    ' plus data, length + 4 bytes.
                    SendDataBuf(1) = WR_Parrword_EEPROM_Add_Lendgth_List(0, 0) \ 256
                    SendDataBuf(2) = WR_Parrword_EEPROM_Add_Lendgth_List(0, 0) Mod 256
                    SendDataBuf(3) = WR_Parrword_EEPROM_Add_Lendgth_List(0, 1)
                    SerialPort1.Write(SendDataBuf, 0, 4)
                    ReceivedCount = SendDataBuf(3) + 4
                    MSCommTimeOut = C_MSCommTimeOut_Frame
                    MSCommStatus = 1
                End If
            Case 1
                ' As in Dialog_InputPassword: the header, then the password padded with FF or 00.
                A1 = New Byte() {&H57, SendDataBuf(1), SendDataBuf(2), SendDataBuf(3), &HFF, &HFF, &HFF, &HFF, &HFF, &HFF}
                B1 = New Byte() {&H57, SendDataBuf(1), SendDataBuf(2), SendDataBuf(3), 0, 0, 0, 0, 0, 0}
                ' The password's ASCII bytes overwrite the padding from position 4, and the rest
                ' of the padding stays. For example, "123" gives 57, the three header bytes, 31 32
                ' 33 and then three FF bytes in A1 or three 00 bytes in B1.
                System.Text.Encoding.ASCII.GetBytes(Rw_PasswordStr, 0, Rw_PasswordStr.Length, A1, 4)
                System.Text.Encoding.ASCII.GetBytes(Rw_PasswordStr, 0, Rw_PasswordStr.Length, B1, 4)
                ' Or evaluates both comparisons; either padding counts as a match.
                If JudgeArrayDataIsSame(A1, ReceivedDataBuf) Or JudgeArrayDataIsSame(B1, ReceivedDataBuf) Then
                    ' After a match, step 4 begins, and the first frame is sent for list index 0,
                    ' which MSCcomm_StartInit set.
                    MSCommTimeOut = C_MSCommTimeOut_Frame
                    MSCommStatus = 4
                    Select Case MscommCom
                        Case "Write", "Write_Parrword"
                            Tx_WriteDataCOM_Frame()
                        Case "Read", "Read_Parrword"
                            Tx_ReadDataCOM_Frame()
                    End Select
                Else
                    ' The dialog sets status 4 and sends the first frame, or 6, and starts Timer1 again.
                    Timer1.Enabled = False
                    ' ShowDialog blocks this tick until the dialog closes; the dialog decides the
                    ' next step.
                    Dialog_InputPassword.ShowDialog()
                End If
            Case 4
                ' A write step is accepted only when its one answer byte equals Rx_CRC_DATA_OK(0).
                ' A read step is accepted only when the reply starts with 0x57 and echoes the two
                ' address bytes just sent. A rejected reply has already been consumed, and the
                ' index and countdown stay unchanged.
                Select Case MscommCom
                    Case "Write", "Write_Parrword"
                        If ReceivedDataBuf(0) <> Rx_CRC_DATA_OK(0) Then Exit Sub
                    Case "Read", "Read_Parrword"
                        If ReceivedDataBuf(0) <> &H57 Or ReceivedDataBuf(1) <> SendDataBuf(1) Or ReceivedDataBuf(2) <> SendDataBuf(2) Then Exit Sub
                        WriteDataToPC_EEPROM_Byte()
                End Select
                ' Moving to the next list entry also restarts the countdown for that frame.
                Rw_EEPROM_Add_Length_ListIndex = Rw_EEPROM_Add_Length_ListIndex + 1
                MSCommTimeOut = C_MSCommTimeOut_Frame
                If Rw_EEPROM_Add_Length_ListIndex < Rw_EEPROM_Add_Length_ListSum Then
                    Select Case MscommCom
                        Case "Write", "Write_Parrword"
                            Tx_WriteDataCOM_Frame()
                        Case "Read", "Read_Parrword"
                            Tx_ReadDataCOM_Frame()
                    End Select
                Else
                    ' The closing byte must go out before RSR232_Exit, because RSR232_Exit closes
                    ' the port.
                    RSR232_SendCom(Tx_MSCommFinish(0))
                    RSR232_Exit()
                    ' Channel_Data_Read runs only for "Read"; after "Read_Parrword" the bytes stay
                    ' in Channel_Data_Byte.
                    If MscommCom = "Read" Then
                        Channel_Data_Read()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sends one byte through SendDataBuf(0), replacing whatever frame header was there.
    ''' </summary>
    Public Sub RSR232_SendCom(ByVal CloseCom As Byte)
        SendDataBuf(0) = CloseCom
        SerialPort1.Write(SendDataBuf, 0, 1)
    End Sub

    ''' <summary>
    ''' Stops the timer and resets the step, the countdown and ReceivedCount to their idle values,
    ''' so the next MSCcomm_StartInit starts from step 0.
    ''' </summary>
    Public Sub RSR232_Exit()
        Timer1.Enabled = False
        F_MSCommStop = True
        ChangeCOM_CNT = 0
        MSCommTimeOut = 0
        MSCommStatus = 0
        ReceivedCount = 1
        If (SerialPort1.IsOpen) Then
            ' If Close throws, the method waits 500 ms, pumps pending messages and tries once
            ' more; a second failure propagates to the caller.
            Try
                SerialPort1.Close()
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                Application.DoEvents()
                SerialPort1.Close()
            End Try


        End If
    End Sub


End Class
