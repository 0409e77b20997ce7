''' <summary>
''' The radio memory image that Channel_Data_Write builds from the grid and options, and that
''' Channel_Data_Read shows again.
''' </summary>
Public Class CodecTest
    ' Row 0: a CTCSS pair, wide, low power, scan on; row 1 empty; row 2: a DCS pair, narrow, high power, scan off.
    Private Sub FillGridAndOptions()
        ' Renew first, so every cell and option not set below keeps its 新建 value and the snapshot
        ' holds only known values.
        Renew()
        Run(Sub()
                With Main
                    ' Values follow SetRow's column order: RX, TX, decode and encode tone, then
                    ' the list items for busy lockout, special tone, band, power, DTMF and scan.
                    SetRow(0, "446.00625", "446.00625", "88.5", "88.5", .Column繁忙禁发.Items(1), .Column特殊亚音.Items(0), .Column宽窄带.Items(1), .Column发射功率.Items(0), .ColumnDTMF.Items(1), .Column扫描添加.Items(1))
                    SetRow(2, "462.12500", "467.12500", "D023N", "D754I", .Column繁忙禁发.Items(0), .Column特殊亚音.Items(1), .Column宽窄带.Items(0), .Column发射功率.Items(2), .ColumnDTMF.Items(0), .Column扫描添加.Items(0))
                    .ComboBox静噪等级.SelectedIndex = 7
                    .ComboBox超时禁发.SelectedIndex = 2
                    .ComboBox声控增益.SelectedIndex = 3
                    .ComboBox声控延时时间.SelectedIndex = 1
                    .ComboBox咪灵敏度.SelectedIndex = 1
                    .ComboBox侧键1短按.SelectedIndex = 3
                    .ComboBox侧键1长按.SelectedIndex = 4
                    .ComboBox侧键2短按.SelectedIndex = 6
                    .ComboBox侧键2长按.SelectedIndex = 7
                    ' Unticking these means the read-back must restore False for each one from the
                    ' image.
                    For Each Box In {.CheckBox省电, .CheckBox按键音, .CheckBox_扰频器激活, .CheckBox_扰频器备份, .CheckBox_取消操作, .CheckBox_接收禁止VOX, .CheckBox_VOX音调}
                        Box.Checked = False
                    Next
                    .CheckBox_按键锁定.Checked = True
                    .TextBox发射开始码.Text = "123A"
                    .TextBox发射结束码.Text = "#*0D"
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Values must hold at least ten items in the order of Columns. A shorter list throws
    ''' IndexOutOfRangeException, and items past the tenth are ignored.
    ''' </summary>
    Private Sub SetRow(Row As Integer, ParamArray Values() As Object)
        Dim Columns = {"Column接收频率", "Column发射频率", "Column亚音频解码", "Column亚音频编码", "Column繁忙禁发", "Column特殊亚音", "Column宽窄带", "Column发射功率", "ColumnDTMF", "Column扫描添加"}
        For i = 0 To Columns.Length - 1
            Main.DataGridView1.Item(Columns(i), Row).Value = Values(i)
        Next
    End Sub

    ''' <summary>
    ''' Joins every cell of every row, then the option indexes, the ticks and the two DTMF codes,
    ''' all with "|". A blank cell adds only its separator. The work runs on the UI thread through
    ''' Run.
    ''' </summary>
    Private Function Snapshot() As String
        Return Run(Function()
                       Dim Text As New Text.StringBuilder
                       For Each Row As DataGridViewRow In Main.DataGridView1.Rows
                           For Each Cell As DataGridViewCell In Row.Cells
                               Text.Append(Cell.Value).Append("|")
                           Next
                           Text.AppendLine()
                       Next
                       With Main
                           For Each Box In {.ComboBox静噪等级, .ComboBox超时禁发, .ComboBox声控增益, .ComboBox声控延时时间, .ComboBox咪灵敏度, .ComboBox侧键1短按, .ComboBox侧键1长按, .ComboBox侧键2短按, .ComboBox侧键2长按}
                               Text.Append(Box.SelectedIndex).Append("|")
                           Next
                           For Each Box In {.CheckBox省电, .CheckBox按键音, .CheckBox_扰频器激活, .CheckBox_扰频器备份, .CheckBox_取消操作, .CheckBox_接收禁止VOX, .CheckBox_VOX音调, .CheckBox_按键锁定}
                               Text.Append(Box.Checked).Append("|")
                           Next
                           Text.Append(.TextBox发射开始码.Text).Append("|").Append(.TextBox发射结束码.Text)
                       End With
                       Return Text.ToString()
                   End Function)
    End Function

    <Fact>
    Sub WrittenImageReadsBackIntoClearedGridAndOptions()
        Start()
        FillGridAndOptions()
        ' Channel_Data_Write builds Channel_Data_Byte from the grid and the options, and the later
        ' Channel_Data_Read works from that same array.
        Run(Sub() Main.Channel_Data_Write())
        ' Reading fills the preset channel of every row from its RX frequency, and the signalling
        ' column from the decode tone.
        Run(Sub()
                For Row = 0 To 15
                    Main.DataGridView1.Item("Column信道", Row).Value = Main.Column信道.Items(If(Row = 0, 1, 0))
                Next
                Main.DataGridView1.Item("Column信令", 0).Value = "88.5"
                Main.DataGridView1.Item("Column信令", 2).Value = Main.Column信令.Items(0)
            End Sub)
        Dim Written = Snapshot()
        Renew()
        ' The inequality proves that Renew changed the state, so the equality after the read
        ' cannot pass just because nothing was cleared.
        Assert.NotEqual(Written, Snapshot())
        Run(Sub() Main.Channel_Data_Read())
        Assert.Equal(Written, Snapshot())
    End Sub

    <Fact>
    Sub ChannelsScanBitsAndDtmfCodesHaveTheRadioFormat()
        Start()
        FillGridAndOptions()
        Run(Sub() Main.Channel_Data_Write())
        Dim Bytes = Function(Address As Integer, Count As Integer) BitConverter.ToString(Channel_Data_Byte, Address, Count)
        ' Row 0 starts at 16, and each row takes 16 bytes. A frequency's eight digits are stored
        ' in two-digit groups from the last: 446.00625 gives 44 60 06 25 reversed, 25-06-60-44,
        ' once for RX and once for TX. The tone 88.5 gives 85-08 in the same way.
        Assert.Equal("25-06-60-44-25-06-60-44-85-08-85-08-FF-11-01-FF", Bytes(16, 16))
        ' Row 1 was left empty, so its 16 bytes at 32 stay FF.
        Assert.Equal(String.Join("-", Enumerable.Repeat("FF", 16)), Bytes(32, 16))
        Assert.Equal("00-25-21-46-00-25-71-46-23-80-54-C7-FF-42-00-FF", Bytes(48, 16))
        ' Scan bits, one per row, with row 0 as the lowest bit. Rows 0 and 1 keep 1 (scan on, and
        ' empty), and row 2 has scan off, which clears bit 2: FF minus 4 is FB.
        Assert.Equal("FB-FF", Bytes(382, 2))
        ' Each DTMF character takes one byte, and FF follows the last one.
        Assert.Equal("01-02-03-0A-FF", Bytes(&H140, 5))
        Assert.Equal("0F-0E-00-0D-FF", Bytes(&H150, 5))
    End Sub

    <Fact>
    Sub PasswordBlockMatchesEitherPaddingOfThePasswordDialog()
        Start()
        Dim Header As Byte() = {87, 3, 96, 16}
        ' Builds the header, then the password's ASCII bytes, then Pad up to six bytes. A password
        ' longer than six gives a negative count, and Enumerable.Repeat throws.
        Dim Padded = Function(Password As String, Pad As Byte) Header.Concat(Text.Encoding.ASCII.GetBytes(Password)).Concat(Enumerable.Repeat(Pad, 6 - Password.Length)).ToArray()
        ' Answer has three extra bytes after the ten-byte block, and all four assertions hold with
        ' that tail.
        Dim Answer = Padded("123", &HFF).Concat(New Byte() {1, 2, 3}).ToArray()
        Run(Sub()
                Assert.True(Main.JudgeArrayDataIsSame(Padded("123", &HFF), Answer))
                Assert.False(Main.JudgeArrayDataIsSame(Padded("123", 0), Answer))
                Assert.False(Main.JudgeArrayDataIsSame(Padded("124", &HFF), Answer))
                ' Indexes 7 to 9 are the three pad bytes after the four header bytes and the three
                ' password characters, so zeroing them makes the zero-padded block match.
                Answer(7) = 0 : Answer(8) = 0 : Answer(9) = 0
                Assert.True(Main.JudgeArrayDataIsSame(Padded("123", 0), Answer))
            End Sub)
    End Sub
End Class
