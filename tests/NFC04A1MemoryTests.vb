''' <summary>
''' The NFC04A1 window's memory, register, password and pin jobs, on the ST25DV stand-in (COM3).
''' </summary>
Public Class NFC04A1MemoryTests

    ''' <summary>
    ''' Connects, initialises the I2C driver and opens the NFC04A1 window on tab.
    ''' </summary>
    Private Shared Function Open(tab As TabPage) As frm_X_NUCLEO_NFC04A1_UI
        Dim connection = Ui.Connect("COM3")
        connection.butInitDriverI2C.PerformClick()
        connection.butShowX_NUCLEO_NFC04A1_UI.PerformClick()
        Dim window = Program.Forms.frm_X_NUCLEO_NFC04A1_UI
        window.tabAREAs.SelectedTab = tab
        Return window
    End Function

    <Fact>
    Public Sub EEPROMWriteWithFillThenReadRangeShowsBytes()
        Ui.Run(Sub()
                   Dim w = Open(Program.Forms.frm_X_NUCLEO_NFC04A1_UI.tabEEPROM)
                   w.txtEEPROMwriteAddressLow.Text = "1000"
                   w.txtEEPROMwriteAddressHigh.Text = "1000"
                   w.cboEEPROMwriteBytesNumber.Text = "20"
                   w.butDisplayWriteEEPROM.PerformClick()
                   w.mskFillEEPROM.Text = "A5"
                   w.butWriteEEPROM.PerformClick()
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   w.txtEEPROMreadAddressLow.Text = "1000"
                   w.txtEEPROMreadAddressHigh.Text = "1017"
                   w.butEEPROMread.PerformClick()
                   Assert.Equal("1000   " & String.Concat(Enumerable.Repeat("A5 ", 16)), w.lstReadEEPROMView.Items(0))
                   Assert.StartsWith("1010   A5 A5 A5 A5 00 ", w.lstReadEEPROMView.Items(1))
               End Sub)
    End Sub
End Class
