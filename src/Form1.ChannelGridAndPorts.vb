' Handles the channel grid (DataGridView1), a second alias/DTMF grid (DataGridView2), the serial
' port menu and two group box borders on Form1. Frequency cells go through Input_Freq_culi, which
' parses the entry, checks it against MinFreq..MaxFreq, snaps it to a 500 or 625 step and reports
' the result in the shared F_Freq flag. DataGridView1_CellEndEdit reads that flag straight after
' the call, so the call must come before the read. The same handler keeps linked columns in step:
' receive frequency with channel number through ChannelFreqTbl, and tone decode with encode and
' signalling through CTCSSTBL. Row defaults come from Channel_Reset and blanking from Channel_Nop,
' while the KeyPress handlers filter what each column accepts as it is typed.
Imports System
Imports System.IO.Ports
Imports System.IO.Directory

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "信道操作"
    ''' <summary>
    ''' Validates and snaps the frequency in column Rx_or_Tx_freq of the current row. A parse
    ''' failure or a value outside MinFreq..MaxFreq shows a message in the current Language, blanks
    ''' the cell and sets F_Freq False. Otherwise F_Freq is True and the snapped value is written
    ''' back.
    ''' </summary>
    Sub Input_Freq_culi(ByVal Rx_or_Tx_freq As String)
        Dim i As Integer
        Dim valuestr As String
        Dim value1 As Double
        Dim value As Integer
        ' The row comes from CurrentCell, not from an argument, so this only works while the
        ' edited cell is still current.
        i = DataGridView1.CurrentCell.RowIndex
        Try
            valuestr = DataGridView1.Item(Rx_or_Tx_freq, i).Value
            value1 = CType(valuestr, Double)
            ' Passing the value through the five-decimal format rounds it before scaling, so
            ' "145.123456" becomes 14512346 after the next line.
            valuestr = String.Format("{0:000.00000}", value1)
            ' Assigning the Double to an Integer rounds to nearest. A value too large for Integer
            ' also ends up in the Catch.
            value = CType(valuestr, Double) * 100000
        Catch ex As Exception

            ' If Language matches no case, no message appears, but the cell is still blanked and
            ' F_Freq still cleared.
            Select Case Language
                Case "en"
                    MsgBox("Input data format is wrong", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHS"
                    MsgBox("输入的数据格式不对", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHT"
                    MsgBox("输入的数据格式不对", MsgBoxStyle.Exclamation, Type)

            End Select

            F_Freq = False

            DataGridView1.Item(Rx_or_Tx_freq, i).Value = ""

            Exit Sub
        End Try
        F_Freq = True
        Dim wf As Integer
        Dim n625 As Integer
        Dim value5 As Integer
        Dim value25 As Integer

        wf = value Mod 500
        n625 = value Mod 625
        ' The bounds are inclusive and are compared with the scaled value before snapping, so
        ' MinFreq and MaxFreq must use the same ×100000 units.
        If (MaxFreq >= value) And (value >= MinFreq) Then
        Else
            Select Case Language
                Case "en"
                    MsgBox("In the receiving frequency and transmitting frequency enter multiple 5K and 6.25K, and between the maximum and minimum!!!", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHS"
                    MsgBox("请在接收频率和发射频率框中输入5K和6.25K的倍数,并在最大值和最小值之间", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHT"
                    MsgBox("請在接收頻率和發射頻率框中輸入5K和6.25K的倍數,並在最大值和最小值之間", MsgBoxStyle.Exclamation, Type)
            End Select
            F_Freq = False
            DataGridView1.Item(Rx_or_Tx_freq, i).Value = ""

            Exit Sub

        End If
        Dim MAXN625 As Integer
        ' `/` is floating division and the Integer assignment rounds, so value25 becomes the
        ' nearest multiple of 625 (an exact half rounds to the even quotient).
        MAXN625 = value / 625
        If (n625 > 625 * 2) Then
            MAXN625 = MAXN625 + 1
        End If

        value25 = MAXN625 * 625

        Dim MAXN5 As Integer
        ' Same rounding onto multiples of 500, the 5K grid named in the message.
        MAXN5 = value / 500
        If (wf > 500 * 2) Then
            MAXN5 = MAXN5 + 1
        End If
        value5 = MAXN5 * 500


        ' Keeps whichever grid point is closer; a tie goes to the 625 grid. Example: 145.0031
        ' gives 14500310, value25 = 14500000 (310 away) and value5 = 14500500 (190 away), so
        ' "145.00500" is written.
        If (Math.Abs(value25 - value) > Math.Abs(value5 - value)) Then
            value = value5
        Else
            value = value25
        End If

        ' Integer divided by 100000 with `/` yields a Double, formatted back to three integer and
        ' five decimal digits.
        DataGridView1.Item(Rx_or_Tx_freq, i).Value = String.Format("{0:000.00000}", value / 100000)

    End Sub

    ''' <summary>
    ''' Puts the option controls back to fixed default indexes. A single Try covers every
    ''' assignment, so the first one that throws (for example an index beyond a list's items)
    ''' silently skips all the later ones.
    ''' </summary>
    Sub Type_Option_Reset()
        Try
            ComboBox静噪等级.SelectedIndex = 4
            ComboBox超时禁发.SelectedIndex = 4
            ComboBox_发射预警.SelectedIndex = 0
            ComboBox声控增益.SelectedIndex = 0
            ComboBox声控延时时间.SelectedIndex = 4
            ComboBox语音报号.SelectedIndex = 2
            CheckBoxRoger.Checked = True
            CheckBox按键音.Checked = True
            CheckBox省电.Checked = True
            CheckBox消尾音.Checked = True
            CheckBox_按键锁定.Checked = False
            CheckBox优先信道开关.Checked = False
            ComboBox优先信道.SelectedIndex = 0
            ComboBox_特殊亚音选组.SelectedIndex = 0
            ComboBox_PTTID延时.SelectedIndex = 0
            ComboBox_开机显示.SelectedIndex = 0
            ComboBox侧键1短按.SelectedIndex = 0
            ComboBox侧键1长按.SelectedIndex = 0
            ComboBox侧键2短按.SelectedIndex = 1
            ComboBox侧键2长按.SelectedIndex = 1
            TextBox发射开始码.Text = ""
            TextBox发射结束码.Text = ""
            ComboBox_省电模式.SelectedIndex = 3
            ComboBox机子型号.SelectedIndex = 0
            ComboBox机型.SelectedIndex = 0
            ComboBox咪灵敏度.SelectedIndex = 0
            CheckBox_扰频器激活.Checked = True
            CheckBox_扰频器备份.Checked = True
            CheckBox_取消操作.Checked = True
            CheckBox_接收禁止VOX.Checked = True
            CheckBox_VOX音调.Checked = True
            ComboBoxPTT_ID_MODE.SelectedIndex = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the current row with default settings. Tx is copied from Rx, so Rx must already hold a
    ''' valid value. Column信道, Column静噪模式 and Column信道名称 are left unchanged.
    ''' </summary>
    Sub Channel_Reset()

        Dim rowindex As Integer

        rowindex = DataGridView1.CurrentCell.RowIndex
        DataGridView1.Item("Column发射频率", rowindex).Value = DataGridView1.Item("Column接收频率", rowindex).Value
        DataGridView1.Item("Column亚音频解码", rowindex).Value = Column亚音频解码.Items(0)
        DataGridView1.Item("Column亚音频编码", rowindex).Value = Column亚音频编码.Items(0)
        DataGridView1.Item("Column繁忙禁发", rowindex).Value = Column繁忙禁发.Items(0)
        DataGridView1.Item("Column发射功率", rowindex).Value = Column发射功率.Items(2)

        DataGridView1.Item("ColumnDTMF", rowindex).Value = ColumnDTMF.Items(0)

        DataGridView1.Item("Column扫描添加", rowindex).Value = Column扫描添加.Items(1)



        DataGridView1.Item("Column扰频", rowindex).Value = Column扰频.Items(0)
        DataGridView1.Item("Column压扩", rowindex).Value = Column压扩.Items(0)
        DataGridView1.Item("Column宽窄带", rowindex).Value = Column宽窄带.Items(1)
        DataGridView1.Item("Column扰频选组", rowindex).Value = Column扰频选组.Items(0)
        DataGridView1.Item("Column特殊亚音", rowindex).Value = Column特殊亚音.Items(0)

        DataGridView1.Item("Column_DTMF", rowindex).Value = Column_DTMF.Items(0)
        DataGridView1.Item("Column_FSK", rowindex).Value = Column_FSK.Items(0)
        DataGridView1.Item("Column信令", rowindex).Value = Column信令.Items(0)

    End Sub

    ''' <summary>
    ''' Blanks the current row by passing its index to Channel_Nop.
    ''' </summary>
    Sub Channel_CLR()
        Dim rowindex As Integer
        rowindex = DataGridView1.CurrentCell.RowIndex
        Channel_Nop(rowindex)
    End Sub

    ''' <summary>
    ''' Sets the 16 data columns of row i to "". Column信道, Column静噪模式 and Column信道名称 are left alone,
    ''' so callers set the channel column themselves where needed.
    ''' </summary>
    Sub Channel_Nop(ByVal i As Integer)

        DataGridView1.Item("Column接收频率", i).Value = ""
        DataGridView1.Item("Column发射频率", i).Value = ""
        DataGridView1.Item("Column亚音频解码", i).Value = ""
        DataGridView1.Item("Column亚音频编码", i).Value = ""
        DataGridView1.Item("Column繁忙禁发", i).Value = ""
        DataGridView1.Item("Column发射功率", i).Value = ""
        DataGridView1.Item("ColumnDTMF", i).Value = ""
        DataGridView1.Item("Column扫描添加", i).Value = ""
        DataGridView1.Item("Column扰频", i).Value = ""
        DataGridView1.Item("Column压扩", i).Value = ""
        DataGridView1.Item("Column宽窄带", i).Value = ""
        DataGridView1.Item("Column扰频选组", i).Value = ""
        DataGridView1.Item("Column特殊亚音", i).Value = ""
        DataGridView1.Item("Column_DTMF", i).Value = ""
        DataGridView1.Item("Column_FSK", i).Value = ""
        DataGridView1.Item("Column信令", i).Value = ""

    End Sub

    ''' <summary>
    ''' Linear search of the 13 ChannelFreqTbl entries with exact Double equality. It returns the
    ''' 1-based position, the same numbering Column信道 items use in CellEndEdit, or 0 when nothing
    ''' matches. There is no declared return type, so the result is an Object.
    ''' </summary>
    Function get_FreqNo(ByVal value As Double)
        Dim i As Integer
        For i = 0 To 12
            If value = ChannelFreqTbl(i) Then
                Return i + 1
            End If
        Next i
        Return 0
    End Function

    ''' <summary>
    ''' Compares the text with each of the 38 CTCSSTBL values formatted "###.0" (88.5 → "88.5", 67 →
    ''' "67.0"), so input must use that exact form. It returns a 1-based position, or 0 when there
    ''' is no match.
    ''' </summary>
    Function get_ToneNo(ByVal value As String)
        Dim i As Integer
        For i = 0 To 37
            If value = String.Format("{0:###.0}", CTCSSTBL(i)) Then
                Return i + 1
            End If
        Next i
        Return 0
    End Function

    ''' <summary>
    ''' Row and column come from CurrentCell. Positions 0, 1, 2, 4 and 5 are treated as receive
    ''' freq, transmit freq, tone decode, channel and signalling; other columns trigger nothing.
    ''' Ftype holds the receive cell's text as committed when the handler starts.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim i As Integer
        Dim rowindex As Integer
        Dim colindex As Integer
        Dim Ftype As String
        rowindex = Me.DataGridView1.CurrentCell.RowIndex
        colindex = Me.DataGridView1.CurrentCell.ColumnIndex
        Ftype = DataGridView1.Item("Column接收频率", rowindex).Value
        Select Case colindex
            Case 0
                ' In VB a Nothing string equals "", so an emptied receive cell also clears the
                ' whole row.
                If "" = Ftype Then
                    Channel_CLR()
                    Exit Sub
                End If

                ' Sets F_Freq, which every branch below relies on.
                Input_Freq_culi("Column接收频率")


                Ftype = DataGridView1.Item("Column发射频率", rowindex).Value

                ' With transmit blank, a valid receive value gets defaults through Channel_Reset,
                ' which also copies it into transmit. An invalid one (already blanked by
                ' Input_Freq_culi) wipes the row.
                If "" = Ftype Then
                    If F_Freq = True Then
                        Channel_Reset()
                    Else
                        Channel_CLR()
                    End If

                Else
                    If F_Freq = True Then

                    Else
                        Channel_CLR()
                    End If
                End If


                If F_Freq = True Then
                    For i = 0 To 12
                        ' The cell holds snapped text. The late-bound comparison with a Double
                        ' converts it to a number, so "145.00500" matches a table value of
                        ' 145.005. A match selects channel item i+1; no match selects item 0.
                        If DataGridView1.Item("Column接收频率", rowindex).Value = ChannelFreqTbl(i) Then
                            DataGridView1.Item("Column信道", rowindex).Value = Column信道.Items(i + 1)
                            Exit Sub
                        End If
                    Next i

                    DataGridView1.Item("Column信道", rowindex).Value = Column信道.Items(0)
                Else
                    DataGridView1.Item("Column信道", rowindex).Value = Column信道.Items(0)

                End If


            Case 1

                ' Only the transmit value is validated. An invalid entry blanks that one cell and
                ' leaves the rest of the row untouched.
                Input_Freq_culi("Column发射频率")


            ' Decode at item 0 sets squelch mode to item 0, any other decode sets item 2. An
            ' encode still at item 0 follows the decode value.
            Case 2
                If Column亚音频解码.Items(0) = DataGridView1.Item("Column亚音频解码", rowindex).Value Then
                    DataGridView1.Item("Column静噪模式", rowindex).Value = Column静噪模式.Items(0)
                Else
                    DataGridView1.Item("Column静噪模式", rowindex).Value = Column静噪模式.Items(2)
                End If

                If Column亚音频编码.Items(0) = DataGridView1.Item("Column亚音频编码", rowindex).Value Then
                    DataGridView1.Item("Column亚音频编码", rowindex).Value = DataGridView1.Item("Column亚音频解码", rowindex).Value
                End If

                ' A decode found in the table selects signalling item i+1, matching get_ToneNo's
                ' numbering. Item 0, or typed text not in the table, is copied verbatim into
                ' Column信令.
                If (Column亚音频解码.Items(0) <> DataGridView1.Item("Column亚音频解码", rowindex).Value) Then
                    For i = 0 To 37
                        If DataGridView1.Item("Column亚音频解码", rowindex).Value = String.Format("{0:###.0}", CTCSSTBL(i)) Then
                            DataGridView1.Item("Column信令", rowindex).Value = Column信令.Items(i + 1)
                            Exit Sub
                        End If
                    Next i

                End If

                DataGridView1.Item("Column信令", rowindex).Value = DataGridView1.Item("Column亚音频解码", rowindex).Value


            Case 4
                Dim freqname As Integer
                Try
                    ' IndexOf gives -1 for a value not in the list.
                    freqname = Column信道.Items.IndexOf(DataGridView1.Item("Column信道", rowindex).Value)
                Catch ex As Exception
                    freqname = 0
                End Try

                ' Index 0 empties the row. Items 1 to 13 load ChannelFreqTbl(0 to 12) into both
                ' frequencies. Index -1 makes ChannelFreqTbl(-2) throw inside the inner Try, so
                ' the row stays as it was.
                If (freqname = 0) Then
                    Channel_Nop(rowindex)
                Else
                    Try
                        DataGridView1.Item("Column接收频率", rowindex).Value = String.Format("{0:000.00000}", ChannelFreqTbl(freqname - 1))
                        DataGridView1.Item("Column发射频率", rowindex).Value = String.Format("{0:000.00000}", ChannelFreqTbl(freqname - 1))
                        ' Ftype was read before the frequencies were written, so defaults are
                        ' applied only to a row that had no receive frequency. An existing channel
                        ' keeps its other settings.
                        If "" = Ftype Then
                            Channel_Reset()
                        End If
                    Catch ex As Exception
                    End Try
                End If


            ' The reverse of Case 2: whatever the signalling choice is, it overwrites both tone
            ' columns, including an encode value that differed.
            Case 5
                Dim toneindex As Integer

                ' Column信令 item 0, and a value not in the list (index -1, e.g. a blank cell), copy
                ' their text to both tone columns. Items 1 to 38 map to CTCSSTBL(0) to CTCSSTBL(37).
                ' Later items are also copied as text into both tone columns.
                toneindex = Column信令.Items.IndexOf(DataGridView1.Item("Column信令", rowindex).Value)
                If (toneindex <= 0) Then
                    DataGridView1.Item("Column亚音频编码", rowindex).Value = DataGridView1.Item("Column信令", rowindex).Value
                    DataGridView1.Item("Column亚音频解码", rowindex).Value = DataGridView1.Item("Column信令", rowindex).Value
                ElseIf (toneindex < 39) Then
                    DataGridView1.Item("Column亚音频编码", rowindex).Value = String.Format("{0:###.0}", CTCSSTBL(toneindex - 1))
                    DataGridView1.Item("Column亚音频解码", rowindex).Value = String.Format("{0:###.0}", CTCSSTBL(toneindex - 1))
                Else
                    DataGridView1.Item("Column亚音频编码", rowindex).Value = DataGridView1.Item("Column信令", rowindex).Value
                    DataGridView1.Item("Column亚音频解码", rowindex).Value = DataGridView1.Item("Column信令", rowindex).Value
                End If
        End Select

    End Sub

    ''' <summary>
    ''' If the row has no channel value, focus jumps to column 4 and its editor opens with the text
    ''' selected, so a channel is chosen before anything else on an empty row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim rowindex As Integer
        rowindex = DataGridView1.CurrentCell.RowIndex

        If DataGridView1.Item("Column信道", rowindex).Value = Nothing Then
            DataGridView1.CurrentCell = DataGridView1.Rows.Item(rowindex).Cells(4)
            DataGridView1.BeginEdit(True)
        End If

    End Sub

    ''' <summary>
    ''' The grid reuses editing controls between cells, so RemoveHandler before AddHandler keeps
    ''' exactly one KeyPress subscription. Frequency columns are found by name, tone columns by
    ''' positions 2 and 3.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If Me.DataGridView1.CurrentCell.ColumnIndex = DataGridView1.Item("Column接收频率", 0).ColumnIndex Or Me.DataGridView1.CurrentCell.ColumnIndex = DataGridView1.Item("Column发射频率", 0).ColumnIndex Then

            Dim c As DataGridViewTextBoxEditingControl = e.Control

            RemoveHandler c.KeyPress, AddressOf Cells_KeyPress
            AddHandler c.KeyPress, AddressOf Cells_KeyPress

        ElseIf Me.DataGridView1.CurrentCellAddress.X = 2 Or Me.DataGridView1.CurrentCellAddress.X = 3 Then
            Dim c As ComboBox = e.Control
            ' DropDown style lets the tone combo take typed text of up to 5 characters.
            ' CellEndEdit Case 2 then copies such text into Column信令.
            c.DropDownStyle = ComboBoxStyle.DropDown
            c.MaxLength = 5

            RemoveHandler c.KeyPress, AddressOf Cells_KeyPress
            AddHandler c.KeyPress, AddressOf Cells_KeyPress
        End If


    End Sub

    ''' <summary>
    ''' Shared KeyPress filter that branches on the current column. Handled = True drops the key,
    ''' and changing KeyChar substitutes another character.
    ''' </summary>
    Private Sub Cells_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.DataGridView1.CurrentCell.ColumnIndex = Me.DataGridView1.Item("Column信道名称", 0).ColumnIndex Then
            ' Channel names take digits, letters, '-', space and backspace, and lowercase letters
            ' are stored as uppercase.
            If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) _
             Or Char.IsLetter(e.KeyChar) Or e.KeyChar = "-" _
              Or e.KeyChar = " " Then
                If Char.IsLower(e.KeyChar) Then
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                    e.Handled = False
                Else
                    e.Handled = False
                End If

            Else

                e.Handled = True

            End If
        Else

            If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = "."c Then

                ' Columns 0 and 1 are the two frequency columns here, by position.
                If Me.DataGridView1.CurrentCell.ColumnIndex < 2 Then

                    Dim txt1 As TextBox

                    txt1 = sender

                    If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then

                        e.Handled = False
                    Else

                        ' Checks the whole text, not the caret. "145" followed by '0' turns the
                        ' key into '.', giving "145."; with "1.5" any digit turns into '.' and is
                        ' then rejected because a dot already exists.
                        If txt1.Text.Length = 3 Then

                            e.KeyChar = "."c
                        End If


                        If e.KeyChar = "."c Then

                            If InStr(txt1.Text, ".") = 0 Then

                                e.Handled = False
                            Else

                                e.Handled = True
                            End If
                        Else

                            e.Handled = False
                        End If

                    End If

                End If

            ElseIf Me.DataGridView1.CurrentCell.ColumnIndex < 2 And Not Char.IsControl(e.KeyChar) Then
                ' Frequency columns accept only digits, '.' and editing keys such as Ctrl+V.
                e.Handled = True
            End If

            If Me.DataGridView1.CurrentCell.ColumnIndex = 2 Or Me.DataGridView1.CurrentCell.ColumnIndex = 3 Then

                If e.KeyChar = "D" Or Char.IsDigit(e.KeyChar) _
                 Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = "N" _
                   Or e.KeyChar = "I" Or e.KeyChar = "."c Then

                    e.Handled = False
                Else

                    e.Handled = True

                End If

            End If
        End If


    End Sub

    '''''''''''DataGridView2''''''''''''''
    Private Sub DataGridView2_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)

        ' The cast assumes every editable DataGridView2 column uses a text box editor.
        Dim c As DataGridViewTextBoxEditingControl = e.Control

        AddHandler c.KeyPress, AddressOf DataGridView2Cells_KeyPress

    End Sub

    ''' <summary>
    ''' Column 1 accepts only the DTMF keypad set (0–9, *, #, A–D, with lowercase a–d uppercased)
    ''' plus backspace. Column 0 only uppercases letters and lets everything through; other columns
    ''' are not filtered.
    ''' </summary>
    Private Sub DataGridView2Cells_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.DataGridView2.CurrentCell.ColumnIndex = 1 Then
            If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
                If Char.IsLower(e.KeyChar) Then
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                End If
                e.Handled = False
            Else

                e.Handled = True

            End If
        ElseIf Me.DataGridView2.CurrentCell.ColumnIndex = 0 Then
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = Char.ToUpper(e.KeyChar)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty alias, or a Nothing value whose ToString throws into the Catch, sends focus to the
    ''' alias column and opens its editor.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim rowindex As Integer

        rowindex = DataGridView2.CurrentCell.RowIndex


        Try
            If "" = DataGridView2.Item("Column别名", rowindex).Value.ToString Then
                DataGridView2.CurrentCell = DataGridView2.Rows.Item(rowindex).Cells(0)
                DataGridView2.BeginEdit(True)
            End If
        Catch ex As Exception
            DataGridView2.CurrentCell = DataGridView2.Rows.Item(rowindex).Cells(0)
            DataGridView2.BeginEdit(True)
        End Try

    End Sub

    ''' <summary>
    ''' A blank alias (Nothing included, since it equals "") clears the row's DTMF code.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim rowindex As Integer
        Dim Ftype As String
        rowindex = Me.DataGridView2.CurrentCell.RowIndex
        Ftype = DataGridView2.Item("Column别名", rowindex).Value
        If "" = Ftype Then
            DataGridView2.Item("ColumnDTMF码", rowindex).Value = ""
        End If
    End Sub

#End Region


#Region "端口号值获取"

    ''' <summary>
    ''' Appends without clearing, so callers clear first. The "COM1" fallback guarantees at least
    ''' one item, which COMToolStripMenuItem_Click relies on when it sets SelectedIndex to 0.
    ''' </summary>
    Public Sub GetSerialPortNames()

        Dim sp As String
        For Each sp In My.Computer.Ports.SerialPortNames
            COMToolStripMenuItem.ComboBox.Items.Add(sp)
        Next sp
        If (COMToolStripMenuItem.ComboBox.Items.Count < 1) Then
            COMToolStripMenuItem.ComboBox.Items.Add("COM1")
        End If
    End Sub

    Private Sub COMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMToolStripMenuItem.Click, COMToolStripMenuItem.DropDown
        Dim COM_SelectIndex_TMP As Integer
        ' The text is taken before Items.Clear so the earlier choice can be looked up in the
        ' rebuilt list. FindStringExact ignores case.
        Dim COM_Text_TMP As String = COMToolStripMenuItem.ComboBox.Text
        COMToolStripMenuItem.ComboBox.Items.Clear()
        GetSerialPortNames()
        COM_SelectIndex_TMP = COMToolStripMenuItem.ComboBox.FindStringExact(COM_Text_TMP)
        ' If the current port is not found in the refreshed list, the first entry is selected.
        ' Otherwise the same port is selected again, wherever it now stands.
        If (-1 = COM_SelectIndex_TMP) Then
            COMToolStripMenuItem.ComboBox.SelectedIndex = 0

        Else

            COMToolStripMenuItem.ComboBox.SelectedIndex = COM_SelectIndex_TMP
        End If
        ' Stores the final selection index in COM_SelectIndex.
        COM_SelectIndex = COMToolStripMenuItem.ComboBox.SelectedIndex
    End Sub

    ''' <summary>
    ''' The status label mirrors the chosen text. SerialPort.PortName throws on an empty name or
    ''' while the port is open, and in that case "COM1" is tried instead.
    ''' </summary>
    Private Sub COMToolStripMenuItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMToolStripMenuItem.LostFocus, COMToolStripMenuItem.TextChanged
        ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text
        Try
            SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text
        Catch ex As Exception
            SerialPort1.PortName = "COM1"
        End Try

    End Sub

#End Region


#Region "窗体多余线条去除"

    ''' <summary>
    ''' Draws the caption at (6,0) and a black frame at x = 1 / Width−2 and y = 7 / Height−2. The
    ''' top edge is split to leave a gap under the text: with a 40 px caption on a 200 px box it
    ''' runs 1→8 and 48→198.
    ''' </summary>
    Private Sub GroupBox13_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawString(GroupBox13.Text, GroupBox13.Font, System.Drawing.Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox13.Text, GroupBox13.Font).Width + 8, 7, GroupBox13.Width - 2, 7)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox13.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox13.Height - 2, GroupBox13.Width - 2, GroupBox13.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox13.Width - 2, 7, GroupBox13.Width - 2, GroupBox13.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame and caption gap as GroupBox13_Paint, applied to GroupBox12.
    ''' </summary>
    Private Sub GroupBox12_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawString(GroupBox12.Text, GroupBox12.Font, System.Drawing.Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox12.Text, GroupBox12.Font).Width + 8, 7, GroupBox12.Width - 2, 7)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox12.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox12.Height - 2, GroupBox12.Width - 2, GroupBox12.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox12.Width - 2, 7, GroupBox12.Width - 2, GroupBox12.Height - 2)
    End Sub

#End Region


End Class
