' Converts between the shared byte buffer Channel_Data_Byte, an image of the radio's memory, and
' the form's channel grid and settings controls; it also switches the interface language and
' closes the progress dialogs. Channel_Data_Write fills the buffer with FF, encodes every grid row
' into a 16-byte channel record plus a scan bitmap, then stores the settings controls at fixed
' offsets. Channel_Data_Read expects an already filled buffer and decodes the same offsets back.
' Both sides rely on paired codecs (BCD frequencies and tones, DTMF digits, per-channel bits and
' masked-byte helpers for controls), so any change to a layout or encoding must be made on both
' sides.
Option Explicit On
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub New()

        ' NOTE: The following procedure is required by the Windows Form Designer
        ' Add any initialization after the InitializeComponent() call.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Language)
        InitializeComponent()

    End Sub

    '********************************************把字符串写到地址段的数据************************************************
    Public Sub Get_ASCIIData(ByVal Address As Integer, ByVal Temp As String, ByVal Sum As Integer)
        Dim i As Integer, k As Integer
        Try
            ' PadRight(Sum) followed by taking exactly Sum characters gives a fixed-width field:
            ' shorter text gets trailing spaces, longer text is cut to Sum characters, and
            ' non-ASCII characters become the encoder's '?' byte.
            System.Text.Encoding.ASCII.GetBytes(Temp.PadRight(Sum), 0, Sum, Channel_Data_Byte, Address)
            '**************** 把字符替换为ASCII_TAB中的序号 *******************
            For i = 0 To Sum - 1
                ' Each byte is replaced by the index of its first match in ASCII_TAB, and a byte
                ' with no match keeps its raw ASCII code. Any exception, such as Nothing text or
                ' Address+Sum past the buffer end, is swallowed, and the field may then be left
                ' unwritten.
                For k = 0 To ASCII_TAB.Length - 1
                    If Channel_Data_Byte(i + Address) = Asc(ASCII_TAB(k)) Then
                        Channel_Data_Byte(i + Address) = k
                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception

        End Try
    End Sub



    '********************************把内存转换到控件(参数有位与的值，有右移多少位)********************************************
    Public Sub SetControlData_U8(ByVal object_x As Control, ByVal address As Integer, ByVal AndBit As Byte, ByVal RightNo_Not As Integer)
        ' The byte's AndBit bits are isolated and shown in the control. For a ComboBox,
        ' RightNo_Not is a right-shift count. For a CheckBox, any nonzero RightNo_Not inverts the
        ' sense. A NumericUpDown ignores both arguments and takes the whole byte.
        If TypeOf (object_x) Is ComboBox Then
            Try
                ' Shift binds tighter than And, so this is ((byte And AndBit) >> RightNo_Not) And
                ' AllBit. Example: byte &H64, AndBit &H60, shift 5 gives &H60 >> 5 = 3, which
                ' selects item 3. An index past the item count throws; the catch shows the value
                ' and falls back to item 0.
                CType(object_x, ComboBox).SelectedIndex = CByte((Channel_Data_Byte(address) And AndBit) >> RightNo_Not And AllBit)
            Catch ex As Exception
                MsgBox(CType(object_x, ComboBox).Name & " 溢出出错值: " & CByte((Channel_Data_Byte(address) And AndBit) >> RightNo_Not And AllBit).ToString)
                CType(object_x, ComboBox).SelectedIndex = 0
            End Try
        ElseIf TypeOf (object_x) Is CheckBox Then
            Try
                If RightNo_Not Then
                    ' Not applies before And, so the box is checked when any bit of AndBit is
                    ' clear in the byte. With a single-bit mask, that means checked when the bit
                    ' is 0.
                    CType(object_x, CheckBox).Checked = CBool(Not (Channel_Data_Byte(address) And AndBit) And AndBit)
                Else
                    CType(object_x, CheckBox).Checked = CBool(Channel_Data_Byte(address) And AndBit)
                End If
            Catch ex As Exception
                MsgBox(CType(object_x, CheckBox).Name & " 溢出出错值: " & CByte(Channel_Data_Byte(address) And AndBit).ToString)
                CType(object_x, CheckBox).Checked = False
            End Try
        ElseIf TypeOf (object_x) Is NumericUpDown Then
            Try
                ' A byte outside the box's Minimum–Maximum range makes the setter throw; the catch
                ' reports the value and resets the box to 0.
                CType(object_x, NumericUpDown).Value = Channel_Data_Byte(address)
            Catch ex As Exception
                MsgBox(CType(object_x, NumericUpDown).Name & " 溢出出错值: " & Channel_Data_Byte(address).ToString)
                CType(object_x, NumericUpDown).Value = 0
            End Try
        End If
    End Sub
    '*****************************************把控件赋值到内存(参数有位与的值，有位与的值取反，有右移多少位)*********************************************
    Public Sub GetControlData_U8(ByVal object_x As Control, ByVal address As Integer, ByVal AndBit As Byte, ByVal RightNo_Not As Integer)


        ' Mirrors SetControlData_U8 and changes only the AndBit bits of the byte at address.
        ' Several fields can therefore share one byte, as long as each call uses its own mask.
        If TypeOf (object_x) Is ComboBox Then
            Try
                ' Clearing comes first because OR alone can only add bits. The shift count is
                ' RightNo_Not And AllBit, and the index itself is not masked. Example: AndBit
                ' &H60, shift 5, index 2 clears bits 5-6 and then ORs in &H40. A result outside
                ' 0–255, including an unselected index of -1, throws after the clear, so those
                ' bits are left at 0.
                Channel_Data_Byte(address) = Channel_Data_Byte(address) And Not AndBit
                Channel_Data_Byte(address) = Channel_Data_Byte(address) Or CType(object_x, ComboBox).SelectedIndex << (RightNo_Not And AllBit)
            Catch ex As Exception
                MsgBox(CType(object_x, ComboBox).Name & " 溢出出错值: " & CByte((Channel_Data_Byte(address) And AndBit) >> RightNo_Not).ToString)
            End Try
        ElseIf TypeOf (object_x) Is CheckBox Then
            Try
                ' With RightNo_Not zero, a checked box sets every AndBit bit and an unchecked box
                ' clears them. Any nonzero RightNo_Not swaps the two, matching the inverted
                ' reading in SetControlData_U8.
                If CType(object_x, CheckBox).Checked Then
                    If RightNo_Not Then
                        Channel_Data_Byte(address) = CByte(Channel_Data_Byte(address) And Not AndBit)
                    Else
                        Channel_Data_Byte(address) = CByte(Channel_Data_Byte(address) Or AndBit)
                    End If
                Else
                    If RightNo_Not Then
                        Channel_Data_Byte(address) = CByte(Channel_Data_Byte(address) Or AndBit)
                    Else
                        Channel_Data_Byte(address) = CByte(Channel_Data_Byte(address) And Not AndBit)
                    End If
                End If
            Catch ex As Exception
                MsgBox(CType(object_x, CheckBox).Name & " 溢出出错值: " & CByte(Channel_Data_Byte(address) And AndBit).ToString)
            End Try
        ElseIf TypeOf (object_x) Is NumericUpDown Then
            Try
                ' CByte rounds the Decimal to a whole number, sending halves to even, and throws
                ' outside 0–255. On a throw the byte is unchanged and the catch shows its old
                ' value.
                Channel_Data_Byte(address) = CByte(CType(object_x, NumericUpDown).Value)
            Catch ex As Exception
                MsgBox(CType(object_x, NumericUpDown).Name & " 溢出出错值: " & Channel_Data_Byte(address).ToString)
            End Try
        End If
    End Sub

    '**************************频率: 4 字节 BCD, 单位 10Hz, 低字节在前 (446.00625 -> 25 06 60 44)**************************
    Public Sub Channel_Freq_Write(ByVal Address As Integer, ByVal Freq As Double)
        ' Freq is in MHz, so multiplying by 100000 gives 10 Hz steps. Math.Round sends halves to
        ' even, and anything finer than 10 Hz is lost. Example: 145.5 gives 14550000.
        Dim Value As Long = Math.Round(Freq * 100000)
        ' Each pass packs the lowest two decimal digits into one BCD byte, tens in the high
        ' nibble, then drops them. For example, 14550000 gives 00, 00, 55, 14. Only eight digits
        ' fit, so 1000 MHz or more loses its top digits.
        For i As Integer = 0 To 3
            Channel_Data_Byte(Address + i) = ((Value Mod 100) \ 10) * 16 + Value Mod 10
            Value = Value \ 100
        Next
    End Sub

    ''' <summary>
    ''' Nothing for an erased channel (4 bytes FF), else the MHz text the grid uses.
    ''' </summary>
    Public Function Channel_Freq(ByVal Address As Integer) As String
        Dim Value As Long = 0
        If Channel_Data_Byte(Address) = &HFF And Channel_Data_Byte(Address + 1) = &HFF And Channel_Data_Byte(Address + 2) = &HFF And Channel_Data_Byte(Address + 3) = &HFF Then
            Return Nothing
        End If
        ' Walks from the last byte down because the most significant digit pair is stored last.
        ' Example: bytes 00 00 55 14 give 14550000. Nibbles are not checked, so a nibble above 9
        ' simply adds its value.
        For i As Integer = 3 To 0 Step -1
            Value = Value * 100 + (Channel_Data_Byte(Address + i) >> 4) * 10 + (Channel_Data_Byte(Address + i) And &HF)
        Next
        ' Divides back to MHz with three integer and five decimal places, so 14550000 becomes
        ' "145.50000". The decimal separator comes from the thread's current culture, as does the
        ' CDbl that parses the text in Channel_Data_Write.
        Return String.Format("{0:000.00000}", Value / 100000)
    End Function

    '**************************亚音: 2 字节, 关 = FF FF; CTCSS = 频率x10 的 BCD; DCS = 3 位 BCD, 高字节 &H80 (N) 或 &HC0 (I)**************************
    Public Sub CTCSS_DCS_Freq_Write(ByVal Address As Integer, ByVal Tone As String, ByVal Mode As String)
        Dim Value As Integer
        Dim Flag As Byte = 0
        ' A Mode of 解码 takes the decode column's first item as the "off" text; any other Mode
        ' takes the encode column's. A Nothing tone compares equal to "" in VB, so a blank cell
        ' also writes off (FF FF).
        Dim ToneOff As String = IIf(Mode = "解码", Column亚音频解码.Items(0), Column亚音频编码.Items(0))
        If Tone = "" Or Tone = ToneOff Then
            Channel_Data_Byte(Address) = &HFF
            Channel_Data_Byte(Address + 1) = &HFF
            Exit Sub
        ElseIf Tone.StartsWith("D") Then
            Value = CInt(Tone.Substring(1, 3))
            Flag = IIf(Tone.EndsWith("I"), &HC0, &H80)
        Else
            ' CTCSS is stored as Hz times ten, so 88.5 gives 885. Text that is not a number throws
            ' to the caller.
            Value = Math.Round(CDbl(Tone) * 10)
        End If
        ' Uses the same low-byte-first BCD packing as the frequency, over two bytes: 885 gives 85,
        ' 08, and 754 gives 54, 07.
        For i As Integer = 0 To 1
            Channel_Data_Byte(Address + i) = ((Value Mod 100) \ 10) * 16 + Value Mod 10
            Value = Value \ 100
        Next
        ' The DCS flag goes into the high byte's top bits, so D754I is stored as 54, C7 and D023N
        ' as 23, 80. For CTCSS, Flag stays 0.
        Channel_Data_Byte(Address + 1) = Channel_Data_Byte(Address + 1) Or Flag
    End Sub

    Public Function CTCSS_DCS_Freq(ByVal Address As Integer, ByVal Mode As String) As String
        Dim Low As Byte = Channel_Data_Byte(Address)
        Dim High As Byte = Channel_Data_Byte(Address + 1)
        Dim Value As Integer
        If Low = &HFF And High = &HFF Then
            Return IIf(Mode = "解码", Column亚音频解码.Items(0), Column亚音频编码.Items(0))
        End If
        ' The thousands nibble is masked to two bits so that the DCS flag bits 6-7 don't leak into
        ' the number. Example: high C7, low 54 gives 0*1000 + 7*100 + 5*10 + 4 = 754.
        Value = ((High >> 4) And 3) * 1000 + (High And &HF) * 100 + (Low >> 4) * 10 + (Low And &HF)
        ' Bit 7 marks DCS and bit 6 marks inverted polarity, reversing CTCSS_DCS_Freq_Write, so C7
        ' 54 reads back as "D754I".
        If High And &H80 Then
            Return "D" & Format(Value, "000") & IIf(High And &H40, "I", "N")
        End If
        ' Converts CTCSS back to Hz with one decimal: 08 85 gives 885, shown as "88.5". Because
        ' the format is ###.0, a value below 10 such as 5 is shown as ".5".
        Return String.Format("{0:###.0}", Value / 10)
    End Function

    '**************************扫描添加: 每个信道一位, 从 Address 开始**************************
    Public Sub CHStatus_Write(ByVal Channel As Integer, ByVal Status As String, ByVal Address As Integer)
        ' One bit per channel: channel 10 is byte Address+1, bit 2 (mask 4). Only the exact text
        ' 添加 sets the bit, and any other status clears it; the other bits in the byte are
        ' untouched.
        If Status = "添加" Then
            Channel_Data_Byte(Address + Channel \ 8) = Channel_Data_Byte(Address + Channel \ 8) Or (1 << (Channel Mod 8))
        Else
            Channel_Data_Byte(Address + Channel \ 8) = Channel_Data_Byte(Address + Channel \ 8) And Not (1 << (Channel Mod 8))
        End If
    End Sub

    Public Function CHStatus_Read(ByVal Channel As Integer, ByVal Address As Integer) As Boolean
        ' Uses the same byte and bit as CHStatus_Write and returns True when that bit is set.
        Return (Channel_Data_Byte(Address + Channel \ 8) And (1 << (Channel Mod 8))) <> 0
    End Function

    '**************************DTMF: 16 字节, 每键一字节 (0-9, A-D = 10-13, * = 14, # = 15), 其余 FF**************************
    Public Sub Get_DTMFCode(ByVal Address As Integer, ByVal Code As String)
        ' Always writes exactly 16 bytes. Characters past the 16th are ignored and unused slots
        ' get FF, which Get_DTMF treats as the end. Example: "12#" gives 01 02 0F FF ….
        For i As Integer = 0 To 15
            If i < Code.Length Then
                ' InStr is 1-based, hence the -1, and UCase lets lowercase a–d through. A
                ' character not in the table gives -1, which does not fit in a byte and throws to
                ' the caller.
                Channel_Data_Byte(Address + i) = InStr("0123456789ABCD*#", UCase(Code.Chars(i))) - 1
            Else
                Channel_Data_Byte(Address + i) = &HFF
            End If
        Next
    End Sub

    Public Function Get_DTMF(ByVal Address As Integer, ByVal Sum As Integer) As String
        Dim Code As String = ""
        For i As Integer = 0 To Sum - 1
            ' The scan stops at the first FF, so a code cannot have gaps, and Sum caps how many
            ' bytes are read.
            If Channel_Data_Byte(Address + i) = &HFF Then Exit For
            ' Mid returns an empty string when the start is past the table, so any byte from 16 to
            ' 254 is skipped silently rather than causing an error.
            Code = Code & Mid("0123456789ABCD*#", Channel_Data_Byte(Address + i) + 1, 1)
        Next
        Return Code
    End Function

    ''' <summary>
    ''' True when b holds a's value at every index of a.
    ''' </summary>
    Public Function JudgeArrayDataIsSame(ByVal a() As Byte, ByVal b() As Byte) As Boolean
        ' Only a's bounds drive the loop. An empty a returns True, extra elements in b are
        ' ignored, and a b shorter than a throws IndexOutOfRangeException.
        For i As Integer = 0 To UBound(a)
            If a(i) <> b(i) Then Return False
        Next
        Return True
    End Function

    Public Sub Channel_Data_Write()
        Dim Temp As Integer
        Dim AddressTemp As Int32
        Dim i As Integer
        ' Pre-fills offsets 0 to 20480 (20481 bytes) with FF, so the buffer must be at least that
        ' long. Every byte not written below goes out as FF, including byte 12 of each channel
        ' record and the gaps between settings.
        For AddressTemp = 0 To 20480
            Channel_Data_Byte(AddressTemp) = &HFF
        Next

        '*************************************************************************************************************
        For Temp = 0 To CHANNELNUMBEL - 1 '信道数据
            ' F_None is not declared in this method, so it is reset before each row. A Nothing
            ' cell compares equal to "", so untouched rows count as blank.
            F_None = False
            If DataGridView1.Item("Column接收频率", Temp).Value = "" Then
                If DataGridView1.Item("Column发射频率", Temp).Value = "" Then
                    F_None = True
                End If
            End If
            ' A channel counts as empty only when both frequency cells are blank. On a filled channel
            ' a blank frequency keeps the &HFF fill, which Channel_Freq reads back as blank.
            If F_None = True Then
                ' On an empty channel the scan bit is not written and keeps whatever the earlier
                ' fill left there.
                For i = 0 To 15
                    Channel_Data_Byte(Temp * 16 + C_CHAddress + i) = &HFF
                Next
            Else
                If DataGridView1.Item("Column接收频率", Temp).Value <> "" Then Channel_Freq_Write(Temp * 16 + C_CHAddress + 0, CDbl(DataGridView1.Item("Column接收频率", Temp).Value)) '接收频率    
                If DataGridView1.Item("Column发射频率", Temp).Value <> "" Then Channel_Freq_Write(Temp * 16 + C_CHAddress + 4, CDbl(DataGridView1.Item("Column发射频率", Temp).Value)) '发射频率
                CTCSS_DCS_Freq_Write(Temp * 16 + C_CHAddress + 8, DataGridView1.Item("Column亚音频解码", Temp).Value, "解码") '解码亚音频
                CTCSS_DCS_Freq_Write(Temp * 16 + C_CHAddress + 10, DataGridView1.Item("Column亚音频编码", Temp).Value, "编码") '编码亚音频
                ' Flags byte: bit 0 busy lockout, bit 1 special tone, bit 4 bandwidth, bits 5-6
                ' power. The fields are added, not masked, so each index must stay within its own
                ' bit width. An empty cell (index -1) counts as the first item.
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) = CByte(Math.Max(0, Column繁忙禁发.Items.IndexOf(DataGridView1.Item("Column繁忙禁发", Temp).Value)))
                ' Worked example: busy index 1, special tone 0, bandwidth 1, power 2 gives 1 + 0 +
                ' 16 + 64 = 81 (&H51). Byte += Integer is overflow-checked, so a total over 255
                ' throws.
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) += Math.Max(0, Column特殊亚音.Items.IndexOf(DataGridView1.Item("Column特殊亚音", Temp).Value)) << 1
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) += Math.Max(0, Column宽窄带.Items.IndexOf(DataGridView1.Item("Column宽窄带", Temp).Value)) << 4
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) += Math.Max(0, Column发射功率.Items.IndexOf(DataGridView1.Item("Column发射功率", Temp).Value)) << 5
                ' Channel_Data_Read keeps only bit 0 of this byte, so only DTMF indexes 0 and 1
                ' come back as written.
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 14) = CByte(Math.Max(0, ColumnDTMF.Items.IndexOf(DataGridView1.Item("ColumnDTMF", Temp).Value)))
                Channel_Data_Byte(Temp * 16 + C_CHAddress + 15) = &HFF
                ' Any item other than the first sets the channel's bit, including a value not in
                ' the list (IndexOf -1). Channel_Data_Read shows a set bit as item 1 and a clear
                ' bit as item 0.
                If Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", Temp).Value) <> 0 Then  '扫描删除
                    CHStatus_Write(Temp, "添加", C_CHSaveTabAddress)
                Else
                    CHStatus_Write(Temp, "删除", C_CHSaveTabAddress)
                End If
            End If
        Next

        Try
            '************************************** 其它设置 ******************************************************************
            Temp = &H10 + &H100
            ' Settings sit in 16-byte rows from &H110, and these offsets must match the
            ' SetControlData_U8 calls in Channel_Data_Read. AllBit with shift 0 stores the item
            ' index as the whole byte. An unselected box makes GetControlData_U8 show its own
            ' message and leaves the byte at 0.
            GetControlData_U8(ComboBox侧键1长按, Temp + 11, AllBit, 0)
            GetControlData_U8(ComboBox侧键2短按, Temp + 14, AllBit, 0)
            GetControlData_U8(ComboBox侧键2长按, Temp + 12, AllBit, 0)


            Temp = &H20 + &H100
            ' Because the buffer starts as FF, a Bit0 field changes only bit 0: checked writes FF
            ' and cleared writes FE. The read side tests only bit 0, so the value comes back
            ' correctly.
            GetControlData_U8(CheckBox_扰频器激活, Temp + 12, Bit0, 0)
            GetControlData_U8(CheckBox_扰频器备份, Temp + 13, Bit0, 0)
            ' This byte is always 2, whatever the controls show, and nothing reads it back.
            Channel_Data_Byte(Temp + 15) = &H2   '扰频帧

            '*************************************************************************************
            Temp = &H30 + &H100
            GetControlData_U8(ComboBox超时禁发, Temp + 0, AllBit, 0)
            GetControlData_U8(ComboBox_发射预警, Temp + 1, AllBit, 0)
            GetControlData_U8(ComboBoxPTT_ID_MODE, Temp + 2, AllBit, 0)


            GetControlData_U8(ComboBox静噪等级, Temp + 4, AllBit, 0)
            GetControlData_U8(CheckBox省电, Temp + 5, Bit0, 0)
            GetControlData_U8(CheckBox按键音, Temp + 6, Bit0, 0)
            GetControlData_U8(CheckBox_取消操作, Temp + 7, Bit0, 0)
            GetControlData_U8(CheckBox_接收禁止VOX, Temp + 8, Bit0, 0)
            GetControlData_U8(CheckBox_按键锁定, Temp + 9, Bit0, 0)
            GetControlData_U8(ComboBox声控增益, Temp + 10, AllBit, 0)
            GetControlData_U8(ComboBox声控延时时间, Temp + 11, AllBit, 0)
            GetControlData_U8(CheckBox_VOX音调, Temp + 12, Bit0, 0)
            ' This ComboBox uses the Bit0 mask, so its byte keeps the fill's upper bits: index 0
            ' gives FE and index 1 gives FF. Only indexes 0 and 1 read back unchanged.
            GetControlData_U8(ComboBox咪灵敏度, Temp + 13, Bit0, 0)
            GetControlData_U8(ComboBox侧键1短按, Temp + 14, AllBit, 0)

            Temp = &H40 + &H100
            ' The start and end codes take 16 bytes each, at &H140 and &H150. An invalid character
            ' throws out of Get_DTMFCode into the catch below, which skips the remaining settings.
            Get_DTMFCode(Temp, TextBox发射开始码.Text)
            Temp = &H50 + &H100
            Get_DTMFCode(Temp, TextBox发射结束码.Text)

            Temp = &H1B0
            ' An eight-byte block at &H1B0: six fixed bytes, then the model index plus &HF4, then
            ' a zero. Indexes -1 to 11 fit in a byte; 12 or more overflows into the catch.
            Channel_Data_Byte(Temp + 0) = &H50
            Channel_Data_Byte(Temp + 1) = &H33
            Channel_Data_Byte(Temp + 2) = &H32
            Channel_Data_Byte(Temp + 3) = &H30
            Channel_Data_Byte(Temp + 4) = &H37
            Channel_Data_Byte(Temp + 5) = &H33
            Channel_Data_Byte(Temp + 6) = CByte((ComboBox机型.SelectedIndex) + &HF4)
            Channel_Data_Byte(Temp + 7) = &H0

            '******************************************************************************************************************
            '******************************************************************************************************************

            Temp = 864
            ' A blank box leaves the FF fill. Otherwise the text is written byte for byte from
            ' offset 864 (&H360) with no length limit, so a long entry runs into the following
            ' bytes.
            If TextBox写频新密码.Text <> "" Then
                System.Text.Encoding.ASCII.GetBytes(TextBox写频新密码.Text, 0, TextBox写频新密码.Text.Length, Channel_Data_Byte, Temp)
            End If
        Catch ex As Exception
            ' Temp still holds the base offset of the block being written when the error occurred,
            ' which identifies the section that failed.
            MsgBox("数据有错" & Temp)
        End Try
    End Sub

    '*********************************************************************************************************
    Public Sub Channel_Data_Read()
        Dim Temp As Integer

        ' Expects Channel_Data_Byte to be filled already, and decodes each 16-byte record back
        ' into grid row Temp, the reverse of Channel_Data_Write.
        For Temp = 0 To CHANNELNUMBEL - 1 '信道数据

            ' An erased frequency comes back as Nothing, which shows as a blank cell.
            DataGridView1.Item("Column接收频率", Temp).Value = Channel_Freq(Temp * 16 + C_CHAddress + 0) '接收频率    
            DataGridView1.Item("Column发射频率", Temp).Value = Channel_Freq(Temp * 16 + C_CHAddress + 4) '发射频率
            ' CDbl of a Nothing cell gives 0, so an erased RX frequency still reaches get_FreqNo.
            ' This line is outside the Try, so a failure here stops the whole read.
            DataGridView1.Item("Column信道", Temp).Value = Column信道.Items(CInt(get_FreqNo(CDbl(DataGridView1.Item("Column接收频率", Temp).Value))))

            F_None = False
            If DataGridView1.Item("Column接收频率", Temp).Value = "" Then
                If DataGridView1.Item("Column发射频率", Temp).Value = "" Then
                    F_None = True
                End If
            End If

            ' Channel_Nop handles blank channels, and it also runs from the catch when any field
            ' below fails to decode, such as a flags value outside a column's item list.
            If F_None = True Then
                Channel_Nop(Temp)
            Else
                Try
                    ' The decoded tone text goes through CTCSSConfig before it becomes the cell
                    ' value. The signalling column is then derived from the decode tone just
                    ' stored.
                    DataGridView1.Item("Column亚音频解码", Temp).Value = CTCSSConfig(CTCSS_DCS_Freq(Temp * 16 + C_CHAddress + 8, "解码")) '解码亚音频
                    DataGridView1.Item("Column亚音频编码", Temp).Value = CTCSSConfig(CTCSS_DCS_Freq(Temp * 16 + C_CHAddress + 10, "编码")) '编码亚音频
                    DataGridView1.Item("Column信令", Temp).Value = Column信令.Items(CInt(get_ToneNo(DataGridView1.Item("Column亚音频解码", Temp).Value))) '信令
                    DataGridView1.Item("Column繁忙禁发", Temp).Value = Column繁忙禁发.Items(Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) And Bit0)
                    DataGridView1.Item("Column特殊亚音", Temp).Value = Column特殊亚音.Items((Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) And Bit1) >> 1)
                    DataGridView1.Item("Column宽窄带", Temp).Value = Column宽窄带.Items((Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) And Bit4) >> 4)
                    ' Power is the two-bit field at bits 5-6: &H51 gives (&H51 And &H60) >> 5 = 2.
                    DataGridView1.Item("Column发射功率", Temp).Value = Column发射功率.Items((Channel_Data_Byte(Temp * 16 + C_CHAddress + 13) And (Bit5 Or Bit6)) >> 5)
                    DataGridView1.Item("ColumnDTMF", Temp).Value = ColumnDTMF.Items(Channel_Data_Byte(Temp * 16 + C_CHAddress + 14) And Bit0)
                    If CHStatus_Read(Temp, C_CHSaveTabAddress) Then  '扫描删除
                        DataGridView1.Item("Column扫描添加", Temp).Value = Column扫描添加.Items(1)  '删除
                    Else
                        DataGridView1.Item("Column扫描添加", Temp).Value = Column扫描添加.Items(0) '添加
                    End If


                Catch ex As Exception
                    Channel_Nop(Temp)
                End Try
            End If
        Next

        Try
            ' Reads the same offsets Channel_Data_Write writes, and the trailing + &H00 changes
            ' nothing. SetControlData_U8 handles its own errors. An error in the other lines ends
            ' this block silently and leaves the later controls unchanged.
            Temp = &H10 + &H100 + &H00

            SetControlData_U8(ComboBox侧键1长按, Temp + 11, AllBit, 0)
            SetControlData_U8(ComboBox侧键2短按, Temp + 14, AllBit, 0)
            SetControlData_U8(ComboBox侧键2长按, Temp + 12, AllBit, 0)

            Temp = &H20 + &H100 + &H00

            SetControlData_U8(CheckBox_扰频器激活, Temp + 12, Bit0, 0)
            SetControlData_U8(CheckBox_扰频器备份, Temp + 13, Bit0, 0)

            Temp = &H30 + &H100 + &H00

            SetControlData_U8(ComboBox超时禁发, Temp + 0, AllBit, 0)
            SetControlData_U8(ComboBox静噪等级, Temp + 4, AllBit, 0)
            SetControlData_U8(CheckBox省电, Temp + 5, Bit0, 0)
            SetControlData_U8(CheckBox按键音, Temp + 6, Bit0, 0)
            SetControlData_U8(CheckBox_取消操作, Temp + 7, Bit0, 0)
            SetControlData_U8(CheckBox_接收禁止VOX, Temp + 8, Bit0, 0)
            SetControlData_U8(CheckBox_按键锁定, Temp + 9, Bit0, 0)
            SetControlData_U8(ComboBox声控增益, Temp + 10, AllBit, 0)
            SetControlData_U8(ComboBox声控延时时间, Temp + 11, AllBit, 0)
            SetControlData_U8(CheckBox_VOX音调, Temp + 12, Bit0, 0)
            SetControlData_U8(ComboBox咪灵敏度, Temp + 13, Bit0, 0)

            ' An FF byte at &H13E selects the first item directly. Through SetControlData_U8, 255
            ' would be out of range and would show a message box.
            If Channel_Data_Byte(Temp + 14) = &HFF Then
                ComboBox侧键1短按.SelectedIndex = 0
            Else
                SetControlData_U8(ComboBox侧键1短按, Temp + 14, AllBit, 0)
            End If


            Temp = &H40 + &H100
            ' Get_DTMF stops at the first FF, so an unused code comes back as empty text.
            TextBox发射开始码.Text = Get_DTMF(Temp, 16)

            Temp = &H50 + &H100
            TextBox发射结束码.Text = Get_DTMF(Temp, 16)

            Temp = &H1B0
            ' The model box takes BandNo, not the byte written at &H1B6.
            ComboBox机型.SelectedIndex = BandNo

        Catch ex As Exception
        End Try
    End Sub
    '***********************************************************
    Public Sub FormClose(ByVal name As String)
        ' Invoke runs CloseForm on the thread that owns the form and waits for it to finish, which
        ' lets worker threads close the progress dialogs. The form's window handle must already
        ' exist.
        Invoke(New DelegateForm(AddressOf CloseForm), name)
    End Sub
    Public Sub CloseForm(ByVal name As String)
        ' Re-enables the dialog's button and zeroes its progress bar before closing it; a name
        ' other than these two does nothing.
        Select Case name
            Case "读频提示框"
                读频提示框.Button1.Enabled = True
                读频提示框.ProgressBar读频.Value = 0
                读频提示框.Close()
            Case "写频提示框"
                写频提示框.Button1.Enabled = True
                写频提示框.ProgressBar写频.Value = 0
                写频提示框.Close()
        End Select

    End Sub

#Region "语言选择区"
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        '“zh-CHS”简体中文
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()
        ' The three language handlers are the same except for the culture name, so any change to
        ' their steps or order must be made in all three.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("zh-CHS")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString '记录当前语言
        '主窗体最前面是状态栏,会清0后再写或读,要先写语言
        WriteLine_Text("语言") '记录配置信息
        '主窗体最后是信道表,会清0后再写或读,要读频后所有数据统一处理
        WriteLine_Text("信道表") '记录配置信息
        Language_rs("zh-CHS") '设置语言
        ' KeyComboBoxItems runs for 0 to 3 after Language_rs so the item lists are in the new
        ' language before ReadLine_Text puts the table back.
        KeyComboBoxItems(0) '设置语言字符串
        KeyComboBoxItems(1)
        KeyComboBoxItems(2)
        KeyComboBoxItems(3)

        ReadLine_Text("信道表") '读语言后记录当前语言及信道表

        NumericUpDown_信道总数_ValueChanged(sender, e)
    End Sub
    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click
        '“en”  英文
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString   '记录当前语言
        '主窗体最前面是状态栏,会清0后再写或读,要先写语言
        WriteLine_Text("语言") '记录配置信息
        '主窗体最后是信道表,会清0后再写或读,要读频后所有数据统一处理
        WriteLine_Text("信道表") '记录配置信息
        Language_rs("en") '设置语言
        KeyComboBoxItems(0) '设置语言字符串
        KeyComboBoxItems(1)
        KeyComboBoxItems(2)
        KeyComboBoxItems(3)
        ReadLine_Text("信道表") '读语言后记录当前语言及信道表

        NumericUpDown_信道总数_ValueChanged(sender, e)
    End Sub

    Private Sub ToolStripLabel繁_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel繁.Click
        '"zh-CHT" 繁体中文
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("zh-CHT")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString '记录当前语言
        '主窗体最前面是状态栏,会清0后再写或读,要先写语言
        WriteLine_Text("语言") '记录配置信息
        '主窗体最后是信道表,会清0后再写或读,要读频后所有数据统一处理
        WriteLine_Text("信道表") '记录配置信息
        Language_rs("zh-CHT") '设置语言
        KeyComboBoxItems(0) '设置语言字符串
        KeyComboBoxItems(1)
        KeyComboBoxItems(2)
        KeyComboBoxItems(3)
        ReadLine_Text("信道表") '读语言后记录当前语言及信道表

        NumericUpDown_信道总数_ValueChanged(sender, e) '确保输入框值不变时重填表格
    End Sub

    ''' <summary>
    ''' An empty DataError handler suppresses the DataGridView's default error dialog, so invalid
    ''' cell values raise no prompts.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
    End Sub
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentResourceManager)

        Dim columnIndex As Integer = 0
        ' The loop reuses the parameter name. control.Controls is evaluated once against the
        ' parent, then control becomes each child in turn, and each child is applied and recursed
        ' into.
        For Each control In control.Controls

            res.ApplyResources(control, control.Name)
            ApplyResouce(control, res)

            ' Types derived from ToolStrip, such as StatusStrip or MenuStrip, get a second
            ' recursive pass here.
            If control.GetType().IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(CType(control, ToolStrip), res)
            End If

            If TypeOf (control) Is ComboBox Then
                For columnIndex = 0 To CType(control, ComboBox).Items.Count - 1
                    Try
                        ' Keys follow the Windows Forms designer's resource naming: item 0 is
                        ' Name.Items and item n is Name.Items plus n, e.g. ComboBox1.Items2. A
                        ' failed lookup or assignment shows the box's name, then the loop moves on
                        ' to the next item.
                        If columnIndex Then
                            CType(control, ComboBox).Items(columnIndex) = res.GetString(CType(control, ComboBox).Name + ".Items" + CStr(columnIndex))
                        Else
                            CType(control, ComboBox).Items(columnIndex) = res.GetString(CType(control, ComboBox).Name + ".Items")
                        End If
                    Catch ex As Exception
                        MsgBox(CType(control, ComboBox).Name)
                    End Try
                Next
            End If

            If TypeOf (control) Is DataGridView Then
                ' Grid columns and ToolStrip items are not in Controls, so their resources are
                ' applied separately, each under its own Name.
                For columnIndex = 0 To CType(control, DataGridView).Columns.Count - 1

                    res.ApplyResources(CType(control, DataGridView).Columns(columnIndex), CType(control, DataGridView).Columns(columnIndex).Name)
                Next
            End If

            If TypeOf (control) Is ToolStrip Then
                For columnIndex = 0 To CType(control, ToolStrip).Items.Count - 1

                    res.ApplyResources(CType(control, ToolStrip).Items(columnIndex), CType(control, ToolStrip).Items(columnIndex).Name)
                Next
            End If
        Next
    End Sub
#End Region


End Class
