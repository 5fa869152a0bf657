''' <summary>
''' The main form and the connection window's jobs, on the board stand-in.
''' </summary>
Public Class ConnectionTests

    ''' <summary>
    ''' The connection window opens even with no board attached, and it opens as an MDI child of the
    ''' main form rather than as a window of its own.
    ''' </summary>
    <Fact>
    Public Sub MenuOpensConnectionWindowAndAboutShowsVersion()
        Ui.Run(Sub()
                   Dim connection = Ui.Disconnected()
                   Assert.True(connection.Visible)
                   Assert.Same(Program.Forms.Form1, connection.MdiParent)
                   Program.Forms.Form1.AboutToolStripMenuItem.PerformClick()
                   ' Ui.Messages collects the message boxes shown, so Single fails unless About
                   ' raised exactly one; the version it looks for is that of the assembly holding
                   ' the connection window's class.
                   Assert.Contains("version " & GetType(frm_X_NUCLEO_CONNECTION).Assembly.GetName().Version.ToString, Ui.Messages.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectOnChosenPortReadsVersionAndAddress()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM3")
                   Assert.Contains("successfully detected and connected on COM3", connection.txtLogDisplay.Text)
                   Assert.Contains("Firmware revision = V1.00", connection.txtLogDisplay.Text)
                   Assert.Equal("B4", connection.txtFrameRequestMicroDevAdd.Text)
                   Assert.True(connection.butInitDriverI2C.Enabled)
                   ' Once connected, Connect is disabled so the open port cannot be connected
                   ' twice, and I2C driver init becomes available.
                   Assert.False(connection.butConnectNucleoBoard.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PortWithoutBoardIsClosedSoAnotherCanConnect()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM6")
                   Assert.Contains("cannot be detected on COM6", connection.txtLogDisplay.Text)
                   Assert.False(connection.butInitDriverI2C.Enabled)
                   ' COM6 has no board behind it; the same window then connecting on COM3 shows
                   ' that the failed attempt left nothing open in the way.
                   connection.cboComPortsList.Text = "COM3"
                   connection.butConnectNucleoBoard.PerformClick()
                   Assert.Contains("successfully detected and connected on COM3", connection.txtLogDisplay.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomaticConnectFindsBoardOnFirstAnsweringPort()
        Ui.Run(Sub()
                   Dim connection = Ui.Disconnected()
                   connection.butAutmaticConnectNucleoBoard.PerformClick()
                   ' Ports are tried in turn: COM1's failure is logged before COM3 answers, and
                   ' the port that answered is left selected in the list.
                   Assert.Contains("cannot be detected on COM1", connection.txtLogDisplay.Text)
                   Assert.Contains("successfully detected and connected on COM3", connection.txtLogDisplay.Text)
                   Assert.Equal("COM3", connection.cboComPortsList.Text)
                   Assert.Equal("B4", connection.txtFrameRequestMicroDevAdd.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectClosesPortAndResetsButtons()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM3")
                   connection.butDisconnectNucleoBoard.PerformClick()
                   Assert.Contains("STM32 Nucleo board disconnected", connection.txtLogDisplay.Text)
                   ' _NucleoBoard is the shared connected flag; it turns False on disconnect and
                   ' True again after reconnecting, which shows the port was closed and could be
                   ' reopened.
                   Assert.False(_NucleoBoard)
                   Assert.True(connection.butConnectNucleoBoard.Enabled)
                   Assert.False(connection.butInitDriverI2C.Enabled)
                   connection.butConnectNucleoBoard.PerformClick()
                   Assert.True(_NucleoBoard)
               End Sub)
    End Sub

    <Fact>
    Public Sub I2CDriverInitOpensNFC04A1ButtonAndWindow()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM3")
                   Assert.False(connection.butShowX_NUCLEO_NFC04A1_UI.Enabled)
                   connection.butInitDriverI2C.PerformClick()
                   Assert.Contains("I2C port initialized", connection.txtLogDisplay.Text)
                   Assert.Equal("10", connection.txtFrameRequestCMD.Text)
                   connection.butShowX_NUCLEO_NFC04A1_UI.PerformClick()
                   Assert.True(Program.Forms.frm_X_NUCLEO_NFC04A1_UI.Visible)
                   Assert.Equal("B4", connection.txtFrameRequestMicroDevAdd.Text)
                   ' Opening the NFC04A1 window also shows the I2C frequency panel in the
                   ' connection window.
                   Assert.True(connection.panI2CfrequencySelection.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectI2CFrequencySendsItsCode()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM3")
                   connection.butInitDriverI2C.PerformClick()
                   connection.butShowX_NUCLEO_NFC04A1_UI.PerformClick()
                   connection.rdbI2Cfreq_400KHz.Checked = True
                   connection.butSelectI2Cfreq.PerformClick()
                   Assert.Equal("13", connection.txtFrameRequestCMD.Text)
                   Assert.Equal("03", connection.txtFrameRequestData.Text)
                   Assert.Equal("80", connection.txtFrameResponseStatus.Text)
                   Assert.EndsWith("I2C Clock Frequency selected : 400KHz", connection.txtLogDisplay.Text.TrimEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub ShieldButtonFollowsReportedAddress()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM4")
                   ' Each shield button follows the address the board reports: COM4 answers B1 and
                   ' enables only NFC01A1, COM5 answers B2 and enables only NFC02A1.
                   Assert.True(connection.butShowX_NUCLEO_NFC01A1_UI.Enabled)
                   Assert.False(connection.butShowX_NUCLEO_NFC02A1_UI.Enabled)
                   connection = Ui.Connect("COM5")
                   Assert.False(connection.butShowX_NUCLEO_NFC01A1_UI.Enabled)
                   Assert.True(connection.butShowX_NUCLEO_NFC02A1_UI.Enabled)
                   connection.butShowX_NUCLEO_NFC02A1_UI.PerformClick()
                   Assert.True(Program.Forms.frm_X_NUCLEO_NFC02A1_UI.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearLogRestartsNumbering()
        Ui.Run(Sub()
                   Dim connection = Ui.Connect("COM3")
                   connection.butClearLog.PerformClick()
                   ' Clearing empties the log and restarts the numbering that addLineLog puts
                   ' before each line, so the next line is numbered (1).
                   Assert.Equal("", connection.txtLogDisplay.Text)
                   addLineLog("next")
                   Assert.Contains("(1) next", connection.txtLogDisplay.Text)
               End Sub)
    End Sub
End Class
