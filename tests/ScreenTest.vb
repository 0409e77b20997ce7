Imports System.Reflection

''' <summary>
''' Form1's screen as a user drives it: the channel grid, New, Save and Open, the languages, the
''' band and the config page.
''' </summary>
Public Class ScreenTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the instance after each test. Clearing OnDialog stops a file-dialog handler
    ''' left by Answer from acting on a later test's windows, and clearing Messages keeps message
    ''' counts per test.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        OnDialog = Nothing
        Messages.Clear()
    End Sub

    ''' <summary>Starts (once) and clears the channels and options with 新建 and Yes.</summary>
    Private Shared Sub Fresh()
        ' Start launches the program only on its first call and returns at once after that.
        ' Answers is emptied so that a reply left queued by a failed test cannot be taken in place
        ' of Renew's Yes.
        Start()
        OnDialog = Nothing
        Answers.Clear()
        Renew()
    End Sub

    ''' <summary>Types Text into a cell of the channel grid and leaves it, as a user does.</summary>
    Friend Shared Sub Type(Row As Integer, Col As Integer, Text As String)
        ' Must run on the UI thread, inside Run, as every caller does.
        Dim Grid = Main.DataGridView1
        Main.TabControl嵌入信息.SelectedTab = Main.TabPage1
        Grid.CurrentCell = Grid(Col, Row)
        ' BeginEdit(True) selects the cell's text. Setting the editing control's text and then
        ' calling EndEdit commits it through the grid's own end-of-edit handling, as leaving the
        ' cell does.
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        Grid.EndEdit()
    End Sub

    ''' <summary>The texts of some cells of a row, joined by "|".</summary>
    Private Shared Function Cells(Row As Integer, ParamArray Cols As Integer()) As String
        ' CStr of a Nothing value gives "", so a blank cell shows as an empty field between
        ' separators.
        Return String.Join("|", Cols.Select(Function(C) CStr(Main.DataGridView1(C, Row).Value)))
    End Function

    Private Shared Function Has(Column As DataGridViewComboBoxColumn, Item As String) As Boolean
        Return Column.Items.Contains(Item)
    End Function

    ''' <summary>
    ''' What a .dac file holds, independent of the language: the frequency and tone texts, the
    ''' list positions of the other channel columns and the options.
    ''' </summary>
    Private Shared Function Snapshot() As String
        ' Columns 0 to 3 are compared as text, and the list columns and option boxes as positions.
        ' A file saved in Chinese therefore compares equal after it is opened in English.
        Dim S As New List(Of String)
        With Main
            For Each R As DataGridViewRow In .DataGridView1.Rows
                For Each C In {0, 1, 2, 3}
                    S.Add(CStr(R.Cells(C).Value))
                Next
                For Each C In {4, 5, 6, 9, 10, 11, 14, 16}
                    ' IndexOf returns -1 for a value not in the list, such as a blank cell.
                    S.Add(CType(.DataGridView1.Columns(C), DataGridViewComboBoxColumn).Items.IndexOf(R.Cells(C).Value))
                Next
            Next
            For Each C As Control In {.ComboBox侧键1短按, .ComboBox侧键1长按, .ComboBox侧键2短按, .ComboBox侧键2长按,
                .CheckBox_扰频器激活, .CheckBox_扰频器备份, .ComboBox语音报号, .ComboBox超时禁发, .ComboBox_发射预警,
                .ComboBoxPTT_ID_MODE, .ComboBox静噪等级, .CheckBox省电, .CheckBox按键音, .ComboBox声控增益,
                .ComboBox声控延时时间, .CheckBox_按键锁定}
                S.Add(If(TypeOf C Is CheckBox, CStr(CType(C, CheckBox).Checked), CStr(CType(C, ComboBox).SelectedIndex)))
            Next
        End With
        Return String.Join("|", S)
    End Function

    ''' <summary>Fills three channels and a fourth's TX alone, and changes options away from their defaults.</summary>
    Private Shared Sub FillSome()
        ' Row 0 gets RX only, which copies to TX. Row 1 adds tones, row 4 gets preset 3, which
        ' fills its frequencies, and row 2 gets TX alone.
        Type(0, 0, "446.00625")
        Type(1, 0, "435.0125")
        Type(1, 2, "88.5")
        Type(1, 3, "D023N")
        Type(4, 4, "3")
        Type(2, 1, "446")
        With Main
            ' Power item 0 on row 1 shows as "Low" in English, which
            ' SavedFileOpensBackAlsoInEnglish checks.
            .DataGridView1(9, 1).Value = .Column发射功率.Items(0)
            .DataGridView1(14, 4).Value = .Column宽窄带.Items(0)
            ' Each option is moved off its 新建 value (see NewClearsEverythingOnlyAfterYes), so a
            ' reset shows up in the snapshot.
            .ComboBox侧键1短按.SelectedIndex = 4
            .ComboBox静噪等级.SelectedIndex = 7
            .ComboBox超时禁发.SelectedIndex = 2
            .CheckBox按键音.Checked = False
            .CheckBox_按键锁定.Checked = True
        End With
    End Sub

    ''' <summary>
    ''' Answers the program's Mono file dialog D once: types Name into its file name box and
    ''' presses its Open / Save button.
    ''' </summary>
    Private Shared Sub Answer(D As FileDialog, Name As String)
        ' Done lets the handler act only once. Run calls OnDialog on every 200 ms poll while the
        ' file dialog blocks, and a second call would type and click again.
        Dim Done = False
        OnDialog = Function(Dialog)
                       Dim Box = CType(Field(D, "fileNameComboBox"), ComboBox)
                       ' AnswerDialogs takes message boxes before it asks OnDialog, so this
                       ' handler only has to tell this FileDialog's window apart from other forms.
                       If Done OrElse Box.FindForm() IsNot Dialog Then Return False
                       Done = True
                       Box.Text = Name
                       CType(Field(D, "openSaveButton"), Button).PerformClick()
                       Return True
                   End Function
    End Sub

    Private Shared Function Field(D As FileDialog, Name As String) As Object
        ' Reads a private field of FileDialog by name. These names come from Mono's
        ' implementation; on another runtime GetField gives Nothing and the call throws.
        Return GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D)
    End Function

    <Fact>
    Sub ChannelGridFillsSnapsAndRefusesWhatIsTyped()
        Fresh()
        Run(Sub()
                With Main
                    ' RX alone: TX copies it, the tones show OFF, the preset column shows 1, and
                    ' the lists take their defaults.
                    Type(0, 0, "446.00625")
                    Assert.Equal("446.00625|446.00625|OFF|OFF|1|OFF|无|高|关闭|添加|宽带|否", Cells(0, 0, 1, 2, 3, 4, 5, 6, 9, 10, 11, 14, 16))
                    ' 446.006 is stored as 446.00625 and 435.0031 as 435.00500. Both are moved to
                    ' a multiple of 5 or 6.25 kHz rather than refused.
                    Type(1, 0, "446.006")
                    Type(1, 1, "435.0031")
                    Assert.Equal("446.00625|435.00500|1", Cells(1, 0, 1, 4))
                    ' 145.003 is outside the band and "abc" is not a number. Both leave the row
                    ' blank, with its preset cell holding a single space.
                    Type(2, 0, "145.003")
                    Assert.Equal("||| ", Cells(2, 0, 1, 2, 4))
                    Type(3, 0, "abc")
                    Assert.Equal("||| ", Cells(3, 0, 1, 2, 4))
                    ' A decode tone is copied to the encode tone and to the 信令 column (5).
                    Type(0, 2, "88.5")
                    Assert.Equal("88.5|88.5|88.5", Cells(0, 2, 3, 5))
                    Type(1, 2, "D023N")
                    Assert.Equal("D023N|D023N|D023N", Cells(1, 2, 3, 5))
                    ' D024N is added to both tone lists, and 300 is added to neither.
                    Type(1, 3, "D024N")
                    Type(1, 2, "300")
                    Assert.True(Has(.Column亚音频解码, "D024N") And Has(.Column亚音频编码, "D024N"))
                    Assert.False(Has(.Column亚音频解码, "300") Or Has(.Column亚音频编码, "300"))
                    Type(4, 4, "3")
                    Assert.Equal("446.03125|446.03125|OFF|OFF|3|OFF|高", Cells(4, 0, 1, 2, 3, 4, 5, 9))
                    ' Clearing RX blanks the whole channel, tones and lists included.
                    Type(0, 0, "")
                    Assert.Equal("||||||", Cells(0, 0, 1, 2, 3, 5, 9, 11))
                End With
            End Sub)
        ' All the entries above raised only two messages, in this order.
        Assert.Equal({"请在接收频率和发射频率框中输入5K和6.25K的倍数,并在最大值和最小值之间", "输入的数据格式不对"}, Messages)

        ' After 新建 row 4 keeps its preset with a blank 信令: editing that cell and leaving it changes nothing.
        Renew()
        Run(Sub()
                ' Compares all cells 0 to 20 of row 4 before and after the edit.
                Dim All = Enumerable.Range(0, 21).ToArray()
                Dim Row = Cells(4, All)
                Main.DataGridView1.CurrentCell = Main.DataGridView1(5, 4)
                Main.DataGridView1.BeginEdit(True)
                Main.DataGridView1.EndEdit()
                Assert.Equal(Row, Cells(4, All))
                Assert.Equal("3", Cells(4, 4))
            End Sub)
    End Sub

    <Fact>
    Sub NewClearsEverythingOnlyAfterYes()
        Fresh()
        Dim Filled = Run(Function()
                             FillSome()
                             Return Snapshot()
                         End Function)
        ' No keeps every cell and option; Yes then clears the grid and resets the options.
        Answers.Enqueue(MsgBoxResult.No)
        Run(Sub() Main.ToolStripButton1.PerformClick())
        Assert.Equal(Filled, Run(Function() Snapshot()))
        Answers.Enqueue(MsgBoxResult.Yes)
        Run(Sub() Main.ToolStripButton1.PerformClick())
        ' Each click asked once, and nothing else showed a message box.
        Assert.Equal(2, Messages.Count)
        Run(Sub()
                With Main
                    For Row = 0 To 15
                        Assert.Equal("||||", Cells(Row, 0, 1, 2, 3, 5))
                    Next
                    ' These are 新建's values for the options that FillSome changed.
                    Assert.Equal("0|4|4|True|True", String.Join("|", .ComboBox侧键1短按.SelectedIndex, .ComboBox静噪等级.SelectedIndex,
                        .ComboBox超时禁发.SelectedIndex, .CheckBox按键音.Checked, .CheckBox_扰频器激活.Checked))
                    Assert.Equal("3|0|False", String.Join("|", .ComboBox_省电模式.SelectedIndex, .ComboBox机型.SelectedIndex, .CheckBox_按键锁定.Checked))
                End With
            End Sub)
    End Sub

    <Fact>
    Sub SavedFileOpensBackAlsoInEnglish()
        Fresh()
        Dim Name = Path.Combine(Path.GetTempPath(), "screen-test.dac")
        ' Deleted first, so File.Exists after saving shows that this save wrote the file.
        File.Delete(Name)
        Dim Saved = Run(Function()
                            FillSome()
                            Return Snapshot()
                        End Function)
        ' The handler must be in place before the click, because the dialog blocks the UI thread
        ' until it is answered. The save then asks a question, answered Yes.
        Answer(Main.SaveFileDialog1, Name)
        Answers.Enqueue(MsgBoxResult.Yes)
        Run(Sub() Main.保存SToolStripMenuItem.PerformClick())
        Assert.True(File.Exists(Name))
        Answers.Enqueue(MsgBoxResult.Yes)
        Run(Sub() Main.新建NToolStripMenuItem.PerformClick())
        Assert.NotEqual(Saved, Run(Function() Snapshot()))
        ' English is chosen before opening, so labels and list items differ from those at save
        ' time. The snapshot compares positions, and the power cell shows the English "Low".
        Run(Sub() Main.ToolStripLabel2.PerformClick())
        Answer(Main.OpenFileDialog1, Name)
        Run(Sub() Main.ToolStripButton2.PerformClick())
        Assert.Equal(Saved, Run(Function() Snapshot()))
        Assert.Equal("Low", Run(Function() Main.DataGridView1(9, 1).Value))
        ' Switching back to Chinese relabels the lists without moving any value.
        Run(Sub() Main.ToolStripLabel1.PerformClick())
        Assert.Equal(Saved, Run(Function() Snapshot()))
        ' The two messages are the save's question and 新建's. Opening and the language switches
        ' show none.
        Assert.Equal(2, Messages.Count)
        File.Delete(Name)
    End Sub

    <Fact>
    Sub LanguageRelabelsKeepsChannelsAndIsTheNextStartsLanguage()
        Fresh()
        Dim Filled = Run(Function()
                             FillSome()
                             Return Snapshot()
                         End Function)
        ' Each call reads the labels on the UI thread through Run.
        Dim Texts = Function() Run(Function()
                                       With Main
                                           Return String.Join("|", .文件FToolStripMenuItem.Text, .TabPage1.Text, .Column接收频率.HeaderText,
                                               .ComboBox_开机显示.Items(1), .ComboBox侧键2短按.Items(2), .DataGridView1(6, 0).Value, .DataGridView1(9, 0).Value)
                                       End With
                                   End Function)
        Run(Sub() Main.ToolStripLabel2.PerformClick())
        ' "Hight" is the text as the program spells it.
        Assert.Equal("&File|Channels|RX (MHz)|Voltage|POW|OFF|Hight", Texts())
        Assert.Equal(Filled, Run(Function() Snapshot()))
        Run(Sub() Main.ToolStripLabel繁.PerformClick())
        Assert.Equal("檔案(&F)|信道資訊|接收頻率|電壓|功率选择|關閉|高", Texts())
        Assert.Equal(Filled, Run(Function() Snapshot()))
        ' Restart sets Language to zh-CHS before creating the form, so zh-CHT here can only come
        ' from the new form loading the last choice.
        Restart()
        Assert.Equal("zh-CHT", Language)
        Assert.Equal("檔案(&F)", Run(Function() Main.文件FToolStripMenuItem.Text))
        Run(Sub() Main.ToolStripLabel1.PerformClick())
        ' Only the five labels are compared; the two cell values are left out after the restart.
        Assert.Equal("文件(&F)|信道信息|接收频率|电压|功率选择", String.Join("|", Texts().Split("|"c).Take(5)))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub BandAsksAndOnYesClearsAndSetsTheLimits()
        Fresh()
        ' No keeps the typed channel and the old 470 MHz limit.
        Answers.Enqueue(MsgBoxResult.No)
        Run(Sub()
                Type(0, 0, "446.00625")
                Main.ComboBox机型.SelectedIndex = 1
            End Sub)
        Assert.Equal({"频段不同，清除数据！"}, Messages)
        Assert.Equal("446.00625|47000000", Run(Function() Cells(0, 0) & "|" & Main.NumericUpDown_最大频率.Value))
        Answers.Enqueue(MsgBoxResult.Yes)
        Run(Sub()
                With Main
                    ' Only one of these two switches asks, as the three messages counted at the
                    ' end show. Yes clears row 0 and widens the limits to 400–480 MHz.
                    .ComboBox机型.SelectedIndex = 0
                    .ComboBox机型.SelectedIndex = 1
                    Assert.Equal("|400-480MHZ|40000000|48000000", String.Join("|", Cells(0, 0), .ToolStripStatusLabel频率范围.Text,
                        .NumericUpDown_最小频率.Value, .NumericUpDown_最大频率.Value))
                    ' 475 is above the old 470 MHz limit, so it is accepted only with the wider
                    ' band.
                    Type(0, 0, "475")
                    Assert.Equal("475.00000", Cells(0, 0))
                End With
            End Sub)
        Answers.Enqueue(MsgBoxResult.Yes)
        ' Answering Yes when switching back to band 0 restores the 470 MHz limit.
        Run(Sub() Main.ComboBox机型.SelectedIndex = 0)
        Assert.Equal("400-470MHZ|47000000", Run(Function() Main.ToolStripStatusLabel频率范围.Text & "|" & Main.NumericUpDown_最大频率.Value))
        Assert.Equal(3, Messages.Count)
    End Sub

    <Fact>
    Sub ConfigPageShowsHidesCountsKeysAndIsSavedForTheNextStart()
        Fresh()
        Run(Sub()
                With Main
                    .TabControl嵌入信息.SelectedTab = .TabPage2
                    ' Unticking the power flag and PTT ID hides the power and DTMF columns.
                    .CheckBox_功率标志.Checked = False
                    .CheckBox_PTTID.Checked = False
                    Assert.False(.Column发射功率.Visible Or .ColumnDTMF.Visible)
                    Dim Shows = {(.CheckBox_发射结束提示音, CType(.CheckBoxRoger, Control)), (.CheckBox_尾音消除, .CheckBox消尾音),
                        (.CheckBox_特殊亚音选组, .ComboBox_特殊亚音选组), (.CheckBox_PTTID延时, .ComboBox_PTTID延时),
                        (.CheckBox_开机显示, .ComboBox_开机显示), (.CheckBox_侧键1短按, .ComboBox侧键1短按),
                        (.CheckBox_侧键1长按, .ComboBox侧键1长按), (.CheckBox_侧键2短按, .ComboBox侧键2短按),
                        (.CheckBox_侧键2长按, .ComboBox侧键2长按), (.CheckBox_PTTID发射开始码, .TextBox发射开始码),
                        (.CheckBox_PTTID发射结束码, .TextBox发射结束码), (.CheckBox_省电模式, .ComboBox_省电模式)}
                    ' Each tick box hides its control when cleared and shows it when ticked.
                    For Each S In Shows
                        S.Item1.Checked = False
                        Assert.False(S.Item2.Visible, S.Item1.Name)
                    Next
                    ' With all boxes clear, the groups that hold those controls are hidden too.
                    Assert.False(.GroupBox19.Visible Or .GroupBox侧键1.Visible Or .GroupBox侧键2.Visible)
                    For Each S In Shows
                        S.Item1.Checked = True
                        Assert.True(S.Item2.Visible, S.Item1.Name)
                    Next
                    .CheckBox_PTTID.Checked = True
                    Assert.True(.ColumnDTMF.Visible)

                    .TabControl嵌入信息.SelectedTab = .TabPage11
                    ' The channel count sets the grid's row count.
                    .NumericUpDown_信道总数.Value = 8
                    Assert.Equal(8, .DataGridView1.RowCount)
                    ' Side key 2 long: remove its third function, add it back at the end, move it home.
                    .ComboBox_侧键配置选择.SelectedIndex = 3
                    ' Pow is the text of function 2, the third in the list.
                    Dim Key = .ComboBox侧键2长按, Pow = KeyFuncList(2, 1)
                    .DataGridView3.CurrentCell = .DataGridView3(0, 2)
                    .Button_移除.PerformClick()
                    ' Removing moves the function to the second list, leaving 17 and 1 rows, and
                    ' drops it from the key's box.
                    Assert.Equal("17|1", .DataGridView3.RowCount & "|" & .DataGridView4.RowCount)
                    Assert.False(Key.Items.Contains(Pow))
                    .DataGridView4.CurrentCell = .DataGridView4(0, 0)
                    .Button_增加.PerformClick()
                    ' Adding puts it back last, at index 17.
                    Assert.Equal(Pow, Key.Items(17))
                    .DataGridView3.CurrentCell = .DataGridView3(0, 17)
                    ' 15 steps up from 17 reach 2, one step down gives 3, and one step up returns
                    ' it to 2, so the order matches KeyFuncList again.
                    For I = 1 To 15
                        .Button_向上移动.PerformClick()
                    Next
                    .Button_向下移动.PerformClick()
                    Assert.Equal(Pow, Key.Items(3))
                    .Button_向上移动.PerformClick()
                    Assert.Equal(Enumerable.Range(0, 18).Select(Function(I) KeyFuncList(I, 1)), Key.Items.Cast(Of String))
                    .ComboBox_侧键配置选择.SelectedIndex = 0

                    ' A channel typed now and saved with the configuration must survive the
                    ' restart.
                    Type(0, 0, "446.00625")
                    .TabControl嵌入信息.SelectedTab = .TabPage11
                    .Button_保存配置.PerformClick()
                End With
            End Sub)
        Restart()
        Run(Sub()
                With Main
                    ' The grid kept 8 rows and the channel, and the cleared power flag still hides
                    ' the power column.
                    Assert.Equal("8|446.00625|False|False", String.Join("|", .DataGridView1.RowCount, Cells(0, 0), .CheckBox_功率标志.Checked, .Column发射功率.Visible))
                    .CheckBox_功率标志.Checked = True
                    .NumericUpDown_信道总数.Value = 16
                    ' Ticking 设置选项隐藏 removes page 11 from the tabs at the next start.
                    .CheckBox_设置选项隐藏.Checked = True
                    .TabControl嵌入信息.SelectedTab = .TabPage11
                    .Button_保存配置.PerformClick()
                End With
            End Sub)
        Restart()
        Assert.Equal("16|False", Run(Function() Main.DataGridView1.RowCount & "|" & Main.TabControl嵌入信息.TabPages.Contains(Main.TabPage11)))
        ' Back to the files of a first start.
        File.Delete(Path.Combine(Folder, "Config.ini"))
        File.Delete(Path.Combine(Folder, "default.dac"))
        Restart()
        Assert.Equal("16|True|", Run(Function() Main.DataGridView1.RowCount & "|" & Main.TabControl嵌入信息.TabPages.Contains(Main.TabPage11) & "|" & Cells(0, 0)))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub SideKeyFunctionTenIsForOneShortPressOnly()
        Fresh()
        Run(Sub()
                With Main
                    .TabControl嵌入信息.SelectedTab = .TabPage2
                    ' Function 10 on key 2's short press resets key 2's long press to item 0 and
                    ' disables it.
                    .ComboBox侧键2短按.SelectedIndex = 10
                    Assert.Equal("0|False", .ComboBox侧键2长按.SelectedIndex & "|" & .ComboBox侧键2长按.Enabled)
                    ' Key 1 short: the user opens it at item 3 and picks item 10, which key 2 already has.
                    .ComboBox侧键1短按.SelectedIndex = 3
                    ' OnClick is raised by reflection, as a user opening the list would, while
                    ' item 3 is current, so the refused pick of 10 falls back to 3.
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(.ComboBox侧键1短按, {EventArgs.Empty})
                    .ComboBox侧键1短按.SelectedIndex = 10
                    Assert.Equal("3|True", .ComboBox侧键1短按.SelectedIndex & "|" & .ComboBox侧键1长按.Enabled)
                    ' Once key 2 no longer has function 10, its long press is enabled again.
                    .ComboBox侧键2短按.SelectedIndex = 0
                    Assert.True(.ComboBox侧键2长按.Enabled)
                    ' Key 1 now takes 10, so its long press goes from 2 to 0 and is disabled.
                    .ComboBox侧键1长按.SelectedIndex = 2
                    .ComboBox侧键1短按.SelectedIndex = 10
                    Assert.Equal("0|False", .ComboBox侧键1长按.SelectedIndex & "|" & .ComboBox侧键1长按.Enabled)
                    ' Function 5 on a press clears and locks that key's lock box.
                    .CheckBox锁侧键1.Checked = True
                    .ComboBox侧键1短按.SelectedIndex = 5
                    Assert.Equal("True|False|False", String.Join("|", .ComboBox侧键1长按.Enabled, .CheckBox锁侧键1.Checked, .CheckBox锁侧键1.Enabled))
                    .ComboBox侧键1短按.SelectedIndex = 0
                    Assert.True(.CheckBox锁侧键1.Enabled)
                End With
            End Sub)
    End Sub
End Class
