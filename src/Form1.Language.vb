' Switches the main form's interface language at run time and handles a few input events on the
' main form. Language_rs sets the thread's UI culture and records its name in publicva.Language.
' It then reapplies ComponentResourceManager resources to Form1, its tool strip items, its grid
' columns and three dialogs, and rebuilds the combo-box column item lists by hand from that
' recorded name. The password handler chooses its message text by that same recorded name. The
' read and write buttons commit pending grid edits before opening their modal dialogs, and the
' KeyPress handlers filter text-box input.
Imports System.Threading
Imports System.Globalization
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for a whole ToolStrip: each top-level item goes to the item overload below,
    ''' which recurses into drop-downs. The count check only skips the loop, since an empty
    ''' collection would do nothing anyway.
    ''' </summary>
    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As System.ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub
    ''资源中找到相应的已翻译的字符串
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As System.ComponentModel.ComponentResourceManager)
        ' Resources are looked up by the item's Name (an item named X receives entries such as
        ' X.Text), so an item whose Name has no matching entries keeps its current text.
        resources.ApplyResources(item, item.Name)
        ' Menu items, drop-down buttons and split buttons all derive from ToolStripDropDownItem,
        ' so they match here. The recursive call reaches sub-menus at any depth.
        If item.GetType.IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim dropdownitem As ToolStripDropDownItem = CType(item, ToolStripDropDownItem)
            If dropdownitem.DropDownItems.Count > 0 Then
                For Each subitem As ToolStripItem In dropdownitem.DropDownItems
                    ApplyResouce(subitem, resources)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Language_Temp must be a culture name that CultureInfo accepts, or the constructor throws
    ''' before anything is changed. The Select Case blocks below match the recorded name exactly
    ''' against "zh-CHS", "en" and "zh-CHT".
    ''' </summary>
    Public Sub Language_rs(ByVal Language_Temp As String) '语言切换 
        Dim resource As System.ComponentModel.ComponentResourceManager
        ' ComponentResourceManager chooses satellite resources from CurrentUICulture, so the
        ' culture must be set before any ApplyResources call below.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(Language_Temp)
        ' Passing "en" records "en". Any name outside the three matched values leaves the cleared
        ' combo lists below empty and the grid corner headers unchanged.
        publicva.Language = Thread.CurrentThread.CurrentUICulture.ToString '记录当前语言
        '更新界面语言
        resource = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Cursor.Current = Cursors.WaitCursor
        resource.ApplyResources(Me, "$this")
        ApplyResouce(Me, resource)

        ' Only the column header comes from resources; the item list is cleared and refilled here.
        ' Clearing first keeps repeated language switches from appending duplicates. Every
        ' language gives this column three entries in the same order, so positions line up across
        ' languages; keep that true when editing any list.
        resource.ApplyResources(Me.Column繁忙禁发, "Column繁忙禁发")
        Me.Column繁忙禁发.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column繁忙禁发.Items.AddRange(New Object() {"无", "载波", "QT-DQT"})
            Case "en"
                Me.Column繁忙禁发.Items.AddRange(New Object() {"OFF", "Carrice", "QT-DQT"})
            Case "zh-CHT"
                Me.Column繁忙禁发.Items.AddRange(New Object() {"關閉", "载波", "QT-DQT"})
        End Select

        ' Three entries per language, in the same order in each language.
        resource.ApplyResources(Me.Column发射功率, "Column发射功率")
        Me.Column发射功率.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column发射功率.Items.AddRange(New Object() {"低", "中", "高"})
            Case "en"
                Me.Column发射功率.Items.AddRange(New Object() {"Low", "Middle", "Hight"})
            Case "zh-CHT"
                Me.Column发射功率.Items.AddRange(New Object() {"低", "中", "高"})
        End Select

        ' Four entries per language, in the same order in each language.
        resource.ApplyResources(Me.ColumnDTMF, "ColumnDTMF")
        Me.ColumnDTMF.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.ColumnDTMF.Items.AddRange(New Object() {"关闭", "发射开始", "发射结束", "两者"})
            Case "en"
                Me.ColumnDTMF.Items.AddRange(New Object() {"OFF", "Begin of Tx", "End of Tx", "Both"})
            Case "zh-CHT"
                Me.ColumnDTMF.Items.AddRange(New Object() {"关闭", "发射开始", "发射结束", "两者"})
        End Select

        ' Two entries per language; the same pattern holds for the two-item columns that follow.
        resource.ApplyResources(Me.Column扫描添加, "Column扫描添加")
        Me.Column扫描添加.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column扫描添加.Items.AddRange(New Object() {"删除", "添加"})
            Case "en"
                Me.Column扫描添加.Items.AddRange(New Object() {"Del", "Add"})
            Case "zh-CHT"
                Me.Column扫描添加.Items.AddRange(New Object() {"刪除", "添加"})
        End Select

        resource.ApplyResources(Me.Column扰频, "Column扰频")
        Me.Column扰频.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column扰频.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Me.Column扰频.Items.AddRange(New Object() {"OFF", "ON"})
            Case "zh-CHT"
                Me.Column扰频.Items.AddRange(New Object() {"關閉", "開啟"})
        End Select

        resource.ApplyResources(Me.Column压扩, "Column压扩")
        Me.Column压扩.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column压扩.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Me.Column压扩.Items.AddRange(New Object() {"OFF", "ON"})
            Case "zh-CHT"
                Me.Column压扩.Items.AddRange(New Object() {"關閉", "開啟"})
        End Select

        resource.ApplyResources(Me.Column宽窄带, "Column宽窄带")
        Me.Column宽窄带.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column宽窄带.Items.AddRange(New Object() {"窄带", "宽带"})
            Case "en"
                Me.Column宽窄带.Items.AddRange(New Object() {"Narrow", "Wide"})
            Case "zh-CHT"
                Me.Column宽窄带.Items.AddRange(New Object() {"窄带", "宽带"})
        End Select

        resource.ApplyResources(Me.Column特殊亚音, "Column特殊亚音")
        Me.Column特殊亚音.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column特殊亚音.Items.AddRange(New Object() {"否", "是"})
            Case "en"
                Me.Column特殊亚音.Items.AddRange(New Object() {"NO", "YES"})
            Case "zh-CHT"
                Me.Column特殊亚音.Items.AddRange(New Object() {"否", "是"})
        End Select

        ' The channel list is identical in every language, so it is refilled without a Select
        ' Case. Its first entry is a single space.
        resource.ApplyResources(Me.Column信道, "Column信道")
        Me.Column信道.Items.Clear()
        Me.Column信道.Items.AddRange(New Object() {" ", "1", "2", "3", "4", "5", "6", "7", "8", "1a", "2a", "3a", "4a", "5a"})

        resource.ApplyResources(Me.ColumnANI, "ColumnANI")
        Me.ColumnANI.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.ColumnANI.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Me.ColumnANI.Items.AddRange(New Object() {"OFF", "ON"})
            Case "zh-CHT"
                Me.ColumnANI.Items.AddRange(New Object() {"關閉", "開啟"})
        End Select

        ' Five squelch entries per language, in matching order.
        resource.ApplyResources(Me.Column静噪模式, "Column静噪模式")
        Me.Column静噪模式.Items.Clear()
        Select Case publicva.Language
            Case "zh-CHS"
                Me.Column静噪模式.Items.AddRange(New Object() {"载波", "DTMF", "亚音频", "DTMF与亚音频", "DTMF或亚音频"})
            Case "en"
                Me.Column静噪模式.Items.AddRange(New Object() {"Carrier", "DTMF", "CTC/DCS", "DTMF AND CTC/DCS", "DTMF OR CTC/DCS"})
            Case "zh-CHT"
                Me.Column静噪模式.Items.AddRange(New Object() {"載波", "DTMF", "亞音頻", "DTMF與亞音頻", "DTMF或亞音頻"})
        End Select

        ' The corner header text of both grids is set directly from the recorded language, outside
        ' the resource pass.
        Select Case publicva.Language '表格的表头
            Case "zh-CHS" : Me.DataGridView1.TopLeftHeaderCell.Value = "信道" : Me.DataGridView2.TopLeftHeaderCell.Value = "序号"
            Case "en" : Me.DataGridView1.TopLeftHeaderCell.Value = "CH" : Me.DataGridView2.TopLeftHeaderCell.Value = "NO"
            Case "zh-CHT" : Me.DataGridView1.TopLeftHeaderCell.Value = "信道" : Me.DataGridView2.TopLeftHeaderCell.Value = "序號"
        End Select

        ' Each dialog gets its own resource manager because ComponentResourceManager reads the
        ' resources of the type passed to it; Form1's manager holds only Form1's entries.
        resource = New System.ComponentModel.ComponentResourceManager(GetType(读频提示框))
        resource.ApplyResources(读频提示框, "$this")
        ApplyResouce(读频提示框, resource)
        resource = New System.ComponentModel.ComponentResourceManager(GetType(写频提示框))
        resource.ApplyResources(写频提示框, "$this")
        ApplyResouce(写频提示框, resource)
        resource = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox关于))
        resource.ApplyResources(AboutBox关于, "$this")
        ApplyResouce(AboutBox关于, resource)
        ' The logo image and version label are assigned after ApplyResources so these fixed values
        ' replace whatever the dialog's resources set.
        AboutBox关于.LogoPictureBox.Image = My.Resources._323
        AboutBox关于.LabelVersion.Text = "V 2.2.3"
    End Sub

    ''' <summary>
    ''' Compares the entry with a fixed literal. A match shows both group boxes; anything else hides
    ''' them. The box is cleared in either case, so the code has to be retyped on every attempt. A
    ''' message appears only when the recorded language is one of the three matched names, but
    ''' visibility changes regardless.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.TextBox密码.Text = "771081" Then
            Select Case publicva.Language
                Case "en" : MsgBox("Congratulations to you, I'm feeling lucky !!!!", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHS" : MsgBox("恭喜你，手气不错哦!!!", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHT" : MsgBox("恭喜你，手氣不錯哦!!!", MsgBoxStyle.Exclamation, publicva.Type)
            End Select
            Me.GroupBox7.Visible = True
            Me.GroupBox5.Visible = True
        Else
            Select Case publicva.Language
                Case "en" : MsgBox("Password is incorrect , please re- enter!!!", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHS" : MsgBox("密码错误，请重输入!!!", MsgBoxStyle.Exclamation, publicva.Type)
                Case "zh-CHT" : MsgBox("密碼錯誤請重輸入!!!", MsgBoxStyle.Exclamation, publicva.Type)
            End Select
            Me.GroupBox7.Visible = False
            Me.GroupBox5.Visible = False
        End If
        Me.TextBox密码.Text = ""
    End Sub


    ''' <summary>
    ''' The lines between the dashed comments set publicva's debug flags and UARTCom on every click,
    ''' before the dialog opens.
    ''' </summary>
    Private Sub Button参数读频_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '------------------------------------测试代码-----------------------------------------------------------------
        publicva.F_Debugging = True
        publicva.F_DebuggingType = False
        publicva.UARTCom = &H80
        '--------------------------------------------------------------------------------------------------------------
        Me.DataGridView1.EndEdit()
        Me.DataGridView2.EndEdit()

        读频提示框.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same sequence as the read handler, ending with the write dialog. Committing both grids first
    ''' means a cell still being typed into already holds its value when the write dialog opens.
    ''' </summary>
    Private Sub Button参数写频_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '------------------------------------测试代码-----------------------------------------------------------------
        publicva.F_Debugging = True
        publicva.F_DebuggingType = False
        publicva.UARTCom = &H80
        '--------------------------------------------------------------------------------------------------------------

        Me.DataGridView1.EndEdit()
        Me.DataGridView2.EndEdit()

        写频提示框.ShowDialog()

    End Sub

    ''' <summary>
    ''' Accepts only DTMF characters: 0-9, * and #, plus A-D in either case. Backspace is let
    ''' through so characters can be deleted. Setting Handled to True drops the key. The
    ''' three handlers below use the same filter, so keep all four in step.
    ''' </summary>
    Private Sub TextBoxPTTID码_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' VB's Or evaluates every comparison, which is harmless here. ChrW(Keys.Back) is the
        ' backspace character. Lowercase a–d are accepted as typed and not converted to uppercase,
        ' so the text can mix cases.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox遥晕_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Identical filter to the PTT ID handler above.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox遥毙_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Identical filter to the PTT ID handler above.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox激活_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Identical filter to the PTT ID handler above.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

End Class
