' Partial form code that reads and writes a device's register areas over the board link, using the
' Nucleo_ST25DV_READ/WRITE calls and their _CONFIGURATION variants, and shows each register byte
' as two hex characters in a grid's column 2. Every handler follows the same path: start
' countermicro, build the address and length arguments with i2hhh, make one call, then judge the
' result only by the connection form's txtFrameResponseStatus text. Status "80" counts as success;
' any other value is passed to DisplayLog_ErrorDetected, whose return becomes the status label.
' Read handlers disable the form's controls for the exchange and re-enable them at the end. Write
' handlers hide their data panel and call EnableButtons(True) when they finish.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the FTM payload from as many PWDataFTM boxes as the chosen byte count needs, sends it
    ''' in one write starting at 0x2008, reports the status, then closes the write panel.
    ''' </summary>
    Private Sub butWriteFTM_Click(sender As Object, e As EventArgs) Handles butWriteFTM.Click
        countermicro(startcount)

        ' 0x2008 is 8200 decimal. It is the fixed start address of every FTM write sent from this
        ' handler.
        Dim registerAddress As Long = &H2008
        ' The combo box text is converted implicitly to Long. The same count decides how many
        ' boxes are read and is also sent as the write's length argument.
        Dim FTMdataLength As Long = cboFTMwriteBytesNumber.Text, FTMnumberOfBlocks As Long
        ' Integer division gives the index of the last box to include. For example, with
        ' gMemoryOrganisation = 16 and 20 bytes, (20 - 1) \ 16 = 1, so boxes 0 and 1 are used;
        ' with 16 bytes, 15 \ 16 = 0, so only box 0 is used.
        FTMnumberOfBlocks = (FTMdataLength - 1) \ gMemoryOrganisation

        Dim frameTimes As Double
        Dim addressHex As String

        Dim FTMdataMSBlength As String = Nothing
        Dim FTMdataFullString As String = ""
        Dim FTMwriteReply As String

        Dim framestreamResult As String
        Dim list As String()
        Dim delimiterChars As Char() = {"."c}

        ' Boxes are appended in index order, so box 0 supplies the first bytes. Box n is included
        ' only when the last-box index is at least n, and box 0 is included for any non-negative
        ' result.
        If FTMnumberOfBlocks >= 0 Then FTMdataFullString &= PWDataFTM_0.Text
        If FTMnumberOfBlocks >= 1 Then FTMdataFullString &= PWDataFTM_1.Text
        If FTMnumberOfBlocks >= 2 Then FTMdataFullString &= PWDataFTM_2.Text
        If FTMnumberOfBlocks >= 3 Then FTMdataFullString &= PWDataFTM_3.Text
        If FTMnumberOfBlocks >= 4 Then FTMdataFullString &= PWDataFTM_4.Text
        If FTMnumberOfBlocks >= 5 Then FTMdataFullString &= PWDataFTM_5.Text
        If FTMnumberOfBlocks >= 6 Then FTMdataFullString &= PWDataFTM_6.Text
        If FTMnumberOfBlocks >= 7 Then FTMdataFullString &= PWDataFTM_7.Text
        If FTMnumberOfBlocks >= 8 Then FTMdataFullString &= PWDataFTM_8.Text
        If FTMnumberOfBlocks >= 9 Then FTMdataFullString &= PWDataFTM_9.Text
        If FTMnumberOfBlocks >= 10 Then FTMdataFullString &= PWDataFTM_10.Text
        If FTMnumberOfBlocks >= 11 Then FTMdataFullString &= PWDataFTM_11.Text
        If FTMnumberOfBlocks >= 12 Then FTMdataFullString &= PWDataFTM_12.Text
        If FTMnumberOfBlocks >= 13 Then FTMdataFullString &= PWDataFTM_13.Text
        If FTMnumberOfBlocks >= 14 Then FTMdataFullString &= PWDataFTM_14.Text
        If FTMnumberOfBlocks >= 15 Then FTMdataFullString &= PWDataFTM_15.Text

        ' Spaces are stripped so the boxes can show bytes separated by spaces while the write
        ' receives one continuous string.
        FTMdataFullString = Replace(FTMdataFullString, " ", "")

        ' Both values go through i2hhh with width 4 before use. The address result is what the log
        ' line shows after "@ address".
        FTMdataMSBlength = i2hhh(FTMdataLength, 4)
        addressHex = i2hhh(registerAddress, 4)

        addLineLog("WRITE FTM " & FTMdataLength & " bytes @ address " & addressHex)
        ' The returned string is not examined. Success or failure is read afterwards from the
        ' connection form's status text.
        FTMwriteReply = Nucleo_ST25DV_WRITE(addressHex, FTMdataFullString, FTMdataMSBlength)

        ' Only the exact text "80" is treated as success. Any other status text is turned into the
        ' label text by DisplayLog_ErrorDetected.
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Write FTM Ok")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If

        ' Closes the timing that countermicro(startcount) opened at the top, so the measured time
        ' spans the whole exchange and the status handling.
        frameTimes = countermicro(stopcount)
        framestreamResult = frameTimes.ToString
        list = framestreamResult.Split(delimiterChars)

        ' The panel is hidden and buttons are re-enabled whatever the outcome, so a failed write
        ' also returns the form to its normal state.
        panWriteDataFTM.Visible = False
        EnableButtons(True)

    End Sub

#Region "DYNAMIC REGISTERS AREA"
    ''' <summary>
    ''' Reads all eight dynamic registers, 0x2000 to 0x2007, in one 8-byte read and spreads the
    ''' bytes over grid rows 0 to 7.
    ''' </summary>
    Private Sub butDynamicREGISTERSreadAll_Click(sender As Object, e As EventArgs) Handles butDynamicREGISTERSreadAll.Click

        ' Any runtime error jumps to FIN. That label re-enables the controls, so an exception
        ' cannot leave the form locked.
        On Error GoTo FIN
        Dim ctl As Control
        ' Only the form's direct child controls are disabled, but in WinForms the controls inside
        ' a disabled container are unusable too. This blocks new clicks while the read runs.
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next

        Dim EndAddr As Long, next_beg_block_addr As Long
        Dim LengthFrame As Long, NumBlocks As Long

        ' Values are blanked before the read so that old values cannot remain on screen if the
        ' read fails or errors out.
        gridDynamicREGISTERS.Rows(0).Selected = True
        gridDynamicREGISTERS.Rows(0).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(1).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(2).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(3).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(4).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(5).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(6).Cells(2).Value = ""
        gridDynamicREGISTERS.Rows(7).Cells(2).Value = ""

        countermicro(startcount)

        ' 8192 is 0x2000 and 8199 is 0x2007, so LengthFrame = 8199 - 8192 + 1 = 8 bytes.
        next_beg_block_addr = 8192
        EndAddr = 8199
        LengthFrame = EndAddr - next_beg_block_addr + 1

        Dim frameTimes As Double
        Dim frameLengthHex As String
        Dim addressHex As String = i2hhh(next_beg_block_addr, 4)
        frameLengthHex = i2hhh(LengthFrame, 4)

        addLineLog("READ ALL DYNAMIC REGISTERS from address 0x2000 to address 0x2007 :")
        ' The reply is used as a hex string with two characters per byte, which is how the Mid
        ' calls below slice it.
        Dim ReadData As String = Nucleo_ST25DV_READ(addressHex, frameLengthHex)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Read 0k ")
            lblI2CcommunicationStatus.Text = "OK"

            ' Mid is 1-based, so register byte n starts at character 2n + 1. For example, row 3
            ' (0x2003) takes Mid(ReadData, 7, 2).
            gridDynamicREGISTERS.Rows(0).Cells(2).Value = Mid(ReadData, 1, 2)
            gridDynamicREGISTERS.Rows(1).Cells(2).Value = Mid(ReadData, 3, 2)
            gridDynamicREGISTERS.Rows(2).Cells(2).Value = Mid(ReadData, 5, 2)
            gridDynamicREGISTERS.Rows(3).Cells(2).Value = Mid(ReadData, 7, 2)
            gridDynamicREGISTERS.Rows(4).Cells(2).Value = Mid(ReadData, 9, 2)
            gridDynamicREGISTERS.Rows(5).Cells(2).Value = Mid(ReadData, 11, 2)
            gridDynamicREGISTERS.Rows(6).Cells(2).Value = Mid(ReadData, 13, 2)
            gridDynamicREGISTERS.Rows(7).Cells(2).Value = Mid(ReadData, 15, 2)

        Else
            ' On failure the values are blanked again, and the arrow and bit grid are hidden so no
            ' bit view of an old value stays visible.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            gridDynamicREGISTERS.Rows(0).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(1).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(2).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(3).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(4).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(5).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(6).Cells(2).Value = ""
            gridDynamicREGISTERS.Rows(7).Cells(2).Value = ""

            pictDynamicREGISTERSarrow.Visible = False
            gridDynamicREGISTERSbits.Visible = False
        End If

        ' Runs after both success and failure. It is passed grid row 0, the row selected above.
        ADDRESS_MANAGEMENT_ON_DYNAMICREGISTERS(0)

        frameTimes = countermicro(stopcount)
        Dim framestreamResult As String = frameTimes.ToString
        Dim delimiterChars As Char() = {"."c}
        Dim list As String() = framestreamResult.Split(delimiterChars)

' Reached by normal flow and by the On Error jump alike, so the controls disabled at the start are
' always enabled again here.
FIN:
        Dim ctk As Control
        For Each ctk In Me.Controls
            ctk.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Reads the single dynamic register whose hex address is typed in txtDynamicREGISTERSaddress
    ''' and updates only that grid row.
    ''' </summary>
    Private Sub butDynamicREGISTERSread_Click(sender As Object, e As EventArgs) Handles butDynamicREGISTERSread.Click

        On Error GoTo FIN
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next

        Dim StartAddr As Long, EndAddr As Long
        Dim next_beg_block_addr As Long, NumBlocks As Long
        Dim CurrentLine As Long
        Dim Framereceived As String
        Dim LengthFrame As Long
        Dim numBits, currentBit As Long
        Dim msgError As String

        ' Prefixing "&h" makes VB convert the text as hex. For example, "2003" becomes 8195. Text
        ' that is not valid hex raises an error, which On Error routes to FIN.
        StartAddr = "&h" & txtDynamicREGISTERSaddress.Text
        EndAddr = StartAddr

        ' The check accepts 8192 to 8199 decimal, which is 0x2000 to 0x2007. An address outside it
        ' turns the box red, hides the bit view, logs a message and sends nothing.
        If StartAddr < 8192 Or StartAddr > 8199 Then
            txtDynamicREGISTERSaddress.ForeColor = Color.Red
            pictDynamicREGISTERSarrow.Visible = False
            gridDynamicREGISTERSbits.Visible = False
            addLineLogWithoutNumber("Address Out of Range (must be between 0x2002 & 0x2006)")
        Else

            ' A single-register read always asks for exactly one byte.
            LengthFrame = 1

            next_beg_block_addr = (LengthFrame - 1) \ gMemoryOrganisation
            ' The grid row is the offset from 0x2000. For example, 0x2003 minus 8192 gives row 3.
            CurrentLine = StartAddr - 8192
            ' Only the target row is blanked; the other rows keep their earlier values.
            gridDynamicREGISTERS.Rows(CurrentLine).Cells(2).Value = ""

            Dim frameTimes As Double
            Dim frameLengthHex As String
            Dim addressHex As String = i2hhh(StartAddr, 4)
            frameLengthHex = i2hhh(1, 4)

            addLineLog("READ DYNAMIC REGISTER address 0x" & addressHex & " :")
            Dim ReadData As String = Nucleo_ST25DV_READ(addressHex, frameLengthHex)

            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                addLineLogWithoutNumber("> Read 0k ")
                lblI2CcommunicationStatus.Text = "OK"
                ' A one-byte reply gives two hex characters, and both go into the target row.
                gridDynamicREGISTERS.Rows(CurrentLine).Cells(2).Value = Mid(ReadData, 1, 2)
            Else
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                gridDynamicREGISTERS.Rows(CurrentLine).Cells(2).Value = ""
                pictDynamicREGISTERSarrow.Visible = False
                gridDynamicREGISTERSbits.Visible = False
            End If

            ' Receives the row of the register just read, on both success and failure.
            ADDRESS_MANAGEMENT_ON_DYNAMICREGISTERS(CurrentLine)

        End If

' Same recovery point as in the read-all handler. Every path, including out-of-range input and
' runtime errors, re-enables all controls.
FIN:
        Dim ctk As Control
        For Each ctk In Me.Controls
            ctk.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Shows the dynamic-register write panel and restricts the form to it.
    ''' </summary>
    Private Sub butDisplayWriteDynamicREGISTER_Click(sender As Object, e As EventArgs) Handles butDisplayWriteDynamicREGISTER.Click
        EnableButtons(False)

        ' These are enabled after EnableButtons(False), so the panel's own controls stay usable
        ' whatever that call switched off.
        panWriteDataDynamicREGISTER.Enabled = True
        butDynamicREGISTERwrite.Enabled = True
        butCancelDynamicREGISTERwrite.Enabled = True
        txtDynamicREGISTERdataWrite.Enabled = True

        panWriteDataDynamicREGISTER.Visible = True
        butDynamicREGISTERwrite.Visible = True
        butCancelDynamicREGISTERwrite.Visible = True
        txtDynamicREGISTERdataWrite.Visible = True
    End Sub

    ''' <summary>
    ''' Writes one byte, the text in txtDynamicREGISTERdataWrite, to the address in the box shared
    ''' with the single-register read.
    ''' </summary>
    Private Sub butDynamicREGISTERwrite_Click(sender As Object, e As EventArgs) Handles butDynamicREGISTERwrite.Click
        countermicro(startcount)

        ' The address uses the same "&h" conversion as the single-register read, but it is not
        ' range-checked in this handler.
        Dim registerAddress As Long = "&h" & txtDynamicREGISTERSaddress.Text
        Dim FrameLength As Long = 1

        Dim frameTimes As Double
        Dim addressHex As String
        Dim framestreamResult As String
        Dim list As String()
        Dim delimiterChars As Char() = {"."c}

        ' The data text is sent as typed, while the length argument is fixed at 1 byte.
        Dim FrameData As String = txtDynamicREGISTERdataWrite.Text
        Dim FrameLengthHex As String = i2hhh(FrameLength, 4)

        addressHex = i2hhh(registerAddress, 4)

        addLineLog("Write Dynamic Register address= 0x" & addressHex & " with data 0x" & FrameData)

        ' Uses the same plain write routine as the FTM write, not the _CONFIGURATION variant used
        ' for static registers.
        Dim FrameReceived As String = Nucleo_ST25DV_WRITE(addressHex, FrameData, FrameLengthHex)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Write 0k ")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)

        End If

        frameTimes = countermicro(stopcount)
        framestreamResult = frameTimes.ToString
        list = framestreamResult.Split(delimiterChars)

        ' On both outcomes the panel is hidden and the form's buttons are restored, which ends the
        ' mode opened by butDisplayWriteDynamicREGISTER_Click.
        panWriteDataDynamicREGISTER.Visible = False
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Reverses the display handler: it disables and hides the panel and its three controls, then
    ''' restores the form's buttons without sending anything.
    ''' </summary>
    Private Sub butCancelDynamicREGISTERwrite_Click(sender As Object, e As EventArgs) Handles butCancelDynamicREGISTERwrite.Click
        panWriteDataDynamicREGISTER.Enabled = False
        butDynamicREGISTERwrite.Enabled = False
        butCancelDynamicREGISTERwrite.Enabled = False
        txtDynamicREGISTERdataWrite.Enabled = False

        panWriteDataDynamicREGISTER.Visible = False
        butDynamicREGISTERwrite.Visible = False
        butCancelDynamicREGISTERwrite.Visible = False
        txtDynamicREGISTERdataWrite.Visible = False

        EnableButtons(True)

    End Sub

#End Region

#Region "STATIC REGISTERS AREA"
    ''' <summary>
    ''' Reads static registers from 0x0000 through the _CONFIGURATION read and fills grid rows 0 to
    ''' 15.
    ''' </summary>
    Private Sub butStaticREGISTERSreadAll_Click(sender As Object, e As EventArgs) Handles butStaticREGISTERSreadAll.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next

        Dim EndAddr As Long, next_beg_block_addr As Long
        Dim LengthFrame As Long, NumBlocks As Long

        ' Row 0 is selected and ADDRESS_MANAGEMENT_ON_STATICREGISTERS is later called with row 0,
        ' matching the pattern of the dynamic read-all handler.
        gridStaticREGISTERS.Rows(0).Selected = True

        gridStaticREGISTERS.Rows(0).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(1).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(2).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(3).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(4).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(5).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(6).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(7).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(8).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(9).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(10).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(11).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(12).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(13).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(14).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(15).Cells(2).Value = ""

        countermicro(startcount)

        ' Addresses 0 to 19 give LengthFrame = 19 - 0 + 1 = 20 bytes, which is 40 hex characters
        ' in the reply.
        next_beg_block_addr = 0
        EndAddr = 19
        LengthFrame = EndAddr - next_beg_block_addr + 1

        Dim frameTimes As Double
        Dim frameLengthHex As String
        Dim addressHex As String = i2hhh(next_beg_block_addr, 4)
        frameLengthHex = i2hhh(LengthFrame, 4)

        addLineLog("READ ALL STATIC REGISTERS from address 0x0000 to address 0x0013 :")
        ' Static registers are read with the _CONFIGURATION variant rather than
        ' Nucleo_ST25DV_READ.
        Dim ReadData As String = Nucleo_ST25DV_READ_CONFIGURATION(addressHex, frameLengthHex)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Read 0k ")
            lblI2CcommunicationStatus.Text = "OK"
            ' Row n takes byte n at character 2n + 1. Rows 0 to 15 use the first 32 characters, so
            ' bytes 0x10 to 0x13 of the reply land in no row of this grid.
            gridStaticREGISTERS.Rows(0).Cells(2).Value = Mid(ReadData, 1, 2)
            gridStaticREGISTERS.Rows(1).Cells(2).Value = Mid(ReadData, 3, 2)
            gridStaticREGISTERS.Rows(2).Cells(2).Value = Mid(ReadData, 5, 2)
            gridStaticREGISTERS.Rows(3).Cells(2).Value = Mid(ReadData, 7, 2)
            gridStaticREGISTERS.Rows(4).Cells(2).Value = Mid(ReadData, 9, 2)
            gridStaticREGISTERS.Rows(5).Cells(2).Value = Mid(ReadData, 11, 2)
            gridStaticREGISTERS.Rows(6).Cells(2).Value = Mid(ReadData, 13, 2)
            gridStaticREGISTERS.Rows(7).Cells(2).Value = Mid(ReadData, 15, 2)
            gridStaticREGISTERS.Rows(8).Cells(2).Value = Mid(ReadData, 17, 2)
            gridStaticREGISTERS.Rows(9).Cells(2).Value = Mid(ReadData, 19, 2)
            gridStaticREGISTERS.Rows(10).Cells(2).Value = Mid(ReadData, 21, 2)
            gridStaticREGISTERS.Rows(11).Cells(2).Value = Mid(ReadData, 23, 2)
            gridStaticREGISTERS.Rows(12).Cells(2).Value = Mid(ReadData, 25, 2)
            gridStaticREGISTERS.Rows(13).Cells(2).Value = Mid(ReadData, 27, 2)
            gridStaticREGISTERS.Rows(14).Cells(2).Value = Mid(ReadData, 29, 2)
            gridStaticREGISTERS.Rows(15).Cells(2).Value = Mid(ReadData, 31, 2)
        Else
            ' On failure no cell is filled, so the rows keep the blanks written before the read.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If

        ' Called on both outcomes with row 0.
        ADDRESS_MANAGEMENT_ON_STATICREGISTERS(0)

        frameTimes = countermicro(stopcount)
        Dim framestreamResult As String = frameTimes.ToString
        Dim delimiterChars As Char() = {"."c}
        Dim list As String() = framestreamResult.Split(delimiterChars)

        Dim ctk As Control
        For Each ctk In Me.Controls
            ctk.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Writes one byte from txtStaticREGISTERdataWrite to the hex address in
    ''' txtStaticREGISTERaddress through the _CONFIGURATION write.
    ''' </summary>
    Private Sub butStaticREGISTERwrite_Click(sender As Object, e As EventArgs) Handles butStaticREGISTERwrite.Click
        countermicro(startcount)

        ' The "&h" prefix makes the typed text convert as hex. Invalid text raises an error, and
        ' this handler has no On Error.
        Dim registerAddress As Long = "&h" & txtStaticREGISTERaddress.Text
        Dim FrameLength As Long = 1

        Dim frameTimes As Double
        Dim addressHex As String
        Dim framestreamResult As String
        Dim list As String()
        Dim delimiterChars As Char() = {"."c}

        Dim FrameData As String = txtStaticREGISTERdataWrite.Text
        Dim FrameLengthHex As String = i2hhh(FrameLength, 4)

        addressHex = i2hhh(registerAddress, 4)

        addLineLog("Write Static Register address= 0x" & addressHex & " with data 0x" & FrameData)

        ' Static registers go through the _CONFIGURATION write, with the length fixed at 1 byte.
        Dim FrameReceived As String = Nucleo_ST25DV_WRITE_CONFIGURATION(addressHex, FrameData, FrameLengthHex)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Write 0k ")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)

        End If

        frameTimes = countermicro(stopcount)
        framestreamResult = frameTimes.ToString
        list = framestreamResult.Split(delimiterChars)

        ' Only the panel is hidden here, and then the form's buttons are restored whatever the
        ' status was.
        panWriteDataStaticREGISTER.Visible = False

        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Disables and hides the static write panel and its controls, then restores the form's buttons
    ''' without sending anything.
    ''' </summary>
    Private Sub butCancelStaticREGISTERwrite_Click(sender As Object, e As EventArgs) Handles butCancelStaticREGISTERwrite.Click
        panWriteDataStaticREGISTER.Enabled = False
        butStaticREGISTERwrite.Enabled = False
        butCancelStaticREGISTERwrite.Enabled = False
        txtStaticREGISTERdataWrite.Enabled = False

        panWriteDataStaticREGISTER.Visible = False
        butStaticREGISTERwrite.Visible = False
        butCancelStaticREGISTERwrite.Visible = False
        txtStaticREGISTERdataWrite.Visible = False

        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Reads 20 bytes from 0x0010 to 0x0023 through the _CONFIGURATION read and spreads them over
    ''' 12 grid rows, some of which hold several bytes.
    ''' </summary>
    Private Sub butStaticREGISTERSRFinfosReadAll_Click(sender As Object, e As EventArgs) Handles butStaticREGISTERSRFinfosReadAll.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next

        Dim EndAddr As Long, next_beg_block_addr As Long
        Dim LengthFrame As Long, NumBlocks As Long

        ' Rows 0 to 7 are blanked before the read, while the failure branch below blanks all 12
        ' rows.
        gridStaticREGISERTSRFInfos.Rows(0).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(1).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(2).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(3).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(4).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(5).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(6).Cells(2).Value = ""
        gridStaticREGISERTSRFInfos.Rows(7).Cells(2).Value = ""

        countermicro(startcount)

        ' 16 is 0x10 and 35 is 0x23, so LengthFrame = 35 - 16 + 1 = 20 bytes. Reply character 2k +
        ' 1 is byte 0x10 + k.
        next_beg_block_addr = 16
        EndAddr = 35
        LengthFrame = EndAddr - next_beg_block_addr + 1
        Dim frameTimes As Double
        Dim frameLengthHex As String
        Dim addressHex As String = i2hhh(next_beg_block_addr, 4)
        frameLengthHex = i2hhh(LengthFrame, 4)

        addLineLog("READ ALL STATIC REGISTERS from address 0x0010 to address 0x0023 :")
        Dim ReadData As String = Nucleo_ST25DV_READ_CONFIGURATION(addressHex, frameLengthHex)

        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Read 0k ")
            lblI2CcommunicationStatus.Text = "OK"

            ' Rows 0 to 3 each hold one byte, for addresses 0x10 to 0x13.
            gridStaticREGISERTSRFInfos.Rows(0).Cells(2).Value = Mid(ReadData, 1, 2)
            gridStaticREGISERTSRFInfos.Rows(1).Cells(2).Value = Mid(ReadData, 3, 2)
            gridStaticREGISERTSRFInfos.Rows(2).Cells(2).Value = Mid(ReadData, 5, 2)
            gridStaticREGISERTSRFInfos.Rows(3).Cells(2).Value = Mid(ReadData, 7, 2)

            ' Row 4 joins bytes 0x14 and 0x15 in read order, with the lower address on the left,
            ' giving four hex characters.
            gridStaticREGISERTSRFInfos.Rows(4).Cells(2).Value = Mid(ReadData, 9, 2) & Mid(ReadData, 11, 2)
            ' Rows 5 and 6 hold the single bytes at 0x16 and 0x17.
            gridStaticREGISERTSRFInfos.Rows(5).Cells(2).Value = Mid(ReadData, 13, 2)
            gridStaticREGISERTSRFInfos.Rows(6).Cells(2).Value = Mid(ReadData, 15, 2)

            ' Row 7 joins the eight bytes 0x18 to 0x1F in read order into 16 hex characters.
            ' Mid(ReadData, 17, 2) is byte k = 8, which is address 0x18.
            gridStaticREGISERTSRFInfos.Rows(7).Cells(2).Value = Mid(ReadData, 17, 2) & Mid(ReadData, 19, 2) & Mid(ReadData, 21, 2) & Mid(ReadData, 23, 2) & Mid(ReadData, 25, 2) & Mid(ReadData, 27, 2) & Mid(ReadData, 29, 2) & _
                    Mid(ReadData, 31, 2)

            ' Rows 8 to 11 hold the single bytes 0x20 to 0x23, ending at characters 39 and 40, the
            ' last of the 40-character reply.
            gridStaticREGISERTSRFInfos.Rows(8).Cells(2).Value = Mid(ReadData, 33, 2)
            gridStaticREGISERTSRFInfos.Rows(9).Cells(2).Value = Mid(ReadData, 35, 2)
            gridStaticREGISERTSRFInfos.Rows(10).Cells(2).Value = Mid(ReadData, 37, 2)
            gridStaticREGISERTSRFInfos.Rows(11).Cells(2).Value = Mid(ReadData, 39, 2)
        Else
            ' On failure all 12 rows are blanked, including rows 8 to 11 that were not cleared
            ' before the read.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            gridStaticREGISERTSRFInfos.Rows(0).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(1).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(2).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(3).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(4).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(5).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(6).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(7).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(8).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(9).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(10).Cells(2).Value = ""
            gridStaticREGISERTSRFInfos.Rows(11).Cells(2).Value = ""
        End If

        ' Stops the timing started before the read; the controls are then re-enabled on every path
        ' that reaches this point.
        frameTimes = countermicro(stopcount)
        Dim framestreamResult As String = frameTimes.ToString
        Dim delimiterChars As Char() = {"."c}
        Dim list As String() = framestreamResult.Split(delimiterChars)

        Dim ctk As Control
        For Each ctk In Me.Controls
            ctk.Enabled = True
        Next
    End Sub
#End Region
End Class
