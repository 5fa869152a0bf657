''' <summary>
''' The NFC02A1 window's jobs, from the connection window, on the B2 board stand-in (COM5). Each
''' test opens a fresh window; the stand-in's memory lives for the whole run, so each test uses
''' its own addresses.
''' </summary>
Public Class NFC02A1Tests

    ''' <summary>
    ''' Clears the shared form reference before the show click, so the form returned is the one that
    ''' click creates and not one left by an earlier test.
    ''' </summary>
    Private Shared Function Open() As frm_X_NUCLEO_NFC02A1_UI
        Dim connection = Ui.Connect("COM5")
        Program.Forms.frm_X_NUCLEO_NFC02A1_UI = Nothing
        connection.butShowX_NUCLEO_NFC02A1_UI.PerformClick()
        Return Program.Forms.frm_X_NUCLEO_NFC02A1_UI
    End Function

    ''' <summary>The list view cell of an address counted from the table's first row.</summary>
    Private Shared Function Cell(list As ListView, offset As Integer) As String
        ' Row is offset \ 16 and column is offset Mod 16 + 1, because column 0 holds the row's
        ' address text; offset &H1004 gives row 256, column 5. The RAM table's first row is 2008,
        ' so RAM address 2090 is offset &H88.
        Return list.Items(offset \ 16).SubItems(offset Mod 16 + 1).Text
    End Function

    Private Shared Function Request() As String
        ' The connection window's request data box keeps the data of the last frame sent, so
        ' reading it after a click shows what that click sent.
        Return Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
    End Function

    ''' <summary>What a user's wheel turn or key press raises on the control.</summary>
    Private Shared Sub Raise(target As Control, handler As String, e As EventArgs)
        ' The protected On... method is looked up on Control and invoked on the target; invoking a
        ' virtual method through reflection still runs the target's override, so the control
        ' reacts as it would to the user.
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Function Column(grid As DataGridView) As String()
        ' Column 2 of each row holds the value, taken as text in row order.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray()
    End Function

    <Fact>
    Public Sub EepromReadRangeShowsBytesAtTheirAddresses()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.txtEEPROMreadAddressLow.Text = "1005"
                   w.txtEEPROMreadAddressHigh.Text = "1014"
                   w.butEEPROMread.PerformClick()
                   ' 1005 to 1014 inclusive is 16 bytes, which the frame data shows as low address
                   ' 1005 followed by 0010.
                   Assert.Equal("A610050010", Request())
                   ' The cells just before and after the range keep N, so the read fills exactly
                   ' the 16 cells from 1005 to 1014.
                   Assert.Equal("N", Cell(w.ListViewEEPROM, &H1004))
                   Assert.All(Enumerable.Range(&H1005, 16), Sub(a) Assert.Equal("FF", Cell(w.ListViewEEPROM, a)))
                   Assert.Equal("N", Cell(w.ListViewEEPROM, &H1015))
                   ' A high address below the low one is refused and leaves the window usable.
                   w.txtEEPROMreadAddressHigh.Text = "1004"
                   w.butEEPROMread.PerformClick()
                   ' Ui.Messages holds the texts of the messages the window raised, so the refusal
                   ' can be checked without a dialog.
                   Assert.Contains("Invalid address range", Ui.Messages)
                   Assert.True(w.butEEPROMread.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub EepromReadAllPagesLaterBlocksOnWheelAndDownKey()
        Ui.Run(Sub()
                   Dim w = Open()
                   Dim list = w.ListViewEEPROM
                   ' After a range read from 0010, read all starts again at 0000.
                   w.txtEEPROMreadAddressLow.Text = "0010"
                   w.txtEEPROMreadAddressHigh.Text = "001F"
                   w.butEEPROMread.PerformClick()
                   w.butEEPROMreadAll.PerformClick()
                   ' The table below shows only 0x400 bytes, yet the last frame asked for 0100
                   ' bytes from 1F00, so the read itself ran to 1FFF.
                   Assert.Equal("A61F000100", Request())
                   ' Only the first page, 0000 to 03FF, is in the table; 0400 still shows N.
                   Assert.Equal("FF", Cell(list, &H3FF))
                   Assert.Equal("N", Cell(list, &H400))
                   ' A wheel delta of -120 is one notch down, which adds the next page, 0400 to
                   ' 07FF.
                   Raise(list, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, -120))
                   Assert.Equal("FF", Cell(list, &H7FF))
                   Assert.Equal("N", Cell(list, &H800))
                   ' Neither the wheel turned up nor the Up key adds a page, so 0800 stays N after
                   ' each.
                   Raise(list, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 120))
                   Assert.Equal("N", Cell(list, &H800))
                   Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Up))
                   Assert.Equal("N", Cell(list, &H800))
                   ' Down adds a page just as the wheel does, here 0800 to 0BFF.
                   Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Down))
                   Assert.Equal("FF", Cell(list, &HBFF))
                   ' Three pages are in; five more Down presses make eight pages of 0x400 bytes,
                   ' which reach 1FFF.
                   For i = 1 To 5
                       Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Down))
                   Next
                   Assert.Equal("FF", Cell(list, &H1FFF))
               End Sub)
    End Sub

    <Fact>
    Public Sub EepromWriteFillsPageMaskAndStepsThroughRange()
        Ui.Run(Sub()
                   Dim w = Open()
                   ' A control reports Visible and takes focus only on a shown form, and the
                   ' checks below rely on both.
                   w.Show()
                   w.txtEEPROMwriteAddressLow.Text = "0300"
                   w.txtEEPROMwriteAddressHigh.Text = "030F"
                   w.cboEEPROMwriteBytesNumber.Text = "4"
                   w.cboWriteEEPROMStepping.Text = "8"
                   w.cboRAMwriteBytesNumber.Text = "1"
                   ' Four bytes fit in the first data box, so PWData_1 stays hidden.
                   w.butEEPROMwrite.PerformClick()
                   Assert.True(w.panWriteData.Visible)
                   Assert.False(w.PWData_1.Visible)
                   ' Leaving the fill box untouched keeps the 00 prefill.
                   w.mskFillPage.Focus()
                   w.PWData_0.Focus()
                   ' Four bytes of 00 make the eight zeros once the spaces are removed.
                   Assert.Equal("00000000", w.PWData_0.Text.Replace(" ", ""))
                   Dim key As New KeyEventArgs(Keys.NumPad7)
                   ' A numeric-pad 7 is a hex digit, so the key filter lets it through.
                   Raise(w.PWData_0, "OnKeyDown", key)
                   Assert.False(key.SuppressKeyPress)
                   ' Setting the fill text copies A5 into each of the four bytes.
                   w.mskFillPage.Text = "A5"
                   Assert.Equal("A5A5A5A5", w.PWData_0.Text.Replace(" ", ""))
                   w.butLaunchWrite.PerformClick()
                   Assert.False(w.panWriteData.Visible)
                   Dim log = Program.Forms.frm_X_NUCLEO_CONNECTION.txtLogDisplay.Text
                   ' With 4 bytes and a step of 8 the writes start at 0300 and 0308; the next
                   ' start, 0310, lies past the high address 030F, so no write is made there.
                   Assert.Contains("Write address= 0x0300", log)
                   Assert.Contains("Write address= 0x0308", log)
                   Assert.DoesNotContain("Write address= 0x0310", log)
                   ' The last frame holds address 0308, count 0004 and then the four bytes.
                   Assert.Equal("A603080004A5A5A5A5", Request())

                   w.txtEEPROMreadAddressLow.Text = "0300"
                   w.txtEEPROMreadAddressHigh.Text = "030F"
                   w.butEEPROMread.PerformClick()
                   ' Each write covers 4 bytes of its 8-byte step, so 0304 to 0307 and 030C to
                   ' 030F keep FF.
                   Assert.Equal({"A5", "A5", "A5", "A5", "FF", "FF", "FF", "FF", "A5", "A5", "A5", "A5", "FF", "FF", "FF", "FF"},
                                Enumerable.Range(&H300, 16).Select(Function(a) Cell(w.ListViewEEPROM, a)))
               End Sub)
    End Sub

    <Fact>
    Public Sub RamReadShowsRangeFromItsAddress()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.tabRAM
                   w.txtRAMaddressLow.Text = "2090"
                   w.txtRAMaddressHigh.Text = "209F"
                   w.butRAMread.PerformClick()
                   ' 2090 to 209F is 16 bytes: address 2090 followed by 0010.
                   Assert.Equal("A620900010", Request())
                   ' From the table's first row, 2008, address 2090 is offset &H88 and 209F is
                   ' offset &H97. Offsets &H87 and &H98 stay N, and the bytes read show as 0.
                   Assert.Equal("N", Cell(w.ListViewRAM, &H87))
                   Assert.All(Enumerable.Range(&H88, 16), Sub(a) Assert.Equal("0", Cell(w.ListViewRAM, a)))
                   Assert.Equal("N", Cell(w.ListViewRAM, &H98))
               End Sub)
    End Sub

    <Fact>
    Public Sub RamReadAllFillsMailboxTable()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.tabRAM
                   ' After a range read from 2090, read all starts again at 2008.
                   w.txtRAMaddressLow.Text = "2090"
                   w.butRAMread.PerformClick()
                   ' The frame asks for 0100, that is 256, bytes from 2008, and none of the 256
                   ' cells is left N.
                   w.butRAMreadAll.PerformClick()
                   Assert.Equal("A620080100", Request())
                   Assert.Equal("2008", w.ListViewRAM.Items(0).Text)
                   Assert.DoesNotContain("N", Enumerable.Range(0, 256).Select(Function(a) Cell(w.ListViewRAM, a)))
               End Sub)
    End Sub

    <Fact>
    Public Sub RamWriteFillsPagesThenReadBackAndMailboxLength()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.tabRAM
                   w.cboEEPROMwriteBytesNumber.Text = "4"
                   ' The EEPROM count differs, so the panel's shape comes from the RAM count
                   ' alone. 40 bytes split as 16, 16 and 8, so PWData_2 holds 8 bytes and PWData_3
                   ' is hidden.
                   w.cboRAMwriteBytesNumber.Text = "40"
                   w.butDisplayWriteRAM.PerformClick()
                   Assert.True(w.PWData_2.Visible)
                   Assert.False(w.PWData_3.Visible)
                   Assert.Equal(8, w.PWData_2.Text.Replace(" ", "").Length \ 2)
                   w.mskFillPage.Text = "5A"
                   w.butLaunchWrite.PerformClick()
                   ' The count 0028 is 40 decimal, followed by 40 copies of 5A written from 2008.
                   Assert.Equal("A620080028" & String.Concat(Enumerable.Repeat("5A", 40)), Request())

                   w.butRAMreadAll.PerformClick()
                   Assert.All(Enumerable.Range(0, 40), Sub(a) Assert.Equal("5A", Cell(w.ListViewRAM, a)))
                   ' Offset 40 is 2030, the first byte after the write, and it is still 0.
                   Assert.Equal("0", Cell(w.ListViewRAM, 40))
                   w.txtREGISTERSreadAddressLow.Text = "2007"
                   w.butREGISTERSread.PerformClick()
                   ' Registers start at 2002, so row 5 is 2007. It reads 27 hex, which is 39, one
                   ' less than the 40 bytes written.
                   Assert.Equal("27", w.gridStaticREGISTERS.Rows(5).Cells(2).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistersReadAllFillsRowsInAddressOrder()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.tabRAM
                   w.butREGISTERSreadAll.PerformClick()
                   ' The frame asks for six registers from 2002.
                   Assert.Equal("A620020006", Request())
                   Dim reply = Program.Forms.frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                   Assert.Equal(7, reply.Length)
                   ' The reply has seven tokens; the six after the first fill the grid rows in
                   ' address order.
                   Assert.Equal(reply.Skip(1), Column(w.gridStaticREGISTERS))
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistersReadOneFillsItsRow()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.tabRAM
                   w.txtREGISTERSreadAddressLow.Text = "2004"
                   w.butREGISTERSread.PerformClick()
                   Assert.Equal("A620040001", Request())
                   ' 2004 is row 2 of a grid that starts at 2002, and the other rows stay N.
                   Assert.Equal({"N", "N", "00", "N", "N", "N"}, Column(w.gridStaticREGISTERS))
               End Sub)
    End Sub

    <Fact>
    Public Sub SystemConfigReadAllAndRowSelectionFillsAddresses()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.TabConfiguration
                   w.butCONFIGreadAll.PerformClick()
                   ' 0x14 is 20 bytes from 0000, one per grid row.
                   Assert.Equal("AE00000014", Request())
                   Assert.Equal({"88", "03", "01", "00", "03", "FF", "03", "FF", "03", "FF", "03", "00", "00", "00", "07", "00", "00", "00", "FF", "00"},
                                Column(w.gridStaticSYSTEM))
                   ' Making row 13 current puts its address, 000D, into the read low, read high
                   ' and write address boxes.
                   w.gridStaticSYSTEM.CurrentCell = w.gridStaticSYSTEM.Rows(13).Cells(0)
                   Assert.Equal("000D", w.txtCONFIGaddressLow.Text)
                   Assert.Equal("000D", w.txtCONFIGaddressHigh.Text)
                   Assert.Equal("000D", w.txtCONFIGwriteAddress.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OtpIdReadAllShowsMultiByteFieldsMostSignificantFirst()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.TabOTP
                   w.butOTPreadAll.PerformClick()
                   ' 16 bytes from 0014. The eight fields take 2+1+1+8+1+1+1+1 bytes, and the
                   ' wider fields show their most significant byte first.
                   Assert.Equal("AE00140010", Request())
                   Assert.Equal({"07FF", "03", "26", "E002264554637281", "12", "01", "02", "03"}, Column(w.gridStaticOTP))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeviceSelectButtonsToggleBetweenZeroAndOne()
        Ui.Run(Sub()
                   Dim w = Open()
                   w.tabAREAs.SelectedTab = w.TabConfiguration
                   ' Each of the three buttons flips its text between 0 and 1, and the second
                   ' click puts it back as found.
                   For Each b In {w.butTargetedDeviceAddE2, w.butTargetedDeviceAddE1, w.butTargetedDeviceAddE0}
                       Dim before = b.Text
                       b.PerformClick()
                       Assert.Equal(If(before = "0", "1", "0"), b.Text)
                       b.PerformClick()
                       Assert.Equal(before, b.Text)
                   Next
               End Sub)
    End Sub
End Class
