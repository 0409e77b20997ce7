' Draws custom black frames for group boxes, numbers DataGridView rows in their headers, and
' handles the File, read/write and toolbar commands. Each frame handler draws the caption at (6,0)
' and then four edges, with the top edge split around the caption's measured width. Before setting
' the shared fields F_Debugging, UARTCom and UARTComString, the read and write handlers commit
' pending grid edits, then open their modal dialog, so the dialog runs with the mode already
' chosen. The toolbar buttons forward to menu items through PerformClick, so the menu handlers
' hold the work. Opening a file sets F_ReadFile around ReadLine_Text and then reruns the
' model-change handler.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frame recipe: the caption is at x=6, y=0, and the top edge is at y=7. The top edge runs from
    ''' x=1 to 8 and resumes at caption width + 8, which leaves a gap where the text sits. The side
    ''' and bottom edges stop at Width-2 and Height-2 so the one-pixel pen stays inside the client
    ''' area. Example: a caption measuring 40 wide in a 200-wide box gives a right-hand top segment
    ''' from 48 to 198.
    ''' </summary>
    Private Sub GroupBox11_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        ' The caption is always drawn with Brushes.Black, whatever the box's ForeColor is.
        e.Graphics.DrawString(GroupBox11.Text, GroupBox11.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        ' MeasureString returns a Single, so the segment starts at a fractional x. A longer
        ' caption moves the start right, and if Text+8 exceeds Width-2 the segment runs backwards.
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox11.Text, GroupBox11.Font).Width + 8, 7, GroupBox11.Width - 2, 7)

        ' The left edge starts at y=7 so it meets the top edge rather than rising through the
        ' caption.
        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox11.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox11.Height - 2, GroupBox11.Width - 2, GroupBox11.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox11.Width - 2, 7, GroupBox11.Width - 2, GroupBox11.Height - 2)

    End Sub


    ''' <summary>
    ''' Same frame drawing as the handler above, reading GroupBox10's own Text, Font and size.
    ''' </summary>
    Private Sub GroupBox10_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        e.Graphics.DrawString(GroupBox10.Text, GroupBox10.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox10.Text, GroupBox10.Font).Width + 8, 7, GroupBox10.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox10.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox10.Height - 2, GroupBox10.Width - 2, GroupBox10.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox10.Width - 2, 7, GroupBox10.Width - 2, GroupBox10.Height - 2)

    End Sub

    ''' <summary>
    ''' This handler is bound through Handles, so the frame is redrawn on every Paint of this box.
    ''' </summary>
    Private Sub GroupBox侧键4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox侧键4.Paint

        e.Graphics.DrawString(GroupBox侧键4.Text, GroupBox侧键4.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox侧键4.Text, GroupBox侧键4.Font).Width + 8, 7, GroupBox侧键4.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox侧键4.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox侧键4.Height - 2, GroupBox侧键4.Width - 2, GroupBox侧键4.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox侧键4.Width - 2, 7, GroupBox侧键4.Width - 2, GroupBox侧键4.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame as GroupBox侧键4, computed from this box's size, so resizing it in the designer
    ''' needs no change here.
    ''' </summary>
    Private Sub GroupBox侧键3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox侧键3.Paint

        e.Graphics.DrawString(GroupBox侧键3.Text, GroupBox侧键3.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox侧键3.Text, GroupBox侧键3.Font).Width + 8, 7, GroupBox侧键3.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox侧键3.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox侧键3.Height - 2, GroupBox侧键3.Width - 2, GroupBox侧键3.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox侧键3.Width - 2, 7, GroupBox侧键3.Width - 2, GroupBox侧键3.Height - 2)

    End Sub

    ''' <summary>
    ''' Same frame layout, with the caption gap sized from this box's font.
    ''' </summary>
    Private Sub GroupBox侧键2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox侧键2.Paint

        e.Graphics.DrawString(GroupBox侧键2.Text, GroupBox侧键2.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox侧键2.Text, GroupBox侧键2.Font).Width + 8, 7, GroupBox侧键2.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox侧键2.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox侧键2.Height - 2, GroupBox侧键2.Width - 2, GroupBox侧键2.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox侧键2.Width - 2, 7, GroupBox侧键2.Width - 2, GroupBox侧键2.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame layout for GroupBox侧键1.
    ''' </summary>
    Private Sub GroupBox侧键1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox侧键1.Paint

        e.Graphics.DrawString(GroupBox侧键1.Text, GroupBox侧键1.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox侧键1.Text, GroupBox侧键1.Font).Width + 8, 7, GroupBox侧键1.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox侧键1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox侧键1.Height - 2, GroupBox侧键1.Width - 2, GroupBox侧键1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox侧键1.Width - 2, 7, GroupBox侧键1.Width - 2, GroupBox侧键1.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame layout for the enclosing GroupBox侧键.
    ''' </summary>
    Private Sub GroupBox侧键_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox侧键.Paint

        e.Graphics.DrawString(GroupBox侧键.Text, GroupBox侧键.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox侧键.Text, GroupBox侧键.Font).Width + 8, 7, GroupBox侧键.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox侧键.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox侧键.Height - 2, GroupBox侧键.Width - 2, GroupBox侧键.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox侧键.Width - 2, 7, GroupBox侧键.Width - 2, GroupBox侧键.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame layout, using GroupBoxDTMF's caption.
    ''' </summary>
    Private Sub GroupBoxDTMF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        e.Graphics.DrawString(GroupBoxDTMF.Text, GroupBoxDTMF.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBoxDTMF.Text, GroupBoxDTMF.Font).Width + 8, 7, GroupBoxDTMF.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBoxDTMF.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBoxDTMF.Height - 2, GroupBoxDTMF.Width - 2, GroupBoxDTMF.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBoxDTMF.Width - 2, 7, GroupBoxDTMF.Width - 2, GroupBoxDTMF.Height - 2)

    End Sub

    ''' <summary>
    ''' Same frame layout. Its blank lines separate the caption, the split top edge and the
    ''' remaining three edges.
    ''' </summary>
    Private Sub GroupBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox1.Paint

        e.Graphics.DrawString(GroupBox1.Text, GroupBox1.Font, Brushes.Black, 6, 0)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)

        ' The top edge begins 8 pixels past the caption's measured width, which is a 2-pixel
        ' margin beyond the text's start at x=6.
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox1.Text, GroupBox1.Font).Width + 8, 7, GroupBox1.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox1.Height - 2, GroupBox1.Width - 2, GroupBox1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox1.Width - 2, 7, GroupBox1.Width - 2, GroupBox1.Height - 2)

    End Sub

    ''' <summary>
    ''' Same frame layout for GroupBox2.
    ''' </summary>
    Private Sub GroupBox2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox2.Paint

        e.Graphics.DrawString(GroupBox2.Text, GroupBox2.Font, Brushes.Black, 6, 0)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)

        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox2.Text, GroupBox2.Font).Width + 8, 7, GroupBox2.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox2.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox2.Height - 2, GroupBox2.Width - 2, GroupBox2.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox2.Width - 2, 7, GroupBox2.Width - 2, GroupBox2.Height - 2)
    End Sub

    Private Sub GroupBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Paints a 1-based row number after each row is drawn, so the number sits on top of the
    ''' already painted header. The colour comes from the header style, while the font is the grid's
    ''' cell font.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Dim sLine As Integer
        Dim x As Integer
        Dim y As Integer
        Dim brush As Brush
        ' A new brush is created on every row paint and released at the end of the method.
        brush = New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)

        ' RowIndex is zero-based, so the first row shows 1. The new-row placeholder also gets a
        ' number.
        sLine = e.RowIndex + 1  '设置要输出的行号
        ' RowBounds starts at the grid's left edge, so x+10 and y+5 place the text inside the row
        ' header cell.
        x = e.RowBounds.Location.X + 10   '设置所画的行号的左上角坐标
        y = e.RowBounds.Location.Y + 5
        e.Graphics.DrawString(sLine.ToString(), DataGridView1.DefaultCellStyle.Font, brush, x, y)
        ' Disposing releases the GDI brush created for this row, because a brush is allocated for
        ' every painted row.
        brush.Dispose()
    End Sub

    ''' <summary>
    ''' Same numbering as DataGridView1, drawn with DataGridView2's header colour and cell font.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        Dim sLine As Integer
        Dim x As Integer
        Dim y As Integer
        Dim brush As Brush
        brush = New SolidBrush(DataGridView2.RowHeadersDefaultCellStyle.ForeColor)

        sLine = e.RowIndex + 1  '设置要输出的行号
        x = e.RowBounds.Location.X + 10   '设置所画的行号的左上角坐标
        y = e.RowBounds.Location.Y + 5
        e.Graphics.DrawString(sLine.ToString(), DataGridView2.DefaultCellStyle.Font, brush, x, y)
    End Sub


    ''' <summary>
    ''' Same numbering for DataGridView3. The offsets are fixed pixels, so tall rows or a narrow
    ''' header can clip the number.
    ''' </summary>
    Private Sub DataGridView3_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView3.RowPostPaint
        Dim sLine As Integer
        Dim x As Integer
        Dim y As Integer
        Dim brush As Brush
        brush = New SolidBrush(DataGridView3.RowHeadersDefaultCellStyle.ForeColor)

        sLine = e.RowIndex + 1  '设置要输出的行号
        x = e.RowBounds.Location.X + 10   '设置所画的行号的左上角坐标
        y = e.RowBounds.Location.Y + 5
        e.Graphics.DrawString(sLine.ToString(), DataGridView3.DefaultCellStyle.Font, brush, x, y)
    End Sub

    ''' <summary>
    ''' Same frame layout for GroupBox18.
    ''' </summary>
    Private Sub GroupBox18_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        e.Graphics.DrawString(GroupBox18.Text, GroupBox18.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox18.Text, GroupBox18.Font).Width + 8, 7, GroupBox18.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox18.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox18.Height - 2, GroupBox18.Width - 2, GroupBox18.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox18.Width - 2, 7, GroupBox18.Width - 2, GroupBox18.Height - 2)

    End Sub

    ''' <summary>
    ''' Same frame layout for GroupBox19.
    ''' </summary>
    Private Sub GroupBox19_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox19.Paint

        e.Graphics.DrawString(GroupBox19.Text, GroupBox19.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox19.Text, GroupBox19.Font).Width + 8, 7, GroupBox19.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox19.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox19.Height - 2, GroupBox19.Width - 2, GroupBox19.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox19.Width - 2, 7, GroupBox19.Width - 2, GroupBox19.Height - 2)
    End Sub

    ''' <summary>
    ''' Same frame layout for GroupBox20.
    ''' </summary>
    Private Sub GroupBox20_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox20.Paint

        e.Graphics.DrawString(GroupBox20.Text, GroupBox20.Font, Brushes.Black, 6, 0)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox20.Text, GroupBox20.Font).Width + 8, 7, GroupBox20.Width - 2, 7)

        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox20.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox20.Height - 2, GroupBox20.Width - 2, GroupBox20.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox20.Width - 2, 7, GroupBox20.Width - 2, GroupBox20.Height - 2)
    End Sub

    ''' <summary>
    ''' Read command. The form-level mode fields are set before the modal dialog opens, so the
    ''' dialog sees read mode with debugging off.
    ''' </summary>
    Private Sub 读频RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读频RToolStripMenuItem.Click
        F_Debugging = False
        UARTCom = 128
        UARTComString = "Read"

        ' EndEdit commits a cell still being edited, so the values typed into it are in the grid
        ' before the dialog runs.
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()

        读频提示框.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the about box modally; the main form is blocked until it closes.
    ''' </summary>
    Private Sub 关于TCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于TCToolStripMenuItem.Click
        AboutBox关于.ShowDialog()
    End Sub

    ''' <summary>
    ''' Write command. It matches the read path but also clears F_AllWriet and sets the mode string
    ''' to "Write" before the write dialog opens.
    ''' </summary>
    Private Sub 写频WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 写频WToolStripMenuItem.Click

        F_Debugging = False
        F_AllWriet = False
        UARTCom = 128
        UARTComString = "Write"

        DataGridView1.EndEdit()
        DataGridView2.EndEdit()

        写频提示框.ShowDialog()
    End Sub

    ''' <summary>
    ''' New command. It asks for confirmation, and only a Yes answer resets the type options and
    ''' then calls Channel_Nop for each index from 0 to CHANNELNUMBEL-1. No leaves all data
    ''' untouched.
    ''' </summary>
    Private Sub 新建NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新建NToolStripMenuItem.Click
        Dim a As MsgBoxResult
        Dim Channel_Cnt As Integer
        ' Pending edits are committed before any reset, so an open edit cannot write back over the
        ' cleared values afterwards.
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()

        ' The form's Type value is passed as the message box title.
        a = MsgBox("All data will be initalized! Do you want to continue", MsgBoxStyle.YesNo, Type)
        If (a = MsgBoxResult.Yes) Then
            Type_Option_Reset()
            For Channel_Cnt = 0 To CHANNELNUMBEL - 1
                Channel_Nop(Channel_Cnt)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Open command. It is limited to .dac files and starts from the folder of the last save path.
    ''' </summary>
    Private Sub 打开OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开OToolStripMenuItem.Click

        DataGridView1.EndEdit()

        ' The file name is cleared so the previous selection is not preselected.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "f_save files (*.dac)|*.dac"
        Try
            ' The save dialog's last full path is used as the starting location. If the assignment
            ' throws, the start falls back to C:\.
            OpenFileDialog1.InitialDirectory = SaveFileDialog1.FileName
        Catch ex As Exception
            OpenFileDialog1.InitialDirectory = "C:\"
        End Try
        OpenFileDialog1.RestoreDirectory = True 'restores the directory to its original state
        ' These two prompt settings are applied to SaveFileDialog1, not to the open dialog, so
        ' they take effect on a later save.
        SaveFileDialog1.CreatePrompt = True 'asks the user if dialog box should create if cannot find
        SaveFileDialog1.OverwritePrompt = True 'asks the user for overwriting
        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then   'shows the dialog box
            ' F_ReadFile is True only while ReadLine_Text loads the chosen file, then it is
            ' cleared again.
            F_ReadFile = True
            ReadLine_Text(OpenFileDialog1.FileName)  'retrieves opened file
            F_ReadFile = False
            ' The model-change handler is called directly with the menu's sender and args after
            ' loading, so the model-dependent UI reflects the loaded data.
            ComboBox机子型号_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save command. It is limited to .dac files, starts from the last opened path and prompts
    ''' before creating or overwriting.
    ''' </summary>
    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click

        DataGridView1.EndEdit()
        SaveFileDialog1.FileName = ""  'remove the previous file
        SaveFileDialog1.Title = "保存"
        SaveFileDialog1.Filter = "f_save files (*.dac)|*.dac"  'filter option
        Try
            ' If setting InitialDirectory from the open dialog's path throws, C:\ is used instead.
            SaveFileDialog1.InitialDirectory = OpenFileDialog1.FileName
        Catch ex As Exception
            SaveFileDialog1.InitialDirectory = "C:\"
        End Try
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.CreatePrompt = True 'asks the user if dialog box should create if cannot find
        SaveFileDialog1.OverwritePrompt = True 'asks the user for overwriting

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then 'shows save dialog box
            ' WriteLine_Text receives the full path. A cancelled dialog writes nothing.
            WriteLine_Text(SaveFileDialog1.FileName) 'writes to the file, filename stored in sfd.FileName (fullpath)
        End If
    End Sub

    ''' <summary>
    ''' Closing the form raises its normal closing events.
    ''' </summary>
    Private Sub 退出XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出XToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar button reuses the New menu item through PerformClick, so its confirmation and
    ''' reset logic live in one place.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        新建NToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the Open menu item, including its file dialog and reload.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        打开OToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the Save menu item.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        保存SToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the Write menu item, so the same mode fields are set before the write dialog
    ''' opens.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        写频WToolStripMenuItem.PerformClick()

    End Sub

    ''' <summary>
    ''' Forwards to the Read menu item.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        读频RToolStripMenuItem.PerformClick()
    End Sub

End Class
