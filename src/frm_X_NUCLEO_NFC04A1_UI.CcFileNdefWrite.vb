' Reads and writes the capability container (CC file) at the start of the tag EEPROM and writes
' NDEF messages behind it, through ST25DV_read_data, Nucleo_ST25DV_READ and Nucleo_ST25DV_WRITE
' with hex-text addresses and data. Every transfer is judged by the shared text
' frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus, where "80" means success, and the result is
' shown in lblI2CcommunicationStatus. butCCfile_Click loads the CC bytes into txtCCFileByte0 to 7
' and sets the radio buttons, the 8-byte check box and the byte-3 bit boxes, whose own handlers
' then rewrite txtCCFileByte0 and txtCCFileByte3. butWriteCCfile_Click sends those text boxes
' back. Key handlers keep the EEPROM address boxes in hex.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the CC file first, then wraps the hex message in an NDEF TLV (03, length, message,
    ''' FE) and writes it in 4-byte areas right after the CC file, at 0x0004 for a 4-byte CC file or
    ''' 0x0008 for an 8-byte one. The body goes out with a zero length field, and the real length is
    ''' written last, only after every area write has succeeded. The result is "0" on success; every
    ''' early exit and any runtime error caught by On Error return Nothing.
    ''' </summary>
    Private Function WriteNDEFformatedMessage(ByVal strNDEFmessage As String) As String
        '
        'WRITE  NDEF formated message in EEPROM
        'Input : strNDEFmessage = message to write in EEPROM in NDEF raw format (see application note AN4311)
        '
        Dim strMySTDAddress4 As String
        Dim strMyLenOfMessage As String
        Dim strEEPROMread As String = ""
        Dim strMyEEPROMaddress As String
        Dim strMyAreaLen As String
        Dim lMyMemoryAddressinBytes As Long 'EEPROM data address in bytes
        Dim lMyLenOfMessageinBytes As Long
        Dim lEEPROMstdaddress As Long
        Dim lLenOfDataToRead As Long
        Dim lLengthOfAreasToWrite As Long
        Dim lMemoryAddress As Long
        Dim strI2CrdError As Boolean
        Dim strFormatedNDEFmessage As String
        Dim strFormatedNDEFmessage_8bytes As String
        ' Holds CC bytes as two-character hex strings: slots 0 to 3 from the first read and 4 to 7
        ' from the second.
        Dim strEEPROMdata(100) As String 'String variable containing data from I2C for EEPROM
        Dim iBufferEEPROMcounter As Long
        Dim lBufferEEPROMoffset As Long 'this variable is used in the for/next loop to scan each byte of data read from Buffer_EEPROM
        Dim iControl1 As Long 'Control area 1 (in decimal)
        Dim iControl2 As Long 'Control area 1 (in decimal)
        Dim iProprietaryCCfile As Integer 'Proprietaty CC file (in decimal)
        Dim iMemorySize As Integer 'M counter variable (in decimal)
        Dim iAccess As Integer
        Dim istrMessageLen As Long
        Dim IsMemorySizeCalculated As Boolean
        Dim IsWriteAccessRestricted As Boolean
        Dim IsReadOnlyModeEnabled As Boolean
        Dim IsReadWriteModeEnabled As Boolean
        Dim IsEXTENDEDCCfile As Boolean
        '
        Dim strI2Cresponse As String = ""
        IsWriteAccessRestricted = False
        IsReadWriteModeEnabled = False
        IsReadOnlyModeEnabled = False
        IsEXTENDEDCCfile = False
        iBufferEEPROMcounter = 0

        ' Any runtime error, such as CInt failing on a byte that is not hex, jumps to the label at
        ' the end. The function then returns Nothing without updating lblI2CcommunicationStatus.
        On Error GoTo Error_WriteNDEFformatedMessage
        '-----------------------------------------------------
        'Read CC file = EEPROM 4 bytes from address 0x0000
        'If ST25 with EXTENDED CC file,then perform an other remote read at address 0x0004
        '------------------------------------------------------
        addLineLogWithoutNumber("Read CC file 4 bytes address 0x " & i2hhh(lMyMemoryAddressinBytes, 4))
        lMyMemoryAddressinBytes = 0 '4 bytes at 0x0000
        ' The hex reply left in strEEPROMread is cut into two-character byte strings, e.g.
        ' "E1404000" gives E1, 40, 40 and 00 in slots 0 to 3.
        lEEPROMstdaddress = ST25DV_read_data(lMyMemoryAddressinBytes, 4, strEEPROMread)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
            addLineLogWithoutNumber("> Read Ok = " & strEEPROMread)
            lblI2CcommunicationStatus.Text = "OK"
            For index1 As Long = 0 To 3
                strEEPROMdata(lBufferEEPROMoffset + index1) = Mid(strEEPROMread, index1 * 2 + 1, 2)
            Next index1

        Else
            'display log Error when occured
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            Exit Function
        End If

        '-----------------------------
        'analyse EEPROM data read (in order to write
        '-------------------------------
        iProprietaryCCfile = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))

        ' Only E1 or E2 is accepted as the first byte. Any other value ends the function before
        ' anything is written. The memory layout itself is chosen by byte 2 below.
        If iProprietaryCCfile = &HE1 Then ' ST25 with standard CC file
            IsEXTENDEDCCfile = False
        ElseIf iProprietaryCCfile = &HE2 Then '@.. value is S25 with extended CC file
            IsEXTENDEDCCfile = True
        Else
            Exit Function
        End If

        'Byte 1
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iControl1 = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
        ' The low nibble of byte 1 must be 0, e.g. 40 passes and 41 stops the function before any
        ' write.
        If (iControl1 And 15) = 0 Then

        Else
            Exit Function
        End If
        'Byte 2
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iMemorySize = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter)) ' = EEPROM size 
        ' Byte 2 = 0 marks an 8-byte CC file. This flag later moves the NDEF area from 0x0004 to
        ' 0x0008 and triggers the second read at 0x0004.
        If iMemorySize = 0 Then '@... if Byte #2 = 00, then CC file is extended CC file (and memory area can be up tp 64 kbytes)
            IsMemorySizeCalculated = True
        Else
            IsMemorySizeCalculated = False
            '@.. if byte2 <>0, then 512 bits memory is organized in 64 areas of 8 bytes 
            lMyMemoryAddressinBytes = CLng("&h" & iMemorySize) * 8 'x 8 = one memory area is 8 bytes
        End If

        'Byte 3 : Access right
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iAccess = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
        If (iAccess And &H1) = 1 Then 'Bit 1 = write segments
            IsWriteAccessRestricted = True
        Else
            IsWriteAccessRestricted = False
        End If
        If (iAccess And &H8) = &H8 Then 'Bit 0x08 = RW segment
            IsReadWriteModeEnabled = True
        Else
            IsReadWriteModeEnabled = False
        End If
        If (iAccess And &H10) = &H10 Then 'Bit 0x10 = RO segment
            IsReadOnlyModeEnabled = True
        Else
            IsReadOnlyModeEnabled = False
        End If

        '------------------------------------------------
        'if ST25DV with extended CC file, then perform 
        '------------------------------------------------
        lBufferEEPROMoffset = lBufferEEPROMoffset + 4
        If (IsMemorySizeCalculated = True) Then
            lMyMemoryAddressinBytes = 4

            '---------------------------------------------
            'Perform a remote read = Read EEPROM 4 bytes from address 0x0004
            '---------------------------------------------
            addLineLogWithoutNumber("Read Extended CC file 4 bytes address 0x0004")
            ' This read overwrites lEEPROMstdaddress, so with an 8-byte CC file it is this call's
            ' return value that the length write depends on.
            lEEPROMstdaddress = ST25DV_read_data(lMyMemoryAddressinBytes, 4, strEEPROMread)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
                addLineLogWithoutNumber("> Read Ok = " & strEEPROMread)
                lblI2CcommunicationStatus.Text = "OK"

                For index1 As Long = 0 To 3
                    strEEPROMdata(lBufferEEPROMoffset + index1) = Mid(strEEPROMread, index1 * 2 + 1, 2)
                Next index1

                ' Characters 5 to 8 of the reply are CC bytes 6 and 7, taken as a 16-bit count of
                ' 8-byte units, e.g. 0400 gives 1024 × 8 = 8192.
                lMyMemoryAddressinBytes = CLng("&h" & Mid(strEEPROMread, 5, 4)) * 8
            Else
                'display log Error when occured
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                Exit Function
            End If
        End If

        '-----------------------------------------------
        'write Lc bytes
        'Lc = Length of message in bytes
        '-----------------------------------------------

        strFormatedNDEFmessage_8bytes = strNDEFmessage
        ' Two hex characters make one byte, so a 20-character message counts as 10 bytes.
        istrMessageLen = Len(strNDEFmessage) \ 2
        ' Below 255 bytes the TLV length is one byte. The real framing is 03, the two-digit length
        ' from i2hhh, the message and FE. The copy that is written first carries 00 as its length,
        ' so its header has the same size as the real one.
        If istrMessageLen < 255 Then 'IF lenmessage <255 then 1 byte length (0x03xx)
            strMyLenOfMessage = i2hhh(istrMessageLen, 2)
            '----------------------
            'add '0x03' at the beginning of the message
            '---------------------
            strFormatedNDEFmessage = "03" & strMyLenOfMessage & strNDEFmessage & "FE"
            strFormatedNDEFmessage_8bytes = "0300" & strNDEFmessage & "FE"
        Else
            ' From 255 bytes up the length takes the three-byte form FF plus four hex digits. The
            ' placeholder copy uses 03000000 so that its 4-byte header keeps the message at the
            ' same offset as in the real framing.
            strMyLenOfMessage = "FF" & i2hhh(istrMessageLen, 4) ' if lenmessage <65535 then special length format of 2 bytes with 0xFFxxxx
            strFormatedNDEFmessage = "03" & strMyLenOfMessage & strNDEFmessage & "FE"
            strFormatedNDEFmessage_8bytes = "03000000" & strNDEFmessage & "FE"

        End If

        '--------------------------------------------
        'Determine the number of bytes in memory to write
        '--------------------------------------------

        If CLng(Len(strFormatedNDEFmessage_8bytes)) Mod 8 = 0 Then
            ' lLengthOfAreasToWrite counts bytes, rounded up to whole 4-byte areas of 8 hex
            ' characters. For a 10-byte message the placeholder string is 4 + 20 + 2 = 26
            ' characters; 26 Mod 8 = 2, so the count is (3 + 1) × 4 = 16 bytes and six zeros are
            ' appended.
            lLengthOfAreasToWrite = (CLng(Len(strFormatedNDEFmessage_8bytes)) \ 8) * 4
        Else 'add bytes... to have a modulo 8 length
            lLengthOfAreasToWrite = (CLng(Len(strFormatedNDEFmessage_8bytes)) \ 8 + 1) * 4
            ' The For bound is evaluated once before the loop, so the number of zeros stays fixed
            ' while the string grows. Both strings get the same padding, and because their headers
            ' have equal size their lengths stay equal.
            For index As Long = 1 To 8 - Len(strFormatedNDEFmessage_8bytes) Mod 8
                strFormatedNDEFmessage_8bytes = strFormatedNDEFmessage_8bytes & "0"
                strFormatedNDEFmessage = strFormatedNDEFmessage & "0"
            Next index
        End If
        '------------------------------------------
        ' if ST25 without extended CC file, then STD address area at 0x0004 for then RW area else 0x0008
        '------------------------------------------
        If IsMemorySizeCalculated = False Then
            ' With a 4-byte CC file the TLV starts directly after it at 0x0004. lMemoryAddress is
            ' the zero-based character offset into the hex string being written.
            lMyMemoryAddressinBytes = &H4 'remote write at 0x0004
            lMemoryAddress = 0
        Else '@.. if extended..0x0008
            lMyMemoryAddressinBytes = &H8
            lMemoryAddress = 0 'byte number to write in message
            ' Starting at 0x0008 shifts every address by 4, so the end bound is raised by 4 as
            ' well, which keeps the same number of area writes.
            lLengthOfAreasToWrite = lLengthOfAreasToWrite + 4 '+1 area (4 bytes) to write
        End If

        '-----------------------------------------------
        ' Start EEPROM write of strNDEFmessage
        '-----------------------------------------------

        Do While ((lMyMemoryAddressinBytes <= lLengthOfAreasToWrite) And (lLengthOfAreasToWrite > 0))

            ' Each pass writes one 4-byte area taken from 8 hex characters. For 16 bytes with a
            ' 4-byte CC file, addresses 4, 8, 12 and 16 pass the test against 16, and four writes
            ' cover all 32 characters. With an 8-byte CC file, addresses 8 to 20 against a bound
            ' of 20 give the same four writes.
            strMyEEPROMaddress = i2hhh(lMyMemoryAddressinBytes, 4)
            strMyAreaLen = "0004"
            addLineLogWithoutNumber("Write " & strMyAreaLen & " bytes from address 0x" & strMyEEPROMaddress)
            strI2Cresponse = Nucleo_ST25DV_WRITE(strMyEEPROMaddress, Mid(strFormatedNDEFmessage_8bytes, lMemoryAddress + 1, 8), strMyAreaLen)

            ' A failed area write returns at once. The real length is then never written, and the
            ' TLV on the tag keeps its zero-length placeholder.
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
                addLineLogWithoutNumber("> Write ok ")
                lblI2CcommunicationStatus.Text = "OK"
            Else
                'display log Error when occured
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                Exit Function
            End If

            ' lLenOfDataToRead keeps its default 0 in this function, so lEEPROMstdaddress still
            ' holds the last read's return value for the test below.
            lEEPROMstdaddress = lEEPROMstdaddress + lLenOfDataToRead
            lMyMemoryAddressinBytes = lMyMemoryAddressinBytes + 4 'next address = +4 bytes
            lMemoryAddress = lMemoryAddress + 8 'memory address area in the message to read =+8
        Loop
        '------------------------------------------------
        'Write "Lc" nbytes length of the NDEF message 
        '------------------------------------------------
        If IsMemorySizeCalculated = False Then
            lMyMemoryAddressinBytes = 4 'Lc address is 0x0004
        Else
            lMyMemoryAddressinBytes = 8 'Lc address is 0x0008
        End If
        ' The length field is written only when that read value is 0. Otherwise the function
        ' returns Nothing, and the body stays behind its zero length.
        If lEEPROMstdaddress = 0 Then
            strMyEEPROMaddress = i2hhh(lMyMemoryAddressinBytes, 4)
            addLineLogWithoutNumber("Write NDEF message length : write 4 bytes @ address 0x" & strMyEEPROMaddress)
            ' The first 8 hex characters of the real framing replace the placeholder area at the
            ' TLV start. For a short message that is 03, the length and the first two message
            ' bytes; for a long one it is 03FF plus two length bytes. The rest of that area
            ' matches what the loop already wrote, and strMyAreaLen still holds 0004 from the
            ' loop.
            strI2Cresponse = Nucleo_ST25DV_WRITE(strMyEEPROMaddress, Mid(strFormatedNDEFmessage, 1, 8), strMyAreaLen)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
                addLineLogWithoutNumber("> Write ok ")
                lblI2CcommunicationStatus.Text = "OK"
            Else
                'display log Error when occured
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                Exit Function
            End If
        Else
            Exit Function
        End If

        ' The Long 0 is converted implicitly to the String result, so success returns "0".
        Return lEEPROMstdaddress

Error_WriteNDEFformatedMessage:

    End Function

    ''' <summary>
    ''' Draws fixed connector lines for CC bytes 0 to 3 on panCCFileBlock0 through CreateGraphics.
    ''' The lines are not part of the panel's own painting and vanish when the panel repaints, so
    ''' they must be drawn again to stay visible.
    ''' </summary>
    Private Sub Draw_CCFile_Block0_UserInterface()
        'Draw the user interface of the CCfile
        Dim MyPen As New System.Drawing.Pen(Color.Black, 1)
        Dim MyPanel As Graphics
        Dim LineStart As Point
        Dim LineEnd As Point
        Dim iBufferEEPROMcounter As Integer

        MyPanel = panCCFileBlock0.CreateGraphics()

        '-------------------------------------------
        'Lines under Byte 0
        '-------------------------------------------
        LineStart.X = 45 : LineStart.Y = 45
        LineEnd.X = 126 : LineEnd.Y = 45
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)
        LineStart.X = 45 : LineStart.Y = 45
        LineEnd.X = 45 : LineEnd.Y = 165
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        'Byte 1
        'Line under Byte
        LineStart.X = 190 : LineStart.Y = 60
        LineEnd.X = 190 : LineEnd.Y = 105
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)
        'Byte 2
        'Line under Byte 2
        LineStart.X = 233 : LineStart.Y = 60
        LineEnd.X = 233 : LineEnd.Y = 215
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)
        'Byte 3
        'Line under Byte 3
        LineStart.X = 276 : LineStart.Y = 60
        LineEnd.X = 276 : LineEnd.Y = 125
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

    End Sub

    ''' <summary>
    ''' Draws the byte 4 to 7 connectors and the divider at x = 550 on the same panel as block 0, in
    ''' the colour given. Drawing again in the background colour covers the earlier lines.
    ''' </summary>
    Private Sub Draw_CCFile_Block1_UserInterface(ByVal DrawColor As Color)
        'Draw the user interface of the CCfile (if CCfile, block 1 is enabled ;DrawColor=green, else DrawColor = white)
        Dim MyPen As New System.Drawing.Pen(DrawColor, 1)
        Dim MyPanel As Graphics
        Dim LineStart As Point
        Dim LineEnd As Point
        Dim iBufferEEPROMcounter As Integer

        MyPanel = panCCFileBlock0.CreateGraphics()

        'Byte 4
        'Line under Byte 4
        LineStart.X = 780 : LineStart.Y = 60
        LineEnd.X = 780 : LineEnd.Y = 90
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        'Byte 5
        'Line under Byte 5
        LineStart.X = 823 : LineStart.Y = 60
        LineEnd.X = 823 : LineEnd.Y = 90
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        'Byte 6
        'Line under Byte 6
        LineStart.X = 866 : LineStart.Y = 60
        LineEnd.X = 866 : LineEnd.Y = 90
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        'Byte 7
        'Line under Byte 7
        LineStart.X = 909 : LineStart.Y = 60
        LineEnd.X = 909 : LineEnd.Y = 90
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        LineStart.X = 866 : LineStart.Y = 90
        LineEnd.X = 909 : LineEnd.Y = 90
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

        'Line user interface
        LineStart.X = 550 : LineStart.Y = 20
        LineEnd.X = 550 : LineEnd.Y = 440
        MyPanel.DrawLine(MyPen, LineStart, LineEnd)

    End Sub

    Private Sub chkUse8BytesCCFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUse8BytesCCFile.CheckedChanged
        On Error GoTo Error_chkUse8BytesCCFile_CheckedChanged
        ' Checked shows every byte 4 to 7 label, text box and picture; unchecked hides them.
        ' butCCfile_Click sets this box from CC byte 2, and butWriteCCfile_Click writes bytes 4 to
        ' 7 only while it is checked.
        If chkUse8BytesCCFile.Checked = True Then
            pictCCfile_Block1.Visible = True : pictCCfile_Block0_3.Visible = True
            lblBlock1.Visible = True
            lblByte4.Visible = True : lblByte5.Visible = True : lblByte6.Visible = True : lblByte7.Visible = True
            txtCCFileByte4.Visible = True : txtCCFileByte5.Visible = True : txtCCFileByte6.Visible = True : txtCCFileByte7.Visible = True
            lblByte4_RFU.Visible = True : lblByte5_RFU.Visible = True
            lblByte67_0.Visible = True : lblByte67_1.Visible = True : lblByte67_2.Visible = True
            txtCCFileByte4.Visible = True : txtCCFileByte5.Visible = True : txtCCFileByte6.Visible = True : txtCCFileByte7.Visible = True

        Else
            pictCCfile_Block1.Visible = False : pictCCfile_Block0_3.Visible = False
            lblBlock1.Visible = False
            lblByte4.Visible = False : lblByte5.Visible = False : lblByte6.Visible = False : lblByte7.Visible = False
            txtCCFileByte4.Visible = False : txtCCFileByte5.Visible = False : txtCCFileByte6.Visible = False : txtCCFileByte7.Visible = False
            lblByte4_RFU.Visible = False : lblByte5_RFU.Visible = False
            lblByte67_0.Visible = False : lblByte67_1.Visible = False : lblByte67_2.Visible = False
            txtCCFileByte4.Visible = False : txtCCFileByte5.Visible = False : txtCCFileByte6.Visible = False : txtCCFileByte7.Visible = False
        End If

Error_chkUse8BytesCCFile_CheckedChanged:

    End Sub


    ''' <summary>
    ''' Reads the CC file into txtCCFileByte0 to 3 and, when byte 2 is 0, the next four bytes into
    ''' txtCCFileByte4 to 7. Setting the controls fires their handlers. The radio buttons rewrite
    ''' txtCCFileByte0 to E1 or E2, which matches the byte just read. Each byte-3 bit box sets or
    ''' clears its own bit in txtCCFileByte3, which matches the bit just read and so leaves the
    ''' value the same.
    ''' </summary>
    Private Sub butCCfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCCfile.Click
        Dim lMyEEPROMaddress As Long
        Dim StrEEPROMread As String
        Dim booFile_Proprietary_and_NDEF As Boolean
        Dim booFileMemorySize As Boolean
        Dim booMemoryAreas64bytes As Boolean
        Dim booMessageLength16bytes As Boolean
        Dim booRFU_Bit2 As Boolean
        Dim booReadAccessWithoutSecurity As Boolean
        Dim booWriteAccessRestricted As Boolean
        Dim booFileReadAccessRestricted As Boolean
        Dim booFileWriteAccessRestricted As Boolean
        Dim strEEPROMdata(10000) As String
        Dim iBufferEEPROMcounter As Integer
        Dim lBufferEEPROMoffset As Long
        Dim iProprietaryCCfile As Integer '@... first byte
        Dim AddressTemp0 As Byte
        Dim iControl1 As Integer '@... control byte1
        Dim iEEPROM_Size As Integer '@.. byte7 = EEPROM size = 16bytes x byte2 
        Dim iAccess As Integer 'Access right
        Dim lEEPROMstdaddress As Long
        Dim lMemoryAreaLength As Long
        '
        booFileMemorySize = False
        ' A byte that is not hex makes CInt raise an error. Control then jumps to the end label,
        ' and the controls not yet set keep their earlier values.
        On Error GoTo Error_butCCfile_Click
        '
        lEEPROMstdaddress = 0
        txtNdefMessageMsg = ""
        Dim strNDEFmessage As String = ""
        lMemoryAreaLength = 0
        lBufferEEPROMoffset = 0
        iBufferEEPROMcounter = 0
        '-----------------------------------------------------
        'Read CC file = EEPROM 4 bytes from address 0x0000
        'If ST25 with EXTENDED CC file,then perform an other remote read at address 0x0004
        '------------------------------------------------------
        addLineLog("READ CC FILE = read EEPROM 4 bytes from adress 0x0000")
        ' lMyEEPROMaddress is still at its default 0 here, the CC file start, so the later + 4
        ' gives 0x0004.
        lEEPROMstdaddress = ST25DV_read_data(lMyEEPROMaddress, 4, StrEEPROMread)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
            addLineLogWithoutNumber(" > Read Ok ")
            lblI2CcommunicationStatus.Text = "OK"
            For index1 As Integer = 0 To 3
                strEEPROMdata(lBufferEEPROMoffset + index1) = Mid(StrEEPROMread, index1 * 2 + 1, 2)
            Next index1
            txtCCFileByte0.Text = strEEPROMdata(lBufferEEPROMoffset + 0)
            txtCCFileByte1.Text = strEEPROMdata(lBufferEEPROMoffset + 1)
            txtCCFileByte2.Text = strEEPROMdata(lBufferEEPROMoffset + 2)
            txtCCFileByte3.Text = strEEPROMdata(lBufferEEPROMoffset + 3)

        Else
            'display log Error when occured
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            Exit Sub
        End If

        '-----------------------------
        'analyse EEPROM data read (Byte7, 6, 5, 4...)
        '-------------------------------
        iProprietaryCCfile = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))

        If iProprietaryCCfile = &HE1 Then ' ST25 with standard CC file
            rdbUseSTDCommands.Checked = True : rdbUseEXTENDEDCommands.Checked = False
            booFile_Proprietary_and_NDEF = False
        ElseIf iProprietaryCCfile = &HE2 Then '@.. value is S25 with extended CC file
            booFile_Proprietary_and_NDEF = True
            rdbUseSTDCommands.Checked = False : rdbUseEXTENDEDCommands.Checked = True
        Else
            ' An unknown first byte clears both radio buttons and stops; txtCCFileByte0 still
            ' shows the value that was read.
            rdbUseSTDCommands.Checked = False : rdbUseEXTENDEDCommands.Checked = False
            Exit Sub
        End If

        'Byte 1
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iControl1 = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))

        'Byte 2 : Lenght of memory area = RW segments = EEPROM size x 16 bytes = 8192
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iEEPROM_Size = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
        ' Byte 2 = 0 marks an 8-byte CC file. Checking chkUse8BytesCCFile shows the block 1
        ' controls before they are filled below.
        If iEEPROM_Size = 0 Then '@... if Byte #2 = 00, then CC file is extended CC file (and memory area can be up tp 64 kbytes)
            booFileMemorySize = True : chkUse8BytesCCFile.Checked = True
        Else
            booFileMemorySize = False : chkUse8BytesCCFile.Checked = False
            '@.. if byte2 <>0, then 512 bits memory is organized in 64 areas of 8 bytes 
        End If

        'Byte 3
        iBufferEEPROMcounter = iBufferEEPROMcounter + 1
        iAccess = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
        ' Bits 0, 3 and 4 of byte 3 each drive one check box, e.g. 19 checks all three and 08
        ' checks only bit 3.
        If (iAccess And &H1) = 1 Then 'bit 0 = write restricted
            booWriteAccessRestricted = True : chkCCFileByte3Bit0.Checked = True
        Else
            booWriteAccessRestricted = False : chkCCFileByte3Bit0.Checked = False
        End If
        If (iAccess And &H8) = &H8 Then
            chkCCFileByte3Bit3.Checked = True
        Else
            chkCCFileByte3Bit3.Checked = False
        End If
        If (iAccess And &H10) = &H10 Then
            chkCCFileByte3Bit4.Checked = True
        Else
            chkCCFileByte3Bit4.Checked = False
        End If

        '------------------------------------------------
        'if ST25DV with extended CC file, then perform 
        '------------------------------------------------

        If (booFileMemorySize = True) Then

            ' The second read goes to slots 4 to 7, so the four text boxes below map one to one
            ' onto CC bytes 4 to 7.
            lMemoryAreaLength = lMemoryAreaLength + 4
            lBufferEEPROMoffset = lBufferEEPROMoffset + 4

            '-----------------------------
            'Perform a remote read = Read EEPROM 4 bytes from address 0x0004
            '--------------------------------

            addLineLog("READ EXTENDED CC FILE = EEPROM 4 bytes from adress 0x0004")
            lMyEEPROMaddress = lMyEEPROMaddress + 4
            lEEPROMstdaddress = ST25DV_read_data(lMyEEPROMaddress, 4, StrEEPROMread)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
                addLineLogWithoutNumber(" > Read Ok ")
                For index1 As Integer = 0 To 3
                    strEEPROMdata(lBufferEEPROMoffset + index1) = Mid(StrEEPROMread, index1 * 2 + 1, 2)
                Next index1
                txtCCFileByte4.Text = strEEPROMdata(lBufferEEPROMoffset + 0)
                txtCCFileByte5.Text = strEEPROMdata(lBufferEEPROMoffset + 1)
                txtCCFileByte6.Text = strEEPROMdata(lBufferEEPROMoffset + 2)
                txtCCFileByte7.Text = strEEPROMdata(lBufferEEPROMoffset + 3)

            Else
                ' A failure in this second read only logs. lblI2CcommunicationStatus and
                ' txtCCFileByte4 to 7 keep their earlier contents.
                addLineLogWithoutNumber(" > Read error ")

                Exit Sub
            End If


            Dim bytValue As Integer

            bytValue = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
            iBufferEEPROMcounter = iBufferEEPROMcounter + 1
            '@.. RFU bit 2 must be 0

            bytValue = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
            iBufferEEPROMcounter = iBufferEEPROMcounter + 1

            bytValue = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
            iBufferEEPROMcounter = iBufferEEPROMcounter + 1

            bytValue = CInt("&h" & strEEPROMdata(iBufferEEPROMcounter))
        Else

        End If

        Exit Sub

Error_butCCfile_Click:

    End Sub

    ''' <summary>
    ''' Writes the text of txtCCFileByte0 to 3 as one 4-byte area at 0x0000. Only if that write
    ''' succeeded and chkUse8BytesCCFile is checked are bytes 4 to 7 written at 0x0004. The texts
    ''' are joined as typed, so each box must hold exactly two hex digits for the data to match the
    ''' 0004 length.
    ''' </summary>
    Private Sub butWriteCCfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteCCfile.Click
        Dim strEEPROMread As String
        Dim booFileProprietaryNDEF As Boolean
        Dim booMemoryAreas64bytes As Boolean
        Dim booWriteAccess As Boolean
        Dim strEEPROMdata(100) As String
        Dim iEEPROMcounter As Integer
        Dim lMyEEPROMaddress As Long
        Dim lEEPROMstdaddress As Long
        Dim lLenOfDataToRead As Long
        '
        Dim Byte0 As String
        Dim Byte1 As String
        Dim Byte2 As String
        Dim Byte3 As String

        Dim Byte4 As String
        Dim Byte5 As String
        Dim Byte6 As String
        Dim Byte7 As String
        '
        booWriteAccess = False
        booFileProprietaryNDEF = False
        booMemoryAreas64bytes = False
        lEEPROMstdaddress = 0

        On Error GoTo error_butWriteCCfile_Click

        Byte0 = txtCCFileByte0.Text
        Byte1 = txtCCFileByte1.Text
        Byte2 = txtCCFileByte2.Text
        Byte3 = txtCCFileByte3.Text
        strEEPROMread = Byte0 & Byte1 & Byte2 & Byte3
        lMyEEPROMaddress = 0
        Dim strEEPROMstring As String = i2hhh(lMyEEPROMaddress, 4)
        Dim strHexlen As String = "0004"
        addLineLog("WRITE CC FILE = write EEPROM 4 bytes from adress 0x0000")
        ' The address is passed as four hex digits, the data as hex text and the byte count as
        ' 0004. The outcome is judged only through txtFrameResponseStatus.
        Dim strI2C As String = Nucleo_ST25DV_WRITE(strEEPROMstring, strEEPROMread, strHexlen)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
            addLineLogWithoutNumber("> Write ok ")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            'display log Error when occured
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            Exit Sub
        End If

        If chkUse8BytesCCFile.Checked = True Then


            Byte4 = txtCCFileByte4.Text
            Byte5 = txtCCFileByte5.Text
            Byte6 = txtCCFileByte6.Text
            Byte7 = txtCCFileByte7.Text
            strEEPROMread = Byte4 & Byte5 & Byte6 & Byte7
            lMyEEPROMaddress = lMyEEPROMaddress + 4
            strEEPROMstring = i2hhh(lMyEEPROMaddress, 4)
            strHexlen = "0004"
            addLineLog("WRITE EXTENDED CC FILE = write EEPROM 4 bytes from adress 0x0004")
            strI2C = Nucleo_ST25DV_WRITE(strEEPROMstring, strEEPROMread, strHexlen)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
                addLineLogWithoutNumber("> Write ok ")
                lblI2CcommunicationStatus.Text = "OK"
            Else
                'display log Error when occured
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                Exit Sub
            End If

        End If

        Exit Sub

error_butWriteCCfile_Click:

    End Sub

    ''' <summary>
    ''' Reads the one-byte dynamic register at 0x2004 and shows it in row 0 of
    ''' gridDynamicREGISTERS_PASSWORD. It then spreads the byte over rows 0 to 7 of
    ''' gridDynamicREGISTERSbits_I2CSSO through BitValue. Buttons are disabled for the transfer and
    ''' enabled again on both outcomes.
    ''' </summary>
    Private Sub butDynamicREGISTERSread_I2CSSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDynamicREGISTERSread_I2CSSO.Click
        'read Dynamic register individual byte 
        EnableButtons(False)

        Dim strRegisterAddress As String
        Dim Dynamic_register_content As String
        Dim DynamicREGISTERSaddress As Long = &H2004
        Dim DynamicREGISTERS_nbytes As Long = 1
        Dim iRegister_size As Long

        'calculate the number of EEPROM to read (in blocks of 16 or 64 bytes)
        iRegister_size = (DynamicREGISTERS_nbytes - 1) \ gMemoryOrganisation

        strRegisterAddress = i2hhh(DynamicREGISTERSaddress, 4)
        Dim ByteToRead As String = i2hhh(DynamicREGISTERS_nbytes, 4)

        addLineLog("READ DYNAMIC REGISTER I2C SSO address 0x2004")
        Dim StrI2C As String = Nucleo_ST25DV_READ(strRegisterAddress, ByteToRead)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then 'if Ok
            addLineLogWithoutNumber("> Read 0k ")
            lblI2CcommunicationStatus.Text = "OK"
            '--------------------------------------------
            'display arrow
            '--------------------------------------------
            pictDynamicREGISTERSarrow_PASSWORD.Visible = True
            gridDynamicREGISTERSbits_I2CSSO.Visible = True
            ' Only the first two hex characters, the single byte requested, are used. Each bit row
            ' re-parses the cell just written with CByte and passes its own row number as the bit
            ' index.
            Dynamic_register_content = Mid(StrI2C, 1, 2)
            '--------------------------------------------------
            'Display PWD source 
            '--------------------------------------------------
            gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value = Dynamic_register_content
            gridDynamicREGISTERSbits_I2CSSO.Rows(0).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 0).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(1).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 1).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(2).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 2).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(3).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 3).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(4).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 4).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(5).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 5).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(6).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 6).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(7).Cells(2).Value = BitValue(CByte("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 7).ToString
        Else
            'display log Error when occured
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            ' On failure the arrow and the bit grid are hidden and their cells cleared, so no
            ' earlier value stays on screen.
            pictDynamicREGISTERSarrow_PASSWORD.Visible = False
            gridDynamicREGISTERSbits_I2CSSO.Visible = False
            Dynamic_register_content = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(0).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(1).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(2).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(3).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(4).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(5).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(6).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(7).Cells(2).Value = ""
        End If

        EnableButtons(True)

    End Sub

    Private Sub rdbUseSTDCommands_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbUseSTDCommands.CheckedChanged
        ' Only the checked state writes. Unchecking leaves txtCCFileByte0 alone, and the other
        ' button's handler supplies the new value.
        If rdbUseSTDCommands.Checked = True Then
            txtCCFileByte0.Text = "E1"
        End If

    End Sub

    Private Sub rdbUseEXTENDEDCommands_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbUseEXTENDEDCommands.CheckedChanged
        If rdbUseEXTENDEDCommands.Checked = True Then
            txtCCFileByte0.Text = "E2"
        End If

    End Sub


    Private Sub chkCCFileByte3Bit0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCCFileByte3Bit0.CheckedChanged
        Dim Bytevalue As Long
        ' The current byte 3 text is read as hex, so the other bits are kept, e.g. 08 becomes 09
        ' when checked. Clearing with And &HFE also limits the value to eight bits before i2hhh
        ' writes two digits back.
        Bytevalue = CLng("&h" & txtCCFileByte3.Text)
        If chkCCFileByte3Bit0.Checked = True Then
            Bytevalue = Bytevalue Or 1
        Else
            Bytevalue = Bytevalue And &HFE
        End If
        txtCCFileByte3.Text = i2hhh(Bytevalue, 2)

    End Sub

    Private Sub chkCCFileByte3Bit3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCCFileByte3Bit3.CheckedChanged
        Dim Bytevalue As Long
        ' Same pattern for bit 3 with mask 8: 41 becomes 49 when checked and goes back to 41 when
        ' cleared.
        Bytevalue = CLng("&h" & txtCCFileByte3.Text)
        If chkCCFileByte3Bit3.Checked = True Then
            Bytevalue = Bytevalue Or 8
        Else
            Bytevalue = Bytevalue And &HF7
        End If
        txtCCFileByte3.Text = i2hhh(Bytevalue, 2)

    End Sub

    Private Sub chkCCFileByte3Bit4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCCFileByte3Bit4.CheckedChanged
        Dim Bytevalue As Long
        ' Same pattern for bit 4 with mask &H10: 01 becomes 11 when checked.
        Bytevalue = CLng("&h" & txtCCFileByte3.Text)
        If chkCCFileByte3Bit4.Checked = True Then
            Bytevalue = Bytevalue Or &H10
        Else
            Bytevalue = Bytevalue And &HEF
        End If
        txtCCFileByte3.Text = i2hhh(Bytevalue, 2)

    End Sub

    ''' <summary>
    ''' The page is chosen by position, so reordering the pages of tabAREAs changes where this
    ''' button leads.
    ''' </summary>
    Private Sub butReturn2NDEFMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReturn2NDEFMessage.Click
        '
        tabAREAs.SelectTab(9)

    End Sub


    Private Sub txtEEPROMreadAddressLow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEEPROMreadAddressLow.KeyDown
        If Not (IsNumeric("&h" & Chr(e.KeyCode))) Then
        End If

    End Sub

    Private Sub txtEEPROMreadAddressLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEEPROMreadAddressLow.KeyPress
        ' Control characters below code 32, such as backspace, pass untested. Any other key for
        ' which "&h" plus the character is not a number, meaning anything but 0-9 and A-F in
        ' either case, beeps and has its KeyChar replaced.
        If Asc(e.KeyChar.ToString) > 31 Then 'don't test keys below ' '
            If Not (IsNumeric("&h" & e.KeyChar.ToString)) Then
                Beep() : e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtEEPROMreadAddressLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEEPROMreadAddressLow.LostFocus
        Dim strValue As String
        Dim tempAddress As Byte
        Dim newAddress As Long
        strValue = txtEEPROMreadAddressLow.Text
        ' In VB an empty text compares equal to Nothing, so a cleared box falls back to 0000, as
        ' does text that is not hex.
        If strValue = Nothing OrElse Not IsNumeric("&h" & strValue) Then
            txtEEPROMreadAddressLow.Text = "0000"
        Else
            ' Valid text is reformatted by i2hhh at width 4, matching the 0000 fallback.
            txtEEPROMreadAddressLow.Text = i2hhh(CLng("&h" & strValue), 4)
        End If

    End Sub

    Private Sub txtEEPROMreadAddressHigh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEEPROMreadAddressHigh.KeyDown
        If Not (IsNumeric("&h" & Chr(e.KeyCode))) Then
        End If

    End Sub

    Private Sub txtEEPROMreadAddressHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEEPROMreadAddressHigh.KeyPress
        ' Same hex-only key filter as the low read-address box.
        If Asc(e.KeyChar.ToString) > 31 Then 'don't test keys below ' '
            If Not (IsNumeric("&h" & e.KeyChar.ToString)) Then
                Beep() : e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtEEPROMreadAddressHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEEPROMreadAddressHigh.LostFocus
        Dim strValue As String
        Dim tempAddress As Byte
        Dim newAddress As Long
        strValue = txtEEPROMreadAddressHigh.Text
        ' Blank or non-hex input is replaced by the fixed text 01FFF; valid input is reformatted
        ' by i2hhh at width 4.
        If strValue = Nothing OrElse Not IsNumeric("&h" & strValue) Then
            txtEEPROMreadAddressHigh.Text = "01FFF"
        Else
            txtEEPROMreadAddressHigh.Text = i2hhh(CLng("&h" & strValue), 4)
        End If

    End Sub


    Private Sub txtEEPROMwriteAddressLow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEEPROMwriteAddressLow.KeyDown
        If Not (IsNumeric("&h" & Chr(e.KeyCode))) Then
        End If

    End Sub

    Private Sub txtEEPROMwriteAddressLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEEPROMwriteAddressLow.KeyPress
        ' Same hex-only filter: control keys pass, and any other key that is not a hex digit beeps
        ' and is replaced.
        If Asc(e.KeyChar.ToString) > 31 Then 'don't test keys below ' '
            If Not (IsNumeric("&h" & e.KeyChar.ToString)) Then
                Beep() : e.KeyChar = ""
            End If
        End If

    End Sub

End Class
