''' <summary>
''' The NFC04A1 window's memory, register, password and pin jobs, on the ST25DV stand-in (COM3).
''' Tests leave the tag as they found it (password 00..00, LPD low); they write user EEPROM only
''' from 1000 on, away from the CC file and NDEF message.
''' </summary>
Public Class NFC04A1MemoryTests
    ''' <summary>
    ''' Eight 00 bytes in the form the password box takes, with a space after each byte.
    ''' </summary>
    Private Const Zeros As String = "00 00 00 00 00 00 00 00 "

    ''' <summary>
    ''' Connects, initialises the I2C driver and opens a fresh NFC04A1 window on tab.
    ''' </summary>
    Friend Shared Function Open(tab As Func(Of frm_X_NUCLEO_NFC04A1_UI, TabPage)) As frm_X_NUCLEO_NFC04A1_UI
        ' Closes the window a previous test left, so the show button below opens the one this test
        ' uses.
        Program.Forms.frm_X_NUCLEO_NFC04A1_UI.Close()
        Dim connection = Ui.Connect("COM3")
        ' The I2C driver is started on the connection window before the tag window is shown.
        connection.butInitDriverI2C.PerformClick()
        connection.butShowX_NUCLEO_NFC04A1_UI.PerformClick()
        Dim window = Program.Forms.frm_X_NUCLEO_NFC04A1_UI
        ' The caller picks the tab through a function because the window exists only after the
        ' show click.
        window.tabAREAs.SelectedTab = tab(window)
        Return window
    End Function

    ''' <summary>
    ''' Raises a control's event as the user's key, click or focus change would (OnKeyDown etc.).
    ''' </summary>
    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        ' The method is looked up on the control's own type with the argument's exact type.
        ' EventArgs.Empty therefore selects an On...(EventArgs) method, and a KeyEventArgs selects
        ' On...(KeyEventArgs).
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' A click on a grid's header row: CellClick with RowIndex -1 (Mono's OnCellClick cannot take
    ''' it, so the event's handlers are called as the framework would).
    ''' </summary>
    Private Shared Sub HeaderClick(grid As DataGridView)
        ' Takes the grid's event list from the non-public Component.Events and the static
        ' CellClickEvent key. It then invokes the stored delegate with column 0 and row -1, so
        ' every handler attached to CellClick runs.
        Dim events = CType(GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(grid), ComponentModel.EventHandlerList)
        Dim key = GetType(DataGridView).GetField("CellClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        CType(events(key), DataGridViewCellEventHandler).Invoke(grid, New DataGridViewCellEventArgs(0, -1))
    End Sub

    Private Shared Sub Present(w As frm_X_NUCLEO_NFC04A1_UI, password As String)
        ' Presenting needs the password tab; callers select their own tab again afterwards.
        w.tabAREAs.SelectedTab = w.tabPasswordManagement
        w.butDisplayPresentPASSWORD.PerformClick()
        ' The password goes in as "XX " bytes, in the form of Zeros.
        w.PWDataPASSWORD_0.Text = password
        w.butPresentPASSWORD.PerformClick()
    End Sub

    Private Shared Sub ChangePassword(w As frm_X_NUCLEO_NFC04A1_UI, fill As String)
        w.butDisplayWritePASSWORD.PerformClick()
        ' The fill box copies one byte into each password byte before the write.
        w.mskFillPASSWORD.Text = fill
        w.butWritePASSWORD.PerformClick()
    End Sub

    Private Shared Sub WriteMailboxControl(w As frm_X_NUCLEO_NFC04A1_UI, value As String)
        w.tabAREAs.SelectedTab = w.tabFTM
        ' Opens the write field for the mailbox control register; the byte is typed and written
        ' next.
        w.butWriteDynamicRegister_MB_CTRL.PerformClick()
        w.txtMBdynRegData.Text = value
        w.butWriteMBdynReg.PerformClick()
    End Sub

    Private Shared Sub WriteMailbox(w As frm_X_NUCLEO_NFC04A1_UI, count As String, fill As String)
        ' The count is set before the panel opens, so the panel offers that many bytes for the
        ' fill to cover.
        w.cboFTMwriteBytesNumber.Text = count
        w.butDisplayWriteFTM.PerformClick()
        w.mskFillFTM.Text = fill
        w.butWriteFTM.PerformClick()
    End Sub

    <Fact>
    Public Sub EEPROMWriteWithFillThenReadRangeShowsBytes()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabEEPROM)
                   w.txtEEPROMwriteAddressLow.Text = "1000"
                   w.txtEEPROMwriteAddressHigh.Text = "1000"
                   ' Low equals high, so one 20-byte write is made at 1000. Read back, row 1000
                   ' has 16 bytes of A5, and row 1010 has the last four followed by 00.
                   w.cboEEPROMwriteBytesNumber.Text = "20"
                   w.butDisplayWriteEEPROM.PerformClick()
                   w.mskFillEEPROM.Text = "A5"
                   w.butWriteEEPROM.PerformClick()
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   w.txtEEPROMreadAddressLow.Text = "1000"
                   w.txtEEPROMreadAddressHigh.Text = "1017"
                   w.butEEPROMread.PerformClick()
                   ' Each row is the four-digit address, three spaces, then each byte followed by
                   ' a space.
                   Assert.Equal("1000   " & String.Concat(Enumerable.Repeat("A5 ", 16)), w.lstReadEEPROMView.Items(0))
                   Assert.StartsWith("1010   A5 A5 A5 A5 00 ", w.lstReadEEPROMView.Items(1))
                   ' An empty address box stops the read but leaves the window usable.
                   w.txtEEPROMreadAddressLow.Text = ""
                   Assert.ThrowsAny(Of Exception)(Sub() w.butEEPROMread.PerformClick())
                   Assert.True(w.butEEPROMread.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub EEPROMWriteRepeatsBlockUpToHighAddress()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabEEPROM)
                   w.txtEEPROMwriteAddressLow.Text = "1100"
                   w.txtEEPROMwriteAddressHigh.Text = "1120"
                   ' The 16-byte block with low address 1100 and high address 1120 lands at 1100
                   ' and 1110. No copy starts at 1120, so that row lacks the pattern.
                   w.cboEEPROMwriteBytesNumber.Text = "16"
                   w.butDisplayWriteEEPROM.PerformClick()
                   w.PWDataEEPROM_0.Text = "01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 10 "
                   w.butWriteEEPROM.PerformClick()
                   w.txtEEPROMreadAddressLow.Text = "1100"
                   w.txtEEPROMreadAddressHigh.Text = "112F"
                   w.butEEPROMread.PerformClick()
                   ' Substring(4) drops the address, so the bytes of the two rows can be compared.
                   Assert.Equal(w.lstReadEEPROMView.Items(0).ToString.Substring(4), w.lstReadEEPROMView.Items(1).ToString.Substring(4))
                   Assert.EndsWith("   01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 10 ", w.lstReadEEPROMView.Items(1))
                   Assert.DoesNotContain("01 02", w.lstReadEEPROMView.Items(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub EEPROMReadAllShowsLastRowsAndPagesHome()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabEEPROM)
                   ' After read all the view shows the last 16 rows, ending at 1FF0.
                   w.butEEPROMreadAll.PerformClick()
                   Assert.Equal(512, w.EEPROMmemory.Size())
                   Assert.Equal(16, w.lstReadEEPROMView.Items.Count)
                   Assert.Matches("^1FF0   ([0-9A-F]{2} ){16}$", w.lstReadEEPROMView.Items(15))
                   ' Home pages the view back to the first 16 rows, 0000 to 00F0.
                   Raise(w.lstReadEEPROMView, "OnKeyDown", New KeyEventArgs(Keys.Home))
                   Assert.Matches("^0000   ([0-9A-F]{2} ){16}$", w.lstReadEEPROMView.Items(0))
                   Assert.StartsWith("00F0   ", w.lstReadEEPROMView.Items(15))
               End Sub)
    End Sub

    <Fact>
    Public Sub FillBoxesFillOnFocusLossAndTakeHexKeysOnly()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabEEPROM)
                   w.cboEEPROMwriteBytesNumber.Text = "3"
                   w.butDisplayWriteEEPROM.PerformClick()
                   Dim typed = w.PWDataEEPROM_0.Text
                   ' Losing focus with the fill box empty leaves the three prefilled bytes alone.
                   Raise(w.mskFillEEPROM, "OnLostFocus", EventArgs.Empty)
                   Assert.Equal(typed, w.PWDataEEPROM_0.Text)
                   ' A one-digit fill is taken, and the bytes then start with 7.
                   w.mskFillEEPROM.Text = "7"
                   Raise(w.mskFillEEPROM, "OnLostFocus", EventArgs.Empty)
                   Assert.StartsWith("7", w.PWDataEEPROM_0.Text)
                   w.butCancelWriteEEPROM.PerformClick()
                   ' The same filter holds in the first and last EEPROM data boxes, both fill
                   ' boxes and the password box. G is refused, while B and numeric-pad 7 are hex
                   ' digits and pass.
                   For Each box As Control In {w.PWDataEEPROM_0, w.PWDataEEPROM_15, w.mskFillEEPROM, w.mskFillPASSWORD, w.PWDataPASSWORD_0}
                       Dim key As New KeyEventArgs(Keys.G)
                       Raise(box, "OnKeyDown", key)
                       Assert.True(key.SuppressKeyPress, box.Name)
                       key = New KeyEventArgs(Keys.B)
                       Raise(box, "OnKeyDown", key)
                       Assert.False(key.SuppressKeyPress, box.Name)
                       key = New KeyEventArgs(Keys.NumPad7)
                       Raise(box, "OnKeyDown", key)
                       Assert.False(key.SuppressKeyPress, box.Name)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub MailboxControlWriteThenReadShowsBits()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabFTM)
                   ' The register is written 00 and then 01. Bit 0, in row 0, then reads 1, and
                   ' bits 1 to 7 read 0.
                   WriteMailboxControl(w, "00")
                   WriteMailboxControl(w, "01")
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   w.butReadDynamicRegister_MB_CTRL.PerformClick()
                   Assert.Equal({"1", "0", "0", "0", "0", "0", "0", "0"}, w.gridDynamicRegister_MB_CTRL.Rows.Cast(Of DataGridViewRow).Take(8).Select(Function(r) r.Cells(2).Value.ToString))
                   ' One typed digit is written as its byte.
                   WriteMailboxControl(w, "0")
                   w.butReadDynamicRegister_MB_CTRL.PerformClick()
                   Assert.Equal("0", w.gridDynamicRegister_MB_CTRL.Rows(0).Cells(2).Value.ToString)
               End Sub)
    End Sub

    <Fact>
    Public Sub MailboxWriteThenReadShowsMessage()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabFTM)
                   ' MB_CTRL is set to 01 before the mailbox write;
                   ' MailboxWriteWhileDisabledIsRefused writes 00 and is refused.
                   WriteMailboxControl(w, "01")
                   WriteMailbox(w, "20", "3C")
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   ' 2008 to 201B is 20 bytes: row 2008 holds 16 of them and row 2018 holds four,
                   ' with the rest blank.
                   w.txtFTMaddressLow.Text = "2008"
                   w.txtFTMaddressHigh.Text = "201B"
                   w.butFTMread.PerformClick()
                   Assert.Equal("2008   " & String.Concat(Enumerable.Repeat("3C ", 16)), w.lstReadFTMView.Items(0))
                   Assert.StartsWith("2018   3C 3C 3C 3C  ", w.lstReadFTMView.Items(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub MailboxLengthReadShowsLastMessageLength()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabFTM)
                   WriteMailboxControl(w, "01")
                   ' Five bytes are written and the length reads 04, one less than the count.
                   WriteMailbox(w, "5", "11")
                   w.butFTMlengthread.PerformClick()
                   Assert.Equal("04", w.txtFTMlength.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MailboxWriteWhileDisabledIsRefused()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabFTM)
                   ' With the control register at 00 the write is NACKed, the panel closes and its
                   ' open button is enabled again.
                   WriteMailboxControl(w, "00")
                   WriteMailbox(w, "4", "22")
                   Assert.Contains("NACK", w.lblI2CcommunicationStatus.Text)
                   Assert.False(w.panWriteDataFTM.Visible)
                   Assert.True(w.butDisplayWriteFTM.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub StaticRegistersReadAllShowsFactoryValues()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabStaticRegisters)
                   w.butStaticREGISTERSreadAll.PerformClick()
                   ' 0x88 has bit 7 set, and row 7 of the bits grid shows 1.
                   Assert.Equal("88", w.gridStaticREGISTERS.Rows(0).Cells(2).Value)
                   Assert.Equal("01", w.gridStaticREGISTERS.Rows(13).Cells(2).Value)
                   Assert.Equal("07", w.gridStaticREGISTERS.Rows(14).Cells(2).Value)
                   Assert.Equal("1", w.gridStaticREGISTERSbits.Rows(7).Cells(2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub StaticRegisterSelectShowsAddressAndBitsHeaderClears()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabStaticRegisters)
                   w.butStaticREGISTERSreadAll.PerformClick()
                   ' Row 14 gives address 000E. Its value 07 has bits 0 to 2 set and bit 3 clear,
                   ' which fill rows 0 to 3.
                   Raise(w.gridStaticREGISTERS, "OnCellClick", New DataGridViewCellEventArgs(0, 14))
                   Assert.Equal("000E", w.txtStaticREGISTERaddress.Text)
                   Assert.Equal("MB_WDG[0]", w.gridStaticREGISTERSbits.Rows(0).Cells(1).Value)
                   Assert.Equal({"1", "1", "1", "0"}, Enumerable.Range(0, 4).Select(Function(i) w.gridStaticREGISTERSbits.Rows(i).Cells(2).Value))
                   ' A header row click resets the address to 0000 and hides the bits grid.
                   HeaderClick(w.gridStaticREGISTERS)
                   Assert.Equal("0000", w.txtStaticREGISTERaddress.Text)
                   Assert.False(w.gridStaticREGISTERSbits.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub StaticRegisterWriteInSessionThenReadOne()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabStaticRegisters)
                   ' Presenting the all-zero password opens the session before the static register
                   ' write, and the test then returns to its own tab.
                   Present(w, Zeros)
                   w.tabAREAs.SelectedTab = w.tabStaticRegisters
                   w.txtStaticREGISTERaddress.Text = "0001"
                   w.butDisplayWriteStaticREGISTER.PerformClick()
                   w.txtStaticREGISTERdataWrite.Text = "05"
                   w.butStaticREGISTERwrite.PerformClick()
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   w.butStaticREGISTERSread.PerformClick()
                   Assert.Equal("05", w.gridStaticREGISTERS.Rows(1).Cells(2).Value)
                   Assert.Equal("32", Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StaticRegisterWriteWithoutSessionIsRefused()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabStaticRegisters)
                   ' All-11 bytes are not the tag's password, so the session row reads 00 and the
                   ' write below is NACKed.
                   Present(w, "11 11 11 11 11 11 11 11 ")
                   Assert.Equal("00", w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value)
                   w.tabAREAs.SelectedTab = w.tabStaticRegisters
                   w.txtStaticREGISTERaddress.Text = "0001"
                   w.butDisplayWriteStaticREGISTER.PerformClick()
                   w.txtStaticREGISTERdataWrite.Text = "06"
                   w.butStaticREGISTERwrite.PerformClick()
                   Assert.Contains("NACK", w.lblI2CcommunicationStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DynamicRegistersReadAllThenSelectShowsBits()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabDynamicRegisters)
                   w.butDynamicREGISTERSreadAll.PerformClick()
                   ' Dynamic grid rows start at 2000, so row 2 is 2002. Its value 08 has bit 3
                   ' set, which shows in bits row 3, VCC_ON.
                   Assert.Equal("08", w.gridDynamicREGISTERS.Rows(2).Cells(2).Value)
                   Raise(w.gridDynamicREGISTERS, "OnCellClick", New DataGridViewCellEventArgs(0, 2))
                   Assert.Equal("2002", w.txtDynamicREGISTERSaddress.Text)
                   Assert.Equal("VCC_ON", w.gridDynamicREGISTERSbits.Rows(3).Cells(1).Value)
                   Assert.Equal("1", w.gridDynamicREGISTERSbits.Rows(3).Cells(2).Value)
                   HeaderClick(w.gridDynamicREGISTERS)
                   Assert.False(w.gridDynamicREGISTERSbits.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DynamicRegisterWriteOneThenReadOne()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabDynamicRegisters)
                   w.txtDynamicREGISTERSaddress.Text = "2003"
                   w.butDisplayWriteDynamicREGISTER.PerformClick()
                   w.txtDynamicREGISTERdataWrite.Text = "02"
                   w.butDynamicREGISTERwrite.PerformClick()
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   w.butDynamicREGISTERSread.PerformClick()
                   ' 2003 is row 3 of the grid, and the value 02 sets bit 1.
                   Assert.Equal("02", w.gridDynamicREGISTERS.Rows(3).Cells(2).Value)
                   Assert.Equal("1", w.gridDynamicREGISTERSbits.Rows(1).Cells(2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub DynamicRegisterReadOutOfRangeSendsNothing()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabDynamicRegisters)
                   ' The command box is cleared first, so an empty box afterwards shows that no
                   ' frame went out for 2008, which is marked red.
                   Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = ""
                   w.txtDynamicREGISTERSaddress.Text = "2008"
                   w.butDynamicREGISTERSread.PerformClick()
                   Assert.Equal(Drawing.Color.Red, w.txtDynamicREGISTERSaddress.ForeColor)
                   Assert.Equal("", Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SystemInfoReadShowsSizeReferenceAndUID()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabStaticRegistersRFinfos)
                   w.butStaticREGISTERSRFinfosReadAll.PerformClick()
                   Assert.Equal("FF07", w.gridStaticREGISERTSRFInfos.Rows(4).Cells(2).Value)
                   Assert.Equal("26", w.gridStaticREGISERTSRFInfos.Rows(6).Cells(2).Value)
                   Assert.Equal("78563412002602E0", w.gridStaticREGISERTSRFInfos.Rows(7).Cells(2).Value)
                   Assert.Equal("11", w.gridStaticREGISERTSRFInfos.Rows(8).Cells(2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub PresentPasswordOpensSessionAndI2CSSOReadShowsIt()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabPasswordManagement)
                   ' Present mode offers no write button.
                   w.butDisplayPresentPASSWORD.PerformClick()
                   Assert.True(w.butPresentPASSWORD.Visible)
                   Assert.False(w.butWritePASSWORD.Visible)
                   ' Cancelling closes the present panel before the real present below.
                   w.butCancelPresentWritePASSWORD.PerformClick()
                   Present(w, Zeros)
                   ' After presenting zeros the session register reads 01 and its bit 0 reads 1.
                   Assert.Equal("01", w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value)
                   Assert.Equal("1", w.gridDynamicREGISTERSbits_I2CSSO.Rows(0).Cells(2).Value)
                   ' The cell is blanked to show that the read button fills it again; the last
                   ' request's data starts at 2004.
                   w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value = ""
                   w.butDynamicREGISTERSread_I2CSSO.PerformClick()
                   Assert.Equal("01", w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value)
                   Assert.Equal("2004", Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text.Substring(0, 4))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangePasswordInSessionReplacesOldOne()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabPasswordManagement)
                   Present(w, Zeros)
                   ' The change to A5 is accepted inside the open session.
                   ChangePassword(w, "A5")
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
                   ' Zeros no longer open a session, so the row reads 00 and the change back is
                   ' NACKed.
                   Present(w, Zeros)
                   Assert.Equal("00", w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value)
                   ChangePassword(w, "00")
                   Assert.Contains("NACK", w.lblI2CcommunicationStatus.Text)
                   ' Presenting A5 reopens the session, and the password is then set back to
                   ' zeros.
                   Present(w, "A5 A5 A5 A5 A5 A5 A5 A5 ")
                   Assert.Equal("01", w.gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value)
                   ChangePassword(w, "00")
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GPOPinReadShowsReleasedLevel()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabPasswordManagement)
                   w.but_ReadGPOpin.PerformClick()
                   ' The GPO pin reads 1.
                   Assert.Equal("1", w.txtGPOpinValue.Text)
                   Assert.Equal("36", Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub LPDSetPowersTagDownAndResetBringsItBack()
        Ui.Run(Sub()
                   Dim w = Open(Function(f) f.tabPasswordManagement)
                   ' The Finally clause resets LPD even when an assertion fails, so later tests
                   ' find the tag answering. It selects the password tab again because the mailbox
                   ' helper left the mailbox tab selected.
                   Try
                       w.but_SetLPDpin.PerformClick()
                       Assert.Contains("LPD pin set", Program.Forms.frm_X_NUCLEO_CONNECTION.txtLogDisplay.Text)
                       ' With LPD set the tag does not answer, so the mailbox control write is
                       ' NACKed.
                       WriteMailboxControl(w, "00")
                       Assert.Contains("NACK", w.lblI2CcommunicationStatus.Text)
                   Finally
                       w.tabAREAs.SelectedTab = w.tabPasswordManagement
                       w.but_ResetLPDpin.PerformClick()
                   End Try
                   ' After the reset the last frame's data is 00 and the log ends with the reset
                   ' line, and the next write succeeds.
                   Assert.Equal("00", Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text)
                   Assert.EndsWith("LPD pin reset", Program.Forms.frm_X_NUCLEO_CONNECTION.txtLogDisplay.Text.TrimEnd())
                   WriteMailboxControl(w, "00")
                   Assert.Equal("OK", w.lblI2CcommunicationStatus.Text)
               End Sub)
    End Sub
End Class
