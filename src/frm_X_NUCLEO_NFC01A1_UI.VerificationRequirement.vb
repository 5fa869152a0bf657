' Runs three button-triggered command sequences against the tag: turning the verification
' requirement on for reading, on for writing, and off for reading. Each handler follows the same
' order: start with GetSession or KillSession depending on GetKillSession, select the application,
' select the file named in txtNDEFfileName, optionally present the I2C password, send the enable
' or disable command, then Deselect. Every step reads the first four characters of the response as
' a status word, and anything other than "9000" jumps to a shared cleanup that sends Deselect
' before the buttons are re-enabled. A runtime error anywhere skips that cleanup and only logs a
' communication error, while the buttons are still re-enabled on every exit path.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

#Region "Application separated commands"

#Region "Enable Verification Requirement Management"

    'Enable Verification Requirement On Read Sequence: Select Application, Select File (NDEF file) and Enable Verification Requirement
    Private Sub butEnableVerificationRequirementOnRead_Click(sender As Object, e As EventArgs) Handles butEnableVerificationRequirementOnRead.Click
        Dim ReturnResponse As String

        ' Any runtime error from here on, including one raised inside the ErrorHandler block's own
        ' Deselect, jumps to ErrorHandler0. That path skips the cleanup Deselect but still falls
        ' through to ErrorHandler2.
        On Error GoTo ErrorHandler0
        addLineLogWithoutNumber("")
        addLineLog("---- ENABLE VERIFICATION REQUIREMENT ON READ SEQUENCE ----")
        ' The buttons stay switched off by this call until ErrorHandler2 runs; every exit path
        ' (success, status failure, runtime error) ends there, so the pair stays balanced.
        EnableButtons(False)

        'Select Application
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            ReturnResponse = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            ReturnResponse = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        ReturnResponse = SelectAppli()
        ' The status word is taken as the first four characters of the response text, so a reply
        ' beginning "9000" passes whatever follows it. A response shorter than four characters
        ' cannot match and falls to the branches below.
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        ' The file name is passed exactly as typed in the text box. A failure here is reported
        ' only through the returned status word.
        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        ReturnResponse = SelectFile(txtNDEFfileName.Text)
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        'Present PWD
        If chkPresentI2CPassword.Checked = True Then
            ' The log line masks the password so the typed value never reaches the log.
            addLineLogWithoutNumber("Send Verify Password command with I2C password ********)")
            ReturnResponse = Verify("0003", txtI2CPasswordValue.Text)
            If Mid(ReturnResponse, 1, 4) = "9000" Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
                GoTo ErrorHandler
            Else
                addLineLogWithoutNumber("-> HS (SW=" & Mid(ReturnResponse, 1, 4) & ") -- Sequence stopped")
                GoTo ErrorHandler
            End If
        End If

        addLineLogWithoutNumber("Send Enable Verification Requirement on Read command")
        ' "0001" is the argument this read handler uses; the write handler sends the same command
        ' with "0002".
        ReturnResponse = EnableVerificationRequirement("0001")
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("Send Deselect command")
        ReturnResponse = Deselect()
        ' Deselect success is judged on characters 3–4 rather than the first four. For example,
        ' "00C2" gives Mid = "C2" and passes, while "C200" gives "00" and fails.
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            ' A failed Deselect on the main path also lands in ErrorHandler, which sends a second
            ' Deselect.
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        ' Jumping past both handler blocks keeps a successful run from logging an error or sending
        ' a second Deselect.
        GoTo ErrorHandler2

' Reached only by an explicit GoTo after a non-success status. The session is closed with Deselect
' before the buttons come back.
ErrorHandler:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")

        ' This Deselect's outcome is only logged. There is no further jump on failure, so the
        ' routine always proceeds to ErrorHandler2 from here.
        ReturnResponse = Deselect()
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
        End If
        GoTo ErrorHandler2

' Entered only through On Error. No Deselect is sent on this path, and execution falls straight
' through into ErrorHandler2.
ErrorHandler0:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

ErrorHandler2:
        ' Single shared exit point: it re-enables the buttons disabled at the start, whichever way
        ' the sequence ended.
        EnableButtons(True)

    End Sub

    'Enable Verification Requirement On Write Sequence: Select Application, Select File (NDEF file) and Enable Verification Requirement
    Private Sub butEnableVerificationRequirementOnWrite_Click(sender As Object, e As EventArgs) Handles butEnableVerificationRequirementOnWrite.Click
        Dim ReturnResponse As String

        ' Same error routing as the read sequence: a runtime error goes to ErrorHandler0, which
        ' logs the error and then re-enables the buttons without a Deselect.
        On Error GoTo ErrorHandler0
        addLineLogWithoutNumber("")
        addLineLog("---- ENABLE VERIFICATION REQUIREMENT ON WRITE SEQUENCE ----")
        EnableButtons(False)

        'Select Application
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            ReturnResponse = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            ReturnResponse = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        ReturnResponse = SelectAppli()
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        ' The NDEF file must be selected before the enable command, since that command follows
        ' this selection in the sequence.
        ReturnResponse = SelectFile(txtNDEFfileName.Text)
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        'Present PWD
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password ********)")
            ' "0003" is the first argument every handler here passes to Verify together with the
            ' I2C password text.
            ReturnResponse = Verify("0003", txtI2CPasswordValue.Text)
            If Mid(ReturnResponse, 1, 4) = "9000" Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
                GoTo ErrorHandler
            Else
                addLineLogWithoutNumber("-> HS (SW=" & Mid(ReturnResponse, 1, 4) & ") -- Sequence stopped")
                GoTo ErrorHandler
            End If
        End If

        addLineLogWithoutNumber("Send Enable Verification Requirement on Write command")
        ' "0002" is what distinguishes this write handler from the read handler, which sends
        ' "0001" to the same method.
        ReturnResponse = EnableVerificationRequirement("0002")
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("Send Deselect command")
        ReturnResponse = Deselect()
        ' As in the other handlers, only the third and fourth characters are compared with "C2". A
        ' reply such as "90C2" would therefore also count as a successful Deselect.
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        GoTo ErrorHandler2

' Status-word failures from any step, including the main-path Deselect, land here. A second
' Deselect is attempted to close the session.
ErrorHandler:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")

        ' Its result is logged but never causes another jump, so a repeated failure cannot loop
        ' back into this block.
        ReturnResponse = Deselect()
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
        End If
        GoTo ErrorHandler2

ErrorHandler0:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

' Every path through this handler ends here, so the buttons are always re-enabled.
ErrorHandler2:
        EnableButtons(True)

    End Sub

    'Disable Verification Requirement On Read Sequence: Select Application, Select File (NDEF file) and Disable Verification Requirement
    Private Sub butDisableVerificationRequirementOnRead_Click(sender As Object, e As EventArgs) Handles butDisableVerificationRequirementOnRead.Click
        ' Holds each response in turn. Only the first four characters, or characters 3–4 for
        ' Deselect, are ever inspected.
        Dim ReturnResponse As String

        On Error GoTo ErrorHandler0
        addLineLogWithoutNumber("")
        addLineLog("---- DISABLE VERIFICATION REQUIREMENT ON READ SEQUENCE ----")
        EnableButtons(False)

        'Select Application
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            ReturnResponse = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            ReturnResponse = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        ReturnResponse = SelectAppli()
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        ReturnResponse = SelectFile(txtNDEFfileName.Text)
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        'Present PWD
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password ********)")
            ' The same optional I2C password step as the enable sequences; a rejected password
            ' stops the sequence before the disable command is sent.
            ReturnResponse = Verify("0003", txtI2CPasswordValue.Text)
            If Mid(ReturnResponse, 1, 4) = "9000" Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
                GoTo ErrorHandler
            Else
                addLineLogWithoutNumber("-> HS (SW=" & Mid(ReturnResponse, 1, 4) & ") -- Sequence stopped")
                GoTo ErrorHandler
            End If
        End If

        addLineLogWithoutNumber("Send Disable Verification Requirement on Read command")
        ' Uses the same "0001" argument as the enable-on-read handler, but calls
        ' DisableVerificationRequirement so the read-side requirement is cleared.
        ReturnResponse = DisableVerificationRequirement("0001")
        If Mid(ReturnResponse, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("Send Deselect command")
        ' Reached only when the disable command returned "9000". This closes the session on the
        ' success path.
        ReturnResponse = Deselect()
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
            GoTo ErrorHandler
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
            GoTo ErrorHandler
        End If

        GoTo ErrorHandler2

ErrorHandler:
        ' Cleanup shared by every failed step in this handler: the error is logged, then Deselect
        ' is sent once.
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")

        ReturnResponse = Deselect()
        If Mid(ReturnResponse, 3, 2) = "C2" Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        ElseIf strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)) <> "" Then 'Received well formated answer
            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(ReturnResponse, 1, 4)))
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(ReturnResponse, 1, 4))
        End If
        GoTo ErrorHandler2

' Runtime errors skip the Deselect cleanup; this handler only logs the error and falls into
' ErrorHandler2.
ErrorHandler0:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

ErrorHandler2:
        EnableButtons(True)

    End Sub

#End Region

#End Region

End Class
