Public Class frm_X_NUCLEO_CONNECTION

    ''' <summary>
    ''' Puts the form into its not-connected state, where only the first step label is enabled. It
    ''' fills the port list with 256 names, COM0 through COM255, and preselects COM1.
    ''' </summary>
    Private Sub frm_X_NUCLEO_CONNECTION_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblMainAction1.Enabled = True
        lblMainAction2.Enabled = False
        butInitDriverI2C.Enabled = False
        lblMainAction3.Enabled = False

        butShowX_NUCLEO_NFC01A1_UI.Enabled = False
        butShowX_NUCLEO_NFC02A1_UI.Enabled = False
        butShowX_NUCLEO_NFC04A1_UI.Enabled = False

        ' vbCrLf splits each caption so the button shows it on two or three lines.
        butAutmaticConnectNucleoBoard.Text = "Automatic Connect" + vbCrLf + "STM32 Nucleo Board"
        butConnectNucleoBoard.Text = "Connect" + vbCrLf + "STM32 Nucleo Board"
        butDisconnectNucleoBoard.Text = "Disconnect" + vbCrLf + "STM32 Nucleo Board"
        butShowX_NUCLEO_NFC04A1_UI.Text = "Open" + vbCrLf + "User Interface for" + vbCrLf + "X-NUCLEO-NFC04A1"

        cboComPortsList.Items.Clear()
        For i1 As UInteger = 0 To 255 Step 1
            cboComPortsList.Items.Add("COM" & CStr(i1))
        Next i1
        ' The port is set through Text rather than a selected index, and manual connect reads
        ' Text, so a name typed by hand is probed as it stands.
        cboComPortsList.Text = "COM1"
    End Sub

    ''' <summary>
    ''' The port is released on closing only when a board is connected, and the flag is cleared
    ''' before the close call.
    ''' </summary>
    Private Sub frm_X_NUCLEO_CONNECTION_close(sender As System.Object, e As System.EventArgs) Handles MyBase.FormClosing
        If _NucleoBoard Then
            _NucleoBoard = False
            CloseSerialPortCom()
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the manual connect and disconnect buttons together, and scrolls the log
    ''' to the caret only when enabling.
    ''' </summary>
    Private Sub EnableButtons(status As Boolean)
        butConnectNucleoBoard.Enabled = status
        butDisconnectNucleoBoard.Enabled = status
        If status Then txtLogDisplay.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Probes ports one after another until a board answers. It then reads the firmware revision
    ''' and address and enables the next step, or on failure restores the step-one controls.
    ''' </summary>
    Private Sub butAutmaticConnectNucleoBoard_Click(sender As System.Object, e As System.EventArgs) Handles butAutmaticConnectNucleoBoard.Click
        ' Any runtime error in the scan or the queries jumps to Err_Proc, which logs ERROR and
        ' falls through into Error_Exit. Control states stay as they were when the error occurred.
        On Error GoTo Err_Proc
        Dim countN As UInteger = 0
        Dim strComportx As String
        Dim strFirmwareVersion As String
        addLineLogWithoutNumber("")
        ' countN is incremented before use, so the first probe is COM1, and the loop stops on
        ' success or when countN reaches 256, making COM256 the last probe. With a board on COM5,
        ' COM1 to COM4 fail and are closed, and the loop exits with countN = 5.
        Do
            countN = countN + 1
            strComportx = "COM" & countN.ToString
            addLineLog("Trying to detect STM32 Nucleo board on COM" & countN.ToString)
            _NucleoBoard = Check_NucleoBoard_on_SerialPortCom(strComportx)
            If Not _NucleoBoard Then
                addLineLogWithoutNumber("STM32 Nucleo board cannot be detected on COM" & countN.ToString)
                ' Each failed probe closes the port before the next name is tried.
                CloseSerialPortCom()
            End If
        Loop While (Not _NucleoBoard And countN < 256)
        If _NucleoBoard Then
            butAutmaticConnectNucleoBoard.BackColor = System.Drawing.Color.DarkSeaGreen
            butAutmaticConnectNucleoBoard.Enabled = False
            butConnectNucleoBoard.BackColor = System.Windows.Forms.Control.DefaultBackColor
            butConnectNucleoBoard.Enabled = False
            addLineLog("STM32 Nucleo board has been successfully detected and connected on COM" & countN.ToString)
            ' The list shows the port that answered, because countN still holds the successful
            ' number.
            cboComPortsList.Text = "COM" & countN.ToString

            ' Get STM32 Nucleo Board revision firmware
            addLineLog("Get STM32 Nucleo board revision firmware")
            ' The version and address frames are both built from whatever
            ' txtFrameRequestMicroDevAdd holds at this point.
            strFirmwareVersion = DisplayFirmwareVersion()
            addLineLogWithoutNumber("-> STM32 Nucleo Firmware revision = " & strFirmwareVersion)

            ' Get STM32 Nucleo Board Address firmware
            addLineLog("Get STM32 Nucleo board address firmware")
            Dim strAddress As String
            strAddress = GetSTM32FirmwareAddress()
            ' Writing the address reply into txtFrameRequestMicroDevAdd makes it the destination
            ' address of every later frame built in this class.
            txtFrameRequestMicroDevAdd.Text = strAddress
            addLineLogWithoutNumber("-> STM32 Nucleo Firmware address = 0x" & strAddress)

            lblMainAction1.Enabled = False
            lblMainAction2.Enabled = True
            butInitDriverI2C.Enabled = True
            lblMainAction3.Enabled = False
            ' Only a window whose constant equals the reported address text is enabled. The
            ' NFC04A1 window stays disabled until the I2C driver init reports success.
            butShowX_NUCLEO_NFC01A1_UI.Enabled = (strAddress = cSTM32_NFC01_FW_Address)
            butShowX_NUCLEO_NFC02A1_UI.Enabled = (strAddress = cSTM32_NFC02_FW_Address)
            butShowX_NUCLEO_NFC04A1_UI.Enabled = False
            ' The port list stays locked from here until disconnect re-enables it.
            cboComPortsList.Enabled = False
        Else
            butAutmaticConnectNucleoBoard.BackColor = System.Drawing.Color.LightCoral
            lblMainAction1.Enabled = True
            lblMainAction2.Enabled = False
            butInitDriverI2C.Enabled = False
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = False
            butShowX_NUCLEO_NFC02A1_UI.Enabled = False
            butShowX_NUCLEO_NFC04A1_UI.Enabled = False
            addLineLog("STM32 Nucleo board cannot be found on COM1 to COM256")
        End If
        ' On the normal path this jump skips the ERROR line, and both paths end with the blank log
        ' line.
        GoTo Error_Exit
Err_Proc:
        addLineLog("ERROR")
Error_Exit:
        addLineLogWithoutNumber("")
    End Sub

    ''' <summary>
    ''' Probes only the port named in the list text. On success it runs the same firmware queries as
    ''' the automatic path; on failure it closes the port.
    ''' </summary>
    Private Sub butConnectNucleoBoard_Click(sender As System.Object, e As System.EventArgs) Handles butConnectNucleoBoard.Click
        Dim strFirmwareVersion As String
        Dim strFirmwareAddress As String
        addLineLogWithoutNumber("")
        addLineLog("Trying to detect STM32 Nucleo on " & cboComPortsList.Text)
        _NucleoBoard = Check_NucleoBoard_on_SerialPortCom(cboComPortsList.Text)
        If _NucleoBoard Then
            butConnectNucleoBoard.BackColor = System.Drawing.Color.DarkSeaGreen
            butConnectNucleoBoard.Enabled = False
            butAutmaticConnectNucleoBoard.BackColor = System.Windows.Forms.Control.DefaultBackColor
            butAutmaticConnectNucleoBoard.Enabled = False
            addLineLogWithoutNumber("STM32 Nucleo board has been successfully detected and connected on " & cboComPortsList.Text)

            ' Get STM32 Nucleo Board revision firmware
            addLineLog("Get STM32 Nucleo board revision firmware")
            strFirmwareAddress = GetSTM32FirmwareAddress()
            strFirmwareVersion = DisplayFirmwareVersion()
            addLineLogWithoutNumber("-> STM32 Nucleo Firmware revision = " & strFirmwareVersion)

            ' Get STM32 Nucleo Board Address firmware
            addLineLog("Get STM32 Nucleo board address firmware")
            Dim strAddress As String
            strAddress = GetSTM32FirmwareAddress()
            txtFrameRequestMicroDevAdd.Text = strAddress
            addLineLogWithoutNumber("-> STM32 Nucleo Firmware address = 0x" & strAddress)

            lblMainAction1.Enabled = False
            lblMainAction2.Enabled = True
            butInitDriverI2C.Enabled = True
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = (strAddress = cSTM32_NFC01_FW_Address)
            butShowX_NUCLEO_NFC02A1_UI.Enabled = (strAddress = cSTM32_NFC02_FW_Address)
            butShowX_NUCLEO_NFC04A1_UI.Enabled = False
        Else
            butConnectNucleoBoard.BackColor = System.Drawing.Color.LightCoral
            lblMainAction1.Enabled = True
            lblMainAction2.Enabled = False
            butInitDriverI2C.Enabled = False
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = False
            butShowX_NUCLEO_NFC02A1_UI.Enabled = False
            butShowX_NUCLEO_NFC04A1_UI.Enabled = False
            addLineLogWithoutNumber("STM32 Nucleo board cannot be detected on " & cboComPortsList.Text)
            ' The port is closed only on this failure branch; on success it stays open for the
            ' later requests.
            CloseSerialPortCom()
        End If
        addLineLogWithoutNumber("")
    End Sub

    ''' <summary>
    ''' Closes the port only if a board is flagged as connected. It then resets every control to the
    ''' step-one state whether or not a board was connected, also hiding the frequency panel and
    ''' unlocking the port list.
    ''' </summary>
    Private Sub butDisconnectNucleoBoard_Click(sender As System.Object, e As System.EventArgs) Handles butDisconnectNucleoBoard.Click
        addLineLogWithoutNumber("")

        ' Close & disconnect STM32 Nucleo Board
        If _NucleoBoard Then
            _NucleoBoard = False
            CloseSerialPortCom()
        End If

        panI2CfrequencySelection.Visible = False
        butConnectNucleoBoard.BackColor = System.Windows.Forms.Control.DefaultBackColor
        butConnectNucleoBoard.Enabled = True
        butAutmaticConnectNucleoBoard.BackColor = System.Windows.Forms.Control.DefaultBackColor
        butAutmaticConnectNucleoBoard.Enabled = True
        lblMainAction1.Enabled = True
        lblMainAction2.Enabled = False
        butInitDriverI2C.Enabled = False
        lblMainAction3.Enabled = False
        butShowX_NUCLEO_NFC01A1_UI.Enabled = False
        butShowX_NUCLEO_NFC02A1_UI.Enabled = False
        butShowX_NUCLEO_NFC04A1_UI.Enabled = False
        cboComPortsList.Enabled = True

        addLineLog("STM32 Nucleo board disconnected")
        addLineLogWithoutNumber("")
    End Sub

    ''' <summary>
    ''' Turns the hex reply into text, two characters per output character. For example, the reply
    ''' "4142" gives "AB". An empty reply gives "", and an odd trailing character is ignored because
    ''' of the integer division.
    ''' </summary>
    Private Function DisplayFirmwareVersion() As String
        Dim strReadData As String = ""
        Dim strReadDataHH As String = ""
        Dim i1 As Long

        strReadData = CheckFirmwareVersion()

        For i1 = 0 To Len(strReadData) \ 2 - 1 Step 1
            ' Mid is 1-based, so pair i1 starts at character 2*i1+1: i1 = 0 reads characters 1–2
            ' and i1 = 1 reads 3–4. A pair that is not hex makes CInt raise an error.
            strReadDataHH = strReadDataHH + Chr(CInt("&h" & Mid(strReadData, CInt((i1 * 2) + 1), 2)))
        Next i1

        Return strReadDataHH
    End Function

    ''' <summary>
    ''' Points the address field at the NFC01A1 constant before showing that window, so frames this
    ''' form builds afterwards go to that address.
    ''' </summary>
    Private Sub butShowX_NUCLEO_NFC01A1_UI_Click(sender As System.Object, e As System.EventArgs) Handles butShowX_NUCLEO_NFC01A1_UI.Click
        txtFrameRequestMicroDevAdd.Text = cSTM32_NFC01_FW_Address
        My.Forms.frm_X_NUCLEO_NFC01A1_UI.Show()
    End Sub

    ''' <summary>
    ''' Same as the NFC01A1 handler, using the NFC02A1 constant and window.
    ''' </summary>
    Private Sub butShowX_NUCLEO_NFC02A1_UI_Click_1(sender As System.Object, e As System.EventArgs) Handles butShowX_NUCLEO_NFC02A1_UI.Click
        txtFrameRequestMicroDevAdd.Text = cSTM32_NFC02_FW_Address
        My.Forms.frm_X_NUCLEO_NFC02A1_UI.Show()
    End Sub

    ''' <summary>
    ''' Sends the selected I2C frequency first, then shows the frequency panel, switches the address
    ''' field to the NFC04A1 constant and opens that window. The frequency frame therefore goes to
    ''' the address held before the switch, normally the one read at connect.
    ''' </summary>
    Private Sub butShowX_NUCLEO_NFC04A1_UI_Click_1(sender As System.Object, e As System.EventArgs) Handles butShowX_NUCLEO_NFC04A1_UI.Click
        Dim strStatus As String
        Dim strI2Citem As String
        Dim strI2Cfreq As String

        addLineLog("Select I2C Frequency :")

        ' The first checked radio wins. If none is checked, the chain falls back to the 1MHz
        ' command, exactly as if 1MHz were selected.
        If rdbI2Cfreq_10KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_10KHz
            strI2Cfreq = "10KHz"
        ElseIf rdbI2Cfreq_100KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_100KHz
            strI2Cfreq = "100KHz"
        ElseIf rdbI2Cfreq_200KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_200KHz
            strI2Cfreq = "200KHz"
        ElseIf rdbI2Cfreq_400KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_400KHz
            strI2Cfreq = "400KHz"
        ElseIf rdbI2Cfreq_800KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_800KHz
            strI2Cfreq = "800KHz"
        ElseIf rdbI2Cfreq_1MHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_1MHz
            strI2Cfreq = "1MHz"
        Else
            strI2Citem = cCMD_I2C_Frequeny_1MHz
            strI2Cfreq = "1MHz"
        End If

        strStatus = SelectI2Cfrequency(strI2Citem)
        addLineLogWithoutNumber("-> I2C Clock Frequency selected : " + strI2Cfreq)

        panI2CfrequencySelection.Visible = True
        txtFrameRequestMicroDevAdd.Text = cSTM32_NFC04_FW_Address
        My.Forms.frm_X_NUCLEO_NFC04A1_UI.Show()
    End Sub

    Private Sub butClearLog_Click(sender As System.Object, e As System.EventArgs) Handles butClearLog.Click
        ClearLog()
    End Sub

    ''' <summary>
    ''' Sends a deinit request and then an init request to the board's I2C driver, keeping only the
    ''' init reply.
    ''' </summary>
    Private Sub butInitDriverI2C_Click(sender As System.Object, e As System.EventArgs) Handles butInitDriverI2C.Click
        Dim strStatus As String
        Dim strReadDataHH As String = ""
        Dim i1 As Long

        addLineLogWithoutNumber("")
        addLineLog("I2C Driver initialization and check NUCLEO-NFC04A1 daugther board")

        strStatus = Nucleo_ST25DV_DeInitDriverI2C()

        strStatus = Nucleo_ST25DV_InitDriverI2C()

        For i1 = 0 To Len(strStatus) \ 2 - 1 Step 1
            strReadDataHH = strReadDataHH + Chr(CInt("&h" & Mid(strStatus, CInt((i1 * 2) + 1), 2)))
        Next i1

        ' Success is judged by txtFrameResponseStatus equalling "80", not by the returned reply,
        ' and this file never assigns that box. On success only the init button and the NFC04A1
        ' window stay enabled; on failure the controls are left unchanged.
        If txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("-> I2C port initialized succefully")
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board detected")
            lblMainAction1.Enabled = False
            lblMainAction2.Enabled = False
            butInitDriverI2C.Enabled = True
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = False
            butShowX_NUCLEO_NFC02A1_UI.Enabled = False
            butShowX_NUCLEO_NFC04A1_UI.Enabled = True
        Else
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board not detected")
            addLineLogWithoutNumber("-> Please check NUCLEO-NFC04A1 (can be due to ST1 JUMPER missing on 3.3V position)")
        End If
    End Sub

    ''' <summary>
    ''' Sends only the deinit request, then applies the same "80" status test and the same control
    ''' changes as the init handler.
    ''' </summary>
    Private Sub butDeInitDriverI2C_Click(sender As System.Object, e As System.EventArgs)
        Dim strStatus As String
        Dim strReadDataHH As String = ""
        Dim i1 As Long

        addLineLogWithoutNumber("")
        addLineLog("I2C Driver initialization and check NUCLEO-NFC04A1 daugther board")

        strStatus = Nucleo_ST25DV_DeInitDriverI2C()

        For i1 = 0 To Len(strStatus) \ 2 - 1 Step 1
            strReadDataHH = strReadDataHH + Chr(CInt("&h" & Mid(strStatus, CInt((i1 * 2) + 1), 2)))
        Next i1

        If txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board detected")
            addLineLogWithoutNumber("-> I2C port iniialized succefully")
            lblMainAction1.Enabled = False
            lblMainAction2.Enabled = False
            butInitDriverI2C.Enabled = True
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = False
            butShowX_NUCLEO_NFC02A1_UI.Enabled = False
            butShowX_NUCLEO_NFC04A1_UI.Enabled = True
        Else
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board not detected")
            addLineLogWithoutNumber("-> Please check NUCLEO-NFC04A1 daughter board")
        End If
    End Sub

    ''' <summary>
    ''' Builds a frame with the init command, a length field from i2hhh(0, 4) and empty data, and
    ''' sends it only when a board is flagged. Otherwise it clears the reply box and shows a message
    ''' without sending anything.
    ''' </summary>
    Private Function Nucleo_ST25DV_InitDriverI2C() As String
        If _NucleoBoard Then
            txtFrameResponseData.Text = ""
            txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_INIT_DRIVER, 2)
            txtFrameRequestData.Text = ""
            txtFrameRequestDATALEN.Text = i2hhh(0, 4)
            Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
            ' This call passes 7 as the second argument; the address and is-init requests pass 8
            ' and the version request passes 12.
            txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, &H7UI)
        Else
            txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If
        ' When no board is connected, the function shows the message and returns an empty reply.
        ' Spaces are stripped so the text is contiguous hex pairs for the two-character decoding
        ' loops.
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Same guard and frame layout as the init helper, with the deinit command.
    ''' </summary>
    Private Function Nucleo_ST25DV_DeInitDriverI2C() As String
        If _NucleoBoard Then
            txtFrameResponseData.Text = ""
            txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_DEINIT_DRIVER, 2)
            txtFrameRequestData.Text = ""
            txtFrameRequestDATALEN.Text = i2hhh(0, 4)
            Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
            txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, &H7UI)
        Else
            txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Same guard and frame layout as the init helper, with the is-init command, passing 8 as the
    ''' second argument.
    ''' </summary>
    Private Function Nucleo_ST25DV_IsDriverI2Cinit() As String
        If _NucleoBoard Then
            txtFrameResponseData.Text = ""
            txtFrameRequestCMD.Text = i2hhh(CMD_ST25DV_IS_INIT, 2)
            txtFrameRequestData.Text = ""
            txtFrameRequestDATALEN.Text = i2hhh(0, 4)
            Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
            txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, &H8UI)
        Else
            txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Unlike the driver helpers, this one has no _NucleoBoard check; in this file it is called
    ''' only after detection succeeded. It returns raw hex, which DisplayFirmwareVersion decodes.
    ''' </summary>
    Private Function CheckFirmwareVersion() As String
        txtFrameRequestCMD.Text = i2hhh(cCMD_Check_FirmwareVersion, 2)
        txtFrameRequestData.Text = ""
        txtFrameRequestDATALEN.Text = i2hhh(0, 4)
        Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
        txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, 12UI)
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Returns the raw reply with spaces removed. Callers compare this text directly with the
    ''' NFC01/NFC02 constants, so any other format leaves both of those windows disabled.
    ''' </summary>
    Private Function GetSTM32FirmwareAddress() As String
        txtFrameRequestCMD.Text = i2hhh(cCMD_Get_STM32_FW_Address, 2)
        txtFrameRequestData.Text = ""
        txtFrameRequestDATALEN.Text = i2hhh(0, 4)
        Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
        txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, &H8UI)
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Re-sends the I2C frequency without opening a window. Here 1MHz is the Else branch, so it
    ''' also covers the case where no radio is checked.
    ''' </summary>
    Private Sub butSelectI2Cfreq_Click(sender As System.Object, e As System.EventArgs) Handles butSelectI2Cfreq.Click
        Dim strI2Citem As String
        Dim strI2Cfreq As String
        If rdbI2Cfreq_10KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_10KHz
            strI2Cfreq = "10KHz"
        ElseIf rdbI2Cfreq_100KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_100KHz
            strI2Cfreq = "100KHz"
        ElseIf rdbI2Cfreq_200KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_200KHz
            strI2Cfreq = "200KHz"
        ElseIf rdbI2Cfreq_400KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_400KHz
            strI2Cfreq = "400KHz"
        ElseIf rdbI2Cfreq_800KHz.Checked Then
            strI2Citem = cCMD_I2C_Frequeny_800KHz
            strI2Cfreq = "800KHz"
        Else
            strI2Citem = cCMD_I2C_Frequeny_1MHz
            strI2Cfreq = "1MHz"
        End If
        addLineLog("Select I2C Frequency :")
        strI2Citem = SelectI2Cfrequency(strI2Citem)
        addLineLogWithoutNumber("-> I2C Clock Frequency selected : " & strI2Cfreq)
    End Sub

    ''' <summary>
    ''' This is the only request here with a nonzero length field, i2hhh(1, 4). The given frequency
    ''' constant is appended as the data field after that length.
    ''' </summary>
    Private Function SelectI2Cfrequency(strFrequency As String) As String
        txtFrameRequestCMD.Text = i2hhh(cCMD_I2C_Frequeny, 2)
        txtFrameRequestData.Text = strFrequency
        txtFrameRequestDATALEN.Text = i2hhh(1, 4)
        Dim strFirmwareCmd As String = txtFrameRequestPCDevAdd.Text & txtFrameRequestMicroDevAdd.Text & txtFrameRequestCMD.Text & txtFrameRequestDATALEN.Text & txtFrameRequestData.Text
        txtFrameResponseData.Text = SerialSendReceiveData(strFirmwareCmd, &H7UI)
        Return Replace(txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' CheckedChanged fires both for the radio being checked and for the one being unchecked, so
    ''' any change of choice enables the apply button.
    ''' </summary>
    Private Sub rdbI2Cfreq_10KHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_10KHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    Private Sub rdbI2Cfreq_100KHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_100KHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    Private Sub rdbI2Cfreq_200KHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_200KHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    Private Sub rdbI2Cfreq_400KHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_400KHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    Private Sub rdbI2Cfreq_800KHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_800KHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    Private Sub rdbI2Cfreq_1MHz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbI2Cfreq_1MHz.CheckedChanged
        butSelectI2Cfreq.Enabled = True
    End Sub

    ''' <summary>
    ''' Queries whether the I2C driver is initialised without re-initialising it.
    ''' </summary>
    Private Sub butIsDriverI2C_Click(sender As System.Object, e As System.EventArgs)
        Dim strStatus As String
        Dim strReadDataHH As String = ""
        Dim i1 As Long

        addLineLogWithoutNumber("")
        addLineLog("I2C Driver initialization and check NUCLEO-NFC04A1 daugther board")

        strStatus = Nucleo_ST25DV_IsDriverI2Cinit()

        For i1 = 0 To Len(strStatus) \ 2 - 1 Step 1
            strReadDataHH = strReadDataHH + Chr(CInt("&h" & Mid(strStatus, CInt((i1 * 2) + 1), 2)))
        Next i1

        ' Same "80" test and the same control changes as the init handler.
        If txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board detected")
            addLineLogWithoutNumber("-> I2C port iniialized succefully")
            lblMainAction1.Enabled = False
            lblMainAction2.Enabled = False
            butInitDriverI2C.Enabled = True
            lblMainAction3.Enabled = False
            butShowX_NUCLEO_NFC01A1_UI.Enabled = False
            butShowX_NUCLEO_NFC02A1_UI.Enabled = False
            butShowX_NUCLEO_NFC04A1_UI.Enabled = True
        Else
            addLineLogWithoutNumber("-> NUCLEO-NFC04A1 daughter board not detected")
            addLineLogWithoutNumber("-> Please check NUCLEO-NFC04A1 daughter board")
        End If
    End Sub
End Class
