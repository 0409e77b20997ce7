' Handlers for a configuration page keep dependent controls shown, hidden or enabled in step with
' checkboxes and combo boxes, filter typed characters, and edit the side-key function lists. Each
' side key has a row in KeyFuncList_Config: column 0 holds a count and columns 1 to count hold
' function indices from KeyFuncList. KeyFuncList_Init loads that row into DataGridView3 (assigned
' functions) and DataGridView4 (functions not yet assigned). The add, remove and move buttons edit
' DataGridView3 and write it back with KeyFuncList_Save, which also rebuilds the key's combo box
' through KeyComboBoxItems. The shared fields are keybuf (the index recorded on Click and restored
' when a choice is rejected), F_ReadFile (suppresses the lock logic) and Language (picks the name
' column and the message text).
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While F_ReadFile is set the handler returns at once, so filling the combos from loaded data
    ''' leaves the lock checkbox alone. If index 5 is chosen in either the short-press or the
    ''' long-press combo for key 3, the lock checkbox is cleared and disabled. Otherwise the
    ''' checkbox is enabled again but keeps whatever checked state it has.
    ''' </summary>
    Private Sub ComboBox侧键3长按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键3长按.SelectedIndexChanged
        If (F_ReadFile) Then Exit Sub
        If ComboBox侧键3短按.SelectedIndex = 5 Or ComboBox侧键3长按.SelectedIndex = 5 Then
            CheckBox锁侧键3.Checked = False
            CheckBox锁侧键3.Enabled = False
        Else
            CheckBox锁侧键3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' keybuf is shared by several combo boxes, so it holds the index of whichever one was clicked
    ''' last.
    ''' </summary>
    Private Sub ComboBox侧键4短按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键4短按.Click
        '记录一下当前的值
        keybuf = ComboBox侧键4短按.SelectedIndex()
    End Sub

    ''' <summary>
    ''' Both key-4 combos are checked, not just the one that changed, so the result is the same
    ''' whichever handler fires.
    ''' </summary>
    Private Sub ComboBox侧键4短按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键4短按.SelectedIndexChanged
        If (F_ReadFile) Then Exit Sub
        If ComboBox侧键4短按.SelectedIndex = 5 Or ComboBox侧键4长按.SelectedIndex = 5 Then
            CheckBox锁侧键4.Checked = False
            CheckBox锁侧键4.Enabled = False
        Else
            CheckBox锁侧键4.Enabled = True
        End If
    End Sub

    Private Sub ComboBox侧键4长按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键4长按.Click
        '记录一下当前的值
        keybuf = ComboBox侧键4长按.SelectedIndex()
    End Sub

    ''' <summary>
    ''' Applies the same rule as the short-press handler, so the two stay consistent when either
    ''' combo changes.
    ''' </summary>
    Private Sub ComboBox侧键4长按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键4长按.SelectedIndexChanged
        If (F_ReadFile) Then Exit Sub
        If ComboBox侧键4短按.SelectedIndex = 5 Or ComboBox侧键4长按.SelectedIndex = 5 Then
            CheckBox锁侧键4.Checked = False
            CheckBox锁侧键4.Enabled = False
        Else
            CheckBox锁侧键4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Letters, digits, backspace, hyphen and space get through. Any other key is swallowed by
    ''' setting Handled to True. A lowercase letter is replaced by its uppercase form before it
    ''' reaches the box, so typing "ab-1" produces "AB-1".
    ''' </summary>
    Private Sub TextBox对讲机名称_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles TextBox对讲机名称.KeyPress
        '此种方式不支持中文
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Or Char.IsLetter(e.KeyChar) _
        Or e.KeyChar = "-" Or e.KeyChar = " " Then
            If Char.IsLower(e.KeyChar) Then '大写字母过滤
                e.KeyChar = Char.ToUpper(e.KeyChar)
                e.Handled = False
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Records the index so that SelectedIndexChanged can put it back if the new choice is
    ''' rejected.
    ''' </summary>
    Private Sub ComboBox回讲信道_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '记录一下当前的值
        keybuf = ComboBox回讲信道.SelectedIndex()
    End Sub

    ''' <summary>
    ''' Items 2 and 3 need the priority channel checkbox to be ticked. Otherwise a message is shown
    ''' and the selection reverts to keybuf. That assignment raises this event again, and the check
    ''' then passes unless keybuf is itself 2 or 3.
    ''' </summary>
    Private Sub ComboBox回讲信道_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (ComboBox回讲信道.SelectedIndex = 2 Or ComboBox回讲信道.SelectedIndex = 3) Then
            If (CheckBox优先信道开关.Checked = False) Then
                MsgBox("Please select priority channel.", , Type)
                ComboBox回讲信道.SelectedIndex = keybuf
            End If
        End If
    End Sub

    ''' <summary>
    ''' The power-on channel combo is usable only while SCAN is ticked.
    ''' </summary>
    Private Sub CheckBoxSCAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (CheckBoxSCAN.Checked = True) Then
            ComboBoxPOW_ON_SELECT_CH.Enabled = True
        Else
            ComboBoxPOW_ON_SELECT_CH.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Model index 0 enables GroupBox13, the Bluetooth checkbox and the recorder combo with its
    ''' label, and any other model disables them. The DTMF group and GroupBox14 are enabled in both
    ''' branches.
    ''' </summary>
    Private Sub ComboBox机子型号_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (ComboBox机子型号.SelectedIndex = 0) Then
            GroupBoxDTMF.Enabled = True
            GroupBox14.Enabled = True
            GroupBox13.Enabled = True
            CheckBox蓝牙.Enabled = True
            Label105.Enabled = True
            ComboBoxRecoderr.Enabled = True
        Else
            GroupBoxDTMF.Enabled = True
            GroupBox14.Enabled = True
            GroupBox13.Enabled = False
            CheckBox蓝牙.Enabled = False
            Label105.Enabled = False
            ComboBoxRecoderr.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the text into UartHandshakeComStr on every change, so the field always matches the
    ''' box.
    ''' </summary>
    Private Sub TextBox_握手字符串_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_握手字符串.TextChanged
        UartHandshakeComStr = TextBox_握手字符串.Text()
    End Sub
    ''' <summary>
    ''' EndEdit commits any cell still being edited in either grid, so typed but unconfirmed values
    ''' are included. The command string and F_Debugging are set before ShowDialog, which blocks
    ''' until the dialog closes.
    ''' </summary>
    Private Sub Button修改_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button修改.Click
        F_Debugging = False
        UARTComString = "Write_Parrword"
        Me.DataGridView1.EndEdit()
        Me.DataGridView2.EndEdit()
        写频提示框.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Roger checkbox is visible only while the end-of-transmit tone option is ticked.
    ''' </summary>
    Private Sub CheckBox_发射结束提示音_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_发射结束提示音.CheckedChanged
        If (CheckBox_发射结束提示音.Checked) Then
            CheckBoxRoger.Visible = True
        Else
            CheckBoxRoger.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides CheckBox消尾音 together with this option.
    ''' </summary>
    Private Sub CheckBox_尾音消除_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_尾音消除.CheckedChanged
        If (CheckBox_尾音消除.Checked) Then
            CheckBox消尾音.Visible = True
        Else
            CheckBox消尾音.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The combo and its label appear and disappear together.
    ''' </summary>
    Private Sub CheckBox_特殊亚音选组_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_特殊亚音选组.CheckedChanged
        If (CheckBox_特殊亚音选组.Checked) Then
            ComboBox_特殊亚音选组.Visible = True
            Label123.Visible = True
        Else
            ComboBox_特殊亚音选组.Visible = False
            Label123.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' GroupBox19 is hidden only when all three PTTID options are clear. Any one that is ticked
    ''' shows it.
    ''' </summary>
    Public Sub GropuBoxDTMFVisible()
        If (CheckBox_PTTID延时.Checked = False And CheckBox_PTTID发射开始码.Checked = False _
         And CheckBox_PTTID发射结束码.Checked = False) Then
            GroupBox19.Visible = False
        Else
            GroupBox19.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Shows the key-1 group while at least one of its short-press or long-press options is ticked.
    ''' </summary>
    Public Sub GropuBoxKey1Visible()
        If (CheckBox_侧键1短按.Checked = False And CheckBox_侧键1长按.Checked = False) Then
            GroupBox侧键1.Visible = False
        Else
            GroupBox侧键1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule to key 2.
    ''' </summary>
    Public Sub GropuBoxKey2Visible()
        If (CheckBox_侧键2短按.Checked = False And CheckBox_侧键2长按.Checked = False) Then
            GroupBox侧键2.Visible = False
        Else
            GroupBox侧键2.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The group visibility is recomputed after the inner controls change, so it reflects the new
    ''' checkbox state.
    ''' </summary>
    Private Sub CheckBox_PTTID延时_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_PTTID延时.CheckedChanged
        If (CheckBox_PTTID延时.Checked) Then
            ComboBox_PTTID延时.Visible = True
            Label125.Visible = True
        Else
            ComboBox_PTTID延时.Visible = False
            Label125.Visible = False
        End If
        GropuBoxDTMFVisible()
    End Sub

    Private Sub CheckBox_开机显示_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_开机显示.CheckedChanged
        If (CheckBox_开机显示.Checked) Then
            ComboBox_开机显示.Visible = True
            Label124.Visible = True
        Else
            ComboBox_开机显示.Visible = False
            Label124.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the key-1 short-press controls, then refreshes the enclosing group.
    ''' </summary>
    Private Sub CheckBox_侧键1短按_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_侧键1短按.CheckedChanged
        If (CheckBox_侧键1短按.Checked) Then
            ComboBox侧键1短按.Visible = True
            Label侧键1短按.Visible = True
        Else
            ComboBox侧键1短按.Visible = False
            Label侧键1短按.Visible = False
        End If
        GropuBoxKey1Visible()
    End Sub

    Private Sub CheckBox_侧键1长按_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_侧键1长按.CheckedChanged
        If (CheckBox_侧键1长按.Checked) Then
            ComboBox侧键1长按.Visible = True
            Label侧键1长按.Visible = True
        Else
            ComboBox侧键1长按.Visible = False
            Label侧键1长按.Visible = False
        End If
        GropuBoxKey1Visible()
    End Sub

    ''' <summary>
    ''' Label6 is the caption paired with the key-2 short-press combo.
    ''' </summary>
    Private Sub CheckBox_侧键2短按_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_侧键2短按.CheckedChanged
        If (CheckBox_侧键2短按.Checked) Then
            ComboBox侧键2短按.Visible = True
            Label6.Visible = True
        Else
            ComboBox侧键2短按.Visible = False
            Label6.Visible = False
        End If
        GropuBoxKey2Visible()
    End Sub

    ''' <summary>
    ''' Label5 is the caption paired with the key-2 long-press combo.
    ''' </summary>
    Private Sub CheckBox_侧键2长按_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_侧键2长按.CheckedChanged
        If (CheckBox_侧键2长按.Checked) Then
            ComboBox侧键2长按.Visible = True
            Label5.Visible = True
        Else
            ComboBox侧键2长按.Visible = False
            Label5.Visible = False
        End If
        GropuBoxKey2Visible()
    End Sub

    ''' <summary>
    ''' Each of the three PTTID handlers ends by calling GropuBoxDTMFVisible, because the group
    ''' depends on all three.
    ''' </summary>
    Private Sub CheckBox_PTTID发射开始码_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_PTTID发射开始码.CheckedChanged
        If (CheckBox_PTTID发射开始码.Checked) Then
            TextBox发射开始码.Visible = True
            Label69.Visible = True
        Else
            TextBox发射开始码.Visible = False
            Label69.Visible = False
        End If
        GropuBoxDTMFVisible()
    End Sub


    Private Sub CheckBox_PTTID发射结束码_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_PTTID发射结束码.CheckedChanged
        If (CheckBox_PTTID发射结束码.Checked) Then
            TextBox发射结束码.Visible = True
            Label70.Visible = True
        Else
            TextBox发射结束码.Visible = False
            Label70.Visible = False
        End If
        GropuBoxDTMFVisible()
    End Sub

    ''' <summary>
    ''' Shows or hides the transmit power column of the channel grid.
    ''' </summary>
    Private Sub CheckBox_功率标志_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_功率标志.CheckedChanged
        If (CheckBox_功率标志.Checked) Then
            Column发射功率.Visible = True
        Else
            Column发射功率.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the DTMF column of the channel grid.
    ''' </summary>
    Private Sub CheckBox_PTTID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_PTTID.CheckedChanged
        If (CheckBox_PTTID.Checked) Then
            ColumnDTMF.Visible = True
        Else
            ColumnDTMF.Visible = False
        End If
    End Sub

    Private Sub CheckBox_省电模式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_省电模式.CheckedChanged
        If (CheckBox_省电模式.Checked) Then
            ComboBox_省电模式.Visible = True
            Label129.Visible = True
        Else
            ComboBox_省电模式.Visible = False
            Label129.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The channel grid's row count follows the spinner, so lowering the value drops rows from the
    ''' end. Above 16 channels the form, tab and grid are each 17 pixels wider. English adds 24 more
    ''' to each width, computed from the width just set. For example, 20 channels in English give
    ''' form 1071, tab 1031 and grid 1014.
    ''' </summary>
    Private Sub NumericUpDown_信道总数_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_信道总数.ValueChanged
        CHANNELNUMBEL = NumericUpDown_信道总数.Value
        DataGridView1.RowCount = CHANNELNUMBEL
        Dim i As Integer
        If CHANNELNUMBEL > 16 Then
            Me.Width = 1047
            TabControl嵌入信息.Width = 1007
            DataGridView1.Width = 990
        Else
            Me.Width = 1030
            TabControl嵌入信息.Width = 990
            DataGridView1.Width = 973
        End If
        If (Language = "en") Then
            Me.Width = Me.Size.Width + 24
            TabControl嵌入信息.Width = TabControl嵌入信息.Size.Width + 24
            DataGridView1.Width = DataGridView1.Size.Width + 24
        End If
        ' The priority list is rebuilt as "OFF" at index 0 followed by channels 1 to N at indices
        ' 1 to N. The selection is then reset to OFF, so any earlier priority choice is lost.
        ComboBox优先信道.Items.Clear()
        ComboBox优先信道.Items.Add("OFF")
        For i = 1 To CHANNELNUMBEL Step 1
            ComboBox优先信道.Items.Add(i)
        Next i
        ComboBox优先信道.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the Chinese text only when Language is exactly "zh-CHS". Any other value, "en"
    ''' included, gets the English text. Type is used as the title.
    ''' </summary>
    Public Sub MsgBoxLanguage(ByVal cn As String, ByVal en As String)
        If Language = "zh-CHS" Then
            MsgBox(cn, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Type)
        Else
            MsgBox(en, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Type)
        End If
    End Sub

    ''' <summary>
    ''' Moves the current row from the available grid to the assigned grid. The cap is
    ''' UBound(KeyFuncList)+1, the number of rows in KeyFuncList. If the list has rows 0 to 9,
    ''' adding works while DataGridView3 has fewer than 10 rows. The source grid's columns are named
    ''' differently from the target's, so values are copied by name and index.
    ''' </summary>
    Private Sub Button_增加_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_增加.Click
        If DataGridView4.Rows.Count > 0 Then
            If UBound(KeyFuncList) + 1 > DataGridView3.RowCount Then
                DataGridView3.Rows.Add(DataGridView4.Item("Column功能名称", DataGridView4.CurrentCell.RowIndex).Value, _
                                        DataGridView4.Item("Column索引号", DataGridView4.CurrentCell.RowIndex).Value)
                ' The row is removed from DataGridView4 directly instead of reloading, so the grid
                ' order of the remaining available functions is kept.
                DataGridView4.Rows.RemoveAt(DataGridView4.CurrentCell.RowIndex)
                KeyFuncList_Save(ComboBox_侧键配置选择.SelectedIndex)
            Else
                MsgBoxLanguage("已经达到最大长度限制！", "The maximum length limit has been reached！")
            End If
        Else
            MsgBoxLanguage("没有可增加的！", "There is no additional！")
        End If
    End Sub

    ''' <summary>
    ''' At least one row must remain, so this button never empties a key's list. After saving, Init
    ''' rebuilds both grids so that the removed function shows up again among the available ones.
    ''' </summary>
    Private Sub Button_移除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_移除.Click
        If DataGridView3.Rows.Count > 1 Then
            DataGridView3.Rows.RemoveAt(DataGridView3.CurrentCell.RowIndex)
            KeyFuncList_Save(ComboBox_侧键配置选择.SelectedIndex)
            KeyFuncList_Init(ComboBox_侧键配置选择.SelectedIndex)
        Else
            MsgBoxLanguage("没有可移除的！", "No removable！")
        End If
    End Sub
    ''' <summary>
    ''' Swaps both the alias and the index with the row above, then moves the current cell along, so
    ''' repeated clicks keep moving the same function. Any exception, for example from having no
    ''' current cell, ends the handler without a message.
    ''' </summary>
    Private Sub Button_向上移动_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_向上移动.Click
        Dim RowIndex As Integer = 0
        Dim FuncName_temp, FuncName As String
        Dim FuncIndex_temp, FuncIndex As Integer
        FuncIndex = 0
        Try
            RowIndex = DataGridView3.CurrentCell.RowIndex
            FuncName = DataGridView3.Item("Column_别名", RowIndex).Value
            FuncIndex = DataGridView3.Item("Column_索引号", RowIndex).Value
            If (RowIndex > 0) Then
                FuncName_temp = DataGridView3.Item("Column_别名", RowIndex - 1).Value
                FuncIndex_temp = DataGridView3.Item("Column_索引号", RowIndex - 1).Value
                DataGridView3.Item("Column_别名", RowIndex).Value = FuncName_temp
                DataGridView3.Item("Column_索引号", RowIndex).Value = FuncIndex_temp
                DataGridView3.Item("Column_别名", RowIndex - 1).Value = FuncName
                DataGridView3.Item("Column_索引号", RowIndex - 1).Value = FuncIndex

                DataGridView3.CurrentCell = DataGridView3.Rows(RowIndex - 1).Cells(0)
                KeyFuncList_Save(ComboBox_侧键配置选择.SelectedIndex)
            Else
                MsgBoxLanguage("已经到首位置！", "It's already in the first place！")
            End If

        Catch err As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The condition is true unless the current row is the last one. With 5 rows, row 3 swaps with
    ''' row 4, but row 4 gives 5 &gt; 5, which is false, so the message is shown instead.
    ''' </summary>
    Private Sub Button_向下移动_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_向下移动.Click
        Dim RowIndex As Integer
        Dim FuncName_temp, FuncName As String
        Dim FuncIndex_temp, FuncIndex As Integer
        Try
            RowIndex = DataGridView3.CurrentCell.RowIndex
            FuncName = DataGridView3.Item("Column_别名", RowIndex).Value
            FuncIndex = DataGridView3.Item("Column_索引号", RowIndex).Value
            If DataGridView3.Rows.Count > RowIndex + 1 Then '没有到列表尾
                FuncName_temp = DataGridView3.Item("Column_别名", RowIndex + 1).Value
                FuncIndex_temp = DataGridView3.Item("Column_索引号", RowIndex + 1).Value
                DataGridView3.Item("Column_别名", RowIndex).Value = FuncName_temp
                DataGridView3.Item("Column_索引号", RowIndex).Value = FuncIndex_temp
                DataGridView3.Item("Column_别名", RowIndex + 1).Value = FuncName
                DataGridView3.Item("Column_索引号", RowIndex + 1).Value = FuncIndex
                DataGridView3.CurrentCell = DataGridView3.Rows(RowIndex + 1).Cells(0)
                KeyFuncList_Save(ComboBox_侧键配置选择.SelectedIndex)
            Else
                MsgBoxLanguage("已经到尾位置！", "Already to the end！")
            End If
        Catch err As Exception
            MsgBox("Error:form_DMRRxGroupList 向下移动")
        End Try
    End Sub

    ''' <summary>
    ''' Switching the selected key reloads both grids from that key's row in KeyFuncList_Config.
    ''' </summary>
    Private Sub ComboBox_侧键配置选择_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_侧键配置选择.SelectedIndexChanged
        KeyFuncList_Init(ComboBox_侧键配置选择.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Returns False if FuncIndex is among the first count entries of the key's row, and True
    ''' otherwise. A count of 0 skips the loop and returns True.
    ''' </summary>
    Public Function JudgeAllowLoadKeyFuncList(ByVal FuncIndex As Integer, ByVal KeyNo As Integer)
        Dim i As Integer = 0
        For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
            If (FuncIndex = KeyFuncList_Config(KeyNo, i + 1)) Then
                Return False
            End If
        Next i
        Return True
    End Function
    ''' <summary>
    ''' Column 1 holds the Chinese name and column 2 the English one, while column 0 holds the
    ''' function index kept in the hidden index column.
    ''' </summary>
    Public Sub KeyFuncList_Init(ByVal KeyNo As Integer)
        Dim i As Integer
        Dim index As Integer
        Dim index_name As Integer
        If (Language = "en") Then
            index_name = 2
        Else
            index_name = 1
        End If
        DataGridView3.Rows.Clear() '数据控件初始化
        ' Assigned functions are added in their stored order. Each stored entry is used as the row
        ' number into KeyFuncList.
        For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
            index = KeyFuncList_Config(KeyNo, i + 1)
            DataGridView3.Rows.Add(KeyFuncList(index, index_name), KeyFuncList(index, 0))
        Next i

        ' Each KeyFuncList row whose column-0 value is not already assigned to this key is listed,
        ' in KeyFuncList order.
        DataGridView4.Rows.Clear() '数据控件初始化
        For i = 0 To UBound(KeyFuncList) Step 1
            If (JudgeAllowLoadKeyFuncList(KeyFuncList(i, 0), KeyNo) = True) Then
                DataGridView4.Rows.Add(KeyFuncList(i, index_name), KeyFuncList(i, 0))
            End If
        Next
    End Sub
    ''' <summary>
    ''' KeyNo values 0 to 3 map to key-1 short, key-1 long, key-2 short and key-2 long. Any other
    ''' value changes nothing.
    ''' </summary>
    Public Sub KeyComboBoxItems(ByVal KeyNo As Integer)
        Dim i As Integer
        Dim index As Integer
        Dim index_name As Integer
        If (Language = "en") Then
            index_name = 2
        Else
            index_name = 1
        End If
        '下面是组合范围要求
        Select Case (KeyNo)
            Case (0)
                ComboBox侧键1短按.Items.Clear()
                For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
                    index = KeyFuncList_Config(KeyNo, i + 1)
                    ComboBox侧键1短按.Items.Add(KeyFuncList(index, index_name))
                Next i
                ComboBox侧键1短按.SelectedIndex = 0
            Case (1)
                ComboBox侧键1长按.Items.Clear()
                For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
                    index = KeyFuncList_Config(KeyNo, i + 1)
                    ComboBox侧键1长按.Items.Add(KeyFuncList(index, index_name))
                Next i
                ComboBox侧键1长按.SelectedIndex = 0
            Case (2)
                ComboBox侧键2短按.Items.Clear()
                For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
                    index = KeyFuncList_Config(KeyNo, i + 1)
                    ComboBox侧键2短按.Items.Add(KeyFuncList(index, index_name))
                Next i
                ComboBox侧键2短按.SelectedIndex = 0
            Case (3)
                ComboBox侧键2长按.Items.Clear()
                For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
                    index = KeyFuncList_Config(KeyNo, i + 1)
                    ComboBox侧键2长按.Items.Add(KeyFuncList(index, index_name))
                Next i
                ComboBox侧键2长按.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' The count in column 0 is set from the grid first, and then only that many entries are
    ''' written. Any older entries beyond the count stay in the array but are ignored, because every
    ''' loop is bounded by the count.
    ''' </summary>
    Public Sub KeyFuncList_Save(ByVal KeyNo As Integer)
        Dim i As Integer
        KeyFuncList_Config(KeyNo, 0) = DataGridView3.Rows.Count
        For i = 0 To KeyFuncList_Config(KeyNo, 0) - 1 Step 1
            KeyFuncList_Config(KeyNo, i + 1) = DataGridView3.Item("Column_索引号", i).Value
        Next i
        ' Rebuilds the matching combo box, so it shows the new list and its selection returns to
        ' item 0.
        KeyComboBoxItems(KeyNo)
    End Sub
    ''' <summary>
    ''' Passes two section names to WriteLine_Text, configuration table first and then default
    ''' parameters.
    ''' </summary>
    Private Sub Button_保存配置_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_保存配置.Click
        '保存选择的侧键配置
        WriteLine_Text("配置表")
        WriteLine_Text("默认参数")
    End Sub


    ''' <summary>
    ''' Accepts digits, "#", "*", A to D in either case, and backspace. Unlike the name box,
    ''' lowercase letters are not converted.
    ''' </summary>
    Private Sub TextBox发射开始码_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox发射开始码.KeyPress
        '此种方式不支持中文
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or _
           e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" _
           Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Uses the same character set as the start-code box.
    ''' </summary>
    Private Sub TextBox发射结束码_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox发射结束码.KeyPress
        '此种方式不支持中文
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or _
           e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" _
           Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each frequency handler stores its own bound and redraws the label using the other bound's
    ''' stored value. The bounds are integer-divided by 100000, so 40000000 is shown as 400.
    ''' </summary>
    Private Sub NumericUpDown_最小频率_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_最小频率.ValueChanged

        MinFreq = NumericUpDown_最小频率.Value
        ToolStripStatusLabel频率范围.Text = (MinFreq \ 100000) & "-" & (MaxFreq \ 100000) & "MHZ"
    End Sub

    Private Sub NumericUpDown_最大频率_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_最大频率.ValueChanged

        ' Stores the new upper bound and redraws the label, so the displayed range stays current
        ' whichever spinner changes.
        MaxFreq = NumericUpDown_最大频率.Value
        ToolStripStatusLabel频率范围.Text = (MinFreq \ 100000) & "-" & (MaxFreq \ 100000) & "MHZ"
    End Sub

    Public Delegate Sub DelegateForm(ByVal name As String)

End Class
