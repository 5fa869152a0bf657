' Builds the hex-entry grid for an EEPROM write and fills it. EEPROMWriteMask sizes up to sixteen
' masked rows to a byte count, the fill-box handlers copy one byte value into every shown
' position, and the KeyDown handlers filter keystrokes. Rows are split by gMemoryOrganisation
' bytes each: every row before the last is full and the last holds the remainder. The fill
' handlers work out the split again from cboEEPROMwriteBytesNumber instead of receiving it, so
' EEPROMWriteMask must have been called with that same count for the fill strings to line up with
' the row masks. The only shared state is the form's controls and gMemoryOrganisation.
Imports System.Threading                'for thread.sleep command
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'Code to display only EEPROM UID pages
    Private Sub EEPROMWriteMask(ByVal intByteNumber As Integer)
        ' Despite its name this is a String: it collects one "00 " per byte of the last row, in
        ' step with the mask built beside it, so the text never has more groups than the mask has
        ' positions.
        Dim intMask As String
        ' Zero-based index of the last row to show; every row from 0 up to this index ends up
        ' visible, and rows after it stay hidden.
        Dim intRowNumber As Integer          'The index of mask lines


        'Hide all EEPROM Data masks
        PWDataEEPROM_0.Visible = False
        ' Every row starts hidden, so rows left visible by an earlier, larger byte count
        ' disappear; only the rows reached by the checks below are shown again.
        PWDataEEPROM_1.Visible = False
        PWDataEEPROM_2.Visible = False
        PWDataEEPROM_3.Visible = False
        PWDataEEPROM_4.Visible = False
        PWDataEEPROM_5.Visible = False
        PWDataEEPROM_6.Visible = False
        PWDataEEPROM_7.Visible = False
        PWDataEEPROM_8.Visible = False
        PWDataEEPROM_9.Visible = False
        PWDataEEPROM_10.Visible = False
        PWDataEEPROM_11.Visible = False
        PWDataEEPROM_12.Visible = False
        PWDataEEPROM_13.Visible = False
        PWDataEEPROM_14.Visible = False
        PWDataEEPROM_15.Visible = False

        'Enable all EEPROM Data masks
        PWDataEEPROM_0.Enabled = True
        ' Enabled is reset on every row, so any row this method shows is editable whatever its
        ' earlier state.
        PWDataEEPROM_1.Enabled = True
        PWDataEEPROM_2.Enabled = True
        PWDataEEPROM_3.Enabled = True
        PWDataEEPROM_4.Enabled = True
        PWDataEEPROM_5.Enabled = True
        PWDataEEPROM_6.Enabled = True
        PWDataEEPROM_7.Enabled = True
        PWDataEEPROM_8.Enabled = True
        PWDataEEPROM_9.Enabled = True
        PWDataEEPROM_10.Enabled = True
        PWDataEEPROM_11.Enabled = True
        PWDataEEPROM_12.Enabled = True
        PWDataEEPROM_13.Enabled = True
        PWDataEEPROM_14.Enabled = True
        PWDataEEPROM_15.Enabled = True

        'Enable all buttons
        butWriteEEPROM.Enabled = True
        ' Together with the hide and show steps around it, this leaves the write, cancel and fill
        ' controls both enabled and visible for any byte count.
        butCancelWriteEEPROM.Enabled = True
        mskFillEEPROM.Enabled = True
        lblAutoFillEEPROM.Enabled = True

        'Hide all buttons
        butWriteEEPROM.Visible = False
        butCancelWriteEEPROM.Visible = False
        mskFillEEPROM.Visible = False
        lblAutoFillEEPROM.Visible = False

        'Calculate rows line number
        intRowNumber = CInt((intByteNumber - 1) \ gMemoryOrganisation)


        'Calculate bytes number available to be write at the last not complete row
        Dim intBytesNumber As Integer = CInt((intByteNumber - 1) Mod gMemoryOrganisation)

        'Activate all buttons
        butWriteEEPROM.Visible = True
        ' The buttons end visible no matter what the byte count is; only the data rows depend on
        ' it.
        butCancelWriteEEPROM.Visible = True
        mskFillEEPROM.Visible = True
        lblAutoFillEEPROM.Visible = True

        'First line is always visible
        PWDataEEPROM_0.Mask = Nothing
        ' Clearing the mask before the text removes whatever pattern the row held before, so row 0
        ' is blank until either the chain below or the last-row step gives it a mask.
        PWDataEEPROM_0.Text = Nothing
        PWDataEEPROM_0.Visible = True

        'Fill mask number regarding the memory organisation and EEPROM size
        'Memory organisation available 8 and 16 bytes per row
        If intRowNumber > 0 Then
            ' In a MaskedTextBox, ">" shifts the following input to uppercase, each "A" is a
            ' required alphanumeric position and the spaces are literals. The mask alone does not
            ' limit input to hex; the KeyDown handlers do that.
            PWDataEEPROM_0.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            ' Every byte of a full row is pre-set to 00, so a full row starts at zero and not
            ' empty.
            PWDataEEPROM_0.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_1.Mask = Nothing
            PWDataEEPROM_1.Text = Nothing
            ' Row 1 is visible here but still has no mask; it gets one either at the next check or
            ' in the last-row step.
            PWDataEEPROM_1.Visible = True
        End If
        ' Row k is shown only when the byte count exceeds k times gMemoryOrganisation, because
        ' (n-1)\g >= k is the same as n-1 >= k*g.
        If intRowNumber > 1 Then
            PWDataEEPROM_1.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_1.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_2.Mask = Nothing
            PWDataEEPROM_2.Text = Nothing
            PWDataEEPROM_2.Visible = True
        End If
        If intRowNumber > 2 Then
            PWDataEEPROM_2.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_2.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_3.Mask = Nothing
            PWDataEEPROM_3.Text = Nothing
            PWDataEEPROM_3.Visible = True
        End If
        If intRowNumber > 3 Then
            PWDataEEPROM_3.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_3.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_4.Mask = Nothing
            PWDataEEPROM_4.Text = Nothing
            PWDataEEPROM_4.Visible = True
        End If
        If intRowNumber > 4 Then
            PWDataEEPROM_4.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_4.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_5.Mask = Nothing
            PWDataEEPROM_5.Text = Nothing
            PWDataEEPROM_5.Visible = True
        End If
        If intRowNumber > 5 Then
            PWDataEEPROM_5.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_5.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_6.Mask = Nothing
            PWDataEEPROM_6.Text = Nothing
            PWDataEEPROM_6.Visible = True
        End If
        If intRowNumber > 6 Then
            PWDataEEPROM_6.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_6.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_7.Mask = Nothing
            PWDataEEPROM_7.Text = Nothing
            PWDataEEPROM_7.Visible = True
        End If
        If intRowNumber > 7 Then
            PWDataEEPROM_7.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_7.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_8.Mask = Nothing
            PWDataEEPROM_8.Text = Nothing
            PWDataEEPROM_8.Visible = True
        End If
        If intRowNumber > 8 Then
            PWDataEEPROM_8.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_8.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_9.Mask = Nothing
            PWDataEEPROM_9.Text = Nothing
            PWDataEEPROM_9.Visible = True
        End If
        If intRowNumber > 9 Then
            PWDataEEPROM_9.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_9.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_10.Mask = Nothing
            PWDataEEPROM_10.Text = Nothing
            PWDataEEPROM_10.Visible = True
        End If
        If intRowNumber > 10 Then
            PWDataEEPROM_10.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_10.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_11.Mask = Nothing
            PWDataEEPROM_11.Text = Nothing
            PWDataEEPROM_11.Visible = True
        End If
        If intRowNumber > 11 Then
            PWDataEEPROM_11.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_11.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_12.Mask = Nothing
            PWDataEEPROM_12.Text = Nothing
            PWDataEEPROM_12.Visible = True
        End If
        If intRowNumber > 12 Then
            PWDataEEPROM_12.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_12.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_13.Mask = Nothing
            PWDataEEPROM_13.Text = Nothing
            PWDataEEPROM_13.Visible = True
        End If
        If intRowNumber > 13 Then
            PWDataEEPROM_13.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_13.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_14.Mask = Nothing
            PWDataEEPROM_14.Text = Nothing
            PWDataEEPROM_14.Visible = True
        End If
        ' This is the last check, and it opens row 15, the highest row. With 16 bytes per row that
        ' needs at least 241 bytes, since (241-1)\16 = 15.
        If intRowNumber > 14 Then
            PWDataEEPROM_14.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataEEPROM_14.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataEEPROM_15.Mask = Nothing
            PWDataEEPROM_15.Text = Nothing
            PWDataEEPROM_15.Visible = True
        End If


        'Fill the rows to be write
        intMask = ""
        ' Only the branch for the last row runs. Its loop adds remainder+1 groups, so 40 bytes at
        ' 16 per row gives 8 "AA " groups on row 2. With a count of 0, VB integer division and Mod
        ' both keep the sign of -1, so the index is 0, the remainder is -1, the loop does not run,
        ' and row 0 is left with mask ">" and empty text.
        If intRowNumber = 0 Then
            PWDataEEPROM_0.Mask = ">"
            ' Mask and text grow together, one "AA " for each "00 ", so the zero text fits the
            ' mask exactly and the row shows exactly the remaining byte positions.
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_0.Mask = PWDataEEPROM_0.Mask + "AA "
                intMask = intMask + "00 "
            Next
            ' This replaces the empty mask the chain gave the last row, so that row shows only as
            ' many byte slots as the count leaves over.
            PWDataEEPROM_0.Text = intMask
        ElseIf intRowNumber = 1 Then
            PWDataEEPROM_1.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_1.Mask = PWDataEEPROM_1.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_1.Text = intMask
        ElseIf intRowNumber = 2 Then
            PWDataEEPROM_2.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_2.Mask = PWDataEEPROM_2.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_2.Text = intMask
        ElseIf intRowNumber = 3 Then
            PWDataEEPROM_3.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_3.Mask = PWDataEEPROM_3.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_3.Text = intMask
        ElseIf intRowNumber = 4 Then
            PWDataEEPROM_4.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_4.Mask = PWDataEEPROM_4.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_4.Text = intMask
        ElseIf intRowNumber = 5 Then
            PWDataEEPROM_5.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_5.Mask = PWDataEEPROM_5.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_5.Text = intMask
        ElseIf intRowNumber = 6 Then
            PWDataEEPROM_6.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_6.Mask = PWDataEEPROM_6.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_6.Text = intMask
        ElseIf intRowNumber = 7 Then
            PWDataEEPROM_7.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_7.Mask = PWDataEEPROM_7.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_7.Text = intMask
        ElseIf intRowNumber = 8 Then
            PWDataEEPROM_8.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_8.Mask = PWDataEEPROM_8.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_8.Text = intMask
        ElseIf intRowNumber = 9 Then
            PWDataEEPROM_9.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_9.Mask = PWDataEEPROM_9.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_9.Text = intMask
        ElseIf intRowNumber = 10 Then
            PWDataEEPROM_10.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_10.Mask = PWDataEEPROM_10.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_10.Text = intMask
        ElseIf intRowNumber = 11 Then
            PWDataEEPROM_11.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_11.Mask = PWDataEEPROM_11.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_11.Text = intMask
        ElseIf intRowNumber = 12 Then
            PWDataEEPROM_12.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_12.Mask = PWDataEEPROM_12.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_12.Text = intMask
        ElseIf intRowNumber = 13 Then
            PWDataEEPROM_13.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_13.Mask = PWDataEEPROM_13.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_13.Text = intMask
        ElseIf intRowNumber = 14 Then
            PWDataEEPROM_14.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_14.Mask = PWDataEEPROM_14.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_14.Text = intMask
        ElseIf intRowNumber = 15 Then
            PWDataEEPROM_15.Mask = ">"
            For intCounter = 0 To intBytesNumber
                PWDataEEPROM_15.Mask = PWDataEEPROM_15.Mask + "AA "
                intMask = intMask + "00 "
            Next
            PWDataEEPROM_15.Text = intMask
        End If
    End Sub
    ''' <summary>
    ''' Runs only once both fill digits are typed, then overwrites every visible row with that byte,
    ''' discarding per-row edits. The row and byte split uses the same formula as EEPROMWriteMask,
    ''' recomputed from cboEEPROMwriteBytesNumber. That text must hold a number, or CLng raises an
    ''' exception.
    ''' </summary>
    Private Sub mskFillPage_TextChanged(sender As System.Object, e As System.EventArgs) Handles mskFillEEPROM.TextChanged
        ' MaskCompleted stays False while any required position is empty, so typing the first
        ' digit does nothing and the second digit starts the fill.
        If mskFillEEPROM.MaskCompleted Then
            ' The total byte count is read back from the combo box and not passed in, so the combo
            ' must still hold the value that EEPROMWriteMask used.
            Dim intBytesNumber As Long = CLng(cboEEPROMwriteBytesNumber.Text)
            ' Here intBytesNumber holds the total and intByteNumber holds the remainder, the
            ' reverse of the names used in EEPROMWriteMask; the formulas are the same.
            Dim intRowNumber As Long = (intBytesNumber - 1) \ gMemoryOrganisation
            Dim intByteNumber As Long = (intBytesNumber - 1) Mod gMemoryOrganisation
            Dim intMask As String = Nothing
            ' Adding a space makes one "XX " group that lines up with one "AA " segment of the row
            ' masks.
            Dim intMaskFill As String = mskFillEEPROM.Text + " "
            ' The full-row string repeats the group gMemoryOrganisation times; with 16 per row and
            ' fill "5A" it is "5A " sixteen times.
            For intCounter = 0 To CInt(gMemoryOrganisation - 1)
                intMask += intMaskFill
            Next
            ' Rows with an index below intRowNumber are the full rows and get the full string. Row
            ' 15 has no line here because it is never a full row.
            If intRowNumber > 0 Then PWDataEEPROM_0.Text = intMask
            If intRowNumber > 1 Then PWDataEEPROM_1.Text = intMask
            If intRowNumber > 2 Then PWDataEEPROM_2.Text = intMask
            If intRowNumber > 3 Then PWDataEEPROM_3.Text = intMask
            If intRowNumber > 4 Then PWDataEEPROM_4.Text = intMask
            If intRowNumber > 5 Then PWDataEEPROM_5.Text = intMask
            If intRowNumber > 6 Then PWDataEEPROM_6.Text = intMask
            If intRowNumber > 7 Then PWDataEEPROM_7.Text = intMask
            If intRowNumber > 8 Then PWDataEEPROM_8.Text = intMask
            If intRowNumber > 9 Then PWDataEEPROM_9.Text = intMask
            If intRowNumber > 10 Then PWDataEEPROM_10.Text = intMask
            If intRowNumber > 11 Then PWDataEEPROM_11.Text = intMask
            If intRowNumber > 12 Then PWDataEEPROM_12.Text = intMask
            If intRowNumber > 13 Then PWDataEEPROM_13.Text = intMask
            If intRowNumber > 14 Then PWDataEEPROM_14.Text = intMask

            ' The last-row string is rebuilt from scratch; 40 bytes at 16 per row gives remainder
            ' 7, so 8 groups are written to row 2.
            intMask = Nothing
            ' A remainder of -1, which comes from a count of 0, skips this loop, so intMask stays
            ' Nothing and the last row's text is cleared.
            For intCounter = 0 To CInt(intByteNumber)
                intMask += intMaskFill
            Next
            ' Only the row at intRowNumber gets the shorter string, matching the mask
            ' EEPROMWriteMask built for it.
            If intRowNumber = 0 Then
                PWDataEEPROM_0.Text = intMask
            ElseIf intRowNumber = 1 Then
                PWDataEEPROM_1.Text = intMask
            ElseIf intRowNumber = 2 Then
                PWDataEEPROM_2.Text = intMask
            ElseIf intRowNumber = 3 Then
                PWDataEEPROM_3.Text = intMask
            ElseIf intRowNumber = 4 Then
                PWDataEEPROM_4.Text = intMask
            ElseIf intRowNumber = 5 Then
                PWDataEEPROM_5.Text = intMask
            ElseIf intRowNumber = 6 Then
                PWDataEEPROM_6.Text = intMask
            ElseIf intRowNumber = 7 Then
                PWDataEEPROM_7.Text = intMask
            ElseIf intRowNumber = 8 Then
                PWDataEEPROM_8.Text = intMask
            ElseIf intRowNumber = 9 Then
                PWDataEEPROM_9.Text = intMask
            ElseIf intRowNumber = 10 Then
                PWDataEEPROM_10.Text = intMask
            ElseIf intRowNumber = 11 Then
                PWDataEEPROM_11.Text = intMask
            ElseIf intRowNumber = 12 Then
                PWDataEEPROM_12.Text = intMask
            ElseIf intRowNumber = 13 Then
                PWDataEEPROM_13.Text = intMask
            ElseIf intRowNumber = 14 Then
                PWDataEEPROM_14.Text = intMask
            ElseIf intRowNumber = 15 Then
                PWDataEEPROM_15.Text = intMask
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same fill as mskFillPage_TextChanged, but gated only on the text not being empty (an empty
    ''' fill box reads back as ""). It does not require a completed mask, so it also runs when a
    ''' single digit has been entered.
    ''' </summary>
    Private Sub mskFillPage_LostFocus(sender As Object, e As EventArgs) Handles mskFillEEPROM.LostFocus
        ' Leaving the box after a completed entry writes the same strings that TextChanged already
        ' wrote, so the rows end up the same either way.
        If mskFillEEPROM.Text <> "" Then
            ' As in TextChanged, the count comes from cboEEPROMwriteBytesNumber, and CLng raises
            ' an exception if that text is not a number.
            Dim intBytesNumber As Long = CLng(cboEEPROMwriteBytesNumber.Text)
            Dim intRowNumber As Long = (intBytesNumber - 1) \ gMemoryOrganisation
            Dim intByteNumber As Long = (intBytesNumber - 1) Mod gMemoryOrganisation
            Dim intMask As String = Nothing
            Dim intMaskFill As String = mskFillEEPROM.Text + " "
            For intCounter = 0 To CInt(gMemoryOrganisation - 1)
                intMask += intMaskFill
            Next
            ' Full rows are every row below intRowNumber, the same rule that EEPROMWriteMask uses
            ' to give rows full masks.
            If intRowNumber > 0 Then PWDataEEPROM_0.Text = intMask
            If intRowNumber > 1 Then PWDataEEPROM_1.Text = intMask
            If intRowNumber > 2 Then PWDataEEPROM_2.Text = intMask
            If intRowNumber > 3 Then PWDataEEPROM_3.Text = intMask
            If intRowNumber > 4 Then PWDataEEPROM_4.Text = intMask
            If intRowNumber > 5 Then PWDataEEPROM_5.Text = intMask
            If intRowNumber > 6 Then PWDataEEPROM_6.Text = intMask
            If intRowNumber > 7 Then PWDataEEPROM_7.Text = intMask
            If intRowNumber > 8 Then PWDataEEPROM_8.Text = intMask
            If intRowNumber > 9 Then PWDataEEPROM_9.Text = intMask
            If intRowNumber > 10 Then PWDataEEPROM_10.Text = intMask
            If intRowNumber > 11 Then PWDataEEPROM_11.Text = intMask
            If intRowNumber > 12 Then PWDataEEPROM_12.Text = intMask
            If intRowNumber > 13 Then PWDataEEPROM_13.Text = intMask
            If intRowNumber > 14 Then PWDataEEPROM_14.Text = intMask

            ' The last-row string is rebuilt, with remainder+1 groups; at 8 bytes per row and 20
            ' bytes, (20-1) Mod 8 = 3 gives 4 groups on row 2.
            intMask = Nothing
            For intCounter = 0 To CInt(intByteNumber)
                intMask += intMaskFill
            Next
            ' The same dispatch as in TextChanged: exactly one branch matches any index from 0 to
            ' 15.
            If intRowNumber = 0 Then
                PWDataEEPROM_0.Text = intMask
            ElseIf intRowNumber = 1 Then
                PWDataEEPROM_1.Text = intMask
            ElseIf intRowNumber = 2 Then
                PWDataEEPROM_2.Text = intMask
            ElseIf intRowNumber = 3 Then
                PWDataEEPROM_3.Text = intMask
            ElseIf intRowNumber = 4 Then
                PWDataEEPROM_4.Text = intMask
            ElseIf intRowNumber = 5 Then
                PWDataEEPROM_5.Text = intMask
            ElseIf intRowNumber = 6 Then
                PWDataEEPROM_6.Text = intMask
            ElseIf intRowNumber = 7 Then
                PWDataEEPROM_7.Text = intMask
            ElseIf intRowNumber = 8 Then
                PWDataEEPROM_8.Text = intMask
            ElseIf intRowNumber = 9 Then
                PWDataEEPROM_9.Text = intMask
            ElseIf intRowNumber = 10 Then
                PWDataEEPROM_10.Text = intMask
            ElseIf intRowNumber = 11 Then
                PWDataEEPROM_11.Text = intMask
            ElseIf intRowNumber = 12 Then
                PWDataEEPROM_12.Text = intMask
            ElseIf intRowNumber = 13 Then
                PWDataEEPROM_13.Text = intMask
            ElseIf intRowNumber = 14 Then
                PWDataEEPROM_14.Text = intMask
            ElseIf intRowNumber = 15 Then
                PWDataEEPROM_15.Text = intMask
            End If
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric accepts strings with the "&amp;h" hex prefix, so a key passes only when the string
    ''' HexKeyChar returns for it forms a valid hex literal. Every other key gets SuppressKeyPress,
    ''' which also marks the event as handled. The same test guards the fill box and each data row
    ''' below.
    ''' </summary>
    Private Sub mskFillPage_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles mskFillEEPROM.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 0 is the one row EEPROMWriteMask always shows, so this filter applies whenever the write
    ''' grid is open.
    ''' </summary>
    Private Sub PWData_0_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_0.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 1 is shown from 17 bytes at 16 per row, or from 9 bytes at 8 per row.
    ''' </summary>
    Private Sub PWData_1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_1.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 2 is shown from 33 bytes at 16 per row, or from 17 at 8 per row.
    ''' </summary>
    Private Sub PWData_2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_2.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 3 is shown from 49 bytes at 16 per row, or from 25 at 8 per row.
    ''' </summary>
    Private Sub PWData_3_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_3.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 4 is shown from 65 bytes at 16 per row, or from 33 at 8 per row.
    ''' </summary>
    Private Sub PWData_4_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_4.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 5 is shown from 81 bytes at 16 per row, or from 41 at 8 per row.
    ''' </summary>
    Private Sub PWData_5_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_5.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 6 is shown from 97 bytes at 16 per row, or from 49 at 8 per row.
    ''' </summary>
    Private Sub PWData_6_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_6.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 7 is shown from 113 bytes at 16 per row, or from 57 at 8 per row.
    ''' </summary>
    Private Sub PWData_7_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_7.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 8 is shown from 129 bytes at 16 per row, or from 65 at 8 per row.
    ''' </summary>
    Private Sub PWData_8_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_8.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 9 is shown from 145 bytes at 16 per row, or from 73 at 8 per row.
    ''' </summary>
    Private Sub PWData_9_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_9.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
    ''' <summary>
    ''' Row 10 is shown from 161 bytes at 16 per row, or from 81 at 8 per row; this handler only
    ''' affects the row while it is visible and enabled.
    ''' </summary>
    Private Sub PWData_10_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PWDataEEPROM_10.KeyDown
        'Allow only to insert only figures in hexadecimal, holding SUPPR enabled
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True 'prevent WM_CHAR from being called
        End If
    End Sub
End Class
