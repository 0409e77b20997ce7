' Stands in for the radio (the device) on one end of a socat pty pair, so the program can be run
' and tested without a radio. Not part of the product.
' Usage: mono RadioStandIn.exe PORT IMAGE [PASSWORD]   (under Mono with ptyshim.so preloaded)
' Keeps &H8000 bytes of memory (all FF when new), loaded from IMAGE and saved to it on 'E';
' PASSWORD, when given, is written as ASCII at address 864. Prints "ready" once the port is open.
Imports System.Collections.Generic
Imports System.IO
Imports System.IO.Ports

Module RadioStandIn

    Sub Main(ByVal args() As String)
        Dim mem(&H7FFF) As Byte
        If File.Exists(args(1)) Then
            File.ReadAllBytes(args(1)).CopyTo(mem, 0)
        Else
            For i As Integer = 0 To mem.Length - 1 : mem(i) = &HFF : Next
        End If
        If args.Length > 2 Then System.Text.Encoding.ASCII.GetBytes(args(2), 0, args(2).Length, mem, 864)
        Dim port As New SerialPort(args(0), 9600, Parity.None, 8, StopBits.One)
        port.Open()
        Console.WriteLine("ready")
        Dim buf As New List(Of Byte), rx(255) As Byte, session As Boolean = False
        Do
            Dim n As Integer = port.Read(rx, 0, rx.Length)
            For i As Integer = 0 To n - 1 : buf.Add(rx(i)) : Next
            Do While buf.Count > 0
                ' Handshake: &H50 and six bytes. In a session: 'R' a h l n, 'W' a h l n data, 'E'.
                ' Any other byte ends the session, and bytes are ignored until the next handshake.
                Dim need As Integer = 1
                If buf(0) = &H50 Then
                    need = 7
                ElseIf session And (buf(0) = &H52 Or buf(0) = &H57) Then
                    need = 4
                    If buf(0) = &H57 And buf.Count >= 4 Then need = 4 + buf(3)
                ElseIf session And buf(0) <> &H45 Then
                    session = False
                End If
                If buf.Count < need Then Exit Do
                Dim f() As Byte = buf.GetRange(0, need).ToArray()
                buf.RemoveRange(0, need)
                Dim addr As Integer = If(need >= 4, f(1) * 256 + f(2), 0)
                If f(0) = &H50 Then
                    session = True
                    port.Write(New Byte() {&H6}, 0, 1)
                ElseIf session And f(0) = &H52 Then
                    Dim reply(3 + f(3)) As Byte
                    Array.Copy(f, reply, 4)
                    reply(0) = &H57
                    Array.Copy(mem, addr, reply, 4, f(3))
                    port.Write(reply, 0, reply.Length)
                ElseIf session And f(0) = &H57 Then
                    Array.Copy(f, 4, mem, addr, f(3))
                    port.Write(New Byte() {&H6}, 0, 1)
                ElseIf session And f(0) = &H45 Then
                    File.WriteAllBytes(args(1), mem)
                    session = False
                End If
            Loop
        Loop
    End Sub

End Module
