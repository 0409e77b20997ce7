' Handles the option and calibration controls of Form1. Picking a frequency range in ComboBox机型
' rescales publicva.MinFreq and MaxFreq and runs Channel_Nop over the channels. The DataGridView1
' validator turns sub-tone entries in columns 2 and 3 into a standard form and adds them to both
' combo columns' item lists, as CTCSSConfig does for callers. The read and write buttons only set
' flags and a command code in publicva, commit grid edits and open 写频提示框 modally. The nine power
' NumericUpDown handlers share publicva.ReceivedDataBuf and send it over SerialPort1 only after
' Button启动调试 has set UARTComString to "PowDebug", and the side-key handlers rely on
' publicva.keybuf, filled on Click, to undo a refused choice in SelectedIndexChanged.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the new range from the combo text as two three-digit numbers, at positions 0 and 4,
    ''' each multiplied by 100000. For example, "400-470" gives FreqLow 40000000 and FreqHigh
    ''' 47000000. Nothing changes before publicva.F_Init is set or when both limits already match.
    ''' Otherwise the change needs a Yes, from the user or from the one-shot flag, before the
    ''' limits, the status label, the spin boxes and the channels are updated.
    ''' </summary>
    Private Sub ComboBox机型_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox机型.SelectedIndexChanged
        Dim DialogMsg As String
        Dim MsgResult As MsgBoxResult
        Dim FreqHigh As Integer
        Dim FreqLow As Integer
        Dim i As Integer

        ' Both parses run before the F_Init check, so the text needs at least seven characters
        ' with numbers in both slots, or Substring or the conversion throws.
        FreqHigh = CInt(ComboBox机型.Text.Substring(4, 3) * 100000)
        FreqLow = CInt(ComboBox机型.Text.Substring(0, 3) * 100000)

        If publicva.F_Init = False Then Exit Sub
        If FreqHigh = publicva.MaxFreq And FreqLow = publicva.MinFreq Then Exit Sub

        ' F_FreqRangChangMsg works as a one-shot bypass. Clearing it here means only the first
        ' change after it is set skips the prompt.
        If publicva.F_FreqRangChangMsg = True Then
            publicva.F_FreqRangChangMsg = False
            MsgResult = MsgBoxResult.Yes
        Else
            ' Only "en", "zh-CHS" and "zh-CHT" are matched. The Yes/No box uses publicva.Type as
            ' its caption.
            Select Case publicva.Language
                Case "en"
                    DialogMsg = "Frequency data will be clear!"
                Case "zh-CHS"
                    DialogMsg = "频段不同，清除数据！"
                Case "zh-CHT"
                    DialogMsg = "频段不同，清除数据！"
            End Select
            MsgResult = MsgBox(DialogMsg, MsgBoxStyle.YesNo, publicva.Type)
        End If

        ' Answering No leaves MinFreq, MaxFreq, the spin boxes and the channels unchanged.
        If MsgResult = MsgBoxResult.Yes Then
            ToolStripStatusLabel频率范围.Text = ComboBox机型.Text
            publicva.MaxFreq = FreqHigh
            publicva.MinFreq = FreqLow
            ' Setting Value throws ArgumentOutOfRangeException outside the control's
            ' Minimum/Maximum, so those bounds must admit every range offered in ComboBox机型.
            NumericUpDown_最小频率.Value = publicva.MinFreq
            NumericUpDown_最大频率.Value = publicva.MaxFreq

            ' Channel_Nop runs for indices 0 to CHANNELNUMBEL-1. An exception ends the loop at
            ' that channel and is discarded, so later channels are not processed.
            Try
                For i = 0 To publicva.CHANNELNUMBEL - 1
                    Channel_Nop(i)
                Next

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Normalizes sub-tone text typed into DataGridView1 columns 2 and 3, using CurrentCell for the
    ''' column and row. Two forms are accepted. One is five characters starting with "D" and ending
    ''' with "N" or "I". The other is a number from 15 to 254.1, rewritten with one decimal.
    ''' Accepted text is added to the Items of the combo columns so the cell can show it. Any other
    ''' input leaves the lists as they are, and validation is never cancelled.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        Dim f_CellValue As Double
        Dim F_ComboboxValue As String
        Dim F_String As String

        With DataGridView1.CurrentCell
            If .ColumnIndex <> 2 And .ColumnIndex <> 3 Then
                Exit Sub
            Else
                ' Empty text, or text that is item 0 of Column亚音频编码, needs no handling.
                If e.FormattedValue = "" Or Column亚音频编码.Items.IndexOf(e.FormattedValue) = 0 Then  '//如果为空则退出
                    Exit Sub
                ElseIf e.FormattedValue.Substring(0, 1) = "D" Then  '//判断是DDDDD
                    F_String = e.FormattedValue
                    ' Only a "D" followed by three characters and then "N" or "I" is kept. Any
                    ' other text starting with "D" changes nothing.
                    If F_String.Length <> 5 Then Exit Sub  '//判断是否五位
                    If F_String.Substring(0, 1) <> "D" Then Exit Sub
                    If F_String.Substring(4, 1) = "N" Or F_String.Substring(4, 1) = "I" Then
                        F_ComboboxValue = F_String
                    Else
                        Exit Sub
                    End If
                Else
                    ' Converting to Double can throw. Text that is not a number ends validation
                    ' with no change.
                    Try
                        f_CellValue = e.FormattedValue
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    ' Numbers outside 15 to 254.1 are not added. For example, 14.9 or 300 leaves
                    ' both lists untouched.
                    If f_CellValue > 254.1 Or f_CellValue < 15 Then '//判断是不是小于15 或大雨254.1
                        F_ComboboxValue = Column亚音频解码.Items(0)
                        Exit Sub
                    End If
                    ' "###.0" forces one decimal place, so 67 becomes "67.0" and matches the list
                    ' entry for that tone.
                    F_ComboboxValue = String.Format("{0:###.0}", f_CellValue) '//整理显示为小数点后一位
                End If

                ' Column 2 is tied to Column亚音频解码 and column 3 to Column亚音频编码. The cell is
                ' rewritten, and the other list checked, only when the value is new to its own
                ' column's list.
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    If Column亚音频解码.Items.Contains(F_ComboboxValue) = False Then
                        Column亚音频解码.Items.Add(F_ComboboxValue) '//没有则添加
                        DataGridView1.Item("Column亚音频解码", .RowIndex).Value = F_ComboboxValue '//同时显示此数值
                        If Column亚音频编码.Items.Contains(F_ComboboxValue) = False Then
                            Column亚音频编码.Items.Add(F_ComboboxValue) '//没有则添加
                        End If
                    End If
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                    If Column亚音频编码.Items.Contains(F_ComboboxValue) = False Then
                        Column亚音频编码.Items.Add(F_ComboboxValue) '//没有则添加
                        DataGridView1.Item("Column亚音频编码", .RowIndex).Value = F_ComboboxValue '//同时显示此数值
                        If Column亚音频解码.Items.Contains(F_ComboboxValue) = False Then
                            Column亚音频解码.Items.Add(F_ComboboxValue) '//没有则添加
                        End If
                    End If
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Adds temp to Column亚音频解码's items when missing and, on that path only, to Column亚音频编码's as
    ''' well. It returns temp unchanged, so the call can be used directly in an assignment.
    ''' </summary>
    Public Function CTCSSConfig(ByVal temp As String)
        '//如果找不到 则添加
        If Column亚音频解码.Items.Contains(temp) = False Then
            Column亚音频解码.Items.Add(temp)             '//没有则添加
            If Column亚音频编码.Items.Contains(temp) = False Then
                Column亚音频编码.Items.Add(temp)            '//没有则添加
            End If
        End If
        Return temp
    End Function
    '////写频
    Private Sub Button修改_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets F_Debugging to False and command code 130 in publicva. EndEdit on both grids
        ' commits the cell being edited, so the current text is in the grid before 写频提示框 opens
        ' modally.
        publicva.F_Debugging = False
        publicva.UARTCom = 130
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()
        写频提示框.ShowDialog()
    End Sub

    '////读频
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same flow as the write button, but with F_Debugging and F_DebuggingType set to True and
        ' command code 128.
        publicva.F_Debugging = True
        publicva.F_DebuggingType = True
        publicva.UARTCom = 128
        DataGridView1.EndEdit()    '关闭单元格编辑
        DataGridView2.EndEdit()    '关闭单元格编辑
        写频提示框.ShowDialog()

    End Sub

    Private Sub NumericUpDown6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NumericUpDownnoise2_th_h_w_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Compares the entered text with a fixed string. A match shows GroupBox9 and a mismatch hides
    ''' it, each with a message in the current language. The box is emptied in both cases.
    ''' </summary>
    Private Sub ButtonDebugMode_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If TextBoxDebugParrword.Text = "LS338A" Then
            Select Case publicva.Language
                Case "en"
                    MsgBox("Parrword OK！", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHS"
                    MsgBox("密码正确！", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHT"
                    MsgBox("密码正确！", MsgBoxStyle.Exclamation, publicva.Type)
            End Select
            GroupBox9.Visible = True
        Else
            Select Case publicva.Language
                Case "en"
                    MsgBox("Parrword ERROR！", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHS"
                    MsgBox("密码错误！", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHT"
                    MsgBox("密码错误！", MsgBoxStyle.Exclamation, publicva.Type)
            End Select
            GroupBox9.Visible = False
        End If
        TextBoxDebugParrword.Text = ""
    End Sub

    Private Sub Button启动调试_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlocks the power handlers, which send only while UARTComString equals "PowDebug".
        ' ButtonAll_Write later overwrites it with "Write", which stops those sends.
        publicva.UARTComString = "PowDebug"
    End Sub

    ''' <summary>
    ''' Clicking a spin box resends its current value through the matching ValueChanged handler,
    ''' even when the value has not changed. The MouseEventArgs is passed on as the EventArgs.
    ''' </summary>
    Private Sub NumericUpDownLP_LF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownLP_LF.MouseClick
        NumericUpDownLP_LF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownLP_MF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownLP_MF.MouseClick
        NumericUpDownLP_MF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownLP_HF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownLP_HF.MouseClick
        NumericUpDownLP_HF_ValueChanged(sender, e)
    End Sub

    Private Sub NumericUpDownMP_LF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownMP_LF.MouseClick
        NumericUpDownMP_LF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownMP_MF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownMP_MF.MouseClick
        NumericUpDownMP_MF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownMP_HF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownMP_HF.MouseClick
        NumericUpDownMP_HF_ValueChanged(sender, e)
    End Sub

    Private Sub NumericUpDownHP_LF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDownHP_LF.MouseClick
        NumericUpDownHP_LF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownHP_MF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        NumericUpDownHP_MF_ValueChanged(sender, e)
    End Sub
    Private Sub NumericUpDownHP_HF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        NumericUpDownHP_HF_ValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Pattern shared by the nine power handlers. Nothing is sent while F_PowMsg is True, or unless
    ''' UARTComString is "PowDebug" and MSCommStatus is 4. Otherwise the handler marks its own label
    ''' red and the other eight black, patches ReceivedDataBuf and writes it to SerialPort1. The
    ''' label pairs are LP 72/73/80, MP 83/82/81 and HP 86/85/84.
    ''' </summary>
    Private Sub NumericUpDownLP_LF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownLP_LF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Red
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                ' Byte 0 is set to 103 and slot 7 receives this control's value. In every handler,
                ' byte 13 equals the slot index minus 4: HP uses slots 4–6 (selectors 0–2), LP
                ' slots 7–9 (3–5) and MP slots 10–12 (6–8). The buffer is shared, so the other
                ' slots keep their last values and each frame carries all nine settings.
                publicva.ReceivedDataBuf(0) = 103
                ' Convert.ToByte throws OverflowException outside 0 to 255, so the control's
                ' Maximum must stay at or below 255.
                publicva.ReceivedDataBuf(7) = System.Convert.ToByte(NumericUpDownLP_LF.Value)
                publicva.ReceivedDataBuf(13) = 3
                ' The send length is byte 3 plus 4. For example, if ReceivedDataBuf(3) is 10,
                ' bytes 0–13 go out (14 bytes), including the selector in byte 13. The array must
                ' be at least that long.
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If

    End Sub

    Private Sub NumericUpDownLP_MF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownLP_MF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Red
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(8) = System.Convert.ToByte(NumericUpDownLP_MF.Value)
                publicva.ReceivedDataBuf(13) = 4
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    Private Sub NumericUpDownLP_HF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownLP_HF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Red
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(9) = System.Convert.ToByte(NumericUpDownLP_HF.Value)
                publicva.ReceivedDataBuf(13) = 5
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends command 98 through RSR232_SendCom, swaps the enabled state of the start and exit
    ''' buttons, sets F_UARTExit, and turns all nine power labels back to black.
    ''' </summary>
    Private Sub Button退出调试_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button退出调试.Click
        RSR232_SendCom(98)
        Button启动调试.Enabled = True
        Button退出调试.Enabled = False
        publicva.F_UARTExit = True
        Label72.ForeColor = System.Drawing.Color.Black
        Label73.ForeColor = System.Drawing.Color.Black
        Label80.ForeColor = System.Drawing.Color.Black
        Label83.ForeColor = System.Drawing.Color.Black
        Label82.ForeColor = System.Drawing.Color.Black
        Label81.ForeColor = System.Drawing.Color.Black
        Label86.ForeColor = System.Drawing.Color.Black
        Label85.ForeColor = System.Drawing.Color.Black
        Label84.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub NumericUpDownMP_LF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMP_LF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Red
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(10) = System.Convert.ToByte(NumericUpDownMP_LF.Value)
                publicva.ReceivedDataBuf(13) = 6
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    Private Sub NumericUpDownMP_MF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMP_MF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Red
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(11) = System.Convert.ToByte(NumericUpDownMP_MF.Value)
                publicva.ReceivedDataBuf(13) = 7
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    Private Sub NumericUpDownMP_HF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMP_HF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Red
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(12) = System.Convert.ToByte(NumericUpDownMP_HF.Value)
                publicva.ReceivedDataBuf(13) = 8
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    Private Sub NumericUpDownHP_LF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownHP_LF.ValueChanged
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Red
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                ' HP_LF uses slot 4 with selector 0, the lowest slot of the nine.
                publicva.ReceivedDataBuf(4) = System.Convert.ToByte(NumericUpDownHP_LF.Value)
                publicva.ReceivedDataBuf(13) = 0
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' HP_MF and HP_HF have no Handles clause here. They run when called, for example from their
    ''' MouseClick handlers, or when attached with AddHandler.
    ''' </summary>
    Private Sub NumericUpDownHP_MF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Red
                Label84.ForeColor = System.Drawing.Color.Black
                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(5) = System.Convert.ToByte(NumericUpDownHP_MF.Value)
                publicva.ReceivedDataBuf(13) = 1
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)
            End If
        End If
    End Sub

    Private Sub NumericUpDownHP_HF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If publicva.F_PowMsg = True Then Exit Sub
        If publicva.UARTComString = "PowDebug" Then
            If publicva.MSCommStatus = 4 Then
                Label72.ForeColor = System.Drawing.Color.Black
                Label73.ForeColor = System.Drawing.Color.Black
                Label80.ForeColor = System.Drawing.Color.Black
                Label83.ForeColor = System.Drawing.Color.Black
                Label82.ForeColor = System.Drawing.Color.Black
                Label81.ForeColor = System.Drawing.Color.Black
                Label86.ForeColor = System.Drawing.Color.Black
                Label85.ForeColor = System.Drawing.Color.Black
                Label84.ForeColor = System.Drawing.Color.Red

                publicva.ReceivedDataBuf(0) = 103
                publicva.ReceivedDataBuf(6) = System.Convert.ToByte(NumericUpDownHP_HF.Value)
                publicva.ReceivedDataBuf(13) = 2
                SerialPort1.Write(publicva.ReceivedDataBuf, 0, publicva.ReceivedDataBuf(3) + 4)

            End If
        End If
    End Sub

    '////一键写频
    Private Sub ButtonAll_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAll_Write.Click
        ' F_AllWriet marks a full write and UARTCom 128 the command. Replacing UARTComString with
        ' "Write" also ends the "PowDebug" sends. Grid edits are committed before the modal dialog
        ' opens.
        publicva.F_AllWriet = True   '全面写频，置位
        publicva.UARTCom = 128   '准备写频
        publicva.UARTComString = "Write"
        DataGridView1.EndEdit()    '关闭单元格编辑
        DataGridView2.EndEdit()    '关闭单元格编辑
        写频提示框.ShowDialog()
    End Sub

    ''' <summary>
    ''' Makes CheckBox声控开关 and CheckBox蓝牙 mutually exclusive. Checking one unchecks and disables the
    ''' other, and unchecking it enables the other again. CheckBox蓝牙_CheckedChanged applies the same
    ''' rule in reverse.
    ''' </summary>
    Private Sub CheckBox声控开关_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox声控开关.Checked = True Then
            CheckBox蓝牙.Checked = False
            CheckBox蓝牙.Enabled = False
        Else
            CheckBox蓝牙.Enabled = True
        End If
    End Sub

    Private Sub CheckBox蓝牙_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox蓝牙.Checked = True Then
            CheckBox声控开关.Checked = False
            CheckBox声控开关.Enabled = False
        Else
            CheckBox声控开关.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' ComboBox优先信道 is usable only while CheckBox优先信道开关 is checked.
    ''' </summary>
    Private Sub CheckBox优先信道开关_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox优先信道开关.Checked = False Then
            ComboBox优先信道.Enabled = False
        Else
            ComboBox优先信道.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Records the index shown at the time of the click in keybuf. SelectedIndexChanged restores
    ''' this index when it refuses a new choice.
    ''' </summary>
    Private Sub ComboBox侧键1短按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键1短按.Click
        publicva.keybuf = ComboBox侧键1短按.SelectedIndex
    End Sub
    Private Sub ComboBox侧键1短按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键1短按.SelectedIndexChanged
        ' Skipped while F_ReadFile is set, so values loaded in bulk are neither re-checked nor
        ' altered.
        If publicva.F_ReadFile Then Exit Sub

        ' Index 10 may be held by only one of the two short-press boxes. For example, if key 2
        ' short is already 10 and key 1 showed 3 when clicked, choosing 10 sets key 1 back to 3.
        ' That refires this handler with 3, which takes the Else path. When 10 is allowed, long
        ' press is forced to 0 and disabled. Setting it to 0 fires its own handler, which
        ' re-evaluates the lock box.
        If ComboBox侧键1短按.SelectedIndex = 10 Then
            If ComboBox侧键2短按.SelectedIndex = 10 Then
                ComboBox侧键1短按.SelectedIndex = publicva.keybuf
            Else
                ComboBox侧键1长按.SelectedIndex = 0

                ComboBox侧键1长按.Enabled = False

            End If
        Else
            ComboBox侧键1长按.Enabled = True
            ' Index 5 on either the short or long press clears and disables CheckBox锁侧键1. Any
            ' other pair re-enables the box but does not re-check it.
            If ComboBox侧键1短按.SelectedIndex = 5 Or ComboBox侧键1长按.SelectedIndex = 5 Then
                CheckBox锁侧键1.Checked = False
                CheckBox锁侧键1.Enabled = False
            Else

                CheckBox锁侧键1.Enabled = True
            End If

        End If

    End Sub

    Private Sub ComboBox侧键1长按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键1长按.Click
        publicva.keybuf = ComboBox侧键1长按.SelectedIndex
    End Sub
    ''' <summary>
    ''' Applies the same lock rule when the long-press choice changes. It reads the short press's
    ''' current index as well.
    ''' </summary>
    Private Sub ComboBox侧键1长按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键1长按.SelectedIndexChanged
        If publicva.F_ReadFile Then Exit Sub

        If ComboBox侧键1短按.SelectedIndex = 5 Or ComboBox侧键1长按.SelectedIndex = 5 Then
            CheckBox锁侧键1.Checked = False
            CheckBox锁侧键1.Enabled = False
        Else
            CheckBox锁侧键1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox侧键2短按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键2短按.Click
        publicva.keybuf = ComboBox侧键2短按.SelectedIndex
    End Sub
    ''' <summary>
    ''' Mirror of the key 1 short-press handler. Index 10 is refused when key 1 short already holds
    ''' it, and otherwise key 2 long press is reset to 0 and disabled.
    ''' </summary>
    Private Sub ComboBox侧键2短按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键2短按.SelectedIndexChanged
        If publicva.F_ReadFile Then Exit Sub

        If ComboBox侧键2短按.SelectedIndex = 10 Then
            If ComboBox侧键1短按.SelectedIndex = 10 Then
                ComboBox侧键2短按.SelectedIndex = publicva.keybuf
            Else
                ComboBox侧键2长按.SelectedIndex = 0
                ComboBox侧键2长按.Enabled = False

            End If
        Else
            ComboBox侧键2长按.Enabled = True
            If ComboBox侧键2短按.SelectedIndex = 5 Or ComboBox侧键2长按.SelectedIndex = 5 Then
                CheckBox锁侧键2.Checked = False
                CheckBox锁侧键2.Enabled = False
            Else
                CheckBox锁侧键2.Enabled = True
            End If
        End If
    End Sub

    Private Sub ComboBox侧键2长按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键2长按.Click
        publicva.keybuf = ComboBox侧键2长按.SelectedIndex
    End Sub
    ''' <summary>
    ''' Applies the lock rule for side key 2 from both of its combo boxes.
    ''' </summary>
    Private Sub ComboBox侧键2长按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键2长按.SelectedIndexChanged
        If publicva.F_ReadFile Then Exit Sub

        If ComboBox侧键2短按.SelectedIndex = 5 Or ComboBox侧键2长按.SelectedIndex = 5 Then
            CheckBox锁侧键2.Checked = False
            CheckBox锁侧键2.Enabled = False
        Else
            CheckBox锁侧键2.Enabled = True
        End If
    End Sub

    Private Sub ComboBox侧键3短按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        publicva.keybuf = ComboBox侧键3短按.SelectedIndex
    End Sub
    ''' <summary>
    ''' Key 3 gets only the lock rule, with no index-10 exclusivity. Neither this handler nor the
    ''' one above it has a Handles clause here.
    ''' </summary>
    Private Sub ComboBox侧键3短按_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If publicva.F_ReadFile Then Exit Sub

        If ComboBox侧键3短按.SelectedIndex = 5 Or ComboBox侧键3长按.SelectedIndex = 5 Then
            CheckBox锁侧键3.Checked = False
            CheckBox锁侧键3.Enabled = False
        Else
            CheckBox锁侧键3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Records key 3's long-press index in keybuf on click, the same way as for the other keys.
    ''' </summary>
    Private Sub ComboBox侧键3长按_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox侧键3长按.Click
        publicva.keybuf = ComboBox侧键3长按.SelectedIndex
    End Sub

End Class
