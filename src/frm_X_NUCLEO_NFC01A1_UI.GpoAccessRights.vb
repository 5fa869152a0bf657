' Four button handlers each run a fixed command sequence over the form's command helpers: open a
' session, Select Application, Select File, one operation, then Deselect. Each step reads a status
' word from the reply. "9000" lets the sequence go on; anything else jumps to the shared
' Err_Error_Return_Code_Detected label, which sends one more Deselect. The buttons are disabled
' with EnableButtons(False) at the start and are enabled again at Process_CLOSE_SESSION, which
' every exit path reaches. Two radio-button handlers keep the Reset and Set choices for State
' Control from both being checked.
Imports System.IO
Imports System.IO.Ports
Imports System.Security.Permissions
Imports System.Threading.Thread

Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Interrupt sequence: session, Select Application, select the E101 file, SendInterrupt, then
    ''' Deselect, logging each step.
    ''' </summary>
    Private Sub butSendInterruptCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSendInterruptCommand.Click
        Dim RetrievedData As String
        ' Any runtime error raised in this handler, such as one from a helper call, jumps to
        ' Err_Comm_Error. That path logs the failure and re-enables the buttons but sends no
        ' Deselect.
        On Error GoTo Err_Comm_Error

        addLineLogWithoutNumber("")
        addLineLog("---- SEND INTERRUPT COMMAND SEQUENCE ----")

        ' Blocks other command buttons while this sequence uses the link. Every exit path falls
        ' into Process_CLOSE_SESSION, which undoes this.
        EnableButtons(False)

        ' Get Session
        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            ' A GetKillSession value of 1 selects Get Session and any other value selects Kill
            ' Session. In both cases the reply is not inspected, and the next assignment
            ' overwrites it.
            RetrievedData = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            RetrievedData = KillSession()
        End If

        ' Select Application
        addLineLogWithoutNumber("Send Select Application command")
        ' A reply starting with "9000" counts as success. A shorter or empty reply makes Mid
        ' return fewer than four characters, so it falls to the failure branch.
        RetrievedData = SelectAppli()
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            ' strReturnCodeAnalysis is called with the four-character status. A non-empty result
            ' is logged as the readable status; otherwise the raw four characters are logged. Both
            ' branches stop the sequence through the error label.
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Select File 01
        addLineLogWithoutNumber("Send Select SYSTEM File command (E101)")
        ' The E101 file is selected before SendInterrupt is sent. Removing this step sends the
        ' operation without that file selection.
        RetrievedData = SelectFile("E101")
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Interrupt command
        addLineLogWithoutNumber("Send Interrupt command")
        ' Same four-character status test as the earlier steps. A failure here still passes
        ' through the error label, so a Deselect is attempted.
        RetrievedData = SendInterrupt()
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Deselect
        addLineLogWithoutNumber("Send Deselect command")
        RetrievedData = Deselect()
        ' Deselect is judged differently from the other steps: characters 3 and 4 of the reply
        ' must read "C2". Any reply with "C2" in that position passes, whatever its first two
        ' characters are.
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                ' A failed Deselect also jumps to the error label, so the Deselect command is sent
                ' a second time there.
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Jumps over the error block on success so that no extra Deselect is sent.
        GoTo Process_CLOSE_SESSION

' Reached only from a failed status check. It sends Deselect once and only logs the result, with
' no further jump, so a failing Deselect cannot loop back here.
Err_Error_Return_Code_Detected:
        ' ---- Error Code detected : stop process ----
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Send Deselect command
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' Same "C2" test as the normal Deselect; either branch continues to Process_CLOSE_SESSION.
        RetrievedData = Deselect()
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Entered through On Error and falls straight through to Process_CLOSE_SESSION.
Err_Comm_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
' Common exit for success, status errors and runtime errors alike.
Process_CLOSE_SESSION:
        EnableButtons(True)
    End Sub

    ' Manage State Control command button pressed
    Private Sub butManageStateControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butManageStateControl.Click
        ' State Control sequence: the same steps as the interrupt handler, except that the third
        ' command is StateControl with a one-byte hex value taken from the radio buttons.
        Dim RetrievedData As String
        Dim strOffset As String
        Dim StateControlValue As String
        ' Runtime errors skip to Err_Comm_Error, as in the interrupt handler.
        On Error GoTo Err_Comm_Error

        addLineLogWithoutNumber("")
        addLineLog("---- MANAGE STATE CONTROL SEQUENCE ----")

        EnableButtons(False)

        ' Get Session
        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            RetrievedData = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            RetrievedData = KillSession()
        End If

        ' Select Application
        addLineLogWithoutNumber("Send Select Application command")
        ' Status check as in the other handlers: the first four characters of the reply must be
        ' "9000".
        RetrievedData = SelectAppli()
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Select File 01
        addLineLogWithoutNumber("Send Select SYSTEM File command (E101)")
        ' E101 is selected before StateControl is sent, in the same position as in the interrupt
        ' sequence.
        RetrievedData = SelectFile("E101")
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Manage State Control
        addLineLogWithoutNumber("Send Manage State Control command")
        ' The Reset choice sends "00" and the Set choice sends "01". If neither is checked,
        ' control jumps to Err_Comm_Error. The log then reports a communication error, and no
        ' Deselect is sent even though a session was already opened.
        If rdbStateControl_ResetValue.Checked Then
            StateControlValue = "00"
        Else
            If rdbStateControl_SetValue.Checked Then
                StateControlValue = "01"
            Else
                GoTo Err_Comm_Error
            End If
        End If

        ' Only the first four reply characters are tested, exactly as for SendInterrupt.
        RetrievedData = StateControl(StateControlValue)
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Deselect
        addLineLogWithoutNumber("Send Deselect command")
        RetrievedData = Deselect()
        ' Deselect passes when characters 3 and 4 are "C2"; otherwise the error path sends
        ' Deselect again.
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Shared failure path: one Deselect whose outcome is only logged, then the common exit.
Err_Error_Return_Code_Detected:
        ' ---- Error Code detected : stop process ----
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Send Deselect command
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        RetrievedData = Deselect()
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Runtime-error path, also used when no state value was chosen; it falls through to re-enable the
' buttons.
Err_Comm_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
Process_CLOSE_SESSION:
        EnableButtons(True)
    End Sub

    Private Sub rdbStateControl_ResetValue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStateControl_ResetValue.CheckedChanged
        ' Clearing the other button raises its CheckedChanged handler. Because that handler acts
        ' only when its own button is checked, the chain stops after one step.
        If rdbStateControl_ResetValue.Checked Then
            rdbStateControl_SetValue.Checked = False
        End If
    End Sub

    Private Sub rdbStateControl_SetValue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStateControl_SetValue.CheckedChanged
        ' Mirror of the Reset handler, so checking either button clears the other.
        If rdbStateControl_SetValue.Checked Then
            rdbStateControl_ResetValue.Checked = False
        End If
    End Sub

    ' Check READ ACCESS RIGHTS button pressed
    Private Sub butREADReadAccessRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butREADReadAccessRights.Click
        ' Read-access check: selects the E103 file and reads one byte at offset 000D. The byte
        ' goes into txtReadAccessRights.
        Dim RetrievedData As String
        Dim strOffset As String
        On Error GoTo Err_Comm_Error

        ' "XX" is shown in the text box until a successful read replaces it, so a failed sequence
        ' leaves "XX" rather than a stale value.
        txtReadAccessRights.Text = "XX"

        addLineLogWithoutNumber("")
        addLineLog("---- CHECK READ ACCESS RIGHTS SEQUENCE ----")

        EnableButtons(False)

        ' Get Session
        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            RetrievedData = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            RetrievedData = KillSession()
        End If

        ' Select Application
        addLineLogWithoutNumber("Send Select Application command")
        ' The same Select Application and status check starts every sequence in this file.
        RetrievedData = SelectAppli()
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Select File CC
        addLineLogWithoutNumber("Send Select CC File command (E103)")
        ' The E103 file must be selected before ReadBinary, because the offset read below is taken
        ' within whichever file is selected.
        RetrievedData = SelectFile("E103")
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Read binary command
        strOffset = "000D"
        addLineLogWithoutNumber("Send Read Binary command")
        ' Offset "000D" and length "01" ask for one byte. A reply is expected to hold the data in
        ' hex followed by the status word.
        RetrievedData = ReadBinary(strOffset, "01")
        ' Here the status is taken from the end of the reply. For a six-character reply such as
        ' "AB9000", the start is 6-4+1 = 3, so Mid returns "9000". A reply shorter than four
        ' characters gives a start below 1, Mid raises an error, and control goes to
        ' Err_Comm_Error.
        If (mid(RetrievedData, Len(RetrievedData) - 4 + 1, 4) = "9000") Then '9000 Status
            ' ---- Read binary with success ----

            ' Get Read Access Rights value
            txtReadAccessRights.Text = mid(RetrievedData, 1, 2)
            ' The first two characters of the reply, one byte in hex, become the displayed value;
            ' in the "AB9000" example that is "AB".
            addLineLogWithoutNumber("-> OK : SW=9000 - Read Access Right data = " & txtReadAccessRights.Text)

        Else
            ' On failure the status passed to strReturnCodeAnalysis comes from the start of the
            ' reply, not the end used by the success test above.
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Deselect
        addLineLogWithoutNumber("Send Deselect command")
        RetrievedData = Deselect()
        ' The Deselect check matches the other handlers: characters 3 and 4 must be "C2".
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Failure path: the text box keeps "XX", Deselect is sent once and only logged.
Err_Error_Return_Code_Detected:
        ' ---- Error Code detected : stop process ----
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Send Deselect command
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        RetrievedData = Deselect()
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
            End If
        End If

        GoTo Process_CLOSE_SESSION

' A runtime error also leaves txtReadAccessRights at "XX" before the buttons are re-enabled.
Err_Comm_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
Process_CLOSE_SESSION:
        EnableButtons(True)
    End Sub

    ' Check WRITE ACCESS RIGHTS button pressed
    Private Sub butREADWriteAccessRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butREADWriteAccessRights.Click
        ' Write-access check: identical to the read-access handler except that it reads offset
        ' 000E and fills txtWriteAccessRights.
        Dim RetrievedData As String
        Dim strOffset As String
        On Error GoTo Err_Comm_Error

        ' Placeholder that stays visible unless the read below succeeds.
        txtWriteAccessRights.Text = "XX"

        addLineLogWithoutNumber("")
        addLineLog("---- CHECK WRITE ACCESS RIGHTS SEQUENCE ----")

        EnableButtons(False)

        ' Get Session
        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            RetrievedData = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            RetrievedData = KillSession()
        End If

        ' Select Application
        addLineLogWithoutNumber("Send Select Application command")
        RetrievedData = SelectAppli()
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Select File CC
        addLineLogWithoutNumber("Send Select CC File command (E103)")
        ' E103 is selected, as in the read-access handler, so that offset 000E is read within that
        ' file.
        RetrievedData = SelectFile("E103")
        If (mid(RetrievedData, 1, 4) = "9000") Then '9000 Status
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Read binary command
        strOffset = "000E"
        addLineLogWithoutNumber("Send Read Binary command")
        ' One byte at offset "000E", the byte after the one read by the read-access handler.
        RetrievedData = ReadBinary(strOffset, "01")
        ' Same end-of-reply status test: the last four characters must be "9000", and replies
        ' under four characters raise an error handled at Err_Comm_Error.
        If (mid(RetrievedData, Len(RetrievedData) - 4 + 1, 4) = "9000") Then '9000 Status
            ' ---- Read binary with success ----

            ' Get Write Access Rights value
            txtWriteAccessRights.Text = mid(RetrievedData, 1, 2)
            addLineLogWithoutNumber("-> OK : SW=9000 - Write Access Right data = " & txtWriteAccessRights.Text)

        Else
            ' As in the read handler, the failure status is taken from the first four characters
            ' of the reply.
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        ' Send Deselect
        addLineLogWithoutNumber("Send Deselect command")
        RetrievedData = Deselect()
        ' Characters 3 and 4 of the Deselect reply must be "C2". A failure here also sends the
        ' second Deselect through the error label.
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
                GoTo Err_Error_Return_Code_Detected
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
                GoTo Err_Error_Return_Code_Detected
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Reached from any failed status check in this handler; sends one closing Deselect and logs its
' outcome.
Err_Error_Return_Code_Detected:
        ' ---- Error Code detected : stop process ----
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Send Deselect command
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        RetrievedData = Deselect()
        If (Mid(RetrievedData, 3, 2) = "C2") Then ' Deselect code
            ' Command OK : answer is 0xC2
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(mid(RetrievedData, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(mid(RetrievedData, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & mid(RetrievedData, 1, 4))
            End If
        End If

        GoTo Process_CLOSE_SESSION

' Runtime errors, including a reply too short for the status test, end here before the buttons are
' re-enabled.
Err_Comm_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
Process_CLOSE_SESSION:
        ' Re-enabling here, at the single common exit, keeps the UI usable after success, a status
        ' error or a runtime error.
        EnableButtons(True)
    End Sub

End Class
