''' <summary>
''' Progress dialog for a serial read. Button1 starts the transfer with the read list through Form1,
''' and Timer1 then polls the shared list index and sum to update the bar and the byte count. Once
''' F_MSCommStop is set, the cancel path ends the port session and closes the form. The form fades
''' in on Shown and out on FormClosing in 40 ms steps.
''' </summary>
Public Class 读频提示框

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.RSR232_Exit()
        Timer1.Enabled = False
        Button1.Enabled = True
        ProgressBar读频.Value = 0
        Me.Close()
    End Sub

    Private Sub 读频提示框_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim tmp_opt As Double
        tmp_opt = 1.0
        Do
            Threading.Thread.Sleep(40)
            Application.DoEvents()
            Me.Opacity = tmp_opt
            Me.Refresh()
            tmp_opt = tmp_opt - 0.1
        Loop While tmp_opt >= 0

        e.Cancel = False
    End Sub

    Private Sub 读频提示框_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Byte:    " + "0000"
        Me.Opacity = 0.0
        Me.Refresh()
    End Sub

    Private Sub 读频提示框_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim tmp_opt As Double
        tmp_opt = 0.0
        Do
            Threading.Thread.Sleep(40)
            Application.DoEvents()
            Me.Opacity = tmp_opt
            Me.Refresh()
            tmp_opt = tmp_opt + 0.1
        Loop While tmp_opt <= 1

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ret As Boolean
        ' A False return closes the dialog at once. Otherwise polling starts, and the button stays
        ' disabled until Button2 re-enables it.
        ret = Form1.MSCcomm_StartInit("Read", R_CHMsg_EEPROM_Add_Lendgth_List)
        If ret = False Then
            Me.Close()
        Else
            Timer1.Enabled = True
            Button1.Enabled = False
            ProgressBar读频.Value = 0
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim a As UInteger
        ' Index 10 of a sum of 40 gives 25 percent; values above 100 are clamped to fit the bar.
        a = CLng(Rw_EEPROM_Add_Length_ListIndex) * 100 \ Rw_EEPROM_Add_Length_ListSum
        If a > 100 Then
            a = 100
        End If
        ProgressBar读频.Value = a
        Label1.Text = "Byte:    " + String.Format("{0:D4}", CLng(Rw_EEPROM_Add_Length_ListIndex) * 32)

        If F_MSCommStop Then
            ' Stopped before closing because DoEvents in the fade-out loop could otherwise deliver
            ' more ticks into this same stop path.
            Timer1.Enabled = False
            Button2_Click(sender, e)
        End If

    End Sub

End Class
