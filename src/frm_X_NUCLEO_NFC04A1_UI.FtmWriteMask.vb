' Lays out and fills a set of up to sixteen masked hex-entry boxes for an FTM write, and limits
' typing in those boxes and in several EEPROM password boxes to hex characters. FTMWriteMask takes
' a byte count and splits it into a block index and a byte offset using the shared
' gMemoryOrganisation. It shows one box per block, gives each earlier box a full mask and the last
' box one pair per remaining byte, and seeds them with zeros. The fill box then copies one typed
' value into the same layout, recomputing it from cboFTMwriteBytesNumber when its mask completes
' and again when it loses focus. The fill handlers assume the visible boxes were laid out by
' FTMWriteMask for that same count, so the combo value and the layout must agree.
Option Strict Off
Option Explicit On

Partial Public Class frm_X_NUCLEO_NFC04A1_UI
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each KeyDown handler in this file applies the same filter. The character from HexKeyChar is
    ''' prefixed with "&amp;h" and passed to IsNumeric, which accepts VB hex literals, so only keys
    ''' whose character completes a valid hex literal get through. Setting SuppressKeyPress also
    ''' cancels the KeyPress that would follow, which keeps the character out of the box.
    ''' </summary>
    Private Sub PWData_11_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataEEPROM_11.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same hex-only filter as the handler above, for the next EEPROM password box.
    ''' </summary>
    Private Sub PWData_12_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataEEPROM_12.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same hex-only filter, for EEPROM password box 13.
    ''' </summary>
    Private Sub PWData_13_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataEEPROM_13.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same hex-only filter, for EEPROM password box 14.
    ''' </summary>
    Private Sub PWData_14_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataEEPROM_14.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same hex-only filter, for EEPROM password box 15.
    ''' </summary>
    Private Sub PWData_15_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataEEPROM_15.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub


    ''' <summary>
    ''' Treats intByteNumber as a 1-based count of bytes to write and rebuilds the FTM boxes for it.
    ''' The layout left behind here is the one the fill handlers recompute from
    ''' cboFTMwriteBytesNumber.
    ''' </summary>
    Private Sub FTMWriteMask(intByteNumber As Integer)


        ' All sixteen boxes are hidden first, so a smaller count after a larger one leaves no
        ' stale boxes on screen. Only the boxes the count needs are shown again below.
        PWDataFTM_0.Visible = False
        PWDataFTM_1.Visible = False
        PWDataFTM_2.Visible = False
        PWDataFTM_3.Visible = False
        PWDataFTM_4.Visible = False
        PWDataFTM_5.Visible = False
        PWDataFTM_6.Visible = False
        PWDataFTM_7.Visible = False
        PWDataFTM_8.Visible = False
        PWDataFTM_9.Visible = False
        PWDataFTM_10.Visible = False
        PWDataFTM_11.Visible = False
        PWDataFTM_12.Visible = False
        PWDataFTM_13.Visible = False
        PWDataFTM_14.Visible = False
        PWDataFTM_15.Visible = False
        ' Enabled is set unconditionally, so whatever state these controls held before, they are
        ' editable after this call.
        PWDataFTM_0.Enabled = True
        PWDataFTM_1.Enabled = True
        PWDataFTM_2.Enabled = True
        PWDataFTM_3.Enabled = True
        PWDataFTM_4.Enabled = True
        PWDataFTM_5.Enabled = True
        PWDataFTM_6.Enabled = True
        PWDataFTM_7.Enabled = True
        PWDataFTM_8.Enabled = True
        PWDataFTM_9.Enabled = True
        PWDataFTM_10.Enabled = True
        PWDataFTM_11.Enabled = True
        PWDataFTM_12.Enabled = True
        PWDataFTM_13.Enabled = True
        PWDataFTM_14.Enabled = True
        PWDataFTM_15.Enabled = True
        butWriteFTM.Enabled = True
        butCancelWriteFTM.Enabled = True
        mskFillFTM.Enabled = True
        lblAutoFillFTM.Enabled = True

        ' The buttons, fill box and its label are hidden here and shown again a few steps later,
        ' so they always end visible.
        butWriteFTM.Visible = False
        butCancelWriteFTM.Visible = False
        mskFillFTM.Visible = False
        lblAutoFillFTM.Visible = False

        Dim inttempBlock As Integer
        Dim intTempByte As Integer
        ' Subtracting 1 keeps an exact multiple in its own last block instead of opening an empty
        ' next one. With gMemoryOrganisation = 16, a count of 20 gives block 19\16 = 1 and byte 19
        ' Mod 16 = 3. A count of 16 gives block 0 and byte 15, so box 0 alone holds all 16 pairs.
        inttempBlock = (intByteNumber - 1) \ gMemoryOrganisation
        intTempByte = (intByteNumber - 1) Mod gMemoryOrganisation


        butWriteFTM.Visible = True
        butCancelWriteFTM.Visible = True
        mskFillFTM.Visible = True
        lblAutoFillFTM.Visible = True

        Dim i As Integer

        ' Box 0 is always shown. Its old mask and text are cleared so it starts blank; each later
        ' box is shown only when the block before it is full.
        PWDataFTM_0.Mask = Nothing
        PWDataFTM_0.Text = Nothing
        PWDataFTM_0.Visible = True

        ' The chain of tests below leaves boxes 0 through inttempBlock visible. Each box before
        ' the last gets a fixed mask of sixteen "AA " pairs: '>' uppercases typed letters and 'A'
        ' requires one alphanumeric character. It also gets text of zeros, and then the next box
        ' is cleared and shown.
        If (inttempBlock > 0) Then
            PWDataFTM_0.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_0.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_1.Mask = Nothing
            PWDataFTM_1.Text = Nothing
            PWDataFTM_1.Visible = True
        End If


        ' Same step, one box further on. The full mask is always sixteen pairs, whatever
        ' gMemoryOrganisation holds.
        If (inttempBlock > 1) Then
            PWDataFTM_1.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_1.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_2.Mask = Nothing
            PWDataFTM_2.Text = Nothing
            PWDataFTM_2.Visible = True
        End If
        If (inttempBlock > 2) Then
            PWDataFTM_2.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_2.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_3.Mask = Nothing
            PWDataFTM_3.Text = Nothing
            PWDataFTM_3.Visible = True
        End If
        If (inttempBlock > 3) Then
            PWDataFTM_3.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_3.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_4.Mask = Nothing
            PWDataFTM_4.Text = Nothing
            PWDataFTM_4.Visible = True
        End If
        If (inttempBlock > 4) Then
            PWDataFTM_4.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_4.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_5.Mask = Nothing
            PWDataFTM_5.Text = Nothing
            PWDataFTM_5.Visible = True
        End If
        If (inttempBlock > 5) Then
            PWDataFTM_5.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_5.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_6.Mask = Nothing
            PWDataFTM_6.Text = Nothing
            PWDataFTM_6.Visible = True
        End If

        ' Same step for boxes 6 and 7. The pattern continues up to box 15, the last box this
        ' method can show.
        If (inttempBlock > 6) Then
            PWDataFTM_6.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_6.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_7.Mask = Nothing
            PWDataFTM_7.Text = Nothing
            PWDataFTM_7.Visible = True
        End If
        If (inttempBlock > 7) Then
            PWDataFTM_7.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_7.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_8.Mask = Nothing
            PWDataFTM_8.Text = Nothing
            PWDataFTM_8.Visible = True
        End If
        If (inttempBlock > 8) Then
            PWDataFTM_8.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_8.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_9.Mask = Nothing
            PWDataFTM_9.Text = Nothing
            PWDataFTM_9.Visible = True
        End If
        If (inttempBlock > 9) Then
            PWDataFTM_9.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_9.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_10.Mask = Nothing
            PWDataFTM_10.Text = Nothing
            PWDataFTM_10.Visible = True
        End If
        If (inttempBlock > 10) Then
            PWDataFTM_10.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_10.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_11.Mask = Nothing
            PWDataFTM_11.Text = Nothing
            PWDataFTM_11.Visible = True
        End If
        If (inttempBlock > 11) Then
            PWDataFTM_11.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_11.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_12.Mask = Nothing
            PWDataFTM_12.Text = Nothing
            PWDataFTM_12.Visible = True
        End If
        If (inttempBlock > 12) Then
            PWDataFTM_12.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_12.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_13.Mask = Nothing
            PWDataFTM_13.Text = Nothing
            PWDataFTM_13.Visible = True
        End If
        If (inttempBlock > 13) Then
            PWDataFTM_13.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_13.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_14.Mask = Nothing
            PWDataFTM_14.Text = Nothing
            PWDataFTM_14.Visible = True
        End If
        If (inttempBlock > 14) Then
            PWDataFTM_14.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWDataFTM_14.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWDataFTM_15.Mask = Nothing
            PWDataFTM_15.Text = Nothing
            PWDataFTM_15.Visible = True
        End If

        Dim strFillText As String


        ' Collects one "00 " per pair in the last box's mask, so the text exactly fills the mask
        ' slots.
        strFillText = ""

        ' Only the box at index inttempBlock gets a partial mask of intTempByte + 1 pairs. For a
        ' count of 20 with 16 per block, box 1 gets ">AA AA AA AA " and "00 00 00 00 ". For a
        ' count of 0, (-1)\n is 0 because integer division truncates toward zero, and (-1) Mod n
        ' is -1. The loop then runs no times, so box 0 gets mask ">" and empty text.
        If (inttempBlock = 0) Then
            PWDataFTM_0.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_0.Mask = PWDataFTM_0.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            ' The text is assigned after the mask is complete, so every zero has a slot to land
            ' in.
            PWDataFTM_0.Text = strFillText
        ElseIf (inttempBlock = 1) Then
            PWDataFTM_1.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_1.Mask = PWDataFTM_1.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_1.Text = strFillText
        ElseIf (inttempBlock = 2) Then
            PWDataFTM_2.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_2.Mask = PWDataFTM_2.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_2.Text = strFillText
        ElseIf (inttempBlock = 3) Then
            PWDataFTM_3.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_3.Mask = PWDataFTM_3.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_3.Text = strFillText
        ElseIf (inttempBlock = 4) Then
            PWDataFTM_4.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_4.Mask = PWDataFTM_4.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_4.Text = strFillText
        ElseIf (inttempBlock = 5) Then
            PWDataFTM_5.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_5.Mask = PWDataFTM_5.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_5.Text = strFillText
        ElseIf (inttempBlock = 6) Then
            PWDataFTM_6.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_6.Mask = PWDataFTM_6.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_6.Text = strFillText
        ElseIf (inttempBlock = 7) Then
            PWDataFTM_7.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_7.Mask = PWDataFTM_7.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_7.Text = strFillText
        ElseIf (inttempBlock = 8) Then
            PWDataFTM_8.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_8.Mask = PWDataFTM_8.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_8.Text = strFillText
        ElseIf (inttempBlock = 9) Then
            PWDataFTM_9.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_9.Mask = PWDataFTM_9.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_9.Text = strFillText
        ElseIf (inttempBlock = 10) Then
            PWDataFTM_10.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_10.Mask = PWDataFTM_10.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_10.Text = strFillText
        ElseIf (inttempBlock = 11) Then
            PWDataFTM_11.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_11.Mask = PWDataFTM_11.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_11.Text = strFillText
        ElseIf (inttempBlock = 12) Then
            PWDataFTM_12.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_12.Mask = PWDataFTM_12.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_12.Text = strFillText
        ElseIf (inttempBlock = 13) Then
            PWDataFTM_13.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_13.Mask = PWDataFTM_13.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_13.Text = strFillText
        ElseIf (inttempBlock = 14) Then
            PWDataFTM_14.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_14.Mask = PWDataFTM_14.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_14.Text = strFillText
        ElseIf (inttempBlock = 15) Then
            PWDataFTM_15.Mask = ">"
            For i = 0 To intTempByte
                PWDataFTM_15.Mask = PWDataFTM_15.Mask & "AA "
                strFillText = strFillText & "00 "
            Next i
            PWDataFTM_15.Text = strFillText
        End If
    End Sub

    ''' <summary>
    ''' Fires on every edit of the fill box but acts only when MaskCompleted is true, that is, when
    ''' all required mask positions are filled. A half-typed value is therefore not spread into the
    ''' boxes.
    ''' </summary>
    Private Sub mskFillFTM_TextChanged(sender As Object, e As EventArgs) Handles mskFillFTM.TextChanged

        If mskFillFTM.MaskCompleted Then
            Dim lngNumberOfBytes As Long
            Dim lngStartBlock As Long
            Dim lngStartByte As Long
            Dim i As Integer

            ' Option Strict Off lets the combo text convert implicitly to Long. Text that is empty
            ' or not numeric raises InvalidCastException here.
            lngNumberOfBytes = cboFTMwriteBytesNumber.Text
            ' Uses the same split as FTMWriteMask, so the fill lands in exactly the boxes that
            ' method made visible. Both places must stay in step.
            lngStartBlock = (lngNumberOfBytes - 1) \ gMemoryOrganisation
            lngStartByte = (lngNumberOfBytes - 1) Mod gMemoryOrganisation


            Dim strFinalFillText As String
            Dim strAutofillText As String


            ' Concatenating onto Nothing gives the same result as concatenating onto "", so the
            ' loop can start from Nothing.
            strFinalFillText = Nothing

            ' The trailing space matches the "AA " pair shape of the masks. For example, a fill
            ' value of "3F" becomes "3F ".
            strAutofillText = mskFillFTM.Text & " "

            ' A full row is gMemoryOrganisation copies. With 16 and "3F", that is "3F " repeated
            ' sixteen times.
            For i = 0 To gMemoryOrganisation - 1
                strFinalFillText = strFinalFillText & strAutofillText
            Next

            ' Every box before the last block gets a full row. The tests stop at box 14 because
            ' box 15 can only ever be the last block.
            If lngStartBlock > 0 Then PWDataFTM_0.Text = strFinalFillText
            If lngStartBlock > 1 Then PWDataFTM_1.Text = strFinalFillText
            If lngStartBlock > 2 Then PWDataFTM_2.Text = strFinalFillText
            If lngStartBlock > 3 Then PWDataFTM_3.Text = strFinalFillText
            If lngStartBlock > 4 Then PWDataFTM_4.Text = strFinalFillText
            If lngStartBlock > 5 Then PWDataFTM_5.Text = strFinalFillText
            If lngStartBlock > 6 Then PWDataFTM_6.Text = strFinalFillText
            If lngStartBlock > 7 Then PWDataFTM_7.Text = strFinalFillText
            If lngStartBlock > 8 Then PWDataFTM_8.Text = strFinalFillText
            If lngStartBlock > 9 Then PWDataFTM_9.Text = strFinalFillText
            If lngStartBlock > 10 Then PWDataFTM_10.Text = strFinalFillText
            If lngStartBlock > 11 Then PWDataFTM_11.Text = strFinalFillText
            If lngStartBlock > 12 Then PWDataFTM_12.Text = strFinalFillText
            If lngStartBlock > 13 Then PWDataFTM_13.Text = strFinalFillText
            If lngStartBlock > 14 Then PWDataFTM_14.Text = strFinalFillText


            ' Reset, then build lngStartByte + 1 copies for the partial last box. With a count of
            ' 20 and 16 per block, box 1 gets "3F 3F 3F 3F ".
            strFinalFillText = Nothing

            For i = 0 To lngStartByte
                strFinalFillText = strFinalFillText & strAutofillText
            Next

            ' Exactly one of these tests matches. For a count of 0, lngStartByte is -1, the loop
            ' runs no times, and box 0 is set to Nothing.
            If lngStartBlock = 0 Then PWDataFTM_0.Text = strFinalFillText
            If lngStartBlock = 1 Then PWDataFTM_1.Text = strFinalFillText
            If lngStartBlock = 2 Then PWDataFTM_2.Text = strFinalFillText
            If lngStartBlock = 3 Then PWDataFTM_3.Text = strFinalFillText
            If lngStartBlock = 4 Then PWDataFTM_4.Text = strFinalFillText
            If lngStartBlock = 5 Then PWDataFTM_5.Text = strFinalFillText
            If lngStartBlock = 6 Then PWDataFTM_6.Text = strFinalFillText
            If lngStartBlock = 7 Then PWDataFTM_7.Text = strFinalFillText
            If lngStartBlock = 8 Then PWDataFTM_8.Text = strFinalFillText
            If lngStartBlock = 9 Then PWDataFTM_9.Text = strFinalFillText
            If lngStartBlock = 10 Then PWDataFTM_10.Text = strFinalFillText
            If lngStartBlock = 11 Then PWDataFTM_11.Text = strFinalFillText
            If lngStartBlock = 12 Then PWDataFTM_12.Text = strFinalFillText
            If lngStartBlock = 13 Then PWDataFTM_13.Text = strFinalFillText
            If lngStartBlock = 14 Then PWDataFTM_14.Text = strFinalFillText
            If lngStartBlock = 15 Then PWDataFTM_15.Text = strFinalFillText

        End If

    End Sub

    ''' <summary>
    ''' Repeats the fill of the TextChanged handler when the fill box loses focus. Unlike that
    ''' handler, it does not require MaskCompleted; it only skips empty text, so a partly typed
    ''' value is also copied.
    ''' </summary>
    Private Sub mskFillFTM_LostFocus(sender As Object, e As EventArgs) Handles mskFillFTM.LostFocus

        If mskFillFTM.Text = "" Then
            Exit Sub
        End If

        Dim lngNumberOfBytes As Long
        Dim lngStartBlock As Long
        Dim lngStartByte As Long


        ' Same implicit conversion as in TextChanged; empty or non-numeric combo text raises
        ' InvalidCastException.
        lngNumberOfBytes = cboFTMwriteBytesNumber.Text
        lngStartBlock = (lngNumberOfBytes - 1) \ gMemoryOrganisation
        lngStartByte = (lngNumberOfBytes - 1) Mod gMemoryOrganisation

        Dim i As Integer


        Dim strFinalFillText As String
        Dim strAutofillText As String

        strFinalFillText = Nothing

        strAutofillText = mskFillFTM.Text & " "

        ' Builds the full row used for every block before the last, exactly as TextChanged does.
        For i = 0 To gMemoryOrganisation - 1
            strFinalFillText = strFinalFillText & strAutofillText
        Next

        If lngStartBlock > 0 Then PWDataFTM_0.Text = strFinalFillText
        If lngStartBlock > 1 Then PWDataFTM_1.Text = strFinalFillText
        If lngStartBlock > 2 Then PWDataFTM_2.Text = strFinalFillText
        If lngStartBlock > 3 Then PWDataFTM_3.Text = strFinalFillText
        If lngStartBlock > 4 Then PWDataFTM_4.Text = strFinalFillText
        If lngStartBlock > 5 Then PWDataFTM_5.Text = strFinalFillText
        If lngStartBlock > 6 Then PWDataFTM_6.Text = strFinalFillText
        If lngStartBlock > 7 Then PWDataFTM_7.Text = strFinalFillText
        If lngStartBlock > 8 Then PWDataFTM_8.Text = strFinalFillText
        If lngStartBlock > 9 Then PWDataFTM_9.Text = strFinalFillText
        If lngStartBlock > 10 Then PWDataFTM_10.Text = strFinalFillText
        If lngStartBlock > 11 Then PWDataFTM_11.Text = strFinalFillText
        If lngStartBlock > 12 Then PWDataFTM_12.Text = strFinalFillText
        If lngStartBlock > 13 Then PWDataFTM_13.Text = strFinalFillText
        If lngStartBlock > 14 Then PWDataFTM_14.Text = strFinalFillText


        ' Rebuilds the string for the last box only, with lngStartByte + 1 copies.
        strFinalFillText = Nothing

        For i = 0 To lngStartByte
            strFinalFillText = strFinalFillText & strAutofillText
        Next

        ' Only the box at lngStartBlock receives the partial row, matching the layout FTMWriteMask
        ' built for the same count.
        If lngStartBlock = 0 Then PWDataFTM_0.Text = strFinalFillText
        If lngStartBlock = 1 Then PWDataFTM_1.Text = strFinalFillText
        If lngStartBlock = 2 Then PWDataFTM_2.Text = strFinalFillText
        If lngStartBlock = 3 Then PWDataFTM_3.Text = strFinalFillText
        If lngStartBlock = 4 Then PWDataFTM_4.Text = strFinalFillText
        If lngStartBlock = 5 Then PWDataFTM_5.Text = strFinalFillText
        If lngStartBlock = 6 Then PWDataFTM_6.Text = strFinalFillText
        If lngStartBlock = 7 Then PWDataFTM_7.Text = strFinalFillText
        If lngStartBlock = 8 Then PWDataFTM_8.Text = strFinalFillText
        If lngStartBlock = 9 Then PWDataFTM_9.Text = strFinalFillText
        If lngStartBlock = 10 Then PWDataFTM_10.Text = strFinalFillText
        If lngStartBlock = 11 Then PWDataFTM_11.Text = strFinalFillText
        If lngStartBlock = 12 Then PWDataFTM_12.Text = strFinalFillText
        If lngStartBlock = 13 Then PWDataFTM_13.Text = strFinalFillText
        If lngStartBlock = 14 Then PWDataFTM_14.Text = strFinalFillText
        If lngStartBlock = 15 Then PWDataFTM_15.Text = strFinalFillText
    End Sub

    ''' <summary>
    ''' The fill box uses the same hex-only filter, so only hex characters can reach the value
    ''' copied into every box.
    ''' </summary>
    Private Sub mskFillFTM_KeyDown(sender As Object, e As KeyEventArgs) Handles mskFillFTM.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The FTM data boxes share the filter. It runs at KeyDown, before the mask's own check, so
    ''' letters beyond F, which the 'A' mask slot would accept, are blocked here.
    ''' </summary>
    Private Sub PWDataFTM_0_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_0.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 1.
    ''' </summary>
    Private Sub PWDataFTM_1_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_1.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 2.
    ''' </summary>
    Private Sub PWDataFTM_2_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_2.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 3.
    ''' </summary>
    Private Sub PWDataFTM_3_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_3.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 4.
    ''' </summary>
    Private Sub PWDataFTM_4_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_4.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 5.
    ''' </summary>
    Private Sub PWDataFTM_5_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_5.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 6.
    ''' </summary>
    Private Sub PWDataFTM_6_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_6.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 7.
    ''' </summary>
    Private Sub PWDataFTM_7_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_7.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for FTM box 8.
    ''' </summary>
    Private Sub PWDataFTM_8_KeyDown(sender As Object, e As KeyEventArgs) Handles PWDataFTM_8.KeyDown
        If Not (IsNumeric("&h" & HexKeyChar(e.KeyCode))) Then
            e.SuppressKeyPress = True
        End If
    End Sub

End Class
