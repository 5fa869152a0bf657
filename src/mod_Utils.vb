Option Explicit On
Module mod_Utils
    ''' <summary>
    ''' Both calls return nonzero on success, and the comparisons with False below treat zero as
    ''' failure.
    ''' </summary>
    Public Function QueryPerformanceCounter(ByRef X As Long) As Short
        X = Stopwatch.GetTimestamp()
        Return 1
    End Function
    Public Function QueryPerformanceFrequency(ByRef X As Long) As Short
        X = Stopwatch.Frequency
        Return 1
    End Function
    Public startcount As Boolean = True, stopcount As Boolean = False
    ''' <summary>
    ''' With startcount, stores the start tick in Ctr1 and returns 1. With stopcount, returns
    ''' seconds since the last start: 3,000,000 ticks at a 10,000,000 Hz frequency give 0.3. A
    ''' failed counter call returns 0.
    ''' </summary>
    Public Function countermicro(ByVal state As Boolean) As Double 'measures in counter counts from start to stop
        If state = startcount Then
            If QueryPerformanceCounter(Global_variables.Ctr1) = False Then ' when state=startcount it starts the counter
                Exit Function
            Else : Return 1
            End If
        End If
        If state = stopcount Then 'when state=stopcount it stops the counter and calculates resolution

            If QueryPerformanceCounter(Global_variables.Ctr2) = False Then 'second call for Ctr2 returns time in counter ticks
                Exit Function
            Else
                QueryPerformanceFrequency(Global_variables.Freq)
                Return (Global_variables.Ctr2 - Global_variables.Ctr1) / Global_variables.Freq ' resolution in counterticks divided by counterfrequency gives resolution in seconds

            End If
        End If

    End Function
    ''' <summary>
    ''' Waits delayfactor seconds while pumping messages. Event handlers can run during the wait,
    ''' and one that calls delay again restarts the shared start count.
    ''' </summary>
    Public Sub delay(ByVal delayfactor As Double)
        Dim time As Double
        Dim remaining As Double
        countermicro(startcount)       'starts the counter
        Do
            time = countermicro(stopcount)
            remaining = startcount - time
            Application.DoEvents()
        Loop Until time >= delayfactor
    End Sub

    ''' <summary>
    ''' Waits roughly ms_to_wait milliseconds by tick count. It sleeps 1 ms per pass so the loop
    ''' does not spin, while messages are still pumped.
    ''' </summary>
    Public Sub hbwait(ByVal ms_to_wait As Long)
        Dim stop_time As Double

        ' Set the stopping time.
        stop_time = Environment.TickCount + ms_to_wait

        ' Yield for the desired amount of time.
        Do While Environment.TickCount < stop_time
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub
    'check if is a hex value string
    Public Function IsHex(ByVal str As String) As Boolean
        ' True when "&H" plus str converts to a Long. A non-hex character, or a value too large
        ' for 64 bits, gives False.
        Try
            Dim lng As Long = CLng("&H" & str)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    'returns the value of the bit specified by position
    Public Function BitValue(ByVal word As Byte, ByVal position As Byte) As Byte
        ' Position 0 is the least significant bit, so &H05 at position 2 gives 1. Positions 8 to
        ' 31 always give 0.
        If (word And (1 << position)) = (1 << position) Then
            Return 1
        Else : Return 0
        End If
    End Function
    ''' <summary>
    ''' The character of a key code for the hex key filters: a keypad digit gives the same digit
    ''' as the main row.
    ''' </summary>
    Public Function HexKeyChar(ByVal k As Keys) As Char
        If k >= Keys.NumPad0 AndAlso k <= Keys.NumPad9 Then Return Chr(k - Keys.NumPad0 + Keys.D0)
        Return Chr(k)
    End Function
    ''' <summary>
    ''' fill sub-starts of byte=0 with respect to digit
    ''' </summary>
    ''' <remarks>
    ''' For example if digit=2 and i=0x7 returns "07"<br/>
    ''' for digit=4 and i=0x1A returns "001A"<br/>
    ''' for digit=2 and i=0xcc7 returns "CC7"
    ''' </remarks>
    Public Function i2hhh(ByVal i As Long, ByVal digit As Byte) As String
        ' Pads with zeros up to digit characters. A longer hex string is returned whole and never
        ' cut. A negative Long gives 16 two's-complement digits.
        Dim str As String = Hex(i)
        Select Case digit - Len(str)
            Case 0
                Return str
            Case 1
                Return "0" & str
            Case 2
                Return "00" & str
            Case 3
                Return "000" & str
            Case 4
                Return "0000" & str
            Case 5
                Return "00000" & str
            Case 6
                Return "000000" & str
            Case 7
                Return "0000000" & str
            Case Else
                Return str
        End Select
    End Function
    
    ''' <summary>
    ''' The last of eight characters is bit 0, so "00000101" gives "05". Missing positions and any
    ''' character other than "1" count as 0, so a short string fills the high bits: "101" gives
    ''' "A0".
    ''' </summary>
    Public Function strBits2Byte(ByVal strDataByte As String) As String
        Dim cValueTmp As Byte = 0
        For i = 0 To 7
            If Mid(strDataByte, 8 - i, 1) = "1" Then
                cValueTmp = cValueTmp + (2 ^ i)
            End If
        Next i
        strBits2Byte = i2hhh(cValueTmp, 2)

    End Function
    'begin new general function to analyse apdu returns code
    'input string apdu returns code as eq "9000"
    'returns the analysis of the different apdu returns codes
    'returns an empty string on success ("9000"), else a description of the code
    Public Function strReturnCodeAnalysis(ByVal strCode As String) As Object
        ' Matching is exact and case-sensitive, so "6a82" or any unlisted code returns "", the
        ' same as success.
        Select Case strCode
            Case "6200"
                Return "6200 : Error status"
            Case "6282"
                'The Le bytes were not all correctly received after data transfer (RQ_EXACT_NB_BYTE feature)
                Return "6282 : Offset+Le > LEN EF"
            Case "6300"
                'Incorrect password
                Return "6300 : Password is required"
            Case "63C0"
                'Incorrect password
                Return "63C0 : No retry available (Password)"
            Case "63C1"
                'Incorrect password
                Return "63C1 : Password incorrect (remains 1 trial)"
            Case "63C2"
                'Incorrect password
                Return "63C2 : Password incorrect (remains 2 trials)"
            Case "63C3"
                'Incorrect password
                Return "63C3 : Password incorrect (remains 3 trials)"
            Case "6581"
                'EEPROM failure
                Return "6581 : Write fail"
            Case "6700"
                'Wrong length
                Return "6700 : Wrong length"
            Case "6800"
                'The Le/Lc/CLA bytes are incorrect
                Return "6800 : CLA incorrect"
            Case "6981"
                'Command incompatible with file structure
                Return "6981 : Cmd incompatible with file structure (Lc error)"
            Case "6982"
                'Security status not satisfied
                Return "6982 : Security status not satisfied"
            Case "6984"
                'Reference data not usable
                Return "6984 : Reference data not usable"
            Case "6A80"
                'Incorrect Le/Lc parameters
                Return "6A80 : Incorrect param in cmd data field (Le>Mle or Lc>MLc)"
            Case "6A82"
                'File or application not found
                Return "6A82 : Appli/File not found"
            Case "6A84"
                'Memory cannot be found
                Return "6A84 : Offset+Lc > Max file size"
            Case "6A86"
                'P1P2 parameters incorrect
                Return "6A86 : incorrect P1/P2"
            Case "6B00"
                'P1P2 parameters incorrect
                Return "6B00 : Wrong P1 P2 parameters"
            Case "6D00"
                'The instruction is not supported
                Return "6D00 : INS not supported"
            Case "6E00"
                'The instruction class is not supported
                Return "6E00 : Class incorrect <> (00, A2)"
            Case "6F00"
                'Any other error
                Return "6F00 : Not precise diagnostics"
            Case "9000"
                'success
                Return ""
            Case "0010" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo vs M24SR COMMUICATION : PARAMETERS ERROR")
            Case "0011" 'STM32 Nucleo versus M24SR communication error
                Return ("I2C SESSION NOT OPENED OR I2C BUS DOWN")
            Case "0012" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo COMMUICATION : CRC ERROR")
            Case "0013" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo vs M24SR COMMUNICATION : NACK ERROR")
            Case "0014" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo vs M24SR COMMUNICATION : PARAMETER ERROR")
            Case "0015" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo vs M24SR COMMUNICATION : NB ATTEMPT ERROR")
            Case "0016" 'STM32 Nucleo versus M24SR communication error
                Return ("STM32 Nucleo vs M24SR COMMUNICATION : NO ACKNOWLEDGE ERROR")
            Case Else
                'codes not considered above return an empty string
                Return ""
        End Select
    End Function
End Module
