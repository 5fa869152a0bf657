' Each of three button handlers runs one fixed command sequence against the tag and writes every
' step to the log. The sequence opens a session (Get Session or Kill Session, chosen by the shared
' GetKillSession flag), selects the application, then selects the NDEF file named in
' txtNDEFfileName. It optionally verifies the I2C password, sends the one command that differs per
' handler, and ends with Deselect. A rejected step jumps to a cleanup label that sends Deselect
' once more before stopping. Buttons stay disabled for the whole run and are re-enabled at the
' noerror exit, which success, status failures and runtime errors all reach.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    'Disable Verification Requirement on write button
    Private Sub butDisableVerificationRequirementOnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisableVerificationRequirementOnWrite.Click
        ' Holds each command's reply in turn; every step overwrites it, so only the latest reply
        ' is ever inspected.
        Dim returnValue As String
        ' Any runtime error from here on jumps to errorManagement1. That includes errors inside
        ' the errorManagement block, which is reached by GoTo rather than by an error, so this
        ' handler is still active there.
        On Error GoTo errorManagement1
        'Disable all buttons until the end of the sequence
        '------------------------------------------------
        addLineLogWithoutNumber("")
        ' Only this header goes through addLineLog; every step line uses addLineLogWithoutNumber,
        ' after a blank line that separates this run from earlier ones in the log.
        addLineLog("---- DISABLE VERIFICATION REQUIREMENT ON WRITE SEQUENCE ----")
        ' Stops a second sequence from being started while this one is still exchanging commands
        ' with the device; the noerror exit undoes it.
        EnableButtons(False)
        'Get Session or Kill Session if bulk operations of GET SESSION must be executed
        '-----------------------------------------------------------------------------
        If GetKillSession = 1 Then 'Get Session
            addLineLogWithoutNumber("Send Get Session command")
            ' Neither session reply is ever examined, because the next step overwrites returnValue
            ' before any check is made.
            returnValue = GetSession()
        Else 'Kill Session
            addLineLogWithoutNumber("Send Kill Session command")
            ' GetKillSession is only read here, so whichever mode was set elsewhere applies to all
            ' three sequences alike.
            returnValue = KillSession()
        End If
        'Select FMP Application
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select Application command")
        returnValue = selectAppli()
        ' Only the first four characters, the status word, decide success. A reply beginning
        ' "9000" passes; a reply beginning "1234" falls to the else branch with "1234" as the code
        ' to analyse.
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            ' strReturnCodeAnalysis is called twice with the same code, once to test and once to
            ' log. An empty result means the code is unrecognised, so the raw four characters are
            ' logged instead.
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            ' Jumping to errorManagement rather than exiting keeps both the cleanup Deselect and
            ' the button re-enable on the failure path.
            GoTo errorManagement
        End If
        'Select NDEF File
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select NDEF File command (" + txtNDEFfileName.Text + ")")
        ' The file identifier is read from the text box at click time for both the log line and
        ' the command, so editing the box changes the target of the next run.
        returnValue = selectFile(txtNDEFfileName.Text)
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Verify Password
        '---------------
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password (********)")
            ' Skipped when the checkbox is clear, in which case the command below is sent with no
            ' password presented in this run. The log shows asterisks; only the call receives the
            ' box text.
            returnValue = verify("0003", txtI2CPasswordValue.Text)
            If Mid(returnValue, 1, 4) = "9000" Then 'OK
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
                Else
                    ' This fallback adds "Sequence stopped" to the message, but the control flow
                    ' is the same jump to errorManagement as the other failures.
                    addLineLogWithoutNumber("-> HS (SW=" + Mid(returnValue, 1, 4) + ") -- Sequence stopped")
                End If
                GoTo errorManagement
            End If
        End If
        'Disable Verification Requirement on write (File #0002)
        '------------------------------------------------------
        addLineLogWithoutNumber("Send Disable Verification Requirement on write command")
        ' The one step that differs between handlers. It runs only after application select, file
        ' select and, if enabled, password verify have each returned "9000".
        returnValue = DisableVerificationRequirement("0002")
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command")
        ' Deselect ends the exchange on success too, so the session is closed before the buttons
        ' come back.
        returnValue = Deselect()
        ' Deselect is judged differently from the other commands: characters 3 and 4 must be "C2".
        ' A reply such as "xxC2" passes whatever its first two characters are, while the failure
        ' log still analyses characters 1 to 4.
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            ' A failed Deselect here leads into errorManagement, so Deselect is sent a second
            ' time.
            GoTo errorManagement
        End If
        ' Skips both error labels on success; without it, execution would fall into
        ' errorManagement and log an error after a successful run.
        GoTo noerror
errorManagement: 'Error detected
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' Sent whichever step failed, so a rejected command does not leave the session open; its
        ' own result is only logged and does not change the flow.
        returnValue = Deselect()
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
        End If
        ' Needed because errorManagement1 sits directly below; falling through would log a
        ' communication error on top of the status error.
        GoTo noerror
errorManagement1: 'Return error detected (ERROR CONNECTING THE USB TO I2C BRIDGE DEVICE  for example)
        ' Reached only through On Error, after a runtime error in any step. Unlike
        ' errorManagement, it sends no Deselect and falls straight through to noerror.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
' Common exit for success, status failure and runtime error alike, restoring the buttons disabled
' at the start of the sequence.
noerror:
        'Enable all the buttons (the sequence has terminated)
        '----------------------------------------------------
        EnableButtons(True)
    End Sub

    'Enable Permanent State on Read button
    Private Sub butEnablePermanentStateOnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEnablePermanentStateOnRead.Click
        Dim returnValue As String
        On Error GoTo errorManagement1
        'Disable all buttons until the end of the sequence
        '------------------------------------------------
        addLineLogWithoutNumber("")
        ' Apart from this header and the command sent after the password step, this sequence
        ' matches the disable-verification handler step for step.
        addLineLog("---- ENABLE PERMANENT STATE ON READ SEQUENCE ----")
        EnableButtons(False)
        'Get Session or Kill Session if bulk operations of GET SESSION must be executed
        '-----------------------------------------------------------------------------
        If GetKillSession = 1 Then 'Get Session
            addLineLogWithoutNumber("Send Get Session command")
            returnValue = GetSession()
        Else 'Kill Session
            addLineLogWithoutNumber("Send Kill Session command")
            returnValue = KillSession()
        End If
        'Select FMP Application
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select Application command")
        returnValue = selectAppli()
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Select NDEF File
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select NDEF File command (" + txtNDEFfileName.Text + ")")
        returnValue = selectFile(txtNDEFfileName.Text)
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Verify Password
        '---------------
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password (********)")
            ' The verify call passes "0003" as its first argument in every handler, regardless of
            ' which argument the later command receives.
            returnValue = verify("0003", txtI2CPasswordValue.Text)
            If Mid(returnValue, 1, 4) = "9000" Then 'OK
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS (SW=" + Mid(returnValue, 1, 4) + ") -- Sequence stopped")
                End If
                GoTo errorManagement
            End If
        End If
        'Enable Permanent State on Read (File #0001)
        '-------------------------------------------
        addLineLogWithoutNumber("Send Enable Permanent State on Read command")
        ' EnablePermanentState receives "0001" here and "0002" in the write handler. That argument
        ' and the log text are the only differences between the two sequences.
        returnValue = EnablePermanentState("0001")
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command")
        returnValue = Deselect()
        ' If the reply is shorter than three characters, Mid returns an empty string, so the test
        ' fails and the else branch handles the reply as an error.
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        GoTo noerror
errorManagement: 'Error detected
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' On this cleanup path the Deselect result is only logged; both outcomes continue to
        ' noerror.
        returnValue = Deselect()
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
        End If
        GoTo noerror
errorManagement1: 'Return error detected (ERROR CONNECTING THE USB TO I2C BRIDGE DEVICE  for example)
        ' Falls through into noerror, so the buttons are re-enabled even after a runtime error.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
noerror:
        'Enable all the buttons (the sequence has terminated)
        '----------------------------------------------------
        EnableButtons(True)
    End Sub

    'Enable Permanent State on Write button
    Private Sub butEnablePermanentStateOnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEnablePermanentStateOnWrite.Click
        Dim returnValue As String
        On Error GoTo errorManagement1
        'Disable all buttons until the end of the sequence
        '------------------------------------------------
        addLineLogWithoutNumber("")
        addLineLog("---- ENABLE PERMANENT STATE ON WRITE SEQUENCE ----")
        EnableButtons(False)
        'Get Session or Kill Session if bulk operations of GET SESSION must be executed
        '-----------------------------------------------------------------------------
        If GetKillSession = 1 Then 'Get Session
            addLineLogWithoutNumber("Send Get Session command")
            returnValue = GetSession()
        Else 'Kill Session
            addLineLogWithoutNumber("Send Kill Session command")
            returnValue = KillSession()
        End If
        'Select FMP Application
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select Application command")
        returnValue = selectAppli()
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Select NDEF File
        '---------------------------------------------------------------------
        addLineLogWithoutNumber("Send Select NDEF File command (" + txtNDEFfileName.Text + ")")
        returnValue = selectFile(txtNDEFfileName.Text)
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else 'Unknow error
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Verify Password
        '---------------
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password (********)")
            ' The password comes from txtI2CPasswordValue as typed at click time and is never
            ' written to the log.
            returnValue = verify("0003", txtI2CPasswordValue.Text)
            If Mid(returnValue, 1, 4) = "9000" Then 'OK
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
                Else
                    addLineLogWithoutNumber("-> HS (SW=" + Mid(returnValue, 1, 4) + ") -- Sequence stopped")
                End If
                GoTo errorManagement
            End If
        End If
        'Enable Permanent State on Write (File #0002)
        '--------------------------------------------
        addLineLogWithoutNumber("Send Enable Permanent State on Write command")
        ' A non-"9000" reply here still reaches errorManagement, so Deselect is sent even when
        ' this last command is refused.
        returnValue = EnablePermanentState("0002")
        If Mid(returnValue, 1, 4) = "9000" Then 'OK
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then 'Error detected
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command")
        returnValue = Deselect()
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
            GoTo errorManagement
        End If
        GoTo noerror
errorManagement: 'Error detected
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        'Deselect command
        '----------------
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' When the normal Deselect above has already failed, this is the second Deselect of the
        ' run, and its failure ends the sequence without a further attempt.
        returnValue = Deselect()
        If Mid(returnValue, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(returnValue, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(returnValue, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" + Mid(returnValue, 1, 4))
            End If
        End If
        GoTo noerror
errorManagement1: 'Return error detected (ERROR CONNECTING THE USB TO I2C BRIDGE DEVICE  for example)
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
' The buttons come back here on every route out of the handler's labelled flow, mirroring
' EnableButtons(False) at the start.
noerror:
        'Enable all the buttons (the sequence has terminated)
        '----------------------------------------------------
        EnableButtons(True)
    End Sub

End Class
