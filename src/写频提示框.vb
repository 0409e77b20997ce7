''' <summary>
''' Progress dialog for a serial write. Button1 stores the channel data through Form1, then starts
''' the transfer for the list chosen by UARTComString. Timer2 then polls the shared list index and
''' sum to drive the bar and the byte count until F_MSCommStop is set. At that point the Button2
''' path ends the port session and closes the form, which fades in and out.
''' </summary>
Public Class 写频提示框

    ''' <summary>
    ''' Shared exit path for the cancel button and for Timer2 once the transfer stops; it resets the
    ''' controls before closing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.RSR232_Exit()
        Button1.Enabled = True
        Timer2.Enabled = False
        ProgressBar写频.Value = 0
        Me.Close()
    End Sub

    Private Sub 写频提示框_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim tmp_opt As Double
        tmp_opt = 1.0
        ' Blocking fade-out in 50 ms steps that lower Opacity by 0.1 each; DoEvents keeps the
        ' window painting meanwhile.
        Do
            Threading.Thread.Sleep(50)
            Application.DoEvents()
            Me.Opacity = tmp_opt
            Me.Refresh()
            tmp_opt = tmp_opt - 0.1
        Loop While tmp_opt >= 0

        e.Cancel = False
    End Sub

    Private Sub 写频提示框_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Byte:    " + "0000"
        Me.Opacity = 0.0
        Me.Refresh()
    End Sub

    Private Sub 写频提示框_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim tmp_opt As Double
        tmp_opt = 0.0
        Do
            Threading.Thread.Sleep(50)
            Application.DoEvents()
            Me.Opacity = tmp_opt
            Me.Refresh()
            tmp_opt = tmp_opt + 0.1
        Loop While tmp_opt <= 1

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ret As Boolean
        ret = False
        Form1.Channel_Data_Write()

        ' "Read" and any unmatched string leave ret False, so the dialog just closes.
        Select Case UARTComString
            Case "Read"
            Case "Write"
                ret = Form1.MSCcomm_StartInit("Write", WR_CHMsg_EEPROM_Add_Lendgth_List)
            Case "Write_Parrword"
                ret = Form1.MSCcomm_StartInit("Write_Parrword", WR_Parrword_EEPROM_Add_Lendgth_List)
        End Select

        If ret = False Then
            Me.Close()
        Else
            Timer2.Enabled = True
            Button1.Enabled = False
            ProgressBar写频.Value = 0
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' Timer1 switches itself off, so it starts the write only once, with no button press.
        Button1_Click(sender, e)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim a As UInteger
        ' Percent of list steps done: index 5 of a sum of 20 gives 25. Anything above 100 is
        ' clamped to the bar's range.
        a = CLng(Rw_EEPROM_Add_Length_ListIndex) * 100 \ Rw_EEPROM_Add_Length_ListSum
        If a > 100 Then
            a = 100
        End If
        ProgressBar写频.Value = a
        ' Each list step counts as 32 bytes, so index 5 shows "Byte:    0160".
        Label1.Text = "Byte:    " + String.Format("{0:D4}", CLng(Rw_EEPROM_Add_Length_ListIndex) * 32)
        If F_MSCommStop Then
            ' Disabled first because the fade loop's DoEvents could otherwise let another tick
            ' re-enter this stop path.
            Timer2.Enabled = False
            Button2_Click(sender, e)
        End If

    End Sub
End Class
