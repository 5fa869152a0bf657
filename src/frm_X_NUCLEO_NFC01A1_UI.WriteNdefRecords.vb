' Runs tag command sequences from the form: writing the assembled NDEF message, changing the I2C
' password, and checking hex input fields. Each sequence first disables the controls through
' EnableButtons, then opens a session with GetSession or KillSession depending on GetKillSession.
' It then selects the application and the NDEF file named in txtNDEFfileName, optionally verifies
' the I2C password, sends its own commands and ends with Deselect. Failed status words jump to
' Error_Management, which still sends Deselect, while runtime errors jump to Communication_Error;
' both paths end at Exit_routine, which re-enables the controls. The message comes from the shared
' gastrNDEFrecords array and its count glngMNRnumber, and the hex text boxes are filtered key by
' key and reformatted when they lose focus.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joins records 1 to glngMNRnumber into one hex string and writes it to the NDEF file in three
    ''' steps: a zero length, then the body from offset 2, then the real length. The length at
    ''' offset 0 therefore covers only a body that is fully written. Any runtime error, including
    ''' CLng failing on a header that is not hex, goes to Communication_Error, which sends no
    ''' Deselect.
    ''' </summary>
    Private Sub butWriteMultiNdefRecords_Click(sender As System.Object, e As System.EventArgs) Handles butWriteMultiNdefRecords.Click
        On Error GoTo Communication_Error

        Dim strResponse As String
        Dim XX As Long, Nb2Write_L As Long, Offset2Write_L As Long, Count_L As Integer, headerHex As String, Data2Write_L As String, DataToWrite_L As Long
        Dim DataDWAPDU As String

        EnableButtons(False)
        On Error GoTo Communication_Error
        ' An empty message stops here with no tag command sent; the jump to Exit_routine
        ' re-enables the controls disabled just above.
        If (glngMNRnumber = 0) Then
            addLineLogWithoutNumber("!!! No record in NDEF message, Please fill the NDEF file before writing")
            GoTo Exit_routine
        End If

        'Header byte of each record: keep the low 6 bits, set MB/ME flags according to the record position
        If (glngMNRnumber = 1) Then
            headerHex = Mid$(gastrNDEFrecords(1), 1, 2)
            ' Worked example: a header of "D1" gives &HD1 And &H3F = &H11, so any MB/ME bits the
            ' stored record carried are dropped before this record's own flags are OR'ed in.
            XX = CLng("&h" + headerHex) And &H3F
            XX = FLAG_MB Or FLAG_ME Or XX
            ' Mid$ from position 3 with length Len takes everything after the two header
            ' characters, because Mid$ stops at the end of the string.
            Data2Write_L = i2hhh(CLng(XX), 2) & Mid$(gastrNDEFrecords(1), 3, Len(gastrNDEFrecords(1)))
        Else
            headerHex = Mid$(gastrNDEFrecords(1), 1, 2)
            XX = CLng("&h" + headerHex) And &H3F
            XX = FLAG_MB Or XX
            Data2Write_L = i2hhh(CLng(XX), 2) & Mid$(gastrNDEFrecords(1), 3, Len(gastrNDEFrecords(1)))
            ' Middle records get neither flag (OR with zero). With two records the loop body never
            ' runs and Count_L stays 2; with more it leaves the loop equal to glngMNRnumber, so
            ' the code after Next always reaches the last record. With 3 records the loop runs
            ' once for index 2 and exits with Count_L = 3.
            For Count_L = 2 To glngMNRnumber - 1
                headerHex = Mid$(gastrNDEFrecords(Count_L), 1, 2)
                XX = CLng("&h" + headerHex) And &H3F
                XX = &H0 Or XX
                Data2Write_L = Data2Write_L & i2hhh(CLng(XX), 2) & Mid$(gastrNDEFrecords(Count_L), 3, Len(gastrNDEFrecords(Count_L)))
            Next
            headerHex = Mid$(gastrNDEFrecords(Count_L), 1, 2)
            XX = CLng("&h" + headerHex) And &H3F
            XX = FLAG_ME Or XX
            Data2Write_L = Data2Write_L & i2hhh(CLng(XX), 2) & Mid$(gastrNDEFrecords(Count_L), 3, Len(gastrNDEFrecords(Count_L)))
        End If

        addLineLogWithoutNumber("")
        addLineLog("---- WRITE NDEF FILE SEQUENCE ----")

        EnableButtons(False)

        ' The session response is not checked; the sequence goes on to Select Application
        ' whichever command was sent.
        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            strResponse = GetSession()
        Else 'KILL SESSION
            addLineLogWithoutNumber("Send Kill Session command")
            strResponse = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        strResponse = SelectAppli()
        ' The status word is the first four hex characters of the response. Anything other than
        ' "9000" is logged, as text from strReturnCodeAnalysis when it returns any, otherwise raw,
        ' and goes to Error_Management so the session is deselected. The later checks follow the
        ' same pattern.
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If

        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        strResponse = SelectFile(txtNDEFfileName.Text)
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If

        ' Verify is sent only when the box is ticked, using the same "0003" identifier as the
        ' password change sequence.
        If (chkPresentI2CPassword.Checked = True) Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password " & txtI2CPasswordValue.Text & ")")
            strResponse = Verify("0003", txtI2CPasswordValue.Text)
            If (Mid$(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                    GoTo Error_Management
                Else
                    addLineLogWithoutNumber("-> HS (SW=" & Mid$(strResponse, 1, 4) & ") -- Sequence stopped")
                    GoTo Error_Management
                End If
            End If
        End If

        addLineLogWithoutNumber("Send Write Zero Length command")
        ' Writing "0000" at offset 0 zeroes the two-byte length before the body changes, so a
        ' write that stops partway leaves an empty message rather than a length that covers
        ' partial data.
        strResponse = UpdateBinaryCommand("0000", "0000")
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK (SW=9000)")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If

        ' Write Data2Write in NDEF file
        Count_L = 1
        ' Offset2Write_L starts at 2 to skip the length field. Count_L is reused here as a 1-based
        ' character index into Data2Write_L, two characters per byte.
        Offset2Write_L = 2

        ' Integer division drops an odd trailing hex character. Nb2Write_L keeps the total for the
        ' final length write, while DataToWrite_L counts down.
        Nb2Write_L = Len(Data2Write_L) \ 2
        DataToWrite_L = Len(Data2Write_L) \ 2
        ' When Data2Write_L has fewer than two characters, neither body nor length is written, and
        ' the zero length written above stays.
        If Nb2Write_L > 0 Then
            Do
                ' The test uses the total, not the remainder, so a message over 246 bytes always
                ' asks for 246-byte chunks and Mid$ returns only what is left for the last one.
                ' Example with 300 bytes: 246 bytes go to offset 0002, then 54 to offset 248
                ' (0x00F8), and DataToWrite_L goes 300, 54, -192, which ends the loop.
                If Nb2Write_L > 246 Then
                    DataDWAPDU = Mid$(Data2Write_L, Count_L, 246 * 2)
                    XX = 246
                Else
                    DataDWAPDU = Mid$(Data2Write_L, Count_L, Nb2Write_L * 2)
                    ' This branch is reached only when the whole message fits in one chunk, so XX
                    ' is its full size and the loop runs once.
                    XX = DataToWrite_L
                End If
                addLineLogWithoutNumber("Send Update binary command (Address=" & i2hhh(Offset2Write_L, 4) & " DATA=" & DataDWAPDU & ")")
                strResponse = UpdateBinaryCommand(i2hhh(Offset2Write_L, 4), DataDWAPDU)
                If (Mid$(strResponse, 1, 4) = "9000") Then
                    addLineLogWithoutNumber("-> OK (SW=9000)")
                Else
                    If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                        addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                        GoTo Error_Management
                    Else
                        addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                        GoTo Error_Management
                    End If
                End If

                ' The tag offset advances by XX bytes and the string index by XX*2 characters,
                ' keeping the two in step.
                Offset2Write_L = Offset2Write_L + XX
                Count_L = Count_L + XX * 2
                DataToWrite_L = DataToWrite_L - XX
            Loop While DataToWrite_L > 0

            addLineLogWithoutNumber("Send write Length command")
            ' The real length is written last, and only after every chunk has returned 9000.
            strResponse = UpdateBinaryCommand("0000", i2hhh((Nb2Write_L), 4))
            If (Mid$(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                    GoTo Error_Management
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                    GoTo Error_Management
                End If
            End If
        End If

        addLineLogWithoutNumber("Send Deselect command")
        strResponse = Deselect()
        ' Deselect counts as successful when characters 3 to 4 of the response are "C2", not on a
        ' 9000 status word. A failure goes to Error_Management, which sends Deselect once more.
        If (Mid$(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If
        GoTo Exit_routine

' Reached after any failed status word. It tries Deselect to close the session, but whatever comes
' back it only logs the result and exits.
Error_Management:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        strResponse = Deselect()
        If (Mid$(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
            End If
        End If
        GoTo Exit_routine

' Runtime errors trapped by On Error land here. No Deselect is sent on this path, and execution
' falls through to Exit_routine.
Communication_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Exit_routine:
        ' Every path ends here, so the controls disabled at the start are always re-enabled.
        EnableButtons(True)

    End Sub

    Private Sub butChangeI2Cpassword_Click(sender As System.Object, e As System.EventArgs) Handles butClickChangeI2Cpassword.Click
        ' Only shows the panel; the change itself runs from butChangeI2Cpassword's handler below.
        panChangeI2CPassword.Visible = True
    End Sub

    Private Sub butCloseChangeI2CpasswordWindow_Click(sender As System.Object, e As System.EventArgs) Handles butCloseChangeI2CpasswordWindow.Click
        panChangeI2CPassword.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same session, select and optional verify steps as the NDEF write, then sends
    ''' ChangeReferenceData with the "0003" identifier and txtNewI2Cpassword.Text exactly as typed,
    ''' with no format check here.
    ''' </summary>
    Private Sub butChangeI2Cpassword_Click_1(sender As System.Object, e As System.EventArgs) Handles butChangeI2Cpassword.Click
        ' On Error is set before EnableButtons(False), so an error at any later step still reaches
        ' Exit_routine and re-enables the controls.
        On Error GoTo Communication_Error
        Dim strResponse As String

        addLineLogWithoutNumber("")
        addLineLog("---- CHANGE REFERENCE DATA ON I2C PASSWORD SEQUENCE ----")

        EnableButtons(False)

        If (GetKillSession = 1) Then
            addLineLogWithoutNumber("Send Get Session command")
            strResponse = GetSession()
        Else 'KILL SESSION
            addLineLogWithoutNumber("Send Kill Session command")
            strResponse = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        strResponse = SelectAppli()
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If


        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        strResponse = SelectFile(txtNDEFfileName.Text)
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If

        If (chkPresentI2CPassword.Checked = True) Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password " & txtI2CPasswordValue.Text & ")")
            strResponse = Verify("0003", txtI2CPasswordValue.Text)
            If (Mid$(strResponse, 1, 4) = "9000") Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                    GoTo Error_Management
                Else
                    addLineLogWithoutNumber("-> HS (SW=" & Mid$(strResponse, 1, 4) & ") -- Sequence stopped")
                    GoTo Error_Management
                End If
            End If
        End If

        addLineLogWithoutNumber("Send Change Reference Data command with new I2C password " & txtNewI2Cpassword.Text & ")")
        strResponse = ChangeReferenceData("0003", txtNewI2Cpassword.Text)
        If (Mid$(strResponse, 1, 4) = "9000") Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If

        addLineLogWithoutNumber("Send Deselect command")
        strResponse = Deselect()
        If (Mid$(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
                GoTo Error_Management
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
                GoTo Error_Management
            End If
        End If
        GoTo Exit_routine

Error_Management:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        strResponse = Deselect()
        If (Mid$(strResponse, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If (strReturnCodeAnalysis(Mid$(strResponse, 1, 4)) <> "") Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid$(strResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid$(strResponse, 1, 4))
            End If
        End If
        GoTo Exit_routine

Communication_Error:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

Exit_routine:
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' False locks the manual command controls and the files tab, so the user cannot start another
    ''' command in the middle of a sequence; True unlocks them. Both sequences call it with False at
    ''' the start and True at Exit_routine.
    ''' </summary>
    Private Sub EnableButtons(status As Boolean)
        butGetI2CSession.Enabled = status
        butKillRFSession.Enabled = status

        butDeselect.Enabled = status
        butSelectAppli.Enabled = status
        butSelectCCFile.Enabled = status
        butSelectSystemFile.Enabled = status
        butSelectNdefFile.Enabled = status
        txtNdefFileID.Enabled = status

        butReadBinary.Enabled = status
        txtOffset2Read.Enabled = status
        cboNbBytes2Read.Enabled = status

        butExtendedReadBinary.Enabled = status
        txtOffset2ExtendedRead.Enabled = status
        cboNbBytes2ExtendedRead.Enabled = status

        butUpdateBinary.Enabled = status
        txtOffset2Write.Enabled = status
        txtData2Write.Enabled = status

        tabFILES.Enabled = status

        butReadGPOpinValue.Enabled = status

        butReadSYSTEMFile.Enabled = status
        butWriteSYSTEMFile.Enabled = status
    End Sub

    Private Sub txtOffsetWriteSYSTEMfile_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtOffsetWriteSYSTEMfile.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then
        End If
    End Sub

    Private Sub txtOffsetWriteSYSTEMfile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtOffsetWriteSYSTEMfile.KeyPress
        ' Keys with code 31 or below, such as Backspace, pass unchanged. Any other character must
        ' parse as hex after "&h", meaning 0-9 or A-F in either case; otherwise the handler beeps
        ' and replaces the key, so for example "g" is refused.
        If (Asc(e.KeyChar.ToString) > 31) Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtOffsetWriteSYSTEMfile_LostFocus(sender As Object, e As System.EventArgs) Handles txtOffsetWriteSYSTEMfile.LostFocus
        Dim numBytesNibbles As Byte
        Dim bytenumber As Byte

        ' MaxLength is copied into a Byte, so a MaxLength above 255 raises an overflow error, and
        ' this handler has no error trap. The value becomes the width argument for i2hhh below.
        numBytesNibbles = txtOffsetWriteSYSTEMfile.MaxLength
        bytenumber = numBytesNibbles
        Select Case txtOffsetWriteSYSTEMfile.Text
            ' Comparing a string with Nothing treats Nothing as "", so an empty box matches and is
            ' set to "00", as is text that is not hex.
            Case Is = Nothing
                txtOffsetWriteSYSTEMfile.Text = "00"
            Case Else
                ' Valid hex is rewritten through i2hhh with MaxLength as its width, the same call
                ' form used for header bytes with width 2. For example, "1F" with MaxLength 2
                ' becomes i2hhh(31, 2).
                txtOffsetWriteSYSTEMfile.Text = If(IsNumeric("&h" & txtOffsetWriteSYSTEMfile.Text), i2hhh(CLng("&h" & txtOffsetWriteSYSTEMfile.Text), bytenumber), "00")
        End Select
    End Sub

    Private Sub txtDataWriteSYSTEMfile_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDataWriteSYSTEMfile.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then
        End If
    End Sub

    Private Sub txtDataWriteSYSTEMfile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataWriteSYSTEMfile.KeyPress
        ' Uses the same printable-key hex filter as the offset box.
        If (Asc(e.KeyChar.ToString) > 31) Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtDataWriteSYSTEMfile_LostFocus(sender As Object, e As System.EventArgs) Handles txtDataWriteSYSTEMfile.LostFocus
        Dim numBytesNibbles As Byte
        Dim bytenumber As Byte

        ' The same Byte limit on MaxLength applies here as for the offset box.
        numBytesNibbles = txtDataWriteSYSTEMfile.MaxLength
        bytenumber = numBytesNibbles
        Select Case txtDataWriteSYSTEMfile.Text
            Case Is = Nothing
                txtDataWriteSYSTEMfile.Text = "00"
            Case Else
                ' Text IsNumeric accepts is rewritten at MaxLength width; anything else becomes
                ' "00".
                txtDataWriteSYSTEMfile.Text = If(IsNumeric("&h" & txtDataWriteSYSTEMfile.Text), i2hhh(CLng("&h" & txtDataWriteSYSTEMfile.Text), bytenumber), "00")
        End Select
    End Sub

End Class
