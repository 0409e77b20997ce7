Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' The serial link: sessions through the program's menus, buttons and dialogs with the stand-in
''' radio on a socat pty pair (the program's end is /dev/ttyUSB9).
''' </summary>
Public Class SerialTest
    Implements IDisposable

    ''' <summary>
    ''' This is the path the program opens. socat links it to a pty whose other end the radio
    ''' process uses.
    ''' </summary>
    Const Port As String = "/dev/ttyUSB9"
    ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "jalrador-serialtest")
    ReadOnly Image As String = Path.Combine(Dir, "radio.bin")
    Dim Socat, Radio As Process
    Dim Channels As Object()
    ''' <summary>
    ''' Counts the password dialogs shown in the current Session.
    ''' </summary>
    Dim Prompts As Integer

    ''' <summary>
    ''' Three channels: row, RX, TX, decode and encode tone, the item indexes of busy lockout,
    ''' special tone, band, power, PTT ID and scan, and the channel's 16 bytes in the radio.
    ''' </summary>
    Shared ReadOnly Rows As Object()() = {
        New Object() {0, "446.00625", "446.00625", "67.0", "D023N", 1, 0, 1, 1, 1, 1, "25 06 60 44 25 06 60 44 70 06 23 80 FF 31 01 FF"},
        New Object() {1, "462.56250", "467.56250", "D754I", Nothing, 0, 1, 0, 0, 0, 0, "50 62 25 46 50 62 75 46 54 C7 FF FF FF 02 00 FF"},
        New Object() {5, "400.00000", "470.00000", "250.3", "250.3", 0, 0, 1, 0, 0, 0, "00 00 00 40 00 00 00 47 03 25 03 25 FF 10 00 FF"}}
    ''' <summary>Options changed from the 新建 values: control, value, address, bytes.</summary>
    Shared ReadOnly Options As Object()() = {
        New Object() {"ComboBox侧键1长按", 3, &H11B, "03"}, New Object() {"CheckBox_扰频器激活", False, &H12C, "FE"},
        New Object() {"ComboBox超时禁发", 2, &H130, "02"}, New Object() {"ComboBox静噪等级", 7, &H134, "07"},
        New Object() {"CheckBox按键音", False, &H136, "FE"}, New Object() {"ComboBox侧键1短按", 2, &H13E, "02"},
        New Object() {"TextBox发射开始码", "123A*", &H140, "01 02 03 0A 0E FF FF FF FF FF FF FF FF FF FF FF"},
        New Object() {"TextBox发射结束码", "#9", &H150, "0F 09 FF FF FF FF FF FF FF FF FF FF FF FF FF FF"}}
    ''' <summary>Scan bits of channels 0 to 7 at 382: set for "add" (item 1), erased channels keep 1.</summary>
    Const ScanByte As Byte = &HDD

    ''' <summary>
    ''' xUnit builds a new instance for each test. Channels keeps the preset column of all 16 rows,
    ''' which reading changes and 新建 leaves as it is, so Dispose can put it back.
    ''' </summary>
    Sub New()
        Start()
        Messages.Clear()
        Answers.Clear()
        Directory.CreateDirectory(Dir)
        Channels = Run(Function() Enumerable.Range(0, 16).Select(Function(i) Main.DataGridView1.Item("Column信道", i).Value).ToArray())
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' The radio and socat stop first, so the port link is gone when ChoosePort refreshes the
        ' list below and clears the choice.
        StopRadio()
        OnDialog = Nothing
        Answers.Clear()
        Renew()
        Run(Sub()
                For i = 0 To 15
                    Main.DataGridView1.Item("Column信道", i).Value = Channels(i)
                Next
                ' The password fields and the shortcut tick go back to empty and off, so later
                ' tests start without them.
                Main.TextBox写频密码.Text = ""
                Main.TextBox写频新密码.Text = ""
                Main.TextBox_万能密码.Text = ""
                Main.CheckBox整机快捷键.Checked = False
            End Sub)
        ChoosePort(Nothing)
    End Sub

    Shared Function Bytes(Hex As String) As Byte()
        ' Expects two hex digits per byte, with single spaces between bytes.
        Return Hex.Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
    End Function

    ''' <summary>The rows' and options' bytes on an erased radio, with the other read options at 0.</summary>
    Shared Function RadioImage() As Byte()
        ' An erased radio is 32 KiB (&H8000) of FF; then the seven addresses of the other read
        ' options are set to 0.
        Dim M = Enumerable.Repeat(CByte(&HFF), &H8000).ToArray()
        For Each A In {&H11B, &H11C, &H11E, &H130, &H134, &H13A, &H13B}
            M(A) = 0
        Next
        For Each R In Rows
            ' Channel n sits at 16 + 16 * n, so row 5 starts at 96.
            Bytes(CStr(R(11))).CopyTo(M, 16 + 16 * CInt(R(0)))
        Next
        For Each O In Options
            Bytes(CStr(O(3))).CopyTo(M, CInt(O(2)))
        Next
        ' Tracing the summary's rule: channel 0 adds (1), 1 does not (0), 2 to 4 are erased (1), 5
        ' does not (0), and 6 and 7 are erased (1). With channel 0 as the lowest bit that gives
        ' 1101 1101, which is &HDD.
        M(382) = ScanByte
        Return M
    End Function

    ''' <summary>
    ''' Starts socat and, with a memory given, the stand-in radio on its other end, then picks the
    ''' port in the program.
    ''' </summary>
    Sub StartRadio(Memory As Byte(), Optional Password As String = Nothing)
        Dim RadioEnd = Path.Combine(Dir, "radio-pty")
        ' socat makes two linked ptys and names them by these links, and WaitFor waits until both
        ' exist.
        Socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={RadioEnd} pty,raw,echo=0,link={Port}") With {.UseShellExecute = False})
        WaitFor(Function() File.Exists(RadioEnd) AndAlso File.Exists(Port), 10)
        If Memory IsNot Nothing Then
            File.WriteAllBytes(Image, Memory)
            Dim Root = New DirectoryInfo(Folder)
            ' Walks up from the test folder to the one that holds stubs. If there is none, Parent
            ' becomes Nothing and the loop throws.
            Do Until Directory.Exists(Path.Combine(Root.FullName, "stubs"))
                Root = Root.Parent
            Loop
            Dim Exe = Path.Combine(Root.FullName, "stubs", "RadioStandIn", "bin", "Debug", "net48", "RadioStandIn.exe")
            ' When Password is Nothing, the interpolation gives an empty third argument.
            Radio = New Process With {.StartInfo = New ProcessStartInfo("mono", $"""{Exe}"" {RadioEnd} {Image} {Password}") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            Dim Ready = False
            ' e.Data is Nothing at the end of the output, and Nothing compares unequal to "ready".
            AddHandler Radio.OutputDataReceived, Sub(s, e) Ready = Ready Or e.Data = "ready"
            Radio.Start()
            Radio.BeginOutputReadLine()
            WaitFor(Function() Ready, 20)
            ' Deleted once the process has read it, so Session can tell from the file's
            ' reappearance that the radio saved its memory.
            File.Delete(Image)
        End If
        ChoosePort(Port)
    End Sub

    Sub StopRadio()
        For Each P In {Radio, Socat}
            ' Processes that were never started or have already exited are skipped.
            If P Is Nothing OrElse P.HasExited Then Continue For
            P.Kill()
            P.WaitForExit()
        Next
        Radio = Nothing
        Socat = Nothing
        ' Deleting the links lets the next StartRadio wait for fresh ones and keeps the port out
        ' of the refreshed list.
        File.Delete(Port)
        File.Delete(Path.Combine(Dir, "radio-pty"))
    End Sub

    ''' <summary>As a user under Mono: open the COM list (refreshes it), pick a port, close it.</summary>
    Sub ChoosePort(Name As String)
        Run(Sub()
                Dim Box = Main.COMToolStripMenuItem.ComboBox
                Box.DroppedDown = True
                ' IndexOf gives -1 for a name that is not listed, and SelectedIndex -1 leaves
                ' nothing chosen.
                If Name IsNot Nothing Then Box.SelectedIndex = Box.Items.IndexOf(Name)
                Box.DroppedDown = False
            End Sub)
    End Sub

    ''' <summary>
    ''' Runs an action that shows a progress dialog, clicks its Button1 once (unless Click is
    ''' False), types Password into the password dialog (Cancel without one), and returns the
    ''' radio's memory when the session saved it.
    ''' </summary>
    Function Session(Action As Action, Optional Password As String = Nothing, Optional Click As Boolean = True) As Byte()
        Prompts = 0
        ' Run polls OnDialog while the action blocks. The handler answers every password prompt
        ' but clicks Button1 only once.
        OnDialog = Function(Dialog)
                       If TypeOf Dialog Is Dialog_InputPassword Then
                           Dim D = CType(Dialog, Dialog_InputPassword)
                           Prompts += 1
                           If Password Is Nothing Then D.Cancel_Button.PerformClick() : Return True
                           D.TextBox1.Text = Password
                           D.OK_Button.PerformClick()
                       ElseIf Click AndAlso (TypeOf Dialog Is 写频提示框 OrElse TypeOf Dialog Is 读频提示框) Then
                           ' Click is cleared so that later polls of the same dialog, or a second
                           ' dialog, get no click.
                           Click = False
                           CType(Dialog.Controls.Find("Button1", True)(0), Button).PerformClick()
                       End If
                       Return True
                   End Function
        Run(Action)
        OnDialog = Nothing
        ' Every session, however it ends, must leave the port closed.
        Assert.False(Run(Function() Main.SerialPort1.IsOpen))
        If Radio Is Nothing Then Return Nothing
        ' The pause lets a saving radio start writing the image; if no file exists after it, there
        ' was no save.
        Threading.Thread.Sleep(300)
        If Not File.Exists(Image) Then Return Nothing
        ' A file shorter than 32 KiB is still being written.
        WaitFor(Function() New FileInfo(Image).Length = &H8000, 10)
        Dim M = File.ReadAllBytes(Image)
        File.Delete(Image)
        Return M
    End Function

    ''' <summary>The property an option's value sets: Checked, Text or SelectedIndex.</summary>
    Shared Function Prop(Value As Object) As String
        ' Option values are Boolean, String or Integer.
        Return If(TypeOf Value Is Boolean, "Checked", If(TypeOf Value Is String, "Text", "SelectedIndex"))
    End Function

    Function Find(Name As String) As Control
        ' Returns the first control of that name anywhere in Main; if there is none, the index
        ' throws.
        Return Main.Controls.Find(Name, True)(0)
    End Function

    Function Cell(Column As String, Row As Integer) As Object
        Return Run(Function() Main.DataGridView1.Item(Column, Row).Value)
    End Function

    ''' <summary>On the UI thread: shows the button's page, clicks the button, shows the former page.</summary>
    Sub Click(Button As Button, Page As TabPage)
        ' The former page is restored, so a test's later steps see the page they left.
        Dim Shown = Main.TabControl嵌入信息.SelectedTab
        Main.TabControl嵌入信息.SelectedTab = Page
        Button.PerformClick()
        Main.TabControl嵌入信息.SelectedTab = Shown
    End Sub

    Shared Sub AssertAt(Memory As Byte(), Address As Integer, Hex As String)
        Dim Expected = Bytes(Hex)
        ' Compares only as many bytes as Hex gives.
        Assert.Equal(Expected, Memory.Skip(Address).Take(Expected.Length).ToArray())
    End Sub

    <Fact>
    Sub WriteMenuToolBarAllWriteAndF8PutChannelsAndOptionsIntoTheRadio()
        StartRadio(Enumerable.Repeat(CByte(&HFF), &H8000).ToArray())
        Run(Sub()
                For Each R In Rows
                    Dim Cols = {"Column接收频率", "Column发射频率", "Column亚音频解码", "Column亚音频编码"}
                    For c = 0 To 3
                        ' A Nothing encode tone takes item 0 of the encode list.
                        Main.DataGridView1.Item(Cols(c), R(0)).Value = If(R(1 + c), Main.Column亚音频编码.Items(0))
                    Next
                    Dim Lists = {Main.Column繁忙禁发, Main.Column特殊亚音, Main.Column宽窄带, Main.Column发射功率, Main.ColumnDTMF, Main.Column扫描添加}
                    For c = 0 To 5
                        ' R(5) to R(10) are item indexes into these six lists, in this order.
                        Main.DataGridView1.Item(Lists(c).Name, R(0)).Value = Lists(c).Items(R(5 + c))
                    Next
                Next
                For Each O In Options
                    ' CallByName sets Checked, Text or SelectedIndex by name, chosen from the
                    ' value's type.
                    CallByName(Find(O(0)), Prop(O(1)), CallType.Let, O(1))
                Next
            End Sub)
        Dim M = Session(Sub() Main.写频WToolStripMenuItem.PerformClick())
        Assert.NotNull(M)
        For Each R In Rows
            AssertAt(M, 16 + 16 * R(0), R(11))
        Next
        ' Row 2 was never set, so it stays erased.
        AssertAt(M, 16 + 16 * 2, "FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF FF")
        Assert.Equal(ScanByte, M(382))
        For Each O In Options
            AssertAt(M, O(2), O(3))
        Next
        Assert.Empty(Messages)

        ' F8 does nothing unless 整机快捷键 is ticked; the tool bar, 一键写频 and F8 write as the menu does.
        Dim F8 As Action = Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {New KeyEventArgs(Keys.F8)})
        ' Without the tick, F8 opens no session and the radio saves nothing. Click is False
        ' because no progress dialog appears.
        Assert.Null(Session(F8, Click:=False))
        ' Each path writes a new RX for row 0, so the first four bytes show that this path wrote:
        ' 464.12500 gives 00 25 41 46. F8 runs without the Button1 click.
        Dim Paths As (Action, String, String, Boolean)() = {(Sub() Main.ToolStripButton4.PerformClick(), "464.12500", "00 25 41 46", True),
                     (Sub() Click(Main.ButtonAll_Write, Main.TabPage11), "464.17500", "00 75 41 46", True),
                     (F8, "464.32500", "00 25 43 46", False)}
        Run(Sub() Main.CheckBox整机快捷键.Checked = True)
        For Each P In Paths
            Dim RX = P.Item2
            Run(Sub() Main.DataGridView1.Item("Column接收频率", 0).Value = RX)
            M = Session(P.Item1, Click:=P.Item4)
            Assert.NotNull(M)
            AssertAt(M, 16, P.Item3)
        Next

        ' A channel with one frequency blank is written with that one erased, its empty options as item 0.
        Run(Sub()
                ' Row 0 keeps only RX, and row 2 gets only TX, through typing.
                Main.DataGridView1.Item("Column发射频率", 0).Value = ""
                ScreenTest.Type(2, 1, "446")
            End Sub)
        M = Session(Sub() Main.ToolStripButton4.PerformClick())
        ' The blank frequency's four bytes stay FF.
        AssertAt(M, 16, "00 25 43 46 FF FF FF FF")
        ' Row 2 has RX erased and TX 446 as 00 00 60 44.
        AssertAt(M, 16 + 16 * 2, "FF FF FF FF 00 00 60 44 FF FF FF FF FF 00 00 FF")
    End Sub

    <Fact>
    Sub PresetChosenInTheGridIsWrittenWithItsFrequency()
        StartRadio(Enumerable.Repeat(CByte(&HFF), &H8000).ToArray())
        Run(Sub() ScreenTest.Type(3, 4, "3"))
        Dim M = Session(Sub() Main.ToolStripButton4.PerformClick())
        Assert.NotNull(M)
        ' Preset 3 fills in 446.03125, written for both RX and TX as 25 31 60 44.
        AssertAt(M, 16 + 16 * 3, "25 31 60 44 25 31 60 44")
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ReadFillsAnEmptyGridAndOptionsFromTheRadio()
        StartRadio(RadioImage())
        ' Renew empties the grid, so every value checked comes from the radio.
        Renew()
        Session(Sub() Main.读频RToolStripMenuItem.PerformClick())
        For Each R In Rows
            Assert.Equal(R(1), Cell("Column接收频率", R(0)))
            Assert.Equal(R(2), Cell("Column发射频率", R(0)))
            Assert.Equal(R(3), Cell("Column亚音频解码", R(0)))
            Assert.Equal(If(R(4), Run(Function() Main.Column亚音频编码.Items(0))), Cell("Column亚音频编码", R(0)))
            Dim Lists = Run(Function() {Main.Column繁忙禁发, Main.Column特殊亚音, Main.Column宽窄带, Main.Column发射功率, Main.ColumnDTMF, Main.Column扫描添加})
            For c = 0 To 5
                ' The closure reads i right away, because Run executes it before the loop moves
                ' on.
                Dim i = c
                Assert.Equal(Run(Function() Lists(i).Items(R(5 + i))), Cell(Lists(i).Name, R(0)))
            Next
        Next
        ' Channel 2 is erased in the image and reads back blank.
        Assert.Equal("", Cell("Column接收频率", 2))
        Assert.Equal("1", Cell("Column信道", 0))
        For Each O In Options
            Assert.Equal(O(1), Run(Function() CallByName(Find(O(0)), Prop(O(1)), CallType.Get)))
        Next
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub RadioPasswordRefusesWrongOpensWithRightOrMasterAndButton修改ChangesOnlyIt()
        Dim Read As Action = Sub() Main.读频RToolStripMenuItem.PerformClick()
        StartRadio(RadioImage(), "123456")
        Renew()
        ' The wrong password gives one prompt and one message, and the grid stays empty.
        Session(Read, "111111")
        Assert.Equal(1, Prompts)
        Assert.Equal({"密码错误!!!"}, Messages)
        Assert.Equal("", Cell("Column接收频率", 0))

        Session(Read, "123456")
        Assert.Equal("446.00625", Cell("Column接收频率", 0))
        Renew()
        ' The master password is set on the screen and then typed at the prompt.
        Run(Sub() Main.TextBox_万能密码.Text = "88888888")
        Session(Read, "88888888")
        Assert.Equal(1, Prompts)
        Assert.Equal("446.00625", Cell("Column接收频率", 0))

        ' With the current password typed no prompt comes; only the password block is written.
        Renew()
        Run(Sub()
                Main.TextBox写频密码.Text = "123456"
                Main.TextBox写频新密码.Text = "654321"
            End Sub)
        ' Button修改 is clicked on the page that holds it. The typed current password opens the
        ' radio without a prompt.
        Dim M = Session(Sub() Click(Main.Button修改, Main.TabPage2))
        Assert.Equal(0, Prompts)
        Dim Expected = RadioImage()
        ' The only change is at 864: the new password's six ASCII characters, then FF.
        Bytes("36 35 34 33 32 31 FF FF FF FF FF FF FF FF FF FF").CopyTo(Expected, 864)
        Assert.Equal(Expected, M)

        Run(Sub() Main.TextBox写频密码.Text = "654321")
        ' With no password given, a prompt would be cancelled, but none comes because the typed
        ' password is current.
        Session(Read)
        Assert.Equal(0, Prompts)
        Assert.Equal("446.00625", Cell("Column接收频率", 0))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub PortListShowsTheRadioAndASilentOrMissingPortEndsTheSession()
        Dim Read As Action = Sub() Main.ToolStripButton5.PerformClick()
        ' Only socat runs, so the port exists but nothing answers.
        StartRadio(Nothing)
        Run(Sub()
                Assert.Contains(Port, Main.COMToolStripMenuItem.Items.Cast(Of String)())
                Assert.Equal(Port, Main.SerialPort1.PortName)
                Assert.Equal(Port, Main.ToolStripStatusLabel端口.Text)
            End Sub)
        Session(Read)
        Assert.Equal({"对讲机没有应答,请检查连接线、端口和对讲机!!!"}, Messages)
        ' The progress dialog is closed when the session ends without an answer.
        Assert.False(Run(Function() My.Forms.读频提示框.Visible))

        ' A port that appears ahead of the chosen one in the list leaves the choice as it is.
        Process.Start("ln", $"-s {Port} /dev/ttyUSB1").WaitForExit()
        Try
            ChoosePort(Nothing)
            Assert.Equal(0, Run(Function() Main.COMToolStripMenuItem.ComboBox.Items.IndexOf("/dev/ttyUSB1")))
            Assert.Equal(Port, Run(Function() Main.SerialPort1.PortName))
        Finally
            File.Delete("/dev/ttyUSB1")
        End Try

        ' With the port gone, opening it fails.
        StopRadio()
        Messages.Clear()
        Session(Read)
        Assert.Equal({"无法打开串口,请检查端口是否被其它程序占用!!!"}, Messages)
        Assert.False(Run(Function() My.Forms.读频提示框.Visible))
    End Sub
End Class
