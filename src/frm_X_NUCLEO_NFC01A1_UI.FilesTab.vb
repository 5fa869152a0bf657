' Sends command sequences to the NFC tag from the form's buttons and logs each step. Each sequence
' disables the buttons and sends Get Session or Kill Session, depending on GetKillSession. It then
' selects the application and a file, reads or writes binary data, and sends Deselect; the write
' and NDEF handlers also verify the I2C password when the box is ticked. A status other than 9000
' jumps to sequence_error, which sends Deselect again, and a runtime error jumps to
' sequence_error_COM. Both paths end at sequence_end, which turns the buttons back on. The CC and
' SYSTEM read buttons share ReadFileIntoGrid, which checks replies through bStatusWordOK.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the offset and data text boxes into the SYSTEM file (E101) with one Update Binary
    ''' command; both strings are passed on as typed, with no check in this handler.
    ''' </summary>
    Private Sub butWriteSYSTEMFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteSYSTEMFile.Click
        Dim strOffset As String
        Dim strData As String

        Dim sw As String

        ' ----- BEGIN MAIN SEQUENCE -----

        On Error GoTo sequence_error_COM

        ' From here on, a runtime error in any exchange jumps to sequence_error_COM, which logs
        ' one line and re-enables the buttons without sending Deselect.
        addLineLogWithoutNumber("")
        addLineLog("---- WRITE SYSTEM FILE ----")

        ' The matching EnableButtons(True) is at sequence_end, which is reached on success, on a
        ' bad status word and on a runtime error, so the buttons always come back on.
        EnableButtons(False)

        ' ----- GET or KILL Session -----
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            ' The reply of either session command is not examined; the sequence goes on to Select
            ' Application whatever it returned.
            sw = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            sw = KillSession()
        End If

        ' ----- SELECT APPLI -----
        addLineLogWithoutNumber("Send Select Application command")
        sw = SelectAppli()

        ' Select replies are judged on their first four characters. When strReturnCodeAnalysis has
        ' text for the code, that text is logged; otherwise the raw code is.
        If Mid(sw, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- SELECT SYSTEM File (E101)-----
        addLineLogWithoutNumber("Send Select SYSTEM File command (E101)")
        ' Verify and Update Binary come after this select, so they act on E101; moving the write
        ' before it would target whatever file was selected last.
        sw = SelectFile("E101")
        If Mid(sw, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- PRESENT I2C PASSWORD -----
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password (hidden)")
            ' Only the status of the Verify reply is logged, never the password text. A rejected
            ' password ends the sequence before anything is written.
            sw = Verify("0003", txtI2CPasswordValue.Text)

            If Mid(sw, 1, 4) = "9000" Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                    GoTo sequence_error
                Else
                    addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                    GoTo sequence_error
                End If
            End If
        End If


        ' ----- WRITE BINARY -----

        strOffset = txtOffsetWriteSYSTEMfile.Text
        strData = txtDataWriteSYSTEMfile.Text

        addLineLogWithoutNumber("Send write command : ")

        ' The update reply carries no data, so its status is in the first four characters. The
        ' Read Binary replies below carry data first and the status last.
        sw = UpdateBinaryCommand(strOffset, strData)
        If Mid(sw, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK (SW=9000)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- DESELECT -----
        addLineLogWithoutNumber("Send Deselect command")
        sw = Deselect()
        ' Deselect is not judged by a 9000 status: success means characters three and four of the
        ' reply, its second byte, are C2.
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' Skips the error block so that a successful run sends Deselect only once.
        GoTo sequence_end

        ' ----- SEQUENCE END -----
sequence_error:
        ' if sequence stopped on error code return
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' Deselect is sent after a failure to close the session; its own failure here is only
        ' logged. A failed Deselect at the end of the main path also lands here, so Deselect is
        ' then sent twice.
        sw = Deselect()
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
            End If
        End If
        GoTo sequence_end
        ' in case of communication error
sequence_error_COM:
        ' Reached only through On Error; the code falls straight through to sequence_end.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
        ' end of sub
sequence_end:
        EnableButtons(True)

        ' ----- END OF MAIN SEQUENCE -----
    End Sub

    ''' <summary>
    ''' Reads the NDEF file in two phases: its two-byte length at offset 0, then the body in chunks.
    ''' It decodes the collected hex into txtEEPROM.
    ''' </summary>
    Private Sub butReadNDEFfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadNDEFfile.Click
        ' used to read NDEF file content
        Dim NbBytes As Int64
        Dim NbBytesRead As Int64
        Dim lngOffset As Int64
        Dim strOffset As String
        Dim strReadLength As String

        ' general variable
        Dim sw As String

        ' ----- BEGIN MAIN SEQUENCE -----

        On Error GoTo sequence_error_COM

        ' init text box
        txtNDEFbinaryData.Text = ""
        ' Clearing the boxes first stops a failed run from showing text left over from the
        ' previous file.
        txtEEPROM.Text = ""
        txtNDEFlength.Text = ""

        addLineLogWithoutNumber("")
        addLineLog("---- READ NDEF FILE SEQUENCE ----")

        ' disable all button
        EnableButtons(False)

        ' ----- GET or KILL SESSION -----
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            sw = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            sw = KillSession()
        End If

        ' ----- SELECT APPLICATION -----
        addLineLogWithoutNumber("Send Select Application command")
        sw = SelectAppli()
        If Mid(sw, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- SELECT NDEF File -----
        addLineLogWithoutNumber("Send Select NDEF File command (" & txtNDEFfileName.Text & ")")
        ' The file ID is whatever txtNDEFfileName holds, passed unchanged to SelectFile.
        sw = SelectFile(txtNDEFfileName.Text)
        If Mid(sw, 1, 4) = "9000" Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- PRESENT I2C PASSWORD -----
        If chkPresentI2CPassword.Checked = True Then
            addLineLogWithoutNumber("Send Verify Password command with I2C password (hidden)")
            sw = Verify("0003", txtI2CPasswordValue.Text)

            If Mid(sw, 1, 4) = "9000" Then
                addLineLogWithoutNumber("-> OK (SW=9000)")
            Else
                If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                    addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                    GoTo sequence_error
                Else
                    addLineLogWithoutNumber("-> HS (SW=" & Mid(sw, 1, 4) & ") -- Sequence stopped")
                    GoTo sequence_error
                End If
            End If
        End If

        ' ----- READ BINARY : NDEF Message Length-----
        strOffset = "0000"
        ' The two bytes at offset 0 hold the message length.
        Dim strReadMaxLength = "02"
        addLineLogWithoutNumber("Send Read Binary command : read NDEF Message Length")
        sw = ReadBinary(strOffset, strReadMaxLength)
        ' Read replies put the data before the status word, so the status is the last four
        ' characters. For example, a reply of 00409000 has status 9000 and length text 0040, which
        ' is 64 bytes.
        If Mid(sw, Len(sw) - 4 + 1, 4) = "9000" Then
            ' CLng("&h02") * 2 = 4, so the log shows the four hex characters of the two length
            ' bytes.
            addLineLogWithoutNumber("-> OK : SW=9000 - Read Length = " & Mid(sw, 1, CLng("&h" & strReadMaxLength) * 2))
            strReadLength = Mid(sw, 1, 4)
            ' display NDEF message length
            txtNDEFlength.Text = "0x" & strReadLength
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        ' ----- READ BINARY : Read NDEF File -----
        lngOffset = 2
        ' The body starts at offset 2, just after the length bytes, so txtNDEFbinaryData never
        ' contains them. NbBytes keeps the total and NbBytesRead counts what is still to read.
        NbBytes = CLng("&h" & strReadLength)
        NbBytesRead = CLng("&h" & strReadLength)
        ' A length of 0 skips both the reads and the decoding, so txtEEPROM stays empty.
        If NbBytes > 0 Then
            Do
                ' remain to read > 246
                If NbBytesRead > 246 Then
                    ' Each read takes at most 246 bytes. For a length of 0x0200 (512), the loop
                    ' reads 246 bytes at 0x0002, 246 at 0x00F8, and then the last 20 at 0x01EE.
                    addLineLogWithoutNumber("Read NDEF File @add=" + i2hhh(lngOffset, 4) + " Nb bytes=" + i2hhh(CLng(246), 2))
                    sw = ReadBinary(i2hhh(lngOffset, 4), i2hhh(CLng(246), 2))
                    Dim sw2 = Mid(sw, Len(sw) - 4 + 1, 4)
                    If sw2 = "9000" Then
                        ' 246 bytes are 492 hex characters; taking exactly these leaves out the
                        ' trailing status word before the text is appended.
                        addLineLogWithoutNumber("-> OK (SW=9000) - data = " & Mid(sw, 1, 492))
                        ' add to  ndef binary data 
                        txtNDEFbinaryData.Text = txtNDEFbinaryData.Text & Mid(sw, 1, 492)
                    Else
                        If strReturnCodeAnalysis(sw2) <> "" Then
                            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(sw2) & ")")
                            GoTo sequence_error
                        Else
                            addLineLogWithoutNumber("-> HS (SW=" + sw2 + ") -- Sequence stopped")
                            GoTo sequence_error
                        End If
                    End If
                    ' Offset and remainder move by the same 246, so the next read starts right
                    ' after this one.
                    NbBytesRead = NbBytesRead - 246
                    lngOffset = lngOffset + 246
                Else
                    ' remain to read < 246
                    addLineLogWithoutNumber("Read NDEF File @add=" + i2hhh(lngOffset, 4) + " Nb bytes=" + i2hhh(NbBytesRead, 2))
                    sw = ReadBinary(i2hhh(lngOffset, 4), i2hhh(NbBytesRead, 2))
                    Dim sw2 = Mid(sw, Len(sw) - 4 + 1, 4)
                    If sw2 = "9000" Then
                        ' The last chunk is NbBytesRead * 2 hex characters; the status word after
                        ' them is dropped.
                        addLineLogWithoutNumber("-> OK (SW=9000) - data = " & Mid(sw, 1, NbBytesRead * 2))
                        ' add to  ndef binary data 
                        txtNDEFbinaryData.Text = txtNDEFbinaryData.Text & Mid(sw, 1, NbBytesRead * 2)
                    Else
                        If strReturnCodeAnalysis(sw2) <> "" Then
                            addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(sw2) & ")")
                            GoTo sequence_error
                        Else
                            addLineLogWithoutNumber("-> HS (SW=" + sw2 + ") -- Sequence stopped")
                            GoTo sequence_error
                        End If
                    End If
                    ' Setting the remainder to 0 ends the Do loop. The whole accumulated hex
                    ' string is then handed to strDecodeNdefMessageMAIN_MultiRecords in one call.
                    NbBytesRead = 0
                End If
            Loop While NbBytesRead > 0

            ' Decode NDEF message
            txtEEPROM.Text = strDecodeNdefMessageMAIN_MultiRecords(txtNDEFbinaryData.Text)
        Else
            addLineLogWithoutNumber("-> No NDEF Message : Length = 0")
        End If

        ' ----- DESELECT -----
        addLineLogWithoutNumber("Send Deselect command")
        ' Reached both after decoding and when the message length was 0.
        sw = Deselect()
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
                GoTo sequence_error
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
                GoTo sequence_error
            End If
        End If

        GoTo sequence_end

        ' ----- SEQUENCE END -----
sequence_error:
        ' if sequence stopped on error code return
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        sw = Deselect()
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
            End If
        End If
        GoTo sequence_end
        ' in case of communication error
sequence_error_COM:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
        ' end of sub
sequence_end:
        EnableButtons(True)

        ' ----- END OF MAIN SEQUENCE -----
    End Sub

    Private Sub butReadCCfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadCCfile.Click
        addLineLogWithoutNumber("")
        addLineLog("---- READ CC FILE SEQUENCE ----")
        ' The CC button reads E103 into gridCCfile; all of the sequence logic is in
        ' ReadFileIntoGrid.
        ReadFileIntoGrid("E103", gridCCfile)
    End Sub

    Private Sub butReadSYSTEMFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadSYSTEMFile.Click
        addLineLogWithoutNumber("")
        addLineLog("---- READ SYSTEM FILE SEQUENCE ----")
        ' Same sequence as the CC button, with E101 and gridSYSTEMfile.
        ReadFileIntoGrid("E101", gridSYSTEMfile)
    End Sub

    ''' <summary>
    ''' Same steps as the NDEF file read: session, Select Application, Select File, Read Binary of the
    ''' file's two-byte length, then of the whole file, and Deselect. Each grid row's field runs from
    ''' the offset in its first column up to the next row's offset (the last one up to the end of the
    ''' file), and its bytes fill the value column.
    ''' </summary>
    Private Sub ReadFileIntoGrid(ByVal strFileID As String, ByVal grid As System.Windows.Forms.DataGridView)
        Dim lngFileLength As Long
        Dim lngStart As Long
        Dim lngEnd As Long
        Dim i As Integer
        Dim sw As String

        On Error GoTo sequence_error_COM

        ' Column 1 is emptied first, so a failed read leaves every row blank rather than showing
        ' values from an earlier run.
        For i = 0 To grid.Rows.Count - 1
            grid.Rows(i).Cells(1).Value = ""
        Next i

        EnableButtons(False)

        ' ----- GET or KILL SESSION -----
        If GetKillSession = 1 Then
            addLineLogWithoutNumber("Send Get Session command")
            sw = GetSession()
        Else
            addLineLogWithoutNumber("Send Kill Session command")
            sw = KillSession()
        End If

        addLineLogWithoutNumber("Send Select Application command")
        ' bStatusWordOK both logs the reply and decides; a non-9000 status goes to sequence_error.
        If Not bStatusWordOK(SelectAppli()) Then GoTo sequence_error

        addLineLogWithoutNumber("Send Select File command (" & strFileID & ")")
        If Not bStatusWordOK(SelectFile(strFileID)) Then GoTo sequence_error

        addLineLogWithoutNumber("Send Read Binary command : read file length")
        sw = ReadBinary("0000", "02")
        If Not bStatusWordOK(sw) Then GoTo sequence_error
        ' The length is the first four hex characters of the reply; the 9000 status follows them.
        lngFileLength = CLng("&h" & Mid(sw, 1, 4))

        addLineLogWithoutNumber("Send Read Binary command : read file (" & lngFileLength & " bytes)")
        ' This read starts at offset 0 again, so the reply begins with the length bytes
        ' themselves, and grid offsets count from the very start of the file.
        sw = ReadBinary("0000", i2hhh(lngFileLength, 2))
        If Not bStatusWordOK(sw) Then GoTo sequence_error

        For i = 0 To grid.Rows.Count - 1
            ' Mid(..., 3) drops the first two characters of the offset cell, such as a 0x prefix,
            ' and parses the rest as hex. Rows must be in ascending offset order, or lngEnd -
            ' lngStart is negative, Mid raises an error, and the sequence ends as a communication
            ' error.
            lngStart = CLng("&h" & Mid(grid.Rows(i).Cells(0).Value, 3))
            If i < grid.Rows.Count - 1 Then
                lngEnd = CLng("&h" & Mid(grid.Rows(i + 1).Cells(0).Value, 3))
            Else
                lngEnd = lngFileLength
            End If
            ' Each byte is two hex characters. A row at 0x0002 followed by one at 0x0003 gets
            ' Mid(sw, 5, 2), the single byte at offset 2. The last row stops at character
            ' lngFileLength * 2, before the status word.
            grid.Rows(i).Cells(1).Value = Mid(sw, lngStart * 2 + 1, (lngEnd - lngStart) * 2)
        Next i

        ' ----- DESELECT -----
        addLineLogWithoutNumber("Send Deselect command")
        sw = Deselect()
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
            End If
            ' Unlike the other handlers, both failed-Deselect branches meet here and go to
            ' sequence_error, which logs the error and sends Deselect a second time.
            GoTo sequence_error
        End If

        GoTo sequence_end

sequence_error:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")
        addLineLogWithoutNumber("Send Deselect command to close I2C session")
        ' The outcome of this closing Deselect is only logged; the sequence ends either way.
        sw = Deselect()
        If (Mid(sw, 3, 2) = "C2") Then
            addLineLogWithoutNumber("-> Deselect OK (answer = 0xC2)")
        Else
            If strReturnCodeAnalysis(Mid(sw, 1, 4)) <> "" Then
                addLineLogWithoutNumber("-> HS (" & strReturnCodeAnalysis(Mid(sw, 1, 4)))
            Else
                addLineLogWithoutNumber("-> HS : SW=" & Mid(sw, 1, 4))
            End If
        End If
        GoTo sequence_end
sequence_error_COM:
        ' No Deselect is attempted after a runtime error.
        addLineLogWithoutNumber("!!! Process stopped due to communication error")
sequence_end:
        ' Every exit of ReadFileIntoGrid passes here, so its caller never has to re-enable the
        ' buttons.
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Logs the status word of a reply and tells whether it is 9000. Read data come before it, so a
    ''' good reply ends with 9000, and a failed one is the status word alone. A reply shorter than
    ''' four characters raises an error, which the caller reports as a communication error.
    ''' </summary>
    Private Function bStatusWordOK(ByVal strResponse As String) As Boolean
        ' The result is assigned to the function name and then tested below. For example, a reply
        ' of 12349000 takes its last four characters, 9000, and returns True.
        bStatusWordOK = (Mid(strResponse, Len(strResponse) - 3, 4) = "9000")
        If bStatusWordOK Then
            addLineLogWithoutNumber("-> OK : SW=9000")
        ElseIf strReturnCodeAnalysis(Mid(strResponse, 1, 4)) <> "" Then
            ' The explanation from strReturnCodeAnalysis is used when it returns text; otherwise
            ' the raw four-character code is logged.
            addLineLogWithoutNumber("-> HS : SW=" & strReturnCodeAnalysis(Mid(strResponse, 1, 4)))
        Else
            addLineLogWithoutNumber("-> HS : SW=" & Mid(strResponse, 1, 4))
        End If
    End Function

End Class
