''' <summary>
''' Board stand-in: plays the STM32 Nucleo board and its NFC expansion board for the program, which
''' cannot reach the real device here. It answers the frames the program writes on one end of a
''' pseudo-terminal pair (the other end is linked under a COM name in the folder where the program
''' runs). Arguments: the firmware address to report (B1, B2 or B4) and the path of its pty end.
''' Request: 32, board, command, DATALEN (2), data, checksum, F0; the NFC02A1 window sends
''' B2, 32, command, data, checksum, F0 instead. Reply: board, 32, status, DATALEN (2), data,
''' checksum, F0.
''' </summary>
Module Program
    Public Const StatusOK As Byte = &H80
    Public Const StatusCmdError As Byte = &H66

    Private input As Stream, output As Stream
    Private address As Byte
    Private shield As IShield
    Private driverInit As Boolean

    Sub Main(args() As String)
        address = Convert.ToByte(args(0), 16)
        Select Case address
            Case &HB1 : shield = New M24SR
            Case &HB2 : shield = New Eeprom_NFC02A1
            Case Else : shield = New ST25DV
        End Select
        input = New FileStream(args(1), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        output = New FileStream(args(1), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Do
            Dim first As Byte = ReadBytes(1)(0)
            Dim cmd As Byte, data() As Byte
            If first = &H32 Then
                Dim head() As Byte = ReadBytes(4)
                cmd = head(1)
                data = ReadBytes(head(2) * 256 + head(3))
                ReadBytes(2)
                Answer(cmd, data)
            Else
                ' The NFC02A1 window's frame: no DATALEN; device select, address (2), count (2), and
                ' on a write the bytes themselves.
                Dim head() As Byte = ReadBytes(7)
                cmd = head(1)
                data = head.Skip(2).ToArray()
                If cmd = &H11 Then data = data.Concat(ReadBytes(data(3) * 256 + data(4))).ToArray()
                ReadBytes(2)
                AnswerShield(cmd, data)
            End If
        Loop
    End Sub

    Private Sub Answer(cmd As Byte, data() As Byte)
        Select Case cmd
            Case &H1 : Reply(StatusOK, {})
            Case &H2 : Reply(StatusOK, Text.Encoding.ASCII.GetBytes("V1.00"))
            Case &H3 : Reply(StatusOK, {address})
            Case &H10 : driverInit = True : Reply(StatusOK, {})
            Case &H11 : driverInit = False : Reply(StatusOK, {})
            Case &H12 : Reply(StatusOK, {CByte(If(driverInit, 1, 0))})
            Case &H13 : Reply(If(data(0) <= 5, StatusOK, StatusCmdError), {})
            Case Else : AnswerShield(cmd, data)
        End Select
    End Sub

    Private Sub AnswerShield(cmd As Byte, data() As Byte)
        Dim status As Byte = StatusOK
        Dim answer() As Byte = shield.Answer(cmd, data, status)
        Reply(status, answer)
    End Sub

    Private Sub Reply(status As Byte, data() As Byte)
        Dim frame As New List(Of Byte) From {address, &H32, status, CByte(data.Length \ 256), CByte(data.Length And &HFF)}
        frame.AddRange(data)
        frame.Add(CByte((&H10000 - frame.Sum(Function(b) CInt(b))) And &HFF))
        frame.Add(&HF0)
        output.Write(frame.ToArray(), 0, frame.Count)
        output.Flush()
    End Sub

    Private Function ReadBytes(count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = input.Read(buffer, done, count - done)
            If n <= 0 Then End
            done += n
        End While
        Return buffer
    End Function
End Module

''' <summary>
''' One expansion board's tag: answers a command with its reply data and sets the status.
''' </summary>
Public Interface IShield
    Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte()
End Interface
