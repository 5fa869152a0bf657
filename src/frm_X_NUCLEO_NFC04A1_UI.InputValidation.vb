' Keeps the hex entry boxes of the NFC form valid and drives a few single board commands. Each
' address or data box has a KeyPress handler that rejects printable non-hex characters and a
' LostFocus handler that rewrites the text as fixed-width hex or replaces it with a default. The
' pin buttons disable every top-level control, call a Nucleo_ST25DV function and read the status
' shown in frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus. They then report that status and enable
' the controls again. The mailbox register write goes through a panel that
' butWriteDynamicRegister_MB_CTRL opens and that the Write or Cancel button closes.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty box matches Nothing in a VB string comparison, so a cleared box falls back to
    ''' "0000", as does text that is not hex. Any other text is parsed as hex through the "&amp;h"
    ''' prefix and rewritten through i2hhh at width 4.
    ''' </summary>
    Private Sub txtEEPROMwriteAddressLow_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtEEPROMwriteAddressLow.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtEEPROMwriteAddressLow.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtEEPROMwriteAddressLow.Text = "0000"
            Exit Sub
        End If
        txtEEPROMwriteAddressLow.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtEEPROMwriteAddressHigh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEEPROMwriteAddressHigh.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    ''' <summary>
    ''' Only characters above code 31 are checked, so Backspace (code 8) and other control keys
    ''' still edit the box. A printable key is accepted when "&amp;h" followed by that key parses as
    ''' hex, so 0 to 9 and A to F in either case pass. A key such as G beeps and is swallowed by
    ''' setting KeyChar to Chr(0).
    ''' </summary>
    Private Sub txtEEPROMwriteAddressHigh_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtEEPROMwriteAddressHigh.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same check as the low-address box, but an empty or non-hex entry falls back to 1FFF instead
    ''' of 0000.
    ''' </summary>
    Private Sub txtEEPROMwriteAddressHigh_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtEEPROMwriteAddressHigh.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtEEPROMwriteAddressHigh.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtEEPROMwriteAddressHigh.Text = "1FFF"
            Exit Sub
        End If
        txtEEPROMwriteAddressHigh.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtFTMaddressLow_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFTMaddressLow.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtEEPROMwriteAddressHigh_KeyPress; each address and data box below
    ''' repeats it unchanged.
    ''' </summary>
    Private Sub txtFTMaddressLow_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTMaddressLow.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Falls back to 1FFF, as both FTM address boxes do; valid text is rewritten at width 4.
    ''' </summary>
    Private Sub txtFTMaddressLow_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFTMaddressLow.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtFTMaddressLow.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtFTMaddressLow.Text = "1FFF"
            Exit Sub
        End If
        txtFTMaddressLow.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtFTMaddressHigh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFTMaddressHigh.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    ''' <summary>
    ''' Same key filter, so only hex digits and control keys reach the high FTM address box.
    ''' </summary>
    Private Sub txtFTMaddressHigh_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTMaddressHigh.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtFTMaddressHigh_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFTMaddressHigh.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtFTMaddressHigh.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtFTMaddressHigh.Text = "1FFF"
            Exit Sub
        End If
        txtFTMaddressHigh.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtDynamicREGISTERSaddress_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDynamicREGISTERSaddress.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    Private Sub txtDynamicREGISTERSaddress_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDynamicREGISTERSaddress.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Falls back to 2002; otherwise the text is rewritten at width 4 like the other address boxes.
    ''' </summary>
    Private Sub txtDynamicREGISTERSaddress_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDynamicREGISTERSaddress.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtDynamicREGISTERSaddress.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtDynamicREGISTERSaddress.Text = "2002"
            Exit Sub
        End If
        txtDynamicREGISTERSaddress.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtDynamicREGISTERdataWrite_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDynamicREGISTERdataWrite.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    Private Sub txtDynamicREGISTERdataWrite_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDynamicREGISTERdataWrite.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The data boxes use width 2 for the rewrite and 00 as the default, where the address boxes
    ''' use width 4.
    ''' </summary>
    Private Sub txtDynamicREGISTERdataWrite_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDynamicREGISTERdataWrite.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtDynamicREGISTERdataWrite.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtDynamicREGISTERdataWrite.Text = "00"
            Exit Sub
        End If
        txtDynamicREGISTERdataWrite.Text = i2hhh(CLng("&h" & stringValue), 2)
    End Sub

    Private Sub txtStaticREGISTERaddress_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtStaticREGISTERaddress.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    Private Sub txtStaticREGISTERaddress_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtStaticREGISTERaddress.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The static register address falls back to 0000.
    ''' </summary>
    Private Sub txtStaticREGISTERaddress_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtStaticREGISTERaddress.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtStaticREGISTERaddress.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtStaticREGISTERaddress.Text = "0000"
            Exit Sub
        End If
        txtStaticREGISTERaddress.Text = i2hhh(CLng("&h" & stringValue), 4)
    End Sub

    Private Sub txtStaticREGISTERdataWrite_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtStaticREGISTERdataWrite.KeyDown
        If Not IsNumeric("&h" & Chr(e.KeyCode)) Then

        End If
    End Sub

    Private Sub txtStaticREGISTERdataWrite_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtStaticREGISTERdataWrite.KeyPress
        If Asc(e.KeyChar.ToString) > 31 Then
            If Not IsNumeric("&h" & e.KeyChar.ToString) Then
                Beep()
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same handling as the dynamic register data box: width 2 with a default of 00.
    ''' </summary>
    Private Sub txtStaticREGISTERdataWrite_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtStaticREGISTERdataWrite.LostFocus
        Dim stringValue As String
        Dim byteValue As Byte
        Dim longValue As Long
        stringValue = txtStaticREGISTERdataWrite.Text
        If stringValue = Nothing OrElse Not IsNumeric("&h" & stringValue) Then
            txtStaticREGISTERdataWrite.Text = "00"
            Exit Sub
        End If
        txtStaticREGISTERdataWrite.Text = i2hhh(CLng("&h" & stringValue), 2)
    End Sub

    ''' <summary>
    ''' Disabling each control in Me.Controls also disables its children, so no second command can
    ''' start until the call below returns and the loop at the end enables them again.
    ''' </summary>
    Private Sub but_ReadGPOpin_Click(sender As System.Object, e As System.EventArgs) Handles but_ReadGPOpin.Click
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            ctrl.Enabled = False
        Next
        addLineLog("READ GPO pin value :")
        Dim strtemp As String = Nucleo_ST25DV_ReadGPOpinValue()
        ' The comparison is against the text "80", the value of CMD_Reply_OK. On success the pin
        ' value is taken as the second character of the returned string. Any other status is
        ' turned into a message by DisplayLog_ErrorDetected, and the value box shows X.
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("GPO pin value = " & Mid(strtemp, 2, 1))
            lblI2CcommunicationStatus.Text = "OK"
            txtGPOpinValue.Text = Mid(strtemp, 2, 1)
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            txtGPOpinValue.Text = "X"
        End If
        For Each ctrl In Me.Controls
            ctrl.Enabled = True
        Next
    End Sub

    Private Sub but_ResetLPDpin_Click(sender As System.Object, e As System.EventArgs) Handles but_ResetLPDpin.Click
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            ctrl.Enabled = False
        Next
        addLineLog("RESET LPD pin (LPD=0) :")
        ' The argument 00 drives LPD to 0, as the log line states; the set button passes 01
        ' instead.
        Dim strtemp As String = Nucleo_ST25DV_ResetSetLPDpin("00")
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("LPD pin reset")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            ' The message for a failed status comes from DisplayLog_ErrorDetected, the same as for
            ' the other pin commands.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If
        For Each ctrl In Me.Controls
            ctrl.Enabled = True
        Next
    End Sub

    Private Sub but_SetLPDpin_Click(sender As System.Object, e As System.EventArgs) Handles but_SetLPDpin.Click
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            ctrl.Enabled = False
        Next
        addLineLog("SET LPD pin (LPD=1) :")
        ' The argument 01 sets LPD to 1. Apart from that argument and the log text, this handler
        ' is the same as the reset handler.
        Dim strtemp As String = Nucleo_ST25DV_ResetSetLPDpin("01")
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("LPD pin set")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If
        For Each ctrl In Me.Controls
            ctrl.Enabled = True
        Next
    End Sub


    Private Sub butWriteMBdynReg_Click(sender As System.Object, e As System.EventArgs) Handles butWriteMBdynReg.Click
        Dim result1 As Double
        countermicro(startcount)
        ' 8198 is 0x2006. The address and the byte count of 1 are each formatted by i2hhh at width
        ' 4 before they are passed to Nucleo_ST25DV_WRITE and logged after "0x".
        Dim registeraddress As Long = 8198  'value in decimal for I2C protocol 
        Dim byteCount As Long = 1
        ' This box has no hex key filter or LostFocus rewrite, so its text is checked and
        ' padded to two hex digits here before the write.
        Dim strDataWrite As String = txtMBdynRegData.Text
        ' On rejected input the handler leaves without hiding the panel or restoring the buttons,
        ' so the user can correct the value or press Cancel.
        If strDataWrite.Length = 0 OrElse strDataWrite.Length > 2 OrElse Not IsNumeric("&h" & strDataWrite) Then
            Beep()
            Exit Sub
        End If
        strDataWrite = i2hhh(CLng("&h" & strDataWrite), 2)
        Dim strByteCount As String = i2hhh(byteCount, 4)
        Dim strRegisterAddress As String
        strRegisterAddress = i2hhh(registeraddress, 4)
        addLineLog("Write Dynamic Register address= " & "0x" & strRegisterAddress & " with data " & "0x" & strDataWrite)
        Dim strtemp = Nucleo_ST25DV_WRITE(strRegisterAddress, strDataWrite, strByteCount)
        ' Success is judged only by the status text; the returned string in strtemp is not
        ' examined.
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Write 0k ")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If
        result1 = countermicro(stopcount)
        Dim parts() As String
        parts = result1.ToString.Split("."c)

        ' Hides the panel and restores the buttons that EnableButtons(False) disabled when the
        ' panel was opened.
        panWriteDataMBdynReg.Visible = False
        EnableButtons(True)

    End Sub

    Private Sub butWriteDynamicRegister_MB_CTRL_Click(sender As System.Object, e As System.EventArgs) Handles butWriteDynamicRegister_MB_CTRL.Click
        ' The main buttons are disabled first, then the panel, its two buttons and the data box
        ' are enabled and shown, so only the write or cancel path is available.
        EnableButtons(False)
        panWriteDataMBdynReg.Enabled = True
        butWriteMBdynReg.Enabled = True
        butCancelWriteMBdynReg.Enabled = True
        txtMBdynRegData.Enabled = True
        panWriteDataMBdynReg.Visible = True
        butWriteMBdynReg.Visible = True
        butCancelWriteMBdynReg.Visible = True
        txtMBdynRegData.Visible = True
    End Sub

    Private Sub butCancelWriteMBdynReg_Click(sender As System.Object, e As System.EventArgs) Handles butCancelWriteMBdynReg.Click
        ' Undoes each step of the open handler and then restores the main buttons.
        panWriteDataMBdynReg.Enabled = False
        butWriteMBdynReg.Enabled = False
        butCancelWriteMBdynReg.Enabled = False
        txtMBdynRegData.Enabled = False
        panWriteDataMBdynReg.Visible = False
        butWriteMBdynReg.Visible = False
        butCancelWriteMBdynReg.Visible = False
        txtMBdynRegData.Visible = False
        EnableButtons(True)
    End Sub

End Class
