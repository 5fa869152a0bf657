' Builds and fills the page-write input grid: sixteen masked boxes, PWData_0 to PWData_15, one per
' page, plus an auto-fill byte box and the launch and cancel buttons. PageWriteMask must run first
' for a byte count, because it decides which boxes are visible and how many two-character byte
' groups each mask holds. The fill handlers then recompute the same page split from the byte-count
' combo of the selected tab and overwrite those boxes with the auto-fill byte, so they assume the
' combo still holds the count the masks were built for. Every box filters keys at KeyDown so
' typing is limited to hex digit keys.
Partial Public Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

#Region "SUBS/FUNCTIONS READ/WRITE IN RAM/EEPROM"

    ''' <summary>
    ''' Lays out the boxes for a write of intByteNumber bytes, a 1-based count. Worked example,
    ''' taking gORG as 16: 40 bytes gives page (40-1)\16 = 2 and index 39 Mod 16 = 7. PWData_0 and
    ''' PWData_1 get full 16-group masks with zero text, PWData_2 is shown with 7+1 = 8 groups, and
    ''' PWData_3 onward stay hidden.
    ''' </summary>
    Private Sub PageWriteMask(ByVal intByteNumber As Integer)
        Dim i As Integer, intIndex As Integer, intPageNb As Integer, strFillbytes As String, k As Integer

        'Initialisation

        '**Hide all Device MaskedTextBox and enable them**

        PWData_0.Visible = False
        PWData_1.Visible = False
        PWData_2.Visible = False
        PWData_3.Visible = False
        PWData_4.Visible = False
        PWData_5.Visible = False
        PWData_6.Visible = False
        PWData_7.Visible = False
        PWData_8.Visible = False
        PWData_9.Visible = False
        PWData_10.Visible = False
        PWData_11.Visible = False
        PWData_12.Visible = False
        PWData_13.Visible = False
        PWData_14.Visible = False
        PWData_15.Visible = False

        PWData_0.Enabled = True
        PWData_1.Enabled = True
        PWData_2.Enabled = True
        PWData_3.Enabled = True
        PWData_4.Enabled = True
        PWData_5.Enabled = True
        PWData_6.Enabled = True
        PWData_7.Enabled = True
        PWData_8.Enabled = True
        PWData_9.Enabled = True
        PWData_10.Enabled = True
        PWData_11.Enabled = True
        PWData_12.Enabled = True
        PWData_13.Enabled = True
        PWData_14.Enabled = True
        PWData_15.Enabled = True

        '**hide autofill function**
        butLaunchWrite.Enabled = True
        butCancelWrite.Enabled = True
        mskFillPage.Enabled = True
        lblAutoFill.Enabled = True

        butLaunchWrite.Visible = False
        butCancelWrite.Visible = False
        mskFillPage.Visible = False
        lblAutoFill.Visible = False

        ' Integer division and Mod split the 1-based count into the 0-based index of the last page
        ' and the 0-based position of its last byte. gORG bytes give page 0 and index gORG-1, and
        ' gORG+1 bytes give page 1 and index 0. A count of 0 gives page 0 and index -1, because \
        ' truncates toward zero and Mod keeps the sign of the dividend.
        intPageNb = (intByteNumber - 1) \ gORG
        intIndex = (intByteNumber - 1) Mod gORG

        '**show autofill function**
        butLaunchWrite.Visible = True
        butCancelWrite.Visible = True
        mskFillPage.Visible = True
        lblAutoFill.Visible = True

        '**Refresh key mask**
        PWData_0.Mask = Nothing
        PWData_0.Text = Nothing
        PWData_0.Visible = True

        ' Each block below runs when the last page lies beyond box n. It gives box n the full mask
        ' of 16 groups, fills it with 00 bytes, and shows box n+1 with an empty mask, so the chain
        ' of visible boxes stops at the box holding the last page. '>' upper-cases the input and
        ' each A is a required alphanumeric position, so the hex-only rule comes from the KeyDown
        ' handlers, not the mask.
        If intPageNb > 0 Then
            PWData_0.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_0.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_1.Mask = Nothing
            PWData_1.Text = Nothing
            PWData_1.Visible = True
        End If

        If intPageNb > 1 Then
            PWData_1.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_1.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_2.Mask = Nothing
            PWData_2.Text = Nothing
            PWData_2.Visible = True
        End If

        If intPageNb > 2 Then
            PWData_2.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_2.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_3.Mask = Nothing
            PWData_3.Text = Nothing
            PWData_3.Visible = True
        End If

        If intPageNb > 3 Then
            PWData_3.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_3.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_4.Mask = Nothing
            PWData_4.Text = Nothing
            PWData_4.Visible = True
        End If

        If intPageNb > 4 Then
            PWData_4.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_4.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_5.Mask = Nothing
            PWData_5.Text = Nothing
            PWData_5.Visible = True
        End If

        If intPageNb > 5 Then
            PWData_5.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_5.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_6.Mask = Nothing
            PWData_6.Text = Nothing
            PWData_6.Visible = True
        End If

        If intPageNb > 6 Then
            PWData_6.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_6.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_7.Mask = Nothing
            PWData_7.Text = Nothing
            PWData_7.Visible = True
        End If

        If intPageNb > 7 Then
            PWData_7.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_7.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_8.Mask = Nothing
            PWData_8.Text = Nothing
            PWData_8.Visible = True
        End If

        If intPageNb > 8 Then
            PWData_8.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_8.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_9.Mask = Nothing
            PWData_9.Text = Nothing
            PWData_9.Visible = True
        End If

        If intPageNb > 9 Then
            PWData_9.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_9.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_10.Mask = Nothing
            PWData_10.Text = Nothing
            PWData_10.Visible = True
        End If

        If intPageNb > 10 Then
            PWData_10.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_10.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_11.Mask = Nothing
            PWData_11.Text = Nothing
            PWData_11.Visible = True
        End If

        If intPageNb > 11 Then
            PWData_11.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_11.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_12.Mask = Nothing
            PWData_12.Text = Nothing
            PWData_12.Visible = True
        End If

        If intPageNb > 12 Then
            PWData_12.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_12.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_13.Mask = Nothing
            PWData_13.Text = Nothing
            PWData_13.Visible = True
        End If

        If intPageNb > 13 Then
            PWData_13.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_13.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_14.Mask = Nothing
            PWData_14.Text = Nothing
            PWData_14.Visible = True
        End If


        ' This block is the only one that shows PWData_15. A last page above 15 matches no branch
        ' further down, so PWData_15 would keep the empty mask set here.
        If intPageNb > 14 Then
            PWData_14.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
            PWData_14.Text = "00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 "
            PWData_15.Mask = Nothing
            PWData_15.Text = Nothing
            PWData_15.Visible = True
        End If

        ' strFillbytes starts empty because it is built only for the single box that holds the
        ' last page.
        strFillbytes = ""
        ' At most one branch matches. The last-page box gets a mask of intIndex+1 byte groups,
        ' which replaces the empty mask set above, and the same number of 00 bytes. A last page
        ' that holds all gORG bytes loops gORG times. With intIndex of -1 the loop does not run,
        ' leaving a mask of '>' and empty text.
        If intPageNb = 0 Then
            PWData_0.Mask = ">"
            For k = 0 To intIndex
                PWData_0.Mask = PWData_0.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_0.Text = strFillbytes
        ElseIf intPageNb = 1 Then
            PWData_1.Mask = ">"
            For k = 0 To intIndex
                PWData_1.Mask = PWData_1.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_1.Text = strFillbytes
        ElseIf intPageNb = 2 Then
            PWData_2.Mask = ">"
            For k = 0 To intIndex
                PWData_2.Mask = PWData_2.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_2.Text = strFillbytes
        ElseIf intPageNb = 3 Then
            PWData_3.Mask = ">"
            For k = 0 To intIndex
                PWData_3.Mask = PWData_3.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_3.Text = strFillbytes
        ElseIf intPageNb = 4 Then
            PWData_4.Mask = ">"
            For k = 0 To intIndex
                PWData_4.Mask = PWData_4.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_4.Text = strFillbytes
        ElseIf intPageNb = 5 Then
            PWData_5.Mask = ">"
            For k = 0 To intIndex
                PWData_5.Mask = PWData_5.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_5.Text = strFillbytes
        ElseIf intPageNb = 6 Then
            PWData_6.Mask = ">"
            For k = 0 To intIndex
                PWData_6.Mask = PWData_6.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_6.Text = strFillbytes
        ElseIf intPageNb = 7 Then
            PWData_7.Mask = ">"
            For k = 0 To intIndex
                PWData_7.Mask = PWData_7.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_7.Text = strFillbytes
        ElseIf intPageNb = 8 Then
            PWData_8.Mask = ">"
            For k = 0 To intIndex
                PWData_8.Mask = PWData_8.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_8.Text = strFillbytes
        ElseIf intPageNb = 9 Then
            PWData_9.Mask = ">"
            For k = 0 To intIndex
                PWData_9.Mask = PWData_9.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_9.Text = strFillbytes
        ElseIf intPageNb = 10 Then
            PWData_10.Mask = ">"
            For k = 0 To intIndex
                PWData_10.Mask = PWData_10.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_10.Text = strFillbytes
        ElseIf intPageNb = 11 Then
            PWData_11.Mask = ">"
            For k = 0 To intIndex
                PWData_11.Mask = PWData_11.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_11.Text = strFillbytes
        ElseIf intPageNb = 12 Then
            PWData_12.Mask = ">"
            For k = 0 To intIndex
                PWData_12.Mask = PWData_12.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_12.Text = strFillbytes
        ElseIf intPageNb = 13 Then
            PWData_13.Mask = ">"
            For k = 0 To intIndex
                PWData_13.Mask = PWData_13.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_13.Text = strFillbytes
        ElseIf intPageNb = 14 Then
            PWData_14.Mask = ">"
            For k = 0 To intIndex
                PWData_14.Mask = PWData_14.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_14.Text = strFillbytes
        ElseIf intPageNb = 15 Then
            PWData_15.Mask = ">"
            For k = 0 To intIndex
                PWData_15.Mask = PWData_15.Mask & "AA "
                strFillbytes = strFillbytes + "00 "
            Next
            PWData_15.Text = strFillbytes
        End If

    End Sub

    ''' <summary>
    ''' Runs on every edit of the auto-fill box but acts only once its mask is complete, meaning the
    ''' whole byte has been typed. It then copies that byte into every position of every shown page
    ''' box, using the same page split as PageWriteMask.
    ''' </summary>
    Private Sub mskFillPage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskFillPage.TextChanged
        Dim intAutoFill As String, intPageNumber As Long, intDataNumber As Long, intLastpageData As Long,
            strFillPageData As String, strFillPage As String, i As Integer

        If mskFillPage.MaskCompleted = True Then

            ' The count comes from the EEPROM combo when the tab named tabEEPROM is selected, and
            ' from the RAM combo otherwise. CLng throws InvalidCastException if that text is not a
            ' number.
            intDataNumber = CLng(If(tabAREAs.SelectedTab.Name = "tabEEPROM", cboEEPROMwriteBytesNumber.Text, cboRAMwriteBytesNumber.Text))
            ' Same split as PageWriteMask: for example, 40 bytes with gORG of 16 gives last page 2
            ' holding positions 0 to 7.
            intPageNumber = (intDataNumber - 1) \ gORG
            intLastpageData = (intDataNumber - 1) Mod gORG

            strFillPage = Nothing
            ' Each repeat is the typed byte plus a space, matching the 'AA ' groups of the page
            ' masks. With gORG repeats a full page reads, for example, 'FF FF ... FF '.
            intAutoFill = mskFillPage.Text & " "
            For i = 0 To (gORG - 1)
                strFillPage = strFillPage & intAutoFill
            Next

            ' Full pages lie before the last page, so boxes 0 to intPageNumber-1 get the full-page
            ' string. PWData_15 never gets it here and is only filled by the last-page branch.
            If intPageNumber > 0 Then PWData_0.Text = strFillPage
            If intPageNumber > 1 Then PWData_1.Text = strFillPage
            If intPageNumber > 2 Then PWData_2.Text = strFillPage
            If intPageNumber > 3 Then PWData_3.Text = strFillPage
            If intPageNumber > 4 Then PWData_4.Text = strFillPage
            If intPageNumber > 5 Then PWData_5.Text = strFillPage
            If intPageNumber > 6 Then PWData_6.Text = strFillPage
            If intPageNumber > 7 Then PWData_7.Text = strFillPage
            If intPageNumber > 8 Then PWData_8.Text = strFillPage
            If intPageNumber > 9 Then PWData_9.Text = strFillPage
            If intPageNumber > 10 Then PWData_10.Text = strFillPage
            If intPageNumber > 11 Then PWData_11.Text = strFillPage
            If intPageNumber > 12 Then PWData_12.Text = strFillPage
            If intPageNumber > 13 Then PWData_13.Text = strFillPage
            If intPageNumber > 14 Then PWData_14.Text = strFillPage

            ' The last page takes intLastpageData+1 repeats, the same group count its mask was
            ' given. In the 40-byte example that is eight copies for PWData_2.
            strFillPageData = Nothing
            For i = 0 To intLastpageData
                strFillPageData = strFillPageData & intAutoFill
            Next

            ' Only the last-page box is overwritten here. Boxes after it stay hidden and their
            ' text is left unchanged.
            If intPageNumber = 0 Then
                PWData_0.Text = strFillPageData
            ElseIf intPageNumber = 1 Then
                PWData_1.Text = strFillPageData
            ElseIf intPageNumber = 2 Then
                PWData_2.Text = strFillPageData
            ElseIf intPageNumber = 3 Then
                PWData_3.Text = strFillPageData
            ElseIf intPageNumber = 4 Then
                PWData_4.Text = strFillPageData
            ElseIf intPageNumber = 5 Then
                PWData_5.Text = strFillPageData
            ElseIf intPageNumber = 6 Then
                PWData_6.Text = strFillPageData
            ElseIf intPageNumber = 7 Then
                PWData_7.Text = strFillPageData
            ElseIf intPageNumber = 8 Then
                PWData_8.Text = strFillPageData
            ElseIf intPageNumber = 9 Then
                PWData_9.Text = strFillPageData
            ElseIf intPageNumber = 10 Then
                PWData_10.Text = strFillPageData
            ElseIf intPageNumber = 11 Then
                PWData_11.Text = strFillPageData
            ElseIf intPageNumber = 12 Then
                PWData_12.Text = strFillPageData
            ElseIf intPageNumber = 13 Then
                PWData_13.Text = strFillPageData
            ElseIf intPageNumber = 14 Then
                PWData_14.Text = strFillPageData
            ElseIf intPageNumber = 15 Then
                PWData_15.Text = strFillPageData
            End If

        End If
    End Sub

    ''' <summary>
    ''' Performs the same fill as mskFillPage_TextChanged. It is gated on the text not being empty
    ''' instead of on MaskCompleted (the "__" set on opening the panel reads back as "").
    ''' </summary>
    Private Sub mskFillPage_LostFocus() Handles mskFillPage.LostFocus
        Dim i As Integer, intAutoFill As String, intPageNumber As Long, intDataNumber As Long,
           intLastpageData As Long, strFillPageData As String, strFillPage As String

        ' An untouched box reads back as '' and skips the fill, so moving focus away from an empty
        ' auto-fill box does not overwrite bytes already typed into the page boxes.
        If Not mskFillPage.Text = "" Then   'Verify if a character has been inserted

            ' Same count source and page split as the TextChanged handler. If the mask was already
            ' completed there, leaving the box runs the identical fill again with the same result.
            intDataNumber = CLng(If(tabAREAs.SelectedTab.Name = "tabEEPROM", cboEEPROMwriteBytesNumber.Text, cboRAMwriteBytesNumber.Text))
            intPageNumber = (intDataNumber - 1) \ gORG
            intLastpageData = (intDataNumber - 1) Mod gORG


            strFillPage = Nothing
            ' The typed byte plus a space forms one group of the page mask.
            intAutoFill = mskFillPage.Text & " "

            ' gORG repeats fill one complete page.
            For i = 0 To (gORG - 1)
                strFillPage = strFillPage & intAutoFill
            Next

            ' Boxes before the last page receive whole pages, up to PWData_14 at most.
            If intPageNumber > 0 Then PWData_0.Text = strFillPage
            If intPageNumber > 1 Then PWData_1.Text = strFillPage
            If intPageNumber > 2 Then PWData_2.Text = strFillPage
            If intPageNumber > 3 Then PWData_3.Text = strFillPage
            If intPageNumber > 4 Then PWData_4.Text = strFillPage
            If intPageNumber > 5 Then PWData_5.Text = strFillPage
            If intPageNumber > 6 Then PWData_6.Text = strFillPage
            If intPageNumber > 7 Then PWData_7.Text = strFillPage
            If intPageNumber > 8 Then PWData_8.Text = strFillPage
            If intPageNumber > 9 Then PWData_9.Text = strFillPage
            If intPageNumber > 10 Then PWData_10.Text = strFillPage
            If intPageNumber > 11 Then PWData_11.Text = strFillPage
            If intPageNumber > 12 Then PWData_12.Text = strFillPage
            If intPageNumber > 13 Then PWData_13.Text = strFillPage
            If intPageNumber > 14 Then PWData_14.Text = strFillPage

            ' intLastpageData+1 repeats match the partial mask that PageWriteMask gave the last
            ' page.
            strFillPageData = Nothing
            For i = 0 To intLastpageData
                strFillPageData = strFillPageData & intAutoFill
            Next

            ' A single branch writes the partial string into the box of the last page.
            If intPageNumber = 0 Then
                PWData_0.Text = strFillPageData
            ElseIf intPageNumber = 1 Then
                PWData_1.Text = strFillPageData
            ElseIf intPageNumber = 2 Then
                PWData_2.Text = strFillPageData
            ElseIf intPageNumber = 3 Then
                PWData_3.Text = strFillPageData
            ElseIf intPageNumber = 4 Then
                PWData_4.Text = strFillPageData
            ElseIf intPageNumber = 5 Then
                PWData_5.Text = strFillPageData
            ElseIf intPageNumber = 6 Then
                PWData_6.Text = strFillPageData
            ElseIf intPageNumber = 7 Then
                PWData_7.Text = strFillPageData
            ElseIf intPageNumber = 8 Then
                PWData_8.Text = strFillPageData
            ElseIf intPageNumber = 9 Then
                PWData_9.Text = strFillPageData
            ElseIf intPageNumber = 10 Then
                PWData_10.Text = strFillPageData
            ElseIf intPageNumber = 11 Then
                PWData_11.Text = strFillPageData
            ElseIf intPageNumber = 12 Then
                PWData_12.Text = strFillPageData
            ElseIf intPageNumber = 13 Then
                PWData_13.Text = strFillPageData
            ElseIf intPageNumber = 14 Then
                PWData_14.Text = strFillPageData
            ElseIf intPageNumber = 15 Then
                PWData_15.Text = strFillPageData
            End If

        End If
    End Sub

    ''' <summary>
    ''' A key passes only if its code, taken as a character after "&amp;h" (a keypad digit taken as
    ''' the same digit on the main row), parses as a hex number,
    ''' since IsNumeric accepts "&amp;h" hex literals. KeyCode names the key, not the typed
    ''' character, so a and A both give "A", and the mask's '&gt;' upper-cases the result.
    ''' SuppressKeyPress stops the KeyPress, so the mask never sees a rejected key. Keys with no hex
    ''' character, Backspace included, are suppressed.
    ''' </summary>
    Private Sub mskFillPage_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskFillPage.KeyDown
        ' For example, the F key gives '&hF', which IsNumeric accepts, while the G key gives
        ' '&hG', which it rejects and so suppresses.
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Each page box applies the same hex-key filter as the auto-fill box. Because a rejected key's
    ''' KeyPress is suppressed, the box's mask only sees accepted keys.
    ''' </summary>
    Private Sub PWData_0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_0.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_1.
    ''' </summary>
    Private Sub PWData_1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_1.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_2.
    ''' </summary>
    Private Sub PWData_2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_2.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_3.
    ''' </summary>
    Private Sub PWData_3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_3.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_4.
    ''' </summary>
    Private Sub PWData_4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_4.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_5.
    ''' </summary>
    Private Sub PWData_5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_5.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Same filter for PWData_6.
    ''' </summary>
    Private Sub PWData_6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_6.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Same filter for PWData_7.
    ''' </summary>
    Private Sub PWData_7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_7.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Same filter for PWData_8.
    ''' </summary>
    Private Sub PWData_8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_8.KeyDown

        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Same filter for PWData_9.
    ''' </summary>
    Private Sub PWData_9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_9.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_10.
    ''' </summary>
    Private Sub PWData_10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_10.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_11.
    ''' </summary>
    Private Sub PWData_11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_11.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_12.
    ''' </summary>
    Private Sub PWData_12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_12.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_13.
    ''' </summary>
    Private Sub PWData_13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_13.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Same filter for PWData_14.
    ''' </summary>
    Private Sub PWData_14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_14.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' PWData_15 shares the filter, even though it only becomes visible when the last page is page
    ''' 15 or above.
    ''' </summary>
    Private Sub PWData_15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWData_15.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then e.SuppressKeyPress = True
    End Sub

#End Region


End Class
