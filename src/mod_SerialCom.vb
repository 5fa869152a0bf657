' Drives a serial link to a NUCLEO board using a framed byte protocol: two address bytes, a
' command or status byte, a two-byte data length, data, a checksum and a 0xF0 end marker. Where
' the module computes the checksum, all frame bytes then sum to 0 modulo 256.
' Check_NucleoBoard_on_SerialPortCom configures and opens the single shared _serialPort and sends
' a ping frame. SerialSendReceiveData then turns a hex string into a frame, writes it and shows
' the reply fields on frm_X_NUCLEO_CONNECTION. Reads poll BytesToRead while pumping UI messages,
' then hand the actual Read to a worker thread through serialread and classcom's shared fields.
' ByteStuffingProcess and ReverseByteStuffingProcess escape and restore 0xF0 and 0xF1, and
' DisplayLog_ErrorDetected turns reply status codes into log text.
Imports System.IO.Ports
Imports System.Threading

Module mod_SerialCom
    ''' <summary>
    ''' Hex text for the first byte of the ping frame; CByte("&amp;h" &amp; ...) turns "32" into
    ''' 0x32 (50).
    ''' </summary>
    Public Const cPC_SW_Address As String = "32"
    Public Const cSTM32_NFC01_FW_Address As String = "B1"
    Public Const cSTM32_NFC02_FW_Address As String = "B2"
    Public Const cSTM32_NFC04_FW_Address As String = "B4"
    ''' <summary>
    ''' Copied into each new port in Check_NucleoBoard_on_SerialPortCom, so changing it later does
    ''' not affect a port that is already open.
    ''' </summary>
    Public Baudrate As Integer = 115200

    ''' <summary>
    ''' The one port used by every routine here. It is Nothing until
    ''' Check_NucleoBoard_on_SerialPortCom creates it, and that routine replaces it with a new
    ''' instance on each call.
    ''' </summary>
    Public WithEvents _serialPort As SerialPort
    ''' <summary>
    ''' While True, OpenSerialPortCom returns False without opening; only a CloseSerialPortCom that
    ''' does not throw resets it.
    ''' </summary>
    Public IsSerialPortComOpened As Boolean = False
    ''' <summary>
    ''' Completion flag shared across threads: the worker in classcom.read_Serial_PortCom sets it,
    ''' and serialread polls it and then clears it.
    ''' </summary>
    Public IsSerialPortComReadOK As Boolean = False
    Const SerialPortComReadTrialsNumbers = 1
    ''' <summary>
    ''' Milliseconds; used for the port's read and write timeouts and as the Join wait for each read
    ''' thread in serialread.
    ''' </summary>
    Const SerialPortComReadWaitingTime = 500

    ''' <summary>
    ''' Returns True only when the port opens and the 7-byte reply to a ping frame carries
    ''' CMD_Reply_OK in its status byte at index 2.
    ''' </summary>
    Public Function Check_NucleoBoard_on_SerialPortCom(SelectedSerialPortComName As String) As Boolean
        Dim intBufferSizeResponse As Integer
        Dim bytResponseBuffer() As Byte
        Dim abytAscii() As Byte

        ' A fresh SerialPort on every call, so the settings below always apply; the previous
        ' instance is not closed here.
        _serialPort = New SerialPort

        With _serialPort
            .BaudRate = Baudrate
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .StopBits = IO.Ports.StopBits.One
            .Handshake = IO.Ports.Handshake.None
            .ReadBufferSize = 512
            .WriteBufferSize = 512
            .ReadTimeout = SerialPortComReadWaitingTime 'Milliseconds
            .WriteTimeout = SerialPortComReadWaitingTime
        End With


        ' Only warns; the open attempt still follows and fails on its own if the name is not a
        ' present port.
        If SerialPort.GetPortNames.Length = 0 Then
            MsgBox(("There are no Com Ports detected!"))
        End If

        'Open Selected Serial Com Port defined by user
        IsSerialPortComOpened = OpenSerialPortCom(SelectedSerialPortComName)

        If IsSerialPortComOpened = True Then

            ' Must be set before writing, because SerialPortCom_write skips the write while
            ' _NucleoBoard is False. It stays True even if the ping then fails.
            _NucleoBoard = True

            ' Drops stale bytes so the read below sees only this reply.
            _serialPort.DiscardInBuffer()
            _serialPort.DiscardOutBuffer()

            'redimension array
            ReDim abytAscii(511)
            ' ReDim zero-fills, so if the read times out and stores nothing, index 2 stays 0 for
            ' the status test.
            ReDim bytResponseBuffer(511)

            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_Ping, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(0, 4)

            ' Seven bytes in the order SerialSendReceiveData uses to split replies: address byte,
            ' 0x00, command, two-byte length of 0, a byte in the checksum position, and the 0xF0
            ' end marker.
            abytAscii(0) = CByte("&h" & cPC_SW_Address)
            abytAscii(1) = &H0
            abytAscii(2) = cCMD_Ping
            abytAscii(3) = &H0
            abytAscii(4) = &H0
            abytAscii(5) = &HCD
            abytAscii(6) = &HF0

            SerialPortCom_write(abytAscii, 0, 7)

            delay(1)

            ' Expects exactly 7 bytes. The returned value is not checked, so success depends on
            ' the status byte alone.
            intBufferSizeResponse = SerialPortCom_read(bytResponseBuffer, 7)

            'checkk Status
            If bytResponseBuffer(2) = CMD_Reply_OK Then

                Return True
            Else

                Return False
            End If
        Else
            'com port nt open
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns True only if this call opened the port. An exception from Open, such as a wrong name
    ''' or a port in use, becomes False instead of propagating.
    ''' </summary>
    Public Function OpenSerialPortCom(PortComName As String) As Boolean
        Dim ex As Exception

        _serialPort.PortName = PortComName

        ' Tests the module flag rather than _serialPort.IsOpen; Check_NucleoBoard_on_SerialPortCom
        ' stores the result back into that flag.
        If IsSerialPortComOpened = False Then
            Try
                _serialPort.Open()
                Return _serialPort.IsOpen
            Catch ex
                Return False
            End Try
        Else
            'port already Opened
            Return False
        End If
    End Function
    ''' <summary>
    ''' Disposes and then closes. IsSerialPortComOpened is cleared only when no exception occurs, so
    ''' after a failure OpenSerialPortCom keeps refusing to open until the flag is reset.
    ''' </summary>
    Public Sub CloseSerialPortCom()
        _serialPort.Dispose()
        Try
            _serialPort.Close()
            IsSerialPortComOpened = False
        Catch ex As Exception
            MsgBox("Error Close: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sends strRequest as a frame with checksum and 0xF0 appended, reads a reply of nbBytesUART
    ''' bytes and splits it onto the form. Returns the data bytes as space-separated hex text, which
    ''' stays empty when the read returns 0 or a last index of 5 or less.
    ''' </summary>
    Public Function SerialSendReceiveData(strRequest As String, nbBytesUART As UInt32) As String

        Dim abytRequestWithoutByteStuffing() As Byte
        Dim abytResponseWithByteStuffing() As Byte
        Dim abytResponseWithoutByteStuffing() As Byte
        Dim strTemp As String
        Dim checksum As Integer
        Dim lngRequestLen As UInt32
        Dim intBufferSizeResponse As Integer
        Dim i As UInt32
        Dim j As Long

        'redimension array
        ReDim abytRequestWithoutByteStuffing(511)
        ReDim abytResponseWithoutByteStuffing(511)
        ReDim abytResponseWithByteStuffing(511)

        ' Starting at 0x100 and subtracting every byte leaves a low byte that brings the frame's
        ' byte sum to 0 modulo 256. Example: 32 00 gives 0x100 - 0x32 = 0xCE; 32 F0 gives -0x22,
        ' which And &HFF turns into 0xDE.
        checksum = &H100

        'clear display field
        frm_X_NUCLEO_CONNECTION.txtFrameResponsePCDevAdd.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseMicroDevAdd.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseDATALEN.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseChecksum.Text = ""
        frm_X_NUCLEO_CONNECTION.txtFrameResponseEOF.Text = ""

        'Compute length of request
        lngRequestLen = CUInt(Len(strRequest) / 2)

        'Convert strRequest into abytRequestWithoutByteStuffing Buffer
        For j = 0 To lngRequestLen - 1
            ' Convert.ToByte with base 16 throws on a pair that is not hex, and nothing here
            ' catches it.
            abytRequestWithoutByteStuffing(j) = Convert.ToByte(Mid(strRequest, 1 + j * 2, 2), 16)
            checksum = checksum - abytRequestWithoutByteStuffing(j)
        Next j

        'compute Checksum
        abytRequestWithoutByteStuffing(lngRequestLen) = CByte(checksum And &HFF)
        lngRequestLen = lngRequestLen + 1

        ' End-of-frame marker after the checksum; this frame is written without byte stuffing.
        abytRequestWithoutByteStuffing(lngRequestLen) = &HF0
        lngRequestLen = lngRequestLen + 1

        'Display Request Checksum and EOF
        frm_X_NUCLEO_CONNECTION.txtFrameRequestChecksum.Text = i2hhh(abytRequestWithoutByteStuffing(lngRequestLen - 2), 2)
        frm_X_NUCLEO_CONNECTION.txtFrameRequestEOF.Text = i2hhh(abytRequestWithoutByteStuffing(lngRequestLen - 1), 2)

        'write buffer
        SerialPortCom_write(abytRequestWithoutByteStuffing, 0, lngRequestLen)

        ' The value is the reply's last index (see SerialPortCom_read), not its length, which is
        ' why the checksum is taken at size - 1 and the EOF at size.
        intBufferSizeResponse = SerialPortCom_read(abytResponseWithoutByteStuffing, nbBytesUART)

        If intBufferSizeResponse >= 5 Then

            'Convert in string the values of abytRespons, in order to display them on the good window
            frm_X_NUCLEO_CONNECTION.txtFrameResponseMicroDevAdd.Text = i2hhh(abytResponseWithoutByteStuffing(0), 2)
            frm_X_NUCLEO_CONNECTION.txtFrameResponsePCDevAdd.Text = i2hhh(abytResponseWithoutByteStuffing(1), 2)
            frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = i2hhh(abytResponseWithoutByteStuffing(2), 2)
            frm_X_NUCLEO_CONNECTION.txtFrameResponseDATALEN.Text = i2hhh(abytResponseWithoutByteStuffing(3), 2) & i2hhh(abytResponseWithoutByteStuffing(4), 2)
            ' Data lies at indexes 5 to last - 2. Example: nbBytesUART 9 gives last index 8, so
            ' data is at 5 and 6, the checksum at 7 and the EOF at 8.
            If intBufferSizeResponse > 5 Then
                For i = 5 To intBufferSizeResponse - 2
                    frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text & i2hhh(abytResponseWithoutByteStuffing(i), 2) & " "

                Next i
            End If
            frm_X_NUCLEO_CONNECTION.txtFrameResponseChecksum.Text = i2hhh(abytResponseWithoutByteStuffing(intBufferSizeResponse - 1), 2)
            frm_X_NUCLEO_CONNECTION.txtFrameResponseEOF.Text = i2hhh(abytResponseWithoutByteStuffing(intBufferSizeResponse), 2)
        End If


        Return frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text

    End Function
    ''' <summary>
    ''' Exceptions, including a write timeout after SerialPortComReadWaitingTime, are shown in a
    ''' message box rather than thrown.
    ''' </summary>
    Public Sub SerialPortCom_write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
        Dim ex As Exception
        Try
            If _NucleoBoard = True Then

                _serialPort.Write(buffer, offset, count)

            End If
        Catch ex
            MsgBox("Error write: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Waits until exactly nbyte bytes are queued, then copies them into bufferReadData from index
    ''' 0. The buffer needs at least nbyte + 1 elements, because index nbyte is preset to 255.
    ''' </summary>
    Public Function SerialPortCom_read(ByVal bufferReadData() As Byte, nbyte As Integer) As UInt32
        Dim Timeout As Stopwatch
        Dim TimeOutString As String

        Dim i As UInt32
        Dim lngMaxCommunicationTimeout As UInt32

        bufferReadData(nbyte) = 255

        'Initialization
        i = 0
        lngMaxCommunicationTimeout = 5000
        TimeOutString = ""
        Timeout = New Stopwatch
        Timeout.Start()

        ' Busy-waits up to 5000 ms while DoEvents keeps the form responsive. The wait ends early
        ' only on an exact count, so a reply longer than nbyte runs to the full timeout.
        While (_serialPort.BytesToRead <> nbyte And (Timeout.Elapsed < TimeSpan.FromMilliseconds(lngMaxCommunicationTimeout)))
            TimeOutString = TimeOutString & "/"
            System.Windows.Forms.Application.DoEvents()
        End While

        Timeout.Stop()

        'Read Serial Port Com depending on amount byte in USBPort
        If _serialPort.BytesToRead = 0 Then
            addLineLogWithoutNumber("Reader Timeout. Please verify USB communication")
            _serialPort.DiscardOutBuffer()
            _serialPort.DiscardInBuffer()
            Return 0
        ElseIf (_serialPort.BytesToRead <> nbyte) Then

            serialread(bufferReadData, 0, nbyte)
            addLineLogWithoutNumber("Error on amount of byte in USB buffer")
            _serialPort.DiscardOutBuffer()
            _serialPort.DiscardInBuffer()

        End If
        If _serialPort.BytesToRead = nbyte Then
            serialread(bufferReadData, 0, nbyte)
        Else
            addLineLogWithoutNumber("Timeout Reader. Please verify USB communication")
            _serialPort.DiscardInBuffer()
            _serialPort.DiscardInBuffer()
        End If

        ' Returns the index of the last expected byte, not a count, or 0 when nothing arrived. With
        ' nbyte = 7 it returns 6, so callers read index 6 as EOF and index 5 as checksum.
        Return nbyte - 1

    End Function
    ''' <summary>
    ''' Accepts replies that arrive in pieces. It reads whatever is queued, then keeps appending
    ''' until the last stored byte is the 0xF0 end marker or three reads have been made. Returns the
    ''' total byte count, unlike SerialPortCom_read, which returns a last index.
    ''' </summary>
    Public Function SerialPortCom_read_NEW(ByVal bufferReadData() As Byte, lngExpetedBytesNumber As Integer) As UInt32
        Dim Timeout As Stopwatch
        Dim TimeOutString As String

        Dim intByteAmountInUSBPortCom As Integer
        Dim intCorrectedByteAmount As Integer
        Dim i As UInt32
        Dim lngMaxCommunicationTimeout As UInt32
        Dim lngExactByteNumberExpected As Long
        Dim lngLoopNumber As Long

        bufferReadData(lngExpetedBytesNumber) = 255

        'Initialization
        i = 0
        lngMaxCommunicationTimeout = 5000
        lngExactByteNumberExpected = 0
        lngLoopNumber = 0
        TimeOutString = ""
        Timeout = New Stopwatch
        Timeout.Start()

        ' This wait ends on at least the expected count, so a longer reply is taken at once
        ' without running to the timeout.
        While (_serialPort.BytesToRead < lngExpetedBytesNumber And (Timeout.Elapsed < TimeSpan.FromMilliseconds(lngMaxCommunicationTimeout)))
            TimeOutString = TimeOutString & "/"
            System.Windows.Forms.Application.DoEvents()
        End While
        addLineLogWithoutNumber("START")
        Timeout.Stop()

        'Read Serial Port Com depending on amount byte in USBPort
        intByteAmountInUSBPortCom = _serialPort.BytesToRead

        If intByteAmountInUSBPortCom = 0 Then
            addLineLogWithoutNumber("Reader Timeout. Please verify USB communication")
            _serialPort.DiscardOutBuffer()
            _serialPort.DiscardInBuffer()
        ElseIf (intByteAmountInUSBPortCom < lngExpetedBytesNumber) Then

            ' Reads everything present at the running offset, which is 0 on this first pass.
            serialread(bufferReadData, lngExactByteNumberExpected, intByteAmountInUSBPortCom)
            addLineLogWithoutNumber("Error on amount of byte in USB buffer (less bytes)")
            addLineLogWithoutNumber("OK 1")

        End If
        If intByteAmountInUSBPortCom >= lngExpetedBytesNumber Then

            serialread(bufferReadData, lngExactByteNumberExpected, intByteAmountInUSBPortCom)
            addLineLogWithoutNumber("OK 2")
        Else
            addLineLogWithoutNumber("Timeout Reader. Please verify USB communication")

        End If
        lngLoopNumber = lngLoopNumber + 1
        lngExactByteNumberExpected = lngExactByteNumberExpected + intByteAmountInUSBPortCom
        intCorrectedByteAmount = intCorrectedByteAmount + intByteAmountInUSBPortCom

        ' intCorrectedByteAmount starts at 0 by default, and OrElse stops the index from becoming
        ' -1 when nothing has been read. lngLoopNumber is already 1, so at most two extra reads
        ' follow. Example: expecting 7, with 4 bytes arriving before the timeout and then 3 more.
        ' The first pass stores 4 at offset 0, the next stores 3 at offset 4 for a total of 7, and
        ' the loop stops if index 6 holds 0xF0.
        While ((intCorrectedByteAmount = 0 OrElse bufferReadData(intCorrectedByteAmount - 1) <> &HF0) And lngLoopNumber < 3)

            TimeOutString = ""
            Timeout = New Stopwatch
            Timeout.Start()

            ' Each extra pass waits up to 5000 ms for any byte at all.
            While (_serialPort.BytesToRead <= 0 And (Timeout.Elapsed < TimeSpan.FromMilliseconds(lngMaxCommunicationTimeout)))
                TimeOutString = TimeOutString & "/"
                System.Windows.Forms.Application.DoEvents()
            End While

            Timeout.Stop()

            'Read Serial Port Com depending on amount byte in USBPort
            intByteAmountInUSBPortCom = _serialPort.BytesToRead

            If intByteAmountInUSBPortCom = 0 Then
                addLineLogWithoutNumber("Reader Timeout. Please verify USB communication")

            ElseIf (intByteAmountInUSBPortCom < lngExpetedBytesNumber) Then

                serialread(bufferReadData, lngExactByteNumberExpected, intByteAmountInUSBPortCom)
                addLineLogWithoutNumber("Error on amount of byte in USB buffer (less bytes)")
            End If
            If intByteAmountInUSBPortCom >= lngExpetedBytesNumber Then

                serialread(bufferReadData, lngExactByteNumberExpected, intByteAmountInUSBPortCom)
                addLineLogWithoutNumber("OK 3")
            Else
                addLineLogWithoutNumber("Timeout Reader. Please verify USB communication")
            End If
            lngLoopNumber = lngLoopNumber + 1
            lngExactByteNumberExpected = lngExactByteNumberExpected + intByteAmountInUSBPortCom
            intCorrectedByteAmount = intCorrectedByteAmount + intByteAmountInUSBPortCom


        End While

        Return intCorrectedByteAmount

    End Function
    ''' <summary>
    ''' Runs the blocking SerialPort.Read on a worker thread so the caller waits only for the Join
    ''' limit. Arguments travel through classcom's shared fields, so calls must not overlap.
    ''' </summary>
    Public Sub serialread(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
        Dim serialreadThreadSavedata As Thread
        Dim serialCounterTempDownload As UInt32 = 0

        Dim ex As Exception

        classcom.buffer = buffer
        classcom.offset = offset
        classcom.size = count


        ' At most two worker threads are started per call, each given SerialPortComReadWaitingTime
        ' (500 ms) to finish. A Join that times out does not stop a worker still blocked in Read.
        While Not IsSerialPortComReadOK
            Try
                serialreadThreadSavedata = New Thread(AddressOf classcom.read_Serial_PortCom)
                serialreadThreadSavedata.Start()
                serialreadThreadSavedata.Join(SerialPortComReadWaitingTime)
                serialCounterTempDownload += 1
            Catch ex
                MsgBox("Error write: " + ex.Message)
            End Try
            If serialCounterTempDownload > 1 Then

                addLineLogWithoutNumber("USB communication error")
                Exit While
            End If
        End While
        serialCounterTempDownload = 0
        ' Cleared so the next call waits afresh.
        IsSerialPortComReadOK = False
    End Sub

    ''' <summary>
    ''' Carries the buffer, offset and size to the worker thread, because a ThreadStart delegate
    ''' takes no arguments.
    ''' </summary>
    Public Class classcom

        Public Shared buffer() As Byte
        Public Shared size As Integer
        Public Shared offset As Integer

        Public Shared Sub read_Serial_PortCom()
            Dim ex As Exception

            Try
                ' Blocks up to the port's ReadTimeout. The flag is set only if Read returns
                ' without throwing; exceptions are swallowed, so serialread's loop decides what
                ' happens next.
                _serialPort.Read(buffer, offset, size)
                IsSerialPortComReadOK = True
            Catch ex

            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Undoes ByteStuffingProcess: F1 F1 becomes F1, F1 F2 becomes F0, and any other byte is
    ''' copied. Returns the unstuffed length. Example: 05 F1 F2 F0 with nbBytes 4 gives 05 F0 F0 and
    ''' returns 3.
    ''' </summary>
    Public Function ReverseByteStuffingProcess(abytResponseWithByteStuffing As Byte(), nbBytes As UInt32, abytResponseWithoutByteStuffing As Byte()) As UInt32
        Dim abytAscii() As Byte
        Dim intChecksum As Integer
        Dim lngRequestLen As UInt32
        Dim lngCounter1 As Long
        Dim lngCounter2 As UInt32

        intChecksum = &H100
        ReDim abytAscii(511)

        lngRequestLen = nbBytes
        lngCounter2 = 0
        'Convert strRequest into abytRequestWithoutByteStuffing Buffer
        For lngCounter1 = 0 To lngRequestLen - 1
            ' Detect the present of sequence 0xF1F1 or 0xF1F2 inside frame
            If (abytResponseWithByteStuffing(lngCounter1) = &HF1 And abytResponseWithByteStuffing(lngCounter1 + 1) = &HF1) Then 'Present of Sequence &HF1F1
                ' Advancing the loop variable skips the escape's second byte.
                lngCounter1 = lngCounter1 + 1
                abytResponseWithoutByteStuffing(lngCounter2) = &HF1
                lngCounter2 = lngCounter2 + 1
            ElseIf (abytResponseWithByteStuffing(lngCounter1) = &HF1 And abytResponseWithByteStuffing(lngCounter1 + 1) = &HF2) Then 'Present of Sequence &HF1F2
                lngCounter1 = lngCounter1 + 1
                abytResponseWithoutByteStuffing(lngCounter2) = &HF0
                lngCounter2 = lngCounter2 + 1
            Else 'No F1F1 or F1F2 sequence has been detected
                abytResponseWithoutByteStuffing(lngCounter2) = abytResponseWithByteStuffing(lngCounter1)
                lngCounter2 = lngCounter2 + 1
            End If
        Next lngCounter1

        Return lngCounter2

    End Function

    ''' <summary>
    ''' Parses strRequest as hex, appends the checksum computed as in SerialSendReceiveData, escapes
    ''' 0xF0 as F1 F2 and 0xF1 as F1 F1, and ends with an unescaped 0xF0, so F0 appears only as the
    ''' end marker. Returns the total length written. Example: 32 F0 gets checksum 0xDE and becomes
    ''' 32 F1 F2 DE F0, returning 5.
    ''' </summary>
    Public Function ByteStuffingProcess(strRequest As String, abytRequestAfterByteStuffing As Byte()) As UInt32
        Dim abytAscii() As Byte
        Dim intChecksum As Integer
        Dim lngRequestLen As UInt32
        Dim lngCounter1 As Long
        Dim lngCounter2 As UInt32

        intChecksum = &H100
        ' Holds up to 1511 data bytes plus the checksum. The output array must fit up to twice
        ' that plus the end marker, since each escaped byte takes two.
        ReDim abytAscii(1511)

        'Compute length of request
        lngRequestLen = CUInt(Len(strRequest) / 2)

        'Convert strRequest into abytRequestWithoutByteStuffing Buffer
        For lngCounter1 = 0 To lngRequestLen - 1
            abytAscii(lngCounter1) = Convert.ToByte(Mid(strRequest, 1 + lngCounter1 * 2, 2), 16)
            intChecksum = intChecksum - abytAscii(lngCounter1)
        Next lngCounter1

        'compute Checksum
        abytAscii(lngRequestLen) = CByte(intChecksum And &HFF)
        lngRequestLen = lngRequestLen + 1

        'Byte stuffing : analyse the entire  buffer after entered with 0xF0 and add stuffing when present 0xF1 or 0xF0 data in frame buffer
        lngCounter2 = 0
        For lngCounter1 = 0 To lngRequestLen - 1
            If abytAscii(lngCounter1) = &HF0 Then
                abytRequestAfterByteStuffing(lngCounter2) = &HF1
                lngCounter2 = lngCounter2 + 1
                abytRequestAfterByteStuffing(lngCounter2) = &HF2
                lngCounter2 = lngCounter2 + 1
            ElseIf abytAscii(lngCounter1) = &HF1 Then
                abytRequestAfterByteStuffing(lngCounter2) = &HF1
                lngCounter2 = lngCounter2 + 1
                abytRequestAfterByteStuffing(lngCounter2) = &HF1
                lngCounter2 = lngCounter2 + 1
            Else
                abytRequestAfterByteStuffing(lngCounter2) = abytAscii(lngCounter1)
                lngCounter2 = lngCounter2 + 1
            End If
        Next lngCounter1

        abytRequestAfterByteStuffing(lngCounter2) = &HF0

        Return lngCounter2 + 1

    End Function

    ''' <summary>
    ''' Parses strErrorCode as hex, logs an abort line and then the matching description, and
    ''' returns that description. A string that is not valid hex makes CLng throw.
    ''' </summary>
    Public Function DisplayLog_ErrorDetected(strErrorCode As String) As String

        Dim strMessage As String
        Dim strShortMessage As String

        strShortMessage = " > Process aborted"
        LogModule.addLineLogWithoutNumber(strShortMessage)

        ' A code with no matching constant falls to Case Else, which echoes the raw code text.
        Select Case CLng("&h" & strErrorCode)

            Case CMD_Reply_PCAddrError
                strMessage = "Protocol communication error =  Wrong PC software address (System Error code 0x60)"
            Case CMD_Reply_STM32AddrError
                strMessage = "Protol communication error = Wrong NUCLEO BOARD Address (System Error code 0x61)"
            Case CMD_Reply_LengthError
                strMessage = "Protocol communication error = Length error (System Error code 0x62)"
            Case CMD_Reply_DeviceBusy
                strMessage = "ST25DV Device busy (System Error code 0x63)"
            Case CMD_Reply_WriteTimeout
                strMessage = "ST25DV write time out error (System Error code 0x64)"
            Case CMD_Reply_WriteNack
                strMessage = "ST25DV write error : NACK (System Error code 0x65)"
            Case CMD_Reply_CmdError
                strMessage = "Protocol communication error = CMD not recognized (System Error code 0x66)"
            Case Else
                strMessage = "System Error code " + strErrorCode + " received : No information "
        End Select

        LogModule.addLineLogWithoutNumber(" > " + strMessage)

        Return strMessage

    End Function

End Module
