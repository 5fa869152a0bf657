' Computes ISO 14443-3 CRC_A and CRC_B check values, from either a byte array with a length or a
' hex string, and returns each value as four hex digits. All four CRC functions run the same
' byte-wise shift-and-xor update on a two-byte register. They differ only in the start value and
' in whether the result is complemented. The helper functions below emulate 16-bit shifts on
' Integer values and reverse bit order, and the update relies on the left shifts being masked to 8
' bits.
Option Explicit On
Module module_CRC
    ''' <summary>
    ''' Only the first inLen bytes of inData are used; with an inLen of zero no byte is processed
    ''' and the result is the reversed start value, "6363".
    ''' </summary>
    Public Function strCRC16_A(ByVal inData() As Byte, ByVal inLen As Long) As String
        ' Return coded ISO 14443.3 {pkt}, Type A, CRC_A.
        Dim arData(), i, nResult As Integer
        Dim cCRC(2) As Byte
        Dim wLen As Long
        Dim ucBuf As Byte
        Dim uchar, ucTemp As Integer
        Dim szData(30) As Byte

        wLen = inLen
        ReDim arData(wLen - 1)
        For i = 0 To inLen - 1
            arData(i) = inData(i)
        Next

        ' 0xC6 is 0x63 with its bits reversed; every input byte is reversed too, so the register
        ' works in reversed bit order until the final reversal below.
        cCRC(0) = &HC6
        cCRC(1) = &HC6

        ' For each byte the two register bytes are swapped, the data is xored into cCRC(1), and
        ' cCRC(1) is folded back in with shifts of 4, 4, 3 and 5 places; this is the
        ' byte-at-a-time form of the 0x1021 polynomial, with cCRC(0) as the high byte.
        For i = 0 To wLen - 1
            uchar = arData(i)
            ucBuf = uiReverseByte(uchar)
            ucTemp = cCRC(1)
            cCRC(1) = ucBuf Xor cCRC(0)
            cCRC(0) = CByte(ucTemp)
            uchar = cCRC(1)
            cCRC(1) = CByte(cCRC(1) Xor uiShiftRightBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftLeftBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftRightBy3(uchar))
            cCRC(1) = CByte(cCRC(1) Xor uiShiftLeftBy5(uchar))
        Next


        ' Reversing each register byte undoes the bit reversal applied to the input and the start
        ' value.
        uchar = cCRC(0)
        cCRC(0) = CByte(uiReverseByte(uchar))
        uchar = cCRC(1)
        cCRC(1) = CByte(uiReverseByte(uchar))


        ' Put them on return packet.
        szData(0) = cCRC(1)  ' Low first.
        szData(1) = cCRC(0)

        ' i2hhh pads each byte to two digits, so the string always has four characters, cCRC(0)'s
        ' digits first; a byte of 7 becomes "07".
        Return i2hhh(CLng(szData(1)), 2) & i2hhh(CLng(szData(0)), 2)

    End Function
    ''' <summary>
    ''' Same calculation as strCRC16_A, but the frame arrives as a hex string whose spaces are
    ''' removed first, so "02 00" and "0200" give the same CRC.
    ''' </summary>
    Public Function strCRC16A(ByVal strFrameBytes As String) As String
        Dim arData() As Byte, i As Integer
        Dim cCRC(2) As Byte
        Dim ucBuf, Buf() As Byte
        Dim wLen As Long
        Dim ucTemp, uchar As Integer
        Dim szData(30) As Byte

        ' A pair that is not valid hex makes the conversion throw; the handler then ends the
        ' function without assigning it, so the caller gets Nothing instead of a CRC.
        On Error GoTo err_handler

        strFrameBytes = Replace(strFrameBytes, " ", "")        'delete spaces in the data bytes string
        ' Two hex characters make one byte, so "0A1B" gives a length of 2.
        wLen = Len(strFrameBytes) / 2
        ReDim arData(wLen)
        For i = 0 To wLen - 1
            arData(i) = CInt("&h" & Mid(strFrameBytes, i * 2 + 1, 2))
        Next

        cCRC(0) = &HC6
        cCRC(1) = &HC6

        For i = 0 To wLen - 1
            uchar = arData(i)
            ucBuf = uiReverseByte(uchar)
            ucTemp = cCRC(1)
            cCRC(1) = ucBuf Xor cCRC(0)
            cCRC(0) = CByte(ucTemp)
            uchar = cCRC(1)
            cCRC(1) = CByte(cCRC(1) Xor uiShiftRightBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftLeftBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftRightBy3(uchar))
            cCRC(1) = CByte(cCRC(1) Xor uiShiftLeftBy5(uchar))
        Next


        uchar = cCRC(0)
        cCRC(0) = CByte(uiReverseByte(uchar))
        uchar = cCRC(1)
        cCRC(1) = CByte(uiReverseByte(uchar))

        ' Put them on return packet.
        szData(0) = cCRC(1)  ' Low first.
        szData(1) = cCRC(0)

        strCRC16A = i2hhh(CLng(szData(1)), 2) & i2hhh(CLng(szData(0)), 2)
        Exit Function

err_handler:

    End Function

    ''' <summary>
    ''' CRC_B form of strCRC16_A: the start value 0xFFFF is unchanged by bit reversal, and the final
    ''' bytes are complemented, so an inLen of zero gives "0000".
    ''' </summary>
    Public Function strCRC16_B(ByVal inData() As Byte, ByVal inLen As Long) As String
        ' Return coded ISO 14443.3 {pkt}, Type B, CRC_B.

        Dim arData(), i As Integer
        Dim cCRC(2) As Byte
        Dim wLen As Long
        Dim ucBuf As Byte
        Dim uchar, ucTemp As Integer
        Dim szData(30) As Byte

        wLen = inLen
        ReDim arData(wLen - 1)
        For i = 0 To inLen - 1
            arData(i) = inData(i)
        Next

        cCRC(0) = &HFF
        cCRC(1) = &HFF

        For i = 0 To inLen - 1
            uchar = CInt(inData(i))
            ucBuf = uiReverseByte(uchar)
            ucTemp = cCRC(1)
            cCRC(1) = ucBuf Xor cCRC(0)
            cCRC(0) = CByte(ucTemp)
            uchar = CInt(cCRC(1))
            cCRC(1) = cCRC(1) Xor uiShiftRightBy4(uchar)
            uchar = CInt(cCRC(1))
            cCRC(0) = cCRC(0) Xor uiShiftLeftBy4(uchar)
            uchar = CInt(cCRC(1))
            cCRC(0) = cCRC(0) Xor uiShiftRightBy3(uchar)
            cCRC(1) = cCRC(1) Xor uiShiftLeftBy5(uchar)
        Next


        uchar = CInt(cCRC(0))
        cCRC(0) = CByte(uiReverseByte(uchar))
        uchar = CInt(cCRC(1))
        cCRC(1) = CByte(uiReverseByte(uchar))


        ' Put them on return packet.
        szData(0) = CByte(Not cCRC(1))  ' Low first. (one's complement)
        szData(1) = CByte(Not cCRC(0))


        ' Not flips every bit of each reversed register byte, as CRC_B requires; as in CRC_A, the
        ' digits from cCRC(0) come first.
        Return i2hhh(CLng(szData(1)), 2) & i2hhh(CLng(szData(0)), 2)


    End Function

    ''' <summary>
    ''' Hex string form of strCRC16_B, with the same space removal and the same Nothing result when
    ''' a pair is not hex.
    ''' </summary>
    Public Function strCRC16B(ByVal strFrameBytes As String) As String
        Dim i, nResult As Integer
        Dim cCRC(2) As Byte
        Dim ucBuf, Buf() As Byte
        Dim wLen As Long
        Dim ucTemp, uchar As Integer
        Dim arData() As Byte
        Dim szData(30) As Byte

        On Error GoTo err_handler

        strFrameBytes = Replace(strFrameBytes, " ", "")        'delete spaces in the data bytes string
        wLen = Len(strFrameBytes) / 2
        ReDim arData(wLen)
        For i = 0 To wLen - 1
            arData(i) = CInt("&h" & Mid(strFrameBytes, i * 2 + 1, 2))
        Next

        cCRC(0) = &HFF
        cCRC(1) = &HFF

        For i = 0 To wLen - 1
            uchar = arData(i)
            ucBuf = uiReverseByte(uchar)
            ucTemp = cCRC(1)
            cCRC(1) = ucBuf Xor cCRC(0)
            cCRC(0) = CByte(ucTemp)
            uchar = cCRC(1)
            cCRC(1) = CByte(cCRC(1) Xor uiShiftRightBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftLeftBy4(uchar))
            uchar = cCRC(1)
            cCRC(0) = CByte(cCRC(0) Xor uiShiftRightBy3(uchar))
            cCRC(1) = CByte(cCRC(1) Xor uiShiftLeftBy5(uchar))
        Next


        uchar = cCRC(0)
        cCRC(0) = CByte(uiReverseByte(uchar))
        uchar = cCRC(1)
        cCRC(1) = CByte(uiReverseByte(uchar))

        ' Put them on return packet.
        szData(0) = CByte(Not cCRC(1))  ' Low first. // one's compliment.
        szData(1) = CByte(Not cCRC(0))        ' High last.

        strCRC16B = i2hhh(CLng(szData(1)), 2) & i2hhh(CLng(szData(0)), 2)
        Exit Function

err_handler:

    End Function

    ''' <summary>
    ''' Mirrors the low 8 bits of X: each pass shifts the result left and moves in the lowest
    ''' remaining bit, so &amp;H01 gives &amp;H80 and &amp;H63 gives &amp;HC6; bits above the low 8
    ''' are ignored.
    ''' </summary>
    Public Function uiReverseByte(ByVal X As Integer) As Integer
        Dim i, x1 As Integer

        uiReverseByte = 0
        x1 = X And &HFF
        For i = 0 To 7
            uiReverseByte *= 2
            uiReverseByte = uiReverseByte Or (x1 And 1) : x1 \= 2
        Next
    End Function

    ''' <summary>
    ''' Logical right shift of a 16-bit value held in an Integer: bit 15 is masked off before
    ''' dividing and put back as bit 11, so &amp;H8000 gives &amp;H0800.
    ''' </summary>
    Public Function uiShiftRightBy4(ByVal X As Integer) As Integer
        uiShiftRightBy4 = (X And &H7FFF) \ 16
        If (X And &H8000) <> 0 Then uiShiftRightBy4 = uiShiftRightBy4 Or &H800


    End Function
    ''' <summary>
    ''' Left shift by 4 kept to one byte, so &amp;H3C gives &amp;HC0; the CRC update depends on this
    ''' truncation.
    ''' </summary>
    Public Function uiShiftLeftBy4(ByVal X As Integer) As Integer
        uiShiftLeftBy4 = (X And &H7FFF) * 16
        uiShiftLeftBy4 = uiShiftLeftBy4 And &HFF
    End Function

    ''' <summary>
    ''' Dividing by 4 and then by 2 shifts right by 3 bits, so &amp;HF0 gives &amp;H1E.
    ''' </summary>
    Public Function uiShiftRightBy3(ByVal X As Integer) As Integer
        uiShiftRightBy3 = ((X And &H7FFF) \ 4) \ 2            '((x and 0x7fff) >> 2) >> 1;

        uiShiftRightBy3 = uiShiftRightBy3 And &HFF
    End Function

    ''' <summary>
    ''' Left shift by 3 kept to one byte, so &amp;H21 gives &amp;H108, which is masked to &amp;H08.
    ''' </summary>
    Public Function uiShiftLeftBy3(ByVal X As Integer) As Integer
        uiShiftLeftBy3 = (X And &H7FFF) * 4 * 2
        uiShiftLeftBy3 = uiShiftLeftBy3 And &HFF
    End Function


    ''' <summary>
    ''' Left shift by 5 kept to one byte, so &amp;H0F gives &amp;H1E0, which is masked to &amp;HE0.
    ''' </summary>
    Public Function uiShiftLeftBy5(ByVal X As Integer) As Integer
        uiShiftLeftBy5 = (X And &H7FFF) * &H10 * 2                   '((x & 0x7fff) << 4) << 1;
        uiShiftLeftBy5 = uiShiftLeftBy5 And &HFF
    End Function

    ''' <summary>
    ''' Logical right shift of a 16-bit value by 8, returning its high byte; bit 15 reappears as bit
    ''' 7, so &amp;H8100 gives &amp;H81.
    ''' </summary>
    Public Function uiShiftRightBy8(ByVal X As Integer) As Integer
        uiShiftRightBy8 = (X And &H7FFF) \ &H100          '(low 15 bits) / 256.
        If (X And &H8000) <> 0 Then uiShiftRightBy8 = uiShiftRightBy8 Or &H80

    End Function

End Module
