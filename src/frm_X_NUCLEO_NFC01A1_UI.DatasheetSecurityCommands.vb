Option Strict Off
Option Explicit On

Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    'Verify command
    Private Sub butVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butVerify.Click

        ' Any runtime error that reaches this handler jumps to L1, which logs a communication
        ' error and then falls into L2. The buttons are therefore re-enabled on every path.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Verify command")
        Dim strResponse As String
        ' The control texts are passed as typed, the password only while Lc is 0x10 (with Lc 0x00
        ' the tag tells whether the password is still required). Nothing here checks that they
        ' are hex or have an even length.
        strResponse = Verify(cboVerifyPasswordIdentification.Text, If(cboVerifyLc.Text = "0x10", txtVerifyData.Text, ""))
        ' The first four characters of the reply, with spaces already removed, are read as the
        ' status word. A shorter reply gives a shorter string, so an empty reply falls into Case
        ' Else.
        Select Case Mid(strResponse, 1, 4)
            ' 9000 is the only value treated as success. Every other value ends at L0.
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                ' An empty analysis means strReturnCodeAnalysis does not know the word, so the raw
                ' four characters are logged instead.
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        ' On success, this skips the error line at L0.
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        ' Skips the communication message, so a status error is reported only once.
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
' Every path, whether success, status error or runtime error, ends here, so EnableButtons(True)
' always follows EnableButtons(False).
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Verify  to X-NUCLEO-NFC01A1 board
    Private Function Verify(ByVal strPasswordIdentification As String, ByVal strPasswordValue As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_Verify, 2)
            'Password identification value
            'Verification value
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strPasswordIdentification & i2hhh(Len(strPasswordValue) \ 2, 2) & strPasswordValue
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Shown when _NucleoBoard is False. No frame is sent, and the response box keeps its
            ' previous text.
            MsgBox("There are no Com Ports detected!")
            Verify = ""
            Exit Function
        End If

        ' This runs only after an exchange, so the result is the reply just received. Spaces are
        ' removed so the caller can read the status word from the first four characters.
        Verify = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Verify command

    'Enable verification requirement command
    Private Sub butEnableVerificationRequirement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEnableVerificationRequirement.Click

        ' Same flow as the Verify handler: runtime errors go to L1, any status other than 9000
        ' goes to L0, and L2 re-enables the buttons.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Enable Verification Requirement command")
        Dim strResponse As String
        ' The attribute text becomes the entire data field. An empty text gives a data length of
        ' zero.
        strResponse = EnableVerificationRequirement(cboEnableVerificationRequirementAttribute.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub



    ''' This function sends Enable verification requirement to X-NUCLEO-NFC01A1 board
    Private Function EnableVerificationRequirement(ByVal strAttribute As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_EnableVerificationRequirement, 2)
            'Attribute
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strAttribute
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        EnableVerificationRequirement = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Enable verification requirement command

    'Disable verification requirement command
    Private Sub butDisableVerificationRequirement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisableVerificationRequirement.Click

        ' Same flow as the Verify handler: runtime errors go to L1, any status other than 9000
        ' goes to L0, and L2 re-enables the buttons.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Disable Verification Requirement command")
        Dim strResponse As String
        ' The attribute text becomes the entire data field. An empty text gives a data length of
        ' zero.
        strResponse = DisableVerificationRequirement(cboDisableVerificationRequirementAttribute.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Disable verification requirement to X-NUCLEO-NFC01A1 board
    Private Function DisableVerificationRequirement(ByVal strAttribute As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_DisableVerificationRequirement, 2)
            'Attribute
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strAttribute
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        DisableVerificationRequirement = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Disable verification requirement command

    'Change reference data command
    Private Sub butChangeReferenceData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butChangeReferenceData.Click

        ' Same flow as the Verify handler: runtime errors go to L1, any status other than 9000
        ' goes to L0, and L2 re-enables the buttons.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Change Reference Data command")
        Dim strResponse As String
        ' Unlike Verify, the new value follows the identification with no byte count. A
        ' 2-character identification and a 32-character value give 34 characters, so a data length
        ' of 17.
        strResponse = ChangeReferenceData(cboChangeRefDataPasswordIdentification.Text, txtChangeRefDataData.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Change reference data to X-NUCLEO-NFC01A1 board
    Private Function ChangeReferenceData(ByVal strPasswordIdentification As String, ByVal strPasswordValue As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_ChangeReferenceData, 2)
            'Password identification value
            'Change reference data value
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strPasswordIdentification & strPasswordValue
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        ChangeReferenceData = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Change Reference Data command

    'Enable Permanent State command
    Private Sub butEnablePermanentState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEnablePermanentState.Click

        ' Same flow as the Verify handler: runtime errors go to L1, any status other than 9000
        ' goes to L0, and L2 re-enables the buttons.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Enable Permament State command")
        Dim strResponse As String
        ' The attribute text becomes the entire data field. An empty text gives a data length of
        ' zero.
        strResponse = EnablePermanentState(cboEnablePermanentStateAttribute.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Enable permanent state to X-NUCLEO-NFC01A1 board
    Private Function EnablePermanentState(ByVal strAttribute As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_EnablePermanentState, 2)
            'Attribute
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strAttribute
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        EnablePermanentState = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Enable permanent state command


    'Disable permanent state command
    Private Sub butDisablePermanentState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisablePermanentState.Click

        ' Same flow as the Verify handler. Only the log texts differ, with result lines starting
        ' with an arrow.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Disable Permament State command")
        Dim strResponse As String
        ' The attribute text becomes the entire data field. An empty text gives a data length of
        ' zero.
        strResponse = DisablePermanentState(cboDisablePermanentStateAttribute.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("-> OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Disable permanent state to X-NUCLEO-NFC01A1 board
    Private Function DisablePermanentState(ByVal strAttribute As String) As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_DisablePermanentState, 2)
            'Attribute
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = strAttribute
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        DisablePermanentState = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Disable permanent state command

    'Send Interrupt command
    Private Sub butSendInterrupt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSendInterrupt.Click

        ' Same flow as the Verify handler: runtime errors go to L1, any status other than 9000
        ' goes to L0, and L2 re-enables the buttons.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send Interrupt command")
        Dim strResponse As String
        ' This command takes no input. Its frame carries an empty data field, so the data length
        ' is zero.
        strResponse = SendInterrupt()
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub


    ''' This function sends Send Interrupt to X-NUCLEO-NFC01A1 board
    Private Function SendInterrupt() As String
        'Variable declaration
        Dim strFrameRequest As String
        'Change command data field
        If _NucleoBoard = True Then
            'Change command code field
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_SendInterrupt, 2)
            'No data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = ""
            'Change data length
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)
            'Build Name of the FrameRequest (Overall Command)
            strFrameRequest = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            'Send data via the COM Port
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(strFrameRequest, 9)

        Else
            ' Without a board nothing is sent, and the response box is emptied.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        ' Spaces are removed so the status word sits in the first four characters.
        SendInterrupt = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    'END Send Interrupt command

    'State Control command
    Private Sub butStateControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStateControl.Click

        ' Same flow as the Verify handler. Result lines start with an arrow, as in the Disable
        ' Permanent State handler.
        On Error GoTo L1
        'Disable buttons
        EnableButtons(False)
        'Send command message in the LOG file
        Call addLineLog("Send State Control command")
        Dim strResponse As String
        ' Only the first four characters of the returned text are checked, as for the other
        ' commands.
        strResponse = StateControl(cboStateControlData.Text)
        Select Case Mid(strResponse, 1, 4)
            Case "9000"
                Call addLineLogWithoutNumber("-> OK : SW=9000")
            Case Else
                If strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
                    Call addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
                    GoTo L0
                Else
                    Call addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
                    GoTo L0
                End If
        End Select
        GoTo L2
L0:
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        GoTo L2
L1:
        'Process stopped due to an I2C communication error
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")
L2:
        'Enabling of buttons at the end of the process
        EnableButtons(True)

    End Sub

    'END State Control command
End Class
