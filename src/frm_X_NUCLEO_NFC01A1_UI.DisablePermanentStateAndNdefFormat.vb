' Runs two NFC command sequences that turn off a permanent read or write state on the NDEF file,
' and drives the form's NDEF message editor. Each sequence handler disables the buttons and sends
' Get Session or Kill Session according to GetKillSession. It then selects the application and the
' NDEF file, verifies the I2C password when the box is ticked, sends the disable command and
' deselects. Every step is logged, and the sequence stops at the first reply whose first four
' characters are not 9000. The editor handlers uncheck the other format radios, show the matching
' panel, build a record with the format helpers and append it to the shared gastrNDEFrecords
' array, counted by glngMNRnumber, with a decoded listing kept in txtMultiNdefRecords.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

#Region " DISABLE PERMANENT STATE PROCESS "

    ''' <summary>
    ''' Read variant of the disable sequence. It matches the write handler below except for the
    ''' argument 0001 passed to DisablePermanentState and the wording of its log lines, so a change
    ''' to one sequence usually belongs in both.
    ''' </summary>
    Private Sub butDisablePermanentStateOnRead_Click(sender As System.Object, e As System.EventArgs) Handles butDisablePermanentStateOnRead.Click

        ' Any runtime error raised from here on, such as a command that cannot be sent, jumps to
        ' ErrorFailSendCmd. That label logs a communication error and falls through to re-enable
        ' the buttons.
        On Error GoTo ErrorFailSendCmd

        Dim resToPrint As String

        Call addLineLogWithoutNumber("")
        Call addLineLog("---- DISABLE PERMANENT STATE ON READ SEQUENCE ----")

        ' Every exit path of this handler reaches byePassErrorHandler, where EnableButtons(True)
        ' undoes this call.
        Call EnableButtons(False)

        ' If requested : Session Management
        If GetKillSession = 1 Then

            ' GetKillSession is 1 after the Get Session radio was chosen and 0 after Kill Session.
            ' The reply of either command is not tested: the sequence goes on regardless and
            ' resToPrint is overwritten by the Select Application reply.
            Call addLineLogWithoutNumber("Send Get Session command")
            resToPrint = GetSession()

        Else

            Call addLineLogWithoutNumber("Send Kill Session command")
            resToPrint = KillSession()

        End If

        'Select Application
        Call addLineLogWithoutNumber("Send Select Application command")
        resToPrint = SelectAppli()

        ' The status word is taken as the first four characters of the reply, and 9000 is the ISO
        ' 7816 success status. Any other value counts as a failure, including a reply shorter than
        ' four characters, for which Mid returns fewer characters.
        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            ' When strReturnCodeAnalysis returns non-empty text for the status, that text is
            ' logged; an empty result falls back to the raw four characters. The function is
            ' called a second time to build the message.
            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            ' From the first failing step on, no further command except the Deselect under
            ' ErrorHandler is sent. A failed step therefore ends with exactly one Deselect
            ' attempt.
            GoTo ErrorHandler

        End If

        ' Select NDEF file
        Call addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        ' The file identifier is passed exactly as typed in txtNDEFfileName, and the same text is
        ' echoed in the log line above.
        resToPrint = SelectFile(txtNDEFfileName.Text)

        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        'Verify Password I2C
        If chkPresentI2CPassword.Checked Then

            Call addLineLogWithoutNumber("Send Verify Password command with I2C password")

            ' This runs only when the checkbox is ticked at the moment of the click. The fixed
            ' first argument 0003 goes with the I2C password field, as the log line states.
            resToPrint = Verify("0003", txtI2CPasswordValue.Text)

            If Mid(resToPrint, 1, 4) = "9000" Then

                Call addLineLogWithoutNumber("-> OK (SW=9000)")

            Else

                If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                    Call addLineLogWithoutNumber("-> HS : SW=" _
                                                 & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

                Else

                    Call addLineLogWithoutNumber("-> HS (SW=" _
                                             & Mid(resToPrint, 1, 4) _
                                             & ") -- Sequence stopped")

                End If

                GoTo ErrorHandler

            End If

        End If

        'Disable Permanent State
        Call addLineLogWithoutNumber("Send Disable Permanent State on Read command")
        ' The argument 0001 is the only difference from the write sequence, which passes 0002.
        resToPrint = DisablePermanentState("0001")

        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        'Deselect
        Call addLineLogWithoutNumber("Send Deselect command")
        resToPrint = Deselect()

        ' Deselect success is judged on characters 3 and 4 of the reply being C2, not on a 9000
        ' status word. The failure branch still shows characters 1 to 4.
        If Mid(resToPrint, 3, 2) = "C2" Then

            Call addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS (" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            ' A failed final Deselect also jumps to ErrorHandler, which sends Deselect once more.
            GoTo ErrorHandler

        End If

        ' On success this skips both error blocks and goes straight to re-enabling the buttons.
        GoTo byePassErrorHandler

ErrorHandler:

        ' This block is reached only by an explicit GoTo after a bad status, so no error is
        ' active. An exception raised by the Deselect below still goes to ErrorFailSendCmd and
        ' ends with the communication-error message.
        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Deselect to close I2C session
        Call addLineLogWithoutNumber("Send Deselect command to close I2C session")
        resToPrint = Deselect()

        If Mid(resToPrint, 3, 2) = "C2" Then

            Call addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS (" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & Mid(resToPrint, 1, 4))

            End If

        End If

        ' This jump keeps the communication-error line out of the log after an orderly stop.
        GoTo byePassErrorHandler

        ' If the command failed to send
ErrorFailSendCmd:

        ' Execution falls through to byePassErrorHandler, so the buttons come back after a
        ' communication error as well.
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")

byePassErrorHandler:

        Call EnableButtons(True)

    End Sub

    ''' <summary>
    ''' Write variant of the disable sequence, identical in order and error handling to the read
    ''' handler above.
    ''' </summary>
    Private Sub butDisablePermanentStateOnWrite_Click(sender As System.Object, e As System.EventArgs) Handles butDisablePermanentStateOnWrite.Click

        ' This has the same error routing as the read sequence: any runtime error ends at
        ' ErrorFailSendCmd and then at EnableButtons(True).
        On Error GoTo ErrorFailSendCmd

        Dim resToPrint As String

        Call addLineLogWithoutNumber("")
        Call addLineLog("---- DISABLE PERMANENT STATE ON WRITE SEQUENCE ----")

        Call EnableButtons(False)

        ' If requested : Session Management
        If GetKillSession = 1 Then

            Call addLineLogWithoutNumber("Send Get Session command")
            resToPrint = GetSession()

        Else

            Call addLineLogWithoutNumber("Send Kill Session command")
            resToPrint = KillSession()

        End If

        'Select Application
        Call addLineLogWithoutNumber("Send Select Application command")
        resToPrint = SelectAppli()

        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        ' Select NDEF file
        Call addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        resToPrint = SelectFile(txtNDEFfileName.Text)

        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        'Verify Password I2C
        If chkPresentI2CPassword.Checked Then

            Call addLineLogWithoutNumber("Send Verify Password command with I2C password")

            ' The same 0003 argument and I2C password text are used as in the read sequence.
            resToPrint = Verify("0003", txtI2CPasswordValue.Text)

            If Mid(resToPrint, 1, 4) = "9000" Then

                Call addLineLogWithoutNumber("-> OK (SW=9000)")

            Else

                If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                    Call addLineLogWithoutNumber("-> HS : SW=" _
                                                 & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

                Else

                    Call addLineLogWithoutNumber("-> HS (SW=" _
                                             & Mid(resToPrint, 1, 4) _
                                             & ") -- Sequence stopped")

                End If

                GoTo ErrorHandler

            End If

        End If

        'Disable Permanent State
        Call addLineLogWithoutNumber("Send Disable Permanent State on Write command")
        ' The argument 0002 is what separates this sequence from the read one, which passes 0001.
        resToPrint = DisablePermanentState("0002")

        If Mid(resToPrint, 1, 4) = "9000" Then

            Call addLineLogWithoutNumber("-> OK : SW=9000")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        'Deselect
        Call addLineLogWithoutNumber("Send Deselect command")
        resToPrint = Deselect()

        ' As in the read sequence, only characters 3 and 4 of the Deselect reply decide success
        ' here.
        If Mid(resToPrint, 3, 2) = "C2" Then

            Call addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS (" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                         & Mid(resToPrint, 1, 4))

            End If

            GoTo ErrorHandler

        End If

        GoTo byePassErrorHandler

ErrorHandler:

        Call addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        ' Deselect to close I2C session
        Call addLineLogWithoutNumber("Send Deselect command to close I2C session")
        resToPrint = Deselect()

        ' No jump follows a failure here, so the log shows the error and the handler still ends
        ' normally.
        If Mid(resToPrint, 3, 2) = "C2" Then

            Call addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")

        Else

            If strReturnCodeAnalysis(Mid(resToPrint, 1, 4)) <> "" Then

                Call addLineLogWithoutNumber("-> HS (" _
                                             & strReturnCodeAnalysis(Mid(resToPrint, 1, 4)))

            Else

                Call addLineLogWithoutNumber("-> HS : SW=" _
                                             & Mid(resToPrint, 1, 4))

            End If

        End If

        GoTo byePassErrorHandler

        ' If the command failed to send
ErrorFailSendCmd:

        ' This falls through to the label below, so the buttons are re-enabled after a
        ' communication error.
        Call addLineLogWithoutNumber("!!! Process stopped due to communication error")

byePassErrorHandler:

        Call EnableButtons(True)

    End Sub

#End Region

#Region " GET SESSION PROCESS "

    ''' <summary>
    ''' Get Session and Kill Session are handled as an exclusive pair. Unchecking the other radio
    ''' raises its CheckedChanged, which does nothing because its guard tests Checked = True.
    ''' GetKillSession is read at the start of both disable sequences.
    ''' </summary>
    Private Sub rdbGetSession_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbGetSession.CheckedChanged
        If rdbGetSession.Checked = True Then
            rdbKillSession.Checked = False
            GetKillSession = 1
        End If
    End Sub

    Private Sub rdbKillSession_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbKillSession.CheckedChanged
        If rdbKillSession.Checked = True Then
            rdbGetSession.Checked = False
            GetKillSession = 0
        End If
    End Sub

    ''' <summary>
    ''' The flag mirrors the checkbox, while the sequences in this file test
    ''' chkPresentI2CPassword.Checked directly.
    ''' </summary>
    Private Sub chkPresentI2CPassword_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles chkPresentI2CPassword.CheckedChanged
        If chkPresentI2CPassword.Checked = True Then
            PresentI2CPasswordRequested = 1
        Else
            PresentI2CPasswordRequested = 0
        End If
    End Sub

#End Region

#Region " FORMAT FORM FUNCTIONS "

    ''' <summary>
    ''' Each format radio handler follows one pattern. When its radio becomes checked, it unchecks
    ''' the other format radios it lists and shows only the matching panel. The CheckedChanged
    ''' raised by each uncheck does nothing, since every handler acts only when its own radio is
    ''' checked. Text, Uri and Smart Poster share panNDEFTextUriSmartPoster and differ only in which
    ''' of its text and URI controls are visible.
    ''' </summary>
    Private Sub rdbNDEFformatText_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatText.CheckedChanged

        If rdbNDEFformatText.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            lblPleaseTypeText.Visible = True
            txtNdefMessageText.Visible = True
            lblPleaseTypeUri.Visible = False
            txtNdefMessageUri.Visible = False
            lblUriPrefix.Visible = False
            lstListOfUriPrefix.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' URI mode shows the URI box with its prefix list and hides the text box.
    ''' </summary>
    Private Sub rdbNDEFformatUri_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatUri.CheckedChanged
        If rdbNDEFformatUri.Checked = True Then

            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            lblPleaseTypeText.Visible = False
            txtNdefMessageText.Visible = False
            lblPleaseTypeUri.Visible = True
            txtNdefMessageUri.Visible = True
            lblUriPrefix.Visible = True
            lstListOfUriPrefix.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Switches to the preparation view, where the decoded record list is shown. The format
    ''' options, every format panel and the add button stay hidden until
    ''' butReturnToMessagePreparation is clicked.
    ''' </summary>
    Private Sub butViewNDEFfile2Write_Click(sender As System.Object, e As System.EventArgs) Handles butViewNDEFfile2Write.Click

        ' This panel is the only part of the editor left visible in this view.
        panNDEFpreparation.Visible = True
        butAddRecordToNDEFfile.Visible = False
        panNDEFformatOptions.Visible = False
        butReturnToMessagePreparation.Visible = True
        butViewNDEFfile2Write.Visible = False
        panNDEFproprietary.Visible = False
        panNDEFvcard.Visible = False
        panNDEFMIME.Visible = False
        panNDEFTextUriSmartPoster.Visible = False
        panNDEFBTPairing.Visible = False
        panNDEFMIMEvarious.Visible = False

    End Sub

    ''' <summary>
    ''' Restores the editing view, then rebuilds the panel of whichever format is checked, because
    ''' every format panel was just hidden.
    ''' </summary>
    Private Sub butReturnToMessagePreparation_Click(sender As System.Object, e As System.EventArgs) Handles butReturnToMessagePreparation.Click

        panNDEFpreparation.Visible = False
        butAddRecordToNDEFfile.Visible = True
        panNDEFformatOptions.Visible = True
        butReturnToMessagePreparation.Visible = False
        butViewNDEFfile2Write.Visible = True
        panNDEFproprietary.Visible = False
        panNDEFvcard.Visible = False
        panNDEFMIME.Visible = False
        panNDEFTextUriSmartPoster.Visible = False
        panNDEFBTPairing.Visible = False
        panNDEFMIMEvarious.Visible = False

        ' Unchecking first is needed because CheckedChanged fires only on a change. PerformClick
        ' on an already checked radio would raise no event and leave its panel hidden. After the
        ' uncheck, PerformClick checks the radio again and its handler shows the panel.
        If rdbNDEFformatText.Checked Then

            rdbNDEFformatText.Checked = False
            rdbNDEFformatText.PerformClick()

        End If

        If rdbNDEFformatUri.Checked Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatUri.PerformClick()

        End If

        If rdbNDEFformatSmartPoster.Checked Then

            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatSmartPoster.PerformClick()

        End If

        If rdbNDEFformatMIMEvcard.Checked Then

            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEvcard.PerformClick()

        End If

        If rdbNDEFformatMIMEBTpairing.Checked Then

            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEBTpairing.PerformClick()

        End If

        If rdbNDEFformatMIMEmedia.Checked Then

            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEmedia.PerformClick()

        End If

        If rdbNDEFformatMIMEvarious.Checked Then

            rdbNDEFformatMIMEvarious.Checked = False
            rdbNDEFformatMIMEvarious.PerformClick()

        End If

        ' Proprietary is re-clicked like the others, so its panel also comes back after leaving
        ' the preparation view.
        If rdbNDEFformatMIMEproprietary.Checked Then

            rdbNDEFformatMIMEproprietary.Checked = False
            rdbNDEFformatMIMEproprietary.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Smart Poster shows both the text and the URI controls, since its record is built from both
    ''' fields.
    ''' </summary>
    Private Sub rdbNDEFformatSmartPoster_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatSmartPoster.CheckedChanged
        If rdbNDEFformatSmartPoster.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            lblPleaseTypeText.Visible = True
            txtNdefMessageText.Visible = True
            lblPleaseTypeUri.Visible = True
            txtNdefMessageUri.Visible = True
            lblUriPrefix.Visible = True
            lstListOfUriPrefix.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Shows panNDEFvcard. Whether adding then builds a record depends on rdbVcardConfigByField.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEvcard_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatMIMEvcard.CheckedChanged
        If rdbNDEFformatMIMEvcard.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = True
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Shows panNDEFBTPairing, whose fields and option checkboxes are all passed to
    ''' NDEFMessageFormating_MAIN_BlueTooth on add.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEBTpairing_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatMIMEBTpairing.CheckedChanged
        If rdbNDEFformatMIMEBTpairing.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = True
            panNDEFMIMEvarious.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Media mode uses panNDEFMIME, with the type taken from cboMIMEtype on add.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEmedia_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatMIMEmedia.CheckedChanged
        If rdbNDEFformatMIMEmedia.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = True
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Various mode uses panNDEFMIMEvarious, where the TNF pair below decides between a MIME and an
    ''' external type.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEvarious_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatMIMEvarious.CheckedChanged
        If rdbNDEFformatMIMEvarious.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    Private Sub rdbNDEFformatMIMEproprietary_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNDEFformatMIMEproprietary.CheckedChanged
        If rdbNDEFformatMIMEproprietary.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            panNDEFproprietary.Visible = True
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False

            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The by-file and by-field vCard radios form their own exclusive pair, separate from the
    ''' format radios. The same Checked guard keeps the reverse event from doing anything.
    ''' </summary>
    Private Sub rdbVcardConfigByFile_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If rdbVcardConfigByFile.Checked = True Then

            rdbVcardConfigByField.Checked = False

        End If
    End Sub

    Private Sub rdbVcardConfigByField_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If rdbVcardConfigByField.Checked = True Then

            rdbVcardConfigByFile.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' The MIME and external TNF radios form another pair. butAddRecordToNDEFfile passes
    ''' rdbTNF_MIME.Checked, negated, for the various format.
    ''' </summary>
    Private Sub rdbTNF_MIME_CheckedChanged(sender As System.Object, e As System.EventArgs)

        If rdbTNF_MIME.Checked = True Then

            rdbTNF_EXTERNAL.Checked = False

        End If
    End Sub

    Private Sub rdbTNF_EXTERNAL_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If rdbTNF_EXTERNAL.Checked = True Then

            rdbTNF_MIME.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Builds one record of the checked format from its panel's fields (mod_NDEF_format) and adds it
    ''' to the message being prepared, whose decoded records the preparation view shows. A vCard is
    ''' built from its fields only; the proprietary format builds no record.
    ''' </summary>
    Private Sub butAddRecordToNDEFfile_Click(sender As System.Object, e As System.EventArgs) Handles butAddRecordToNDEFfile.Click
        Dim strNDEFrecord As String = ""

        ' Select Case True runs the first Case whose radio is checked, so if several were checked,
        ' the earliest in this list wins. Proprietary has no Case and leaves the record empty.
        Select Case True
            Case rdbNDEFformatText.Checked
                strNDEFrecord = NDEFMessageFormating_MAIN_TEXT(txtNdefMessageText.Text)
            Case rdbNDEFformatUri.Checked
                strNDEFrecord = NDEFMessageFormating_MAIN_URI(txtNdefMessageUri.Text)
            Case rdbNDEFformatSmartPoster.Checked
                ' The third argument of the Smart Poster helper is passed empty.
                strNDEFrecord = NDEFMessageFormating_MAIN_SmartPoster(txtNdefMessageText.Text, txtNdefMessageUri.Text, "")
            Case rdbNDEFformatMIMEvcard.Checked
                If rdbVcardConfigByField.Checked Then
                    strNDEFrecord = NDEFMessageFormating_MAIN_CUSTOM_Vcard(cboVcardTitle.Text, txtVcardFirstName.Text, txtVcardName.Text, txtVcardOrganisation.Text, txtVcardJobTitle.Text, txtVcardPhoneNumber.Text, txtVcardFaxNumber.Text, txtVcardAddressStreet.Text, txtVcardAddressCity.Text, txtVcardAddressState.Text, txtVcardAddressZIP.Text, txtVcardAddressCountry.Text, txtVcardUrl.Text, txtVcardEmail.Text)
                End If
            Case rdbNDEFformatMIMEBTpairing.Checked
                strNDEFrecord = NDEFMessageFormating_MAIN_BlueTooth(chkOpt16bitServiceClass.Checked, txtBTUUID_0.Text, txtBTUUID_1.Text, chkOptClassOfDevice.Checked, txtBTClassDevice_0.Text, txtBTClassDevice_1.Text, txtBTClassDevice_2.Text, txtBTdeviceAddress_0.Text, txtBTdeviceAddress_1.Text, txtBTdeviceAddress_2.Text, txtBTdeviceAddress_3.Text, txtBTdeviceAddress_4.Text, txtBTdeviceAddress_5.Text, chkOptLocalName.Checked, txtBTLocalName.Text)
            Case rdbNDEFformatMIMEmedia.Checked
                ' False keeps the MIME TNF for the media format; only the various format can ask
                ' for the external type.
                strNDEFrecord = NDEFMessageFormating_MAIN_MIME(txtMIMEmessage.Text, cboMIMEtype.Text, False)
            Case rdbNDEFformatMIMEvarious.Checked
                ' The last argument asks for the external type, the TNF choice other than MIME.
                strNDEFrecord = NDEFMessageFormating_MAIN_MIME(txtMIMEvariousMessage.Text, txtMIMEvarioustype.Text, Not rdbTNF_MIME.Checked)
        End Select

        ' Both an empty record and the helpers' error marker leave the counter and the listing
        ' untouched, so no empty slot is stored.
        If strNDEFrecord = "" Or strNDEFrecord = "///ERROR\\\" Then Exit Sub

        ' Records are kept from index 1, where the write sequence takes them.
        glngMNRnumber = glngMNRnumber + 1
        gastrNDEFrecords(glngMNRnumber) = strNDEFrecord
        ' After a clear the counter is 0, so the first add makes it 1 and drops whatever the
        ' listing held, such as the EMPTY NDEF MESSAGE placeholder. The second add makes it 2 and
        ' appends a block headed RECORD N°2.
        If glngMNRnumber = 1 Then txtMultiNdefRecords = ""
        ' Each record is listed decoded by strDecodeNdefMessageMAIN_MultiRecords rather than as
        ' raw data, followed by a blank line.
        txtMultiNdefRecords = txtMultiNdefRecords & "RECORD N°" & glngMNRnumber & " --------------------------------------------------------" & vbCrLf & strDecodeNdefMessageMAIN_MultiRecords(strNDEFrecord) & vbCrLf & vbCrLf
        rtfMultiNdefRecords.Text = txtMultiNdefRecords
    End Sub

    ''' <summary>
    ''' Empties the prepared message, so the next record added is record 1 again.
    ''' </summary>
    Private Sub butClearNDEFMessage_Click(sender As System.Object, e As System.EventArgs) Handles butClearNDEFMessage.Click
        ' Array.Clear sets every slot to Nothing but keeps the array's length, so later adds reuse
        ' the same slots starting at index 1.
        Array.Clear(gastrNDEFrecords, 0, gastrNDEFrecords.Length)
        glngMNRnumber = 0
        ' This placeholder is what the next add discards when it resets the listing at record 1.
        txtMultiNdefRecords = "EMPTY NDEF MESSAGE"
        rtfMultiNdefRecords.Text = txtMultiNdefRecords
    End Sub

    ''' <summary>
    ''' Sample Bluetooth values; the second UUID is cleared so only one service class is filled in.
    ''' </summary>
    Private Sub butSetDefaultValues_Click(sender As System.Object, e As System.EventArgs) Handles butSetDefaultValues.Click
        ' Only the local name, class of device and UUID boxes are filled. The device address boxes
        ' and the optional checkboxes keep their current values.
        txtBTLocalName.Text = "Logitech Boombox"
        txtBTClassDevice_0.Text = "24"
        txtBTClassDevice_1.Text = "24"
        txtBTClassDevice_2.Text = "14"
        txtBTUUID_0.Text = "110B"
        txtBTUUID_1.Text = ""
    End Sub

    ''' <summary>
    ''' Choosing a prefix replaces the whole URI text with it.
    ''' </summary>
    Private Sub lstListOfUriPrefix_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstListOfUriPrefix.SelectedIndexChanged
        ' ListBox.Text is the selected item's text, so any part of the URI already typed is lost.
        ' The prefix has to be picked before typing the rest.
        txtNdefMessageUri.Text = lstListOfUriPrefix.Text
    End Sub

#End Region


End Class
