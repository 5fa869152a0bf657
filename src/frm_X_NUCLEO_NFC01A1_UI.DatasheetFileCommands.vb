' Sends tag commands to the board over the serial link and logs the replies: select application,
' select the CC, system or NDEF file, read binary, extended read binary, update binary and
' deselect. Each command function writes the command, data-length and data fields into text boxes
' on frm_X_NUCLEO_CONNECTION, joins them after the two device-address boxes into one string, and
' passes that string to SerialSendReceiveData with an expected-size argument. The reply is stored
' in the connection form's response box and returned with spaces removed, so those boxes are
' shared state that every command overwrites. Each click handler disables the buttons, calls one
' command function, checks the status word in the reply, logs the outcome and then re-enables the
' buttons on every exit path.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike the other command functions, nothing in this file calls it; it follows the same
    ''' frame-building steps as SelectAppli.
    ''' </summary>
    Private Function Deselect() As String

        ' When no board is present nothing is built or sent, and an empty reply is returned.
        If _NucleoBoard Then

            'Request Frame Construction
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Deselect, 2)
            ' Deselect carries no data, so the length field below is computed from an empty string
            ' and gives a byte count of zero.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            ' The byte count is the number of hex characters with spaces stripped, integer-divided
            ' by 2, so "E1 04" becomes "E104", 4 characters and 2 bytes; i2hhh formats that count
            ' to a width of 4.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)

            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, 9)
        Else
            ' Clearing the box means the caller receives an empty string here rather than the
            ' reply left over from an earlier command.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' A typical click handler; the other handlers below differ only in the command function they
    ''' call and in where they look for the status word.
    ''' </summary>
    Private Sub butSelectAppli_Click(sender As System.Object, e As System.EventArgs) Handles butSelectAppli.Click

        ' Any runtime error in the body, such as a failure inside the serial exchange, jumps to
        ' ErrorHandler, which then falls through to Quit so the buttons are still re-enabled.
        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Select Appli command")
        ' A select returns no data, so the reply should be only a status word, and its first four
        ' hex characters are read as that word.
        strCardResponse = SelectAppli()

        ' An empty reply (no board, or nothing received) gives an empty Mid result and so takes
        ' the failure branch.
        If Mid(strCardResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("OK : SW=9000")
        Else
            ' If strReturnCodeAnalysis returns text for the code, that text is logged; otherwise
            ' the raw four characters are logged.
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            ' After a failure the process logs the stop message at Alert, which then skips past
            ' ErrorHandler.
            GoTo Alert
        End If

        ' On success, this jump skips both the Alert and ErrorHandler messages.
        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        ' Without this jump, execution would fall into ErrorHandler and log a communication error
        ' as well.
        GoTo Quit

ErrorHandler:
        ' No GoTo is needed here, because Quit directly follows.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' Same steps as Deselect, with the select-application command code and an empty data field.
    ''' </summary>
    Private Function SelectAppli() As String

        If _NucleoBoard Then

            'Request Frame Construction
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Select_Appli, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)

            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, 9)
        Else
            ' On the no-board path the returned value is empty, which the caller then treats as a
            ' failed status word.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    Private Sub butSelectCCFile_Click(sender As System.Object, e As System.EventArgs) Handles butSelectCCFile.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Select CC File command")
        ' SelectFile maps "E103" to its own command code, so no file ID is sent as data.
        strCardResponse = SelectFile("E103")

        If Mid(strCardResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    Private Sub butSelectSystemFile_Click(sender As System.Object, e As System.EventArgs) Handles butSelectSystemFile.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Select SYSTEM File command")
        ' "E101" is the other ID that SelectFile maps to a dedicated command code.
        strCardResponse = SelectFile("E101")

        If Mid(strCardResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    Private Sub butSelectNdefFile_Click(sender As System.Object, e As System.EventArgs) Handles butSelectNdefFile.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Select NDEF File command")
        ' Any ID other than "E103" or "E101" is sent as data with the NDEF select command. If the
        ' box holds one of those two, the CC or system command is sent instead.
        strCardResponse = SelectFile(txtNdefFileID.Text)

        If Mid(strCardResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' The command code is chosen by comparing the ID string exactly. Only the NDEF case puts bytes
    ''' in the data field.
    ''' </summary>
    Private Function SelectFile(strFileID As String) As String

        If _NucleoBoard Then

            'Request Frame Construction
            If strFileID = "E103" Then
                ' The CC and system file selects carry no data, so DATALEN is built from zero
                ' bytes.
                frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Select_CCFile, 2)
                frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
                frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ElseIf strFileID = "E101" Then
                frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Select_SystemFile, 2)
                frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
                frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Else
                ' The ID text becomes the data: "0001" is 4 hex characters, so DATALEN encodes 2
                ' bytes.
                frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Select_NDEFfile, 2)
                frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strFileID
                frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            End If

            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, 9)
        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    Private Sub butReadBinary_Click(sender As System.Object, e As System.EventArgs) Handles butReadBinary.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Read Binary command")
        ' The offset box and the byte-count box are passed as raw hex text and joined without
        ' validation.
        strCardResponse = ReadBinary(txtOffset2Read.Text, cboNbBytes2Read.Text)

        ' A successful read puts the data before the status word, so the status is taken from the
        ' last four characters: "ABCD9000" has length 8, and Mid from position 5 gives "9000".
        If Mid(strCardResponse, Len(strCardResponse) - 4 + 1, 4) = "9000" Then
            ' The count box is parsed as hex, and twice that many characters are shown: "02" gives
            ' 2 bytes and 4 characters, so the result is "ABCD".
            addLineLogWithoutNumber("OK : SW=9000 - Read data = " & Mid(strCardResponse, 1, CInt(CLng("&h" & cboNbBytes2Read.Text) * 2)))
        Else
            ' On failure the reply is assumed to hold only the status word, so its first four
            ' characters are used.
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)


    End Sub

    ''' <summary>
    ''' The response box is cleared before sending, so a failed exchange cannot return the previous
    ''' reply.
    ''' </summary>
    Private Function ReadBinary(address As String, bytesNumber As String) As String

        If _NucleoBoard Then

            'Empty Response
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""

            'Request Frame Construction
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_ReadBinary, 2)
            ' Offset and count are joined as hex text, so offset "0000" with count "0F" gives
            ' "00000F", which is 3 bytes in DATALEN.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address & bytesNumber
            ' The expected-size argument passed below is 9 plus the requested count parsed as hex,
            ' so "0F" gives 9 + 15 = 24; a count that is not valid hex raises an error, which is
            ' caught in the click handler.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)


            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box

            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, CUInt(9 + CInt("&h" & bytesNumber)))
        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' This handler reads the status word from the end of the reply on success and from the start
    ''' on failure, in the same way as butReadBinary_Click.
    ''' </summary>
    Private Sub butExtendedReadBinary_Click(sender As System.Object, e As System.EventArgs) Handles butExtendedReadBinary.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Extended Read Binary command")
        strCardResponse = ExtendedReadBinary(txtOffset2ExtendedRead.Text, cboNbBytes2ExtendedRead.Text)

        If Mid(strCardResponse, Len(strCardResponse) - 4 + 1, 4) = "9000" Then
            ' The count box is parsed as hex to decide how many leading characters are logged as
            ' data, at two characters per byte.
            addLineLogWithoutNumber("OK : SW=9000 - Read data = " & Mid(strCardResponse, 1, CInt(CLng("&h" & cboNbBytes2ExtendedRead.Text) * 2)))
        Else
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4))
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' The steps are the same as ReadBinary except for the command code, including the expected
    ''' size of 9 plus the hex count.
    ''' </summary>
    Private Function ExtendedReadBinary(address As String, bytesNumber As String) As String

        If _NucleoBoard Then

            'Empty Response
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""

            'Request Frame Construction
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_ExtendedReadBinary, 2)
            ' The offset and count text go into the data field unchanged, so their widths must
            ' already match what the board expects.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address & bytesNumber
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)


            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box

            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, CUInt(9 + CInt("&h" & bytesNumber)))
        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    Private Sub butUpdateBinary_Click(sender As System.Object, e As System.EventArgs) Handles butUpdateBinary.Click

        On Error GoTo ErrorHandler

        'Disable GUI Buttons
        EnableButtons(False)
        Dim strCardResponse As String

        addLineLog("Send Update Binary command")
        ' The data box is passed as hex text, and its length sets the embedded byte count.
        strCardResponse = UpdateBinaryCommand(txtOffset2Write.Text, txtData2Write.Text)

        ' An update returns only a status word, so the first four characters are checked, in the
        ' same way as the select handlers.
        If Mid(strCardResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strCardResponse, 1, 4)) & ")")
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(strCardResponse, 1, 4) & " -- Sequence stopped")
            End If
            GoTo Alert
        End If

        GoTo Quit

Alert:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo Quit

ErrorHandler:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Quit:
        'Enable GUI Buttons
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' The data field is the offset, then a one-byte count of the payload, then the payload itself.
    ''' </summary>
    Private Function UpdateBinaryCommand(strOffset As String, strData2Write As String) As String

        If _NucleoBoard Then

            'Request Frame Construction
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_UpdateBinary, 2)
            ' The count is Len(strData2Write) \ 2, so "AABBCC" gives 3 and an odd length such as 5
            ' characters gives 2; with offset "0000" the field becomes 12 characters.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strOffset & i2hhh(Len(strData2Write) \ 2, 2) & strData2Write
            ' DATALEN covers offset, count and payload together: 12 characters gives 6 bytes.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)

            'Request Frame Sending
            Dim strSerialBuffer As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & _
                                              frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' Wait Response and store it in the Reponse Text Box
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strSerialBuffer, 9)
        Else
            ' An empty return makes the caller log a failed status word after this message box.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        'Return Card Response
        Return Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' The data label and box are shown only when the Lc text is exactly "0x10". Any other
    ''' selection hides them.
    ''' </summary>
    Private Sub cboVerifyLc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboVerifyLc.SelectedIndexChanged
        If cboVerifyLc.Text = "0x10" Then ' present
            lblVerifyData.Visible = True
            txtVerifyData.Visible = True
        Else 'Lc = 00 absent
            lblVerifyData.Visible = False
            txtVerifyData.Visible = False
        End If
    End Sub

End Class
