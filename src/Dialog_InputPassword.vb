Public Class Dialog_InputPassword
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A1 and B1 share the same four-byte header and differ only in padding (255 in A1, 0 in
        ' B1), so the entered text can be compared against either padding style.
        Dim A1(10 - 1) As Byte
        Dim B1(10 - 1) As Byte
        Dim str As String

        A1(0) = 87
        A1(1) = 3
        A1(2) = 199 - 103
        A1(3) = 26 - 10
        A1(4) = 255
        A1(5) = 255
        A1(6) = 255
        A1(7) = 255
        A1(8) = 255
        A1(9) = 255

        B1(0) = 87
        B1(1) = 3
        B1(2) = 199 - 103
        B1(3) = 26 - 10
        B1(4) = 0
        B1(5) = 0
        B1(6) = 0
        B1(7) = 0
        B1(8) = 0
        B1(9) = 0

        str = TextBox1.Text
        ' Text fills bytes 4 to 9 after the header; unused bytes stay 255 in A1 and 0 in B1, so
        ' either padding matches. Longer text cannot be the radio's password, only the master one.
        If str.Length <= 6 Then
            System.Text.Encoding.ASCII.GetBytes(str, 0, str.Length, A1, 4)
            System.Text.Encoding.ASCII.GetBytes(str, 0, str.Length, B1, 4)
        End If

        ' The password passes if ReceivedDataBuf equals either padded array, or if the text equals
        ' the master password box, even when the text is longer than six characters.
        If ((Form1.JudgeArrayDataIsSame(B1, ReceivedDataBuf) Or Form1.JudgeArrayDataIsSame(A1, ReceivedDataBuf)) Or (str = Form1.TextBox_万能密码.Text)) Then
            MSCommTimeOut = C_MSCommTimeOut_Frame
            MSCommStatus = 4

            ' MscommCom picks which frame to send; any other value sends nothing but still leaves
            ' status 4.
            Select Case MscommCom
                Case "Write", "Write_Parrword"
                    Form1.Tx_WriteDataCOM_Frame()
                Case "Read", "Read_Parrword"
                    Form1.Tx_ReadDataCOM_Frame()
            End Select
        Else
            ' Status 6 is also what Cancel and Load set, so only a match changes it.
            MSCommStatus = 6
        End If

        Form1.Timer1.Enabled = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        MSCommStatus = 6
        Form1.Timer1.Enabled = True
        Me.Close()
    End Sub

    Private Sub Dialog_InputPassword_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Form1.Timer1.Enabled = True
    End Sub

    Private Sub Dialog_InputPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because Load sets 6, closing the dialog any way other than a successful OK leaves status
        ' 6, and FormClosing still re-enables Timer1.
        MSCommStatus = 6
    End Sub
End Class
