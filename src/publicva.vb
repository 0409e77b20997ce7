' Holds the program's shared settings, buffers and lookup tables as public module fields, so all
' code reads and writes one copy of each. It groups serial transfer state (timeouts, counters,
' send and receive buffers, address-length lists), alert, tone and frequency tables, key-function
' tables, bit masks and handshake values. The module has no methods: it fixes only initial values,
' and any order of setting or reading them is up to the code that uses them.
Imports Microsoft.VisualBasic
Imports System

Module publicva
    Public Language As String = "zh-CHS"
    Public Type As String = "Tx-8"
#Region "内存操作"
    ''' <summary>
    ''' &amp;H8000 is 32768; Channel_Data_Byte uses it as an upper bound, so that array has 32769
    ''' bytes, indexes 0 to 32768.
    ''' </summary>
    Public Const C_EEPROM_SUM As Integer = &H8000

    Public F_None As Boolean = False

    Public Channel_Tabl As String = "Channel_Data"

#End Region
#Region "读写操作"
    Public Const C_MSCommTimeOut_Tx_Connect As Integer = 80
    Public Const C_MSCommTimeOut_Frame As Integer = 200
    Public Const C_ChangeCOM_CNT As Integer = 100
    ''' <summary>
    ''' These counters are UInteger, so under Visual Basic's default overflow checking, decrementing
    ''' one that is already 0 raises an OverflowException.
    ''' </summary>
    Public ChangeCOM_Count As UInteger = 0
    Public COM_SelectIndex As UInteger = 0
    Public ChangeCOM_CNT As UInteger = 0
    Public Rw_EEPROM_Add_Length_ListIndex As UInteger
    Public Rw_EEPROM_Add_Length_ListSum As UInteger
    ''' <summary>
    ''' Visual Basic array bounds are upper bounds, so this is 2049 rows by 2 columns, the same
    ''' two-column shape as the lists near the end of the module.
    ''' </summary>
    Public Rw_EEPROM_Add_Length_List(&H800, 1) As UInteger
    ''' <summary>
    ''' &amp;H200 as an upper bound gives 513 bytes, indexes 0 to 512; SendDataBuf below has the
    ''' same size.
    ''' </summary>
    Public ReceivedDataBuf(&H200) As Byte
    Public SendDataBuf(&H200) As Byte
    Public MSCommStatus As UInteger

    Public ReceivedCount As UInteger = 1
    Public MSCommTimeOut As UInteger
    Public MSCommReconnectionCount As UInteger
    Public MscommCom As String

    Public Rw_PasswordStr As String = ""
    Public F_MSCommStop As Boolean = False
    Public Channel_Data_Byte(C_EEPROM_SUM) As Byte
#End Region
#Region "报警设置"
    ''' <summary>
    ''' The RX list is the TX list with a 0 placed first, so a shared value sits one index later in
    ''' RX: 3 is TX index 0 but RX index 1. &amp;HFF (255) still fits in a Byte.
    ''' </summary>
    Public TX_Alert_Time() As Byte = {3, 5, 10, 20, 30, 60, 120, 240, &HFF}
    Public RX_Alert_Time() As Byte = {0, 3, 5, 10, 20, 30, 60, 120, 240, &HFF}
#End Region
#Region "调试"
    Public F_Debugging As Boolean = False
    Public F_DebuggingType As Boolean = False

#End Region
#Region "串口 返回数据处理"

    Public UART_RX_Index As Integer = 0
    Public F_UART_RX_Stact0 As Boolean = False
#End Region
#Region ""

    Public SerialNumber As String

#End Region
#Region "UART 密码修改"

    Public UARTParrword As String
    Public UARTNewParrword As String
    Public F_UARTExit As Boolean = False
    Public UARTCom As Byte
    Public UARTComString As String

#End Region


    Public F_FreqRangChangMsg As Boolean = False
    Public F_PowMsg As Boolean = False
    Public F_AllWriet As Boolean = False

#Region "按键编程"
    Public keybuf As Integer
    Public Const C_CHAddress As Integer = 16
    Public Const C_CHNAMEAddress As Integer = &H200
    Public Const C_CHSaveTabAddress As Integer = 382
#End Region

#Region "定义信道频率表"
    ''' <summary>
    ''' 13 entries; the first eight rise in equal steps of 0.0125 (446.00625 to 446.09375), and the
    ''' last five do not.
    ''' </summary>
    Public ChannelFreqTbl() As Double = {446.00625, 446.01875, 446.03125, 446.04375, 446.05625, 446.06875, 446.08125, 446.09375, 463.975, 464.125, 464.175, 464.325, 464.375}
#End Region
#Region "定义亚音表"
    ''' <summary>
    ''' CTCSSTBL has 38 entries. CTCDCSTAB repeats them with 69.3 inserted at index 1, so CTCSSTBL
    ''' index i is CTCDCSTAB index i+1 for i of 1 or more. From index 39 on, CTCDCSTAB holds 83
    ''' whole numbers (23.0 to 754.0), 122 entries in all.
    ''' </summary>
    Public CTCSSTBL() As Double = {67.0, 71.9, 74.4, 77.0, 79.7, 82.5, 85.4, 88.5, 91.5, 94.8, 97.4, 100.0, 103.5, 107.2, 110.9, 114.8, 118.8, 123.0, 127.3, 131.8, 136.5, 141.3, 146.2, 151.4, 156.7, 162.2, 167.9, 173.8, 179.9, 186.2, 192.8, 203.5, 210.7, 218.1, 225.7, 233.6, 241.8, 250.3}
    Public CTCDCSTAB() As Double = {67.0, 69.3, 71.9, 74.4, 77.0, 79.7, 82.5, 85.4, 88.5, 91.5, 94.8, 97.4, 100.0, 103.5, 107.2, 110.9, 114.8, 118.8, 123.0, 127.3, 131.8, 136.5, 141.3, 146.2, 151.4, 156.7, 162.2, 167.9, 173.8, 179.9, 186.2, 192.8, 203.5, 210.7, 218.1, 225.7, 233.6, 241.8, 250.3, 23.0, 25.0, 26.0, 31.0, 32.0, 43.0, 47.0, 51.0, 54.0, 65.0, 71.0, 72.0, 73.0, 74.0, 114.0, 115.0, 116.0, 125.0, 131.0, 132.0, 134.0, 143.0, 152.0, 155.0, 156.0, 162.0, 165.0, 172.0, 174.0, 205.0, 223.0, 226.0, 243.0, 244.0, 245.0, 251.0, 261.0, 263.0, 265.0, 271.0, 306.0, 311.0, 315.0, 331.0, 343.0, 346.0, 351.0, 364.0, 365.0, 371.0, 411.0, 412.0, 413.0, 423.0, 431.0, 432.0, 445.0, 464.0, 465.0, 466.0, 503.0, 506.0, 516.0, 532.0, 546.0, 565.0, 606.0, 612.0, 624.0, 627.0, 631.0, 632.0, 654.0, 662.0, 664.0, 703.0, 712.0, 723.0, 731.0, 732.0, 734.0, 743.0, 754.0}
#End Region
#Region "定义亚音表"

    ''' <summary>
    ''' 64 values between 461 and 470, not in ascending order, so only a lookup by position fits
    ''' them, not a search that assumes sorting.
    ''' </summary>
    Public CHFreqNoTAB() As Double = {464.5, 464.55, 467.7625, 467.8125, 467.85, 467.875, 467.9, 467.925, 461.0375, 461.0625, 461.0875, 461.1125, 461.1375, 461.1625, 461.1875, 461.2125, 461.2375, 461.2625, 461.2875, 461.3125, 461.3375, 461.3625, 462.7625, 462.7875, 462.8125, 462.8375, 462.8625, 462.8875, 462.9125, 464.4875, 464.5125, 464.5375, 464.5625, 466.0375, 466.0625, 466.0875, 466.1125, 466.1375, 466.1625, 466.1875, 466.2125, 466.2375, 466.2625, 466.2875, 466.3125, 466.3375, 466.3625, 467.7875, 467.8375, 467.8625, 467.8875, 467.9125, 469.4875, 469.5125, 469.5375, 469.5625, 462.1875, 462.4625, 462.4875, 462.5125, 467.1875, 467.4625, 467.4875, 467.5125}

#End Region

#Region "多个机型共用"

#End Region

#Region "字符转化"

    ''' <summary>
    ''' Index maps to character: 0 to 9 are digits, 10 to 35 are A to Z (index 12 is "C"), 36 is "-"
    ''' and 37 is a space.
    ''' </summary>
    Public ASCII_TAB() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "-", " "}
#End Region



    ''' <summary>
    ''' The long-press list puts two entries after "无", so the same label sits at a different index:
    ''' "监听" is short index 1 but long index 3. The _EN tables hold the same strings as the _CN
    ''' ones.
    ''' </summary>
    Public ShortKey_StrTab_CN() As String = {"无", "监听", "扫描开关", "键盘锁开关", "CALL", "显示信道参数", "手电筒开关", "发射CALL1", "发射CALL2", "菜单", "PTT"}
    Public LongKey_StrTab_CN() As String = {"无", "暂态监听", "取消静噪", "监听", "扫描开关", "键盘锁开关", "CALL", "显示信道参数", "手电筒开关", "发射CALL1", "发射CALL2", "菜单"}

    Public ShortKey_StrTab_EN() As String = {"无", "监听", "扫描开关", "键盘锁开关", "CALL", "显示信道参数", "手电筒开关", "发射CALL1", "发射CALL2", "菜单", "PTT"}
    Public LongKey_StrTab_EN() As String = {"无", "暂态监听", "取消静噪", "监听", "扫描开关", "键盘锁开关", "CALL", "显示信道参数", "手电筒开关", "发射CALL1", "发射CALL2", "菜单"}
    Public F_ReadFile As Boolean = False


#Region "文本按钮"




    ''' <summary>
    ''' Bit n holds 2 to the power n, for masking single bits of a byte; AllBit has all eight set.
    ''' They are fields, not constants, so code can reassign them.
    ''' </summary>
    Public Bit0 As Byte = 1
    Public Bit1 As Byte = 2
    Public Bit2 As Byte = 4
    Public Bit3 As Byte = 8
    Public Bit4 As Byte = 16
    Public Bit5 As Byte = 32
    Public Bit6 As Byte = 64
    Public Bit7 As Byte = 128

    Public AllBit As Byte = 255
    Public Const C_NOT As Byte = 1
    Public Const C_NC As Byte = 0


#End Region

#Region "第一次握手通讯"
    ''' <summary>
    ''' 14 hex digits, which gives 7 byte values when read two digits per byte.
    ''' </summary>
    Public UartHandshakeComStr As String = "50524F4752414D"
    Public Tx_MSCommFinish() As Byte = {69}
    Public Rx_CRC_DATA_OK() As Byte = {&H06}
#End Region
#Region "EEPROM 读 Add,Length"

    ''' <summary>
    ''' Each row is {start address, length}. The write list has 62 rows of 16 bytes, from 0 to 976,
    ''' covering bytes 0 to 991; row 3 is {48,16}, bytes 48 to 63. The read list has 16 rows of 64
    ''' bytes covering 0 to 1023. The password row starts at 864, the same start as one write row.
    ''' </summary>
    Public WR_Parrword_EEPROM_Add_Lendgth_List(,) As UInteger = {{864, 16}}
    Public WR_CHMsg_EEPROM_Add_Lendgth_List(,) As UInteger = {{0, 16}, {16, 16}, {32, 16}, {48, 16}, {64, 16}, {80, 16}, {96, 16}, {112, 16}, {128, 16}, {144, 16}, {160, 16}, {176, 16}, {192, 16}, {208, 16}, {224, 16}, {240, 16}, {256, 16}, {272, 16}, {288, 16}, {304, 16}, {320, 16}, {336, 16}, {352, 16}, {368, 16}, {384, 16}, {400, 16}, {416, 16}, {432, 16}, {448, 16}, {464, 16}, {480, 16}, {496, 16}, {512, 16}, {528, 16}, {544, 16}, {560, 16}, {576, 16}, {592, 16}, {608, 16}, {624, 16}, {640, 16}, {656, 16}, {672, 16}, {688, 16}, {704, 16}, {720, 16}, {736, 16}, {752, 16}, {768, 16}, {784, 16}, {800, 16}, {816, 16}, {832, 16}, {848, 16}, {864, 16}, {880, 16}, {896, 16}, {912, 16}, {928, 16}, {944, 16}, {960, 16}, {976, 16}}
    Public R_CHMsg_EEPROM_Add_Lendgth_List(,) As UInteger = {{0, 64}, {64, 64}, {128, 64}, {192, 64}, {256, 64}, {320, 64}, {384, 64}, {448, 64}, {512, 64}, {576, 64}, {640, 64}, {704, 64}, {768, 64}, {832, 64}, {896, 64}, {960, 64}}
#End Region
#Region "客户指令功能列表"
    ''' <summary>
    ''' 18 rows of {number, Chinese label, English label}; as a String array, the number column is
    ''' held as text "0" to "17".
    ''' </summary>
    Public KeyFuncList(,) As String = {
   {0, "OFF", "OFF"},
   {1, "Montor momentary", "Montor momentary"},
           {2, "功率选择", "POW"},
           {3, "扫描开关", "SCAN "},
           {4, "声控开关", "VOX"},
           {5, "脱网", "Escape a net"},
           {6, "倒频", "REV"},
           {7, "功率指示", "Power indicator"},
           {8, "监听", "Monitor"},
           {9, "本机报警", "Local alarm"},
           {10, "远程报警", "Remote alarm"},
           {11, "信道播报", "Channel Broadcasting"},
           {12, "DTMF发码", "DTMF Send"},
           {13, "静噪级别检查", "SQL"},
           {14, "压扩功能开关", "Commpang"},
           {15, "挠频功能开关", "SCR"},
           {16, "手电筒", "LED"},
           {17, "收音机", "FM Radio"}}
    ''' <summary>
    ''' Four identical rows of 19 integers: the first, 18, equals the count of the KeyFuncList
    ''' numbers 0 to 17 that follow it.
    ''' </summary>
    Public KeyFuncList_Config(,) As Integer = {{18, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17}, {18, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17}, {18, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17}, {18, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17}}

#End Region

    ''' <summary>
    ''' MinFreq stays below MaxFreq only through these initial values; nothing in this module
    ''' enforces it.
    ''' </summary>
    Public MaxFreq As Double = 47000000.0
    Public MinFreq As Double = 40000000.0

    Public CHANNELNUMBEL As Integer = 16
    Public F_Freq As Boolean = True
    Public BandNo As Integer = 0

    Public F_Init As Boolean = False

End Module
