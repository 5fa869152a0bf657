' Sends request frames to a board over a serial link and returns the board's reply as a hex string
' with its spaces removed. Each request function stages the frame fields in text boxes on
' frm_X_NUCLEO_CONNECTION: it clears the response box, sets the command code through i2hhh, sets
' the data hex and derives DATALEN from that data. It then joins the PC device address, micro
' device address, command, DATALEN and data in that order and passes the result to
' mod_SerialCom.SerialSendReceiveData along with an expected response length. The reply is written
' into the response box, and that same box is read back for the return value, so the box serves as
' both the display and the result. When _NucleoBoard is False, a message box is shown instead and
' an empty string comes back. The two cancel handlers disable and hide their write panels and then
' call EnableButtons(True).
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' address and bytesNumber are hex text that is copied straight into the frame; only
    ''' bytesNumber is also parsed as a number, to size the reply.
    ''' </summary>
    Private Function Nucleo_ST25DV_READ(address As String, bytesNumber As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_READ, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address + bytesNumber
            ' DATALEN counts bytes as hex character pairs after spaces are removed, using integer
            ' division. For example, address "0000" plus bytesNumber "10" gives "000010", which is
            ' 6 characters and therefore 3. An odd character count drops the last half byte.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ' bytesNumber is read as hex, so "10" expects 7 + 16 = 23. A value that is not valid
            ' hex, including one with spaces, makes CInt throw before anything is sent.
            Dim responseLength As UInteger = 7 + CInt("&h" & bytesNumber)

            ' The PC and micro device address boxes are used as they currently stand; these
            ' functions never set them.
            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            ' The reply goes into the response box first, and the return statement below reads it
            ' back from there.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            ' Clearing the box here makes the function return an empty string when there is no
            ' board.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are stripped so callers get a continuous hex string whichever spacing the box
        ' holds.
        Nucleo_ST25DV_READ = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' Works the same way as Nucleo_ST25DV_READ, but with the CMD_ST25DV_READ_CONFIG command. The
    ''' reply is again sized as 7 plus the hex value of bytesNumber.
    ''' </summary>
    Private Function Nucleo_ST25DV_READ_CONFIGURATION(address As String, bytesNumber As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_READ_CONFIG, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address + bytesNumber
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Dim responseLength As UInteger = 7 + CInt("&h" & bytesNumber)

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_READ_CONFIGURATION = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' The payload is ordered address, then byte count, then data. bytesNumber is not parsed or
    ''' compared with the length of data, so the two can disagree.
    ''' </summary>
    Private Function Nucleo_ST25DV_WRITE(address As String, data As String, bytesNumber As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_WRITE, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address + bytesNumber + data
            ' For example, address "0004", count "02" and data "AABB" join to "000402AABB", which
            ' is 10 characters and gives a DATALEN of 5.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ' A write expects a fixed 7-length reply whatever the amount of data written.
            Dim responseLength As UInteger = 7

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_WRITE = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' Identical to Nucleo_ST25DV_WRITE except for the CMD_ST25DV_WRITE_CONFIG command, including
    ''' the fixed reply length of 7.
    ''' </summary>
    Private Function Nucleo_ST25DV_WRITE_CONFIGURATION(address As String, data As String, bytesNumber As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_WRITE_CONFIG, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = address + bytesNumber + data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Dim responseLength As UInteger = 7

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_WRITE_CONFIGURATION = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' data is sent unchanged as the whole payload, with no address or count fields in front of it.
    ''' </summary>
    Private Function Nucleo_ST25DV_PRESENTPASSWORD(data As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_PRESENT_PASSWORD, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ' This command waits for a reply length of 8, one more than the write commands use.
            Dim responseLength As UInteger = 8

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_PRESENTPASSWORD = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function


    ''' <summary>
    ''' Same frame layout as the present-password request, but with the write-password command and a
    ''' reply length of 7.
    ''' </summary>
    Private Function Nucleo_ST25DV_WRITEPASSWORD(data As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_WRITE_PASSWORD, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Dim responseLength As UInteger = 7

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_WRITEPASSWORD = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' Takes no input; the frame carries only the command and its zero length.
    ''' </summary>
    Private Function Nucleo_ST25DV_ReadGPOpinValue() As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_READ_GPO_PIN, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            ' The data box was just emptied, so DATALEN is built from length 0.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            ' Like the present-password request, this expects a reply length of 8.
            Dim responseLength As UInteger = 8

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_ReadGPOpinValue = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' The caller's data is the entire payload, and the reply length is 7.
    ''' </summary>
    Private Function Nucleo_ST25DV_ResetSetLPDpin(data As String) As String

        If _NucleoBoard Then
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_RESET_SET_LPD_PIN, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            Dim responseLength As UInteger = 7

            Dim CmdToSend As String = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = mod_SerialCom.SerialSendReceiveData(CmdToSend, responseLength)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_ResetSetLPDpin = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' Closes the EEPROM write panel. The auto-fill controls, both buttons and the sixteen
    ''' PWDataEEPROM fields are all disabled. Only the panel and the two buttons are hidden; the
    ''' fields themselves are disabled but not hidden.
    ''' </summary>
    Private Sub butCancelEEPROMwrite_Click(sender As Object, e As EventArgs) Handles butCancelWriteEEPROM.Click
        panWriteDataEEPROM.Enabled = False
        lblAutoFillEEPROM.Enabled = False
        mskFillEEPROM.Enabled = False
        butWriteEEPROM.Enabled = False
        butCancelWriteEEPROM.Enabled = False
        PWDataEEPROM_0.Enabled = False
        PWDataEEPROM_1.Enabled = False
        PWDataEEPROM_2.Enabled = False
        PWDataEEPROM_3.Enabled = False
        PWDataEEPROM_4.Enabled = False
        PWDataEEPROM_5.Enabled = False
        PWDataEEPROM_6.Enabled = False
        PWDataEEPROM_7.Enabled = False
        PWDataEEPROM_8.Enabled = False
        PWDataEEPROM_9.Enabled = False
        PWDataEEPROM_10.Enabled = False
        PWDataEEPROM_11.Enabled = False
        PWDataEEPROM_12.Enabled = False
        PWDataEEPROM_13.Enabled = False
        PWDataEEPROM_14.Enabled = False
        PWDataEEPROM_15.Enabled = False
        ' Hiding happens after disabling, so the controls are already inactive when they leave
        ' view.
        panWriteDataEEPROM.Visible = False
        butWriteEEPROM.Visible = False
        butCancelWriteEEPROM.Visible = False
        ' Called last, so the form's general buttons become usable again only after the write
        ' controls are shut off.
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Mirrors the EEPROM cancel for the FTM write panel, disabling the same kinds of controls and
    ''' the sixteen PWDataFTM fields before hiding the panel and buttons.
    ''' </summary>
    Private Sub butCancelWriteFTM_Click(sender As Object, e As EventArgs) Handles butCancelWriteFTM.Click
        panWriteDataFTM.Enabled = False
        lblAutoFillFTM.Enabled = False
        mskFillFTM.Enabled = False
        butWriteFTM.Enabled = False
        butCancelWriteFTM.Enabled = False
        PWDataFTM_0.Enabled = False
        PWDataFTM_1.Enabled = False
        PWDataFTM_2.Enabled = False
        PWDataFTM_3.Enabled = False
        PWDataFTM_4.Enabled = False
        PWDataFTM_5.Enabled = False
        PWDataFTM_6.Enabled = False
        PWDataFTM_7.Enabled = False
        PWDataFTM_8.Enabled = False
        PWDataFTM_9.Enabled = False
        PWDataFTM_10.Enabled = False
        PWDataFTM_11.Enabled = False
        PWDataFTM_12.Enabled = False
        PWDataFTM_13.Enabled = False
        PWDataFTM_14.Enabled = False
        PWDataFTM_15.Enabled = False
        panWriteDataFTM.Visible = False
        butWriteFTM.Visible = False
        butCancelWriteFTM.Visible = False
        ' Restores the general buttons once the FTM write controls are disabled and hidden.
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Wraps a fixed text in a DataObject in the Text format and places it on the clipboard,
    ''' replacing whatever the clipboard held.
    ''' </summary>
    Private Sub lstReadEEPROMView_DblClick()
        Dim dataObj As New DataObject
        dataObj.SetData(DataFormats.Text, "hello")
        Clipboard.SetDataObject(dataObj)
    End Sub

End Class
