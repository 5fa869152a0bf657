' Reads and writes a tag's GPO settings over a serial link to a board. Each request is built in
' the text boxes of frm_X_NUCLEO_CONNECTION, which serve as a shared scratch area, and sent
' through SerialSendReceiveData. Sending only happens when _NucleoBoard is True. The button
' handlers send commands in a fixed order: open a session, select the application, select file
' E101, optionally verify a password, read or update the byte at offset 0004, and deselect. If a
' command returns a failing status, the handler jumps to a label that still sends Deselect. A
' runtime error jumps to a separate label that only logs the error. Every path ends by re-enabling
' the buttons.
Imports VB = Microsoft.VisualBasic

Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and sends a state-control frame and returns the response as continuous hex. The
    ''' caller passes the data bytes as hex text, and spaces in it are allowed.
    ''' </summary>
    Private Function StateControl(ByVal strStateControlByte As String) As String

        'Send Update Binary command with the designated state control byte 

        If (_NucleoBoard = True) Then
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_StateControl, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strStateControlByte
            ' The length field is the byte count of the data: spaces are stripped and the hex
            ' characters are halved. For example, "A5 01" becomes "A501", which is 4 characters,
            ' so 2 is passed to i2hhh with width 4.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ' The frame is the PC device address, the micro device address, the command, the
            ' length and the data, joined in that order with no separators.
            Dim strFrame As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrame, 9)
        Else
            ' With no board, the response box is cleared, so the function returns an empty string.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If
        ' Spaces are removed so that callers can index the status and data by fixed Mid positions.
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function


    Private Sub butReadGPOpinValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadGPOpinValue.Click

        ' Any runtime error during the exchange jumps to ErrorManager, which logs a communication
        ' error and then falls through to EndModule, so the buttons are still re-enabled.
        On Error GoTo ErrorManager

        addLineLogWithoutNumber("")
        addLineLog("---- READ GPO PIN VALUE ----")

        ' Buttons stay disabled until EndModule, on both the success path and the error path.
        EnableButtons((False))

        'Read the GPO pin value

        Dim strResponse As String = readGPOpinValue()

        'Analysis of the command return code

        If (Mid(strResponse, 1, 2) = "00") Then

            'if R/A=0 response: GPO pin value= '0'

            addLineLogWithoutNumber("-> GPO pin value = '0'")
            ' Only the first two hex characters are tested. An exact "00" means pin value 0; any
            ' other response, including the empty string returned when no board is present, is
            ' shown as 1.
            txtGPOpinValue.Text = "0"

        Else

            'if R/A=1 response: GPO pin value='1'

            addLineLogWithoutNumber("-> GPO pin value = '1'")
            txtGPOpinValue.Text = "1"

        End If

        ' Skips the error message so that success goes straight to re-enabling the buttons.
        GoTo EndModule

ErrorManager:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

EndModule:
        EnableButtons((True))

    End Sub

    ''' <summary>
    ''' Sends the read-pin command with no data, so the length field encodes 0 bytes. The frame
    ''' layout is the same as in StateControl.
    ''' </summary>
    Private Function readGPOpinValue() As String

        'Read GPO pin value to detect if the RF interface is busy

        If (_NucleoBoard = True) Then
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_ReadGPOpinValue, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Dim strFrame As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrame, 8)
        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    Private Sub butReadGPOconfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadGPOconfiguration.Click

        'Read the GPO configuration byte in the system file

        On Error GoTo ErrorManager1

        addLineLogWithoutNumber("")
        addLineLog("---- READ GPO BYTE IN SYSTEM FILE SEQUENCE ----")

        EnableButtons((False))

        ' Reused for each command's response; each step overwrites it.
        Dim strResponse As String

        'Open I2C session
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            ' The session response is not checked. SelectAppli overwrites it immediately.
            strResponse = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            strResponse = KillSession()
        End If

        'Send Select Application command
        addLineLogWithoutNumber("Send Select Application command")
        strResponse = SelectAppli()
        ' The status word is the first four hex characters, and "9000" means success.
        If (Mid(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            ' An empty analysis result means the code is not recognised, so the raw four-character
            ' status is logged instead.
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If

            ' Jumps to ErrorManager, which logs the failure and still sends Deselect to close the
            ' session.
            GoTo ErrorManager
        End If

        'Send Select System File command
        addLineLogWithoutNumber("Send Select SYSTEM File command (E101)")
        strResponse = SelectFile("E101")
        If (Mid(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If

            GoTo ErrorManager
        End If

        ''Send Read GPO byte command in system file
        addLineLogWithoutNumber("Send Read Binary command (Address 0x004, 1 byte)")
        ' Reads 1 byte at offset 0004 of the file selected just before, E101.
        strResponse = ReadBinary("0004", "01")
        ' Here the status is read from the last four characters, after the data. For example,
        ' "219000" has length 6, so Mid from position 6-4+1=3 gives "9000", and the data byte is
        ' "21".
        If (Mid(strResponse, Len(strResponse) - 4 + 1, 4) = "9000") Then
            Dim strGPOconfigByte As String = Mid(strResponse, 1, 2)
            addLineLogWithoutNumber("-> OK : SW=9000 - Read GPO byte = 0x" & strGPOconfigByte)

            ' The high hex digit of the byte holds the RF setting. With 0x21, RF is "2", shown as
            ' "010 : WIP".
            Dim strDecoding As String = Mid(strGPOconfigByte, 1, 1)
            Select Case strDecoding
                Case "0" : txtGPOconfigurationRF.Text = "000 : High impedance"
                Case "1" : txtGPOconfigurationRF.Text = "001 : Session opened"
                Case "2" : txtGPOconfigurationRF.Text = "010 : WIP"
                Case "3" : txtGPOconfigurationRF.Text = "011 : MIP"
                Case "4" : txtGPOconfigurationRF.Text = "100 : Interrupt"
                Case "5" : txtGPOconfigurationRF.Text = "101 : State Control"
                Case "6" : txtGPOconfigurationRF.Text = "110 : RF Busy"
                Case "7" : txtGPOconfigurationRF.Text = "111 : RFU"
                Case Else : txtGPOconfigurationRF.Text = "???"
            End Select

            ' The second character of the response is the low digit of the same byte, which holds
            ' the I2C setting. With 0x21, I2C is "1", shown as "001 : Session opened". Only digits
            ' 0 to 7 are mapped, so 8 to F show "???".
            Dim strDecoding1 As String = Mid(strResponse, 2, 1)
            Select Case strDecoding1
                Case "0" : txtGPOconfigurationI2C.Text = "000 : High impedance"
                Case "1" : txtGPOconfigurationI2C.Text = "001 : Session opened"
                Case "2" : txtGPOconfigurationI2C.Text = "010 : WIP"
                Case "3" : txtGPOconfigurationI2C.Text = "011 : I2C Answer Ready"
                Case "4" : txtGPOconfigurationI2C.Text = "100 : Interrupt"
                Case "5" : txtGPOconfigurationI2C.Text = "101 : State Control"
                Case "6" : txtGPOconfigurationI2C.Text = "110 : RFU"
                Case "7" : txtGPOconfigurationI2C.Text = "111 : RFU"
                Case Else : txtGPOconfigurationI2C.Text = "???"
            End Select

        Else
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If

            GoTo ErrorManager
        End If

        'Deselect command to close the I2C session
        addLineLogWithoutNumber("Send Deselect command")
        strResponse = Deselect()
        ' Deselect counts as successful when characters 3 and 4 of its response are "C2".
        If (Mid(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If
            GoTo ErrorManager
        End If

        GoTo EndModule

' Reached only after a failing status. Deselect is sent here, but its result is only logged and is
' not retried.
ErrorManager:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        strResponse = Deselect()
        If (Mid(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If
        End If
        GoTo EndModule

' Reached through On Error for runtime errors. No Deselect is sent on this path.
ErrorManager1:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

EndModule:
        EnableButtons((True))
    End Sub


    ''' <summary>
    ''' Writes the GPO byte. The byte is composed from the two combo boxes and written with the same
    ''' command sequence as the read, plus an optional password check.
    ''' </summary>
    Private Sub butWriteGPOconfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteGPOconfiguration.Click

        'Write the GPO configuration byte in the system file

        On Error GoTo ErrorManager1

        addLineLogWithoutNumber("")
        addLineLog("---- WRITE GPO BYTE IN SYSTEM FILE SEQUENCE ----")

        EnableButtons((False))

        Dim strResponse As String

        ' If either combo box still shows its placeholder text, nothing is sent; the handler goes
        ' to EndModule and re-enables the buttons.
        If cboGPOconfigurationRF.Text = "Select GPO configuration for RF" Or cboGPOconfigurationI2C.Text = "Select GPO configuration for I2C" Then
            MsgBox("Please, select I2C & RF GPO configuration values.")

        Else

            ' Takes the first three characters of each combo entry as bits, each with a leading 0,
            ' so RF fills the high nibble and I2C the low nibble, matching the read decoding. For
            ' example, "010 : WIP" and "001 : Session opened" give the bit string "00100001".
            Dim strGPOconfigurationValue As String = strBits2Byte("0" & Mid(cboGPOconfigurationRF.Text, 1, 3) & "0" & Mid(cboGPOconfigurationI2C.Text, 1, 3))

            'Open I2C session
            If GetKillSession = 1 Then
                addLineLogWithoutNumber("Send Get Session command")
                ' As in the read sequence, the session response is not checked before SelectAppli.
                strResponse = GetSession()
            Else
                addLineLogWithoutNumber("Send Kill Session command")
                strResponse = KillSession()
            End If

            'Send Select Application command
            addLineLogWithoutNumber("Send Select Application command")
            strResponse = SelectAppli()
            If (Mid(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK : SW=9000")
            Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                End If

                GoTo ErrorManager
            End If

            'Send Select System File command
            addLineLogWithoutNumber("Send Select SYSTEM File command (E101)")
            strResponse = SelectFile("E101")
            If (Mid(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK : SW=9000")
            Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                End If

                GoTo ErrorManager
            End If

            'Send Verify I2C password command if present
            If chkPresentI2CPassword.Checked = True Then
                addLineLogWithoutNumber("Send Verify Password command with I2C password " & txtI2CPasswordValue.Text & ")")
                ' Sent only when the checkbox is ticked. The password text is passed as given,
                ' with "0003" as the first argument. A failing status stops the sequence before
                ' any write is made.
                strResponse = Verify("0003", txtI2CPasswordValue.Text)
                If (Mid(strResponse, 1, 4) = "9000") Then
                    addLineLogWithoutNumber("-> OK (SW=9000)")
                Else
                    If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                        addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    Else
                        addLineLogWithoutNumber("-> HS (SW=" & Mid(strResponse, 1, 4) & ") -- Sequence stopped")
                    End If
                    GoTo ErrorManager
                End If
            End If

            ''Send Write GPO byte command
            addLineLogWithoutNumber("Send write GPO byte command")
            ' Writes the composed byte to offset 0004, the same position that the read handler
            ' decodes.
            strResponse = UpdateBinaryCommand("0004", strGPOconfigurationValue)

            ' For this command, the status is taken from the first four characters of the
            ' response.
            If (Mid(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                End If

                GoTo ErrorManager
            End If

            'Deselect command to close the I2C session
            addLineLogWithoutNumber("Send Deselect command")
            ' Closes the session only after a successful write. Every failure before this point is
            ' routed to ErrorManager, which sends Deselect instead.
            strResponse = Deselect()
            If (Mid(strResponse, 3, 2) = "C2") Then
                addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
            Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                End If
                GoTo ErrorManager
            End If
        End If

        GoTo EndModule

ErrorManager:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' After a failing status, this still tries to close the session. The outcome is only
        ' logged.
        strResponse = Deselect()
        If (Mid(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
            End If
        End If
        GoTo EndModule

ErrorManager1:
        ' Runtime errors, including those raised while building the byte, end here without sending
        ' Deselect.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

EndModule:
        ' Runs on every exit path, including the placeholder-selection case, so the buttons are
        ' never left disabled.
        EnableButtons((True))

    End Sub


End Class
