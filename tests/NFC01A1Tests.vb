''' <summary>
''' The NFC01A1 window's jobs on the M24SR stand-in (COM4 answers as B1). The tag keeps its state
''' from test to test, so each test puts back what it changes: passwords and the system file in the
''' test itself, the access rights and GPO byte through Run's restore.
''' </summary>
Public Class NFC01A1Tests
    ''' <summary>
    ''' Thirty-two hex zeros, the 16 bytes that Verify's Lc 0x10 carries; it is the password the
    ''' tests present by default, and every test that changes a password sets it back to this value.
    ''' </summary>
    Private Shared ReadOnly Zeros As New String("0"c, 32)
    ''' <summary>
    ''' Log text the tests look for: Done ends a sequence that closed its session with Deselect, and
    ''' Denied is logged when a password or access right refuses a command.
    ''' </summary>
    Private Const Done As String = "-> Deselect OK (answer = 0xC2)"
    Private Const Denied As String = "6982 : Security status not satisfied"

    ''' <summary>Connects to the B1 stand-in and opens a fresh NFC01A1 window on the given tab.</summary>
    Private Shared Function Open(tab As Func(Of frm_X_NUCLEO_NFC01A1_UI, TabPage)) As frm_X_NUCLEO_NFC01A1_UI
        ' Clearing the stored form makes the button open a new window, so no control keeps a value
        ' set by an earlier test.
        Program.Forms.frm_X_NUCLEO_NFC01A1_UI = Nothing
        Ui.Connect("COM4").butShowX_NUCLEO_NFC01A1_UI.PerformClick()
        Dim w = Program.Forms.frm_X_NUCLEO_NFC01A1_UI
        w.tabFILES.SelectedTab = tab(w)
        Return w
    End Function

    ''' <summary>
    ''' Runs body on a fresh window opened on tab; with restore, afterwards (even after a failure)
    ''' puts back the NDEF file's access rights and the GPO byte.
    ''' </summary>
    Private Shared Sub Run(tab As Func(Of frm_X_NUCLEO_NFC01A1_UI, TabPage), body As Action(Of frm_X_NUCLEO_NFC01A1_UI), Optional restore As Boolean = False)
        Ui.Run(Sub()
                   Dim w = Open(tab)
                   Try
                       ' The restore sits in Finally because the tag keeps its state between
                       ' tests, so a failed assertion in body must not leave the NDEF file locked
                       ' or the GPO byte changed for the next test.
                       body(w)
                   Finally
                       If restore Then
                           ' The I2C password is presented first, the way the tests themselves
                           ' clear access rights; the four clicks then clear both permanent states
                           ' and both password requirements.
                           PresentI2CPassword(w, True)
                           w.tabFILES.SelectedTab = w.tabPasswordLock
                           Click(w.butDisablePermanentStateOnRead, w.butDisablePermanentStateOnWrite, w.butDisableVerificationRequirementOnRead, w.butDisableVerificationRequirementOnWrite)
                           ' Code 1 for both RF and I2C, the setting under which
                           ' DatasheetInterruptStateControlAndGpoPin finds the GPO pin low while
                           ' an I2C session is open.
                           WriteGpo(w, 1, 1)
                       End If
                   End Try
               End Sub)
    End Sub

    ''' <summary>Clicks the buttons in turn and returns the log lines they wrote.</summary>
    Private Shared Function Click(ParamArray buttons() As Button) As String
        ' The log is cleared first so the result holds only the lines these clicks wrote; TrimEnd
        ' drops the trailing line break so that EndsWith checks see the last line.
        ClearLog()
        For Each b In buttons
            b.PerformClick()
        Next
        Return Program.Forms.frm_X_NUCLEO_CONNECTION.txtLogDisplay.Text.TrimEnd()
    End Function

    ''' <summary>A sequence ran through: no step stopped it and it closed the session.</summary>
    Private Shared Sub Succeeded(log As String)
        ' A line with !!! marks a step that failed and stopped the sequence.
        Assert.DoesNotContain("!!!", log)
        Assert.EndsWith(Done, log)
    End Sub

    ''' <summary>Datasheet tab: Update Binary of data at offset in the selected file.</summary>
    Private Shared Function Update(w As frm_X_NUCLEO_NFC01A1_UI, offset As String, data As String) As String
        w.txtOffset2Write.Text = offset
        w.txtData2Write.Text = data
        ' Offset and data are hex text, and the write goes to whichever file was selected last.
        Return Click(w.butUpdateBinary)
    End Function

    ''' <summary>Datasheet tab: Read Binary (or Extended Read Binary) of count bytes at offset.</summary>
    Private Shared Function Read(w As frm_X_NUCLEO_NFC01A1_UI, offset As String, count As String, Optional extended As Boolean = False) As String
        w.txtOffset2Read.Text = offset
        ' Both the plain and the extended field pairs are filled, so one call serves either
        ' button.
        w.cboNbBytes2Read.Text = count
        w.txtOffset2ExtendedRead.Text = offset
        w.cboNbBytes2ExtendedRead.Text = count
        Return Click(If(extended, w.butExtendedReadBinary, w.butReadBinary))
    End Function

    ''' <summary>Datasheet tab: Verify of password id with value (Lc 0x10).</summary>
    Private Shared Function Verify(w As frm_X_NUCLEO_NFC01A1_UI, id As String, value As String) As String
        w.cboVerifyPasswordIdentification.Text = id
        w.txtVerifyData.Text = value
        Return Click(w.butVerify)
    End Function

    ''' <summary>The I2C password option of the file tabs.</summary>
    Private Shared Sub PresentI2CPassword(w As frm_X_NUCLEO_NFC01A1_UI, present As Boolean, Optional password As String = Nothing)
        w.chkPresentI2CPassword.Checked = present
        w.txtI2CPasswordValue.Text = If(password, Zeros)
    End Sub

    ''' <summary>GPO tab: writes the GPO byte from the two lists (item n stands for n - 1).</summary>
    Private Shared Function WriteGpo(w As frm_X_NUCLEO_NFC01A1_UI, rf As Integer, i2c As Integer) As String
        w.tabFILES.SelectedTab = w.tabGPO
        ' SelectedIndex is the value plus one: WriteGpo(w, 2, 4) picks items 3 and 5, which read
        ' back as 010 : WIP and 100 : Interrupt in GpoConfigurationWriteAndRead.
        w.cboGPOconfigurationRF.SelectedIndex = rf + 1
        w.cboGPOconfigurationI2C.SelectedIndex = i2c + 1
        ' The GPO byte is only written with the I2C password present; without it the write is
        ' Denied.
        PresentI2CPassword(w, True)
        Return Click(w.butWriteGPOconfiguration)
    End Function

    ''' <summary>Password tab: the NDEF file's read and write access bytes, through Read Access Rights.</summary>
    Private Shared Function Rights(w As frm_X_NUCLEO_NFC01A1_UI) As String
        Click(w.butREADReadAccessRights, w.butREADWriteAccessRights)
        ' The two boxes are joined with the read byte first, so 80 and 80 give 8080.
        Return w.txtReadAccessRights.Text & w.txtWriteAccessRights.Text
    End Function

    ''' <summary>The text's characters as hex, as the NDEF records hold them.</summary>
    Private Shared Function Hex(text As String) As String
        ' Each character becomes its UTF-16 code in two hex digits, so Hi gives 4869; two digits
        ' only hold for codes up to FF.
        Return String.Concat(text.Select(Function(c) AscW(c).ToString("X2")))
    End Function

    ''' <summary>Write tab: prepares a message of one text record and writes it to the tag.</summary>
    Private Shared Function WriteText(w As frm_X_NUCLEO_NFC01A1_UI, text As String) As String
        w.tabFILES.SelectedTab = w.tabWriteNDEFfile
        ' The message is cleared on the view page, and the window is brought back to preparation
        ' before the text goes in, so the write carries this one record and nothing left by an
        ' earlier call.
        w.butReturnToMessagePreparation.PerformClick()
        w.rdbNDEFformatText.Checked = True
        w.butViewNDEFfile2Write.PerformClick()
        w.butClearNDEFMessage.PerformClick()
        w.butReturnToMessagePreparation.PerformClick()
        w.txtNdefMessageText.Text = text
        w.butAddRecordToNDEFfile.PerformClick()
        w.butViewNDEFfile2Write.PerformClick()
        Return Click(w.butWriteMultiNdefRecords)
    End Function

    <Fact>
    Public Sub DatasheetSessionsAndDeselect()
        Run(Function(f) f.tabDatasheetCommands,
            Sub(w)
                Assert.EndsWith("OK - Session opened", Click(w.butGetI2CSession))
                ' Select then Deselect answers C2 and ends the session, so the next Select fails;
                ' Kill RF Session gets the session back, and Select then succeeds.
                Assert.EndsWith("OK : Answer = 0xC2", Click(w.butSelectAppli, w.butDeselect))
                Assert.Equal("00C2", w.txtAnswer.Text)
                Assert.Contains("HS : SW=I2C SESSION NOT OPENED OR I2C BUS DOWN", Click(w.butSelectAppli))
                Assert.EndsWith("OK : SW=9000", Click(w.butKillRFSession, w.butSelectAppli))
                ' Without a board no earlier reply passes for an answer.
                Ui.Disconnected()
                Assert.DoesNotContain("OK", Click(w.butGetI2CSession, w.butSelectAppli))
            End Sub)
    End Sub

    <Fact>
    Public Sub DatasheetSelectReadAndUpdateBinary()
        Run(Function(f) f.tabDatasheetCommands,
            Sub(w)
                Click(w.butGetI2CSession)
                ' The CC file is only found once the application is selected; its first two bytes,
                ' like the system file's, are the first values the grid tests show.
                Assert.Contains("6A82 : Appli/File not found", Click(w.butSelectCCFile))
                Click(w.butSelectAppli, w.butSelectCCFile)
                Assert.EndsWith("Read data = 000F", Read(w, "0000", "02"))
                Click(w.butSelectSystemFile)
                Assert.EndsWith("Read data = 0012", Read(w, "0000", "02"))
                w.txtNdefFileID.Text = "0002"
                Assert.Contains("6A82 : Appli/File not found", Click(w.butSelectNdefFile))
                w.txtNdefFileID.Text = "0001"
                Click(w.butSelectNdefFile)
                ' A 2-byte message, then one more byte: Read Binary stops at the message's end,
                ' Extended Read Binary does not.
                Assert.EndsWith("OK : SW=9000", Update(w, "0000", "0002ABCDEF"))
                ' Data 0002ABCDEF writes the length 0002 followed by AB CD EF, so the message sits
                ' at offsets 2-3: Read at 0002 gets ABCD, while the extended read at 0003 returns
                ' CD and the EF beyond the message.
                Assert.EndsWith("Read data = ABCD", Read(w, "0002", "02"))
                Assert.EndsWith("Read data = CDEF", Read(w, "0003", "02", extended:=True))
                ' Deselect closes the session, since the tag's state carries into the next test.
                Click(w.butDeselect)
            End Sub)
    End Sub

    <Fact>
    Public Sub DatasheetVerifyAndChangeReferenceData()
        Run(Function(f) f.tabDatasheetCommands,
            Sub(w)
                Click(w.butGetI2CSession, w.butSelectAppli, w.butSelectNdefFile)
                ' Lc index 1 hides the data field and sends Verify without a password, which
                ' answers 6300 instead of checking one; index 0 sends the 16 bytes.
                w.cboVerifyLc.SelectedIndex = 1
                Assert.False(w.txtVerifyData.Visible)
                Assert.Contains("6300 : Password is required", Verify(w, "0003", Zeros))
                w.cboVerifyLc.SelectedIndex = 0
                ' A wrong value reports the trials left, and the right value is still accepted
                ' after it.
                Assert.Contains("63C2 : Password incorrect (remains 2 trials)", Verify(w, "0003", New String("F"c, 32)))
                Assert.EndsWith("OK : SW=9000", Verify(w, "0003", Zeros))
                w.cboChangeRefDataPasswordIdentification.Text = "0003"
                w.txtChangeRefDataData.Text = New String("1"c, 32)
                ' After Verify, Change Reference Data sets password 0003 to all ones; the old
                ' value is then refused and the new one accepted, and the last change puts Zeros
                ' back for the other tests.
                Assert.EndsWith("OK : SW=9000", Click(w.butChangeReferenceData))
                Assert.Contains("63C2", Verify(w, "0003", Zeros))
                Assert.EndsWith("OK : SW=9000", Verify(w, "0003", New String("1"c, 32)))
                w.txtChangeRefDataData.Text = Zeros
                Assert.EndsWith("OK : SW=9000", Click(w.butChangeReferenceData))
                Click(w.butDeselect)
            End Sub)
    End Sub

    <Fact>
    Public Sub DatasheetVerificationRequirementAndPermanentState()
        Run(Function(f) f.tabDatasheetCommands,
            Sub(w)
                Click(w.butGetI2CSession, w.butSelectAppli, w.butSelectNdefFile)
                ' Changing the requirement is Denied until Verify, and a fresh Verify precedes
                ' each change made after switching back to the NDEF file.
                Assert.Contains(Denied, Click(w.butEnableVerificationRequirement))
                Verify(w, "0003", Zeros)
                Assert.EndsWith("OK : SW=9000", Click(w.butEnableVerificationRequirement, w.butSelectCCFile))
                ' The CC file's two bytes at 000D follow the NDEF file's access state: 0080 with
                ' the requirement enabled, 00FF in permanent state, and 0000 once disabled.
                Assert.EndsWith("Read data = 0080", Read(w, "000D", "02"))
                Click(w.butSelectNdefFile)
                Verify(w, "0003", Zeros)
                Assert.EndsWith("OK : SW=9000", Click(w.butDisableVerificationRequirement, w.butEnablePermanentState))
                ' In permanent state the requirement cannot be enabled, even after Verify.
                Assert.Contains(Denied, Click(w.butEnableVerificationRequirement))
                Click(w.butSelectCCFile)
                Assert.EndsWith("Read data = 00FF", Read(w, "000D", "02"))
                Click(w.butSelectNdefFile)
                Verify(w, "0003", Zeros)
                Assert.EndsWith("OK : SW=9000", Click(w.butDisablePermanentState, w.butSelectCCFile))
                Assert.EndsWith("Read data = 0000", Read(w, "000D", "02"))
                Click(w.butDeselect)
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub DatasheetInterruptStateControlAndGpoPin()
        Run(Function(f) f.tabDatasheetCommands,
            Sub(w)
                ' GPO set to "session opened" for I2C: driven low (0) while a session is open.
                Click(w.butGetI2CSession, w.butReadGPOpinValue)
                Assert.Equal("0", w.txtGPOpinValue.Text)
                ' Deselect ends the session, so the pin goes back to 1.
                Click(w.butDeselect, w.butReadGPOpinValue)
                Assert.Equal("1", w.txtGPOpinValue.Text)
                Click(w.butGetI2CSession, w.butSelectAppli, w.butSelectSystemFile)
                ' Send Interrupt and State Control are Denied until Verify, and each needs the
                ' system file byte at 0004 written first: 14 before the interrupt, 15 before state
                ' control.
                Assert.Contains(Denied, Click(w.butSendInterrupt))
                Assert.Contains(Denied, Click(w.butStateControl))
                Verify(w, "0003", Zeros)
                Update(w, "0004", "14")
                Assert.EndsWith("OK : SW=9000", Click(w.butSendInterrupt))
                Update(w, "0004", "15")
                w.cboStateControlData.Text = "01"
                ' State control data 01 drives the pin low, and 00 releases it to 1.
                Click(w.butStateControl, w.butReadGPOpinValue)
                Assert.Equal("0", w.txtGPOpinValue.Text)
                w.cboStateControlData.Text = "00"
                Click(w.butStateControl, w.butReadGPOpinValue)
                Assert.Equal("1", w.txtGPOpinValue.Text)
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub ReadCCFileFillsGrid()
        Run(Function(f) f.tabCCFile,
            Sub(w)
                Succeeded(Click(w.butReadCCfile))
                Dim values = w.gridCCfile.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value).ToArray()
                ' One value per row, in the order of the CC file's fields; the first, 000F,
                ' matches the two bytes that DatasheetSelectReadAndUpdateBinary reads at offset
                ' 0000.
                Assert.Equal({"000F", "20", "00F6", "00F6", "04", "06", "0001", "2000", "00", "00"}, values)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadSystemFileFillsGrid()
        Run(Function(f) f.tabSYSTEMfile,
            Sub(w)
                Succeeded(Click(w.butReadSYSTEMFile))
                Dim values = w.gridSYSTEMfile.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value).ToArray()
                ' The first row takes two bytes and rows two and three one byte each, so the third
                ' row holds offset 0003, the byte that WriteSystemFileNeedsI2CPassword changes and
                ' puts back.
                Assert.Equal({"0012", "01", "00", "11", "00", "01", "00", "02840001020304", "1FFF", "84"}, values)
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteSystemFileNeedsI2CPassword()
        Run(Function(f) f.tabSYSTEMfile,
            Sub(w)
                w.txtOffsetWriteSYSTEMfile.Text = "0003"
                w.txtDataWriteSYSTEMfile.Text = "05"
                PresentI2CPassword(w, False)
                ' Without the I2C password option the write is Denied; with it, the byte at 0003
                ' becomes 05 and shows in the third grid row, and then 00 is written back for the
                ' other tests.
                Assert.Contains(Denied, Click(w.butWriteSYSTEMFile))
                PresentI2CPassword(w, True)
                Succeeded(Click(w.butWriteSYSTEMFile))
                Click(w.butReadSYSTEMFile)
                Assert.Equal("05", w.gridSYSTEMfile.Rows(2).Cells(1).Value)
                w.txtDataWriteSYSTEMfile.Text = "00"
                Succeeded(Click(w.butWriteSYSTEMFile))
            End Sub)
    End Sub

    <Fact>
    Public Sub ComposeAndWriteNdefMessage()
        Run(Function(f) f.tabWriteNDEFfile,
            Sub(w)
                w.rdbNDEFformatText.Checked = True
                w.butViewNDEFfile2Write.PerformClick()
                w.butClearNDEFMessage.PerformClick()
                Assert.Equal("EMPTY NDEF MESSAGE", objRtfType4AMultiNdefRecordsEdit.Text)
                ' An empty message is refused with its own message instead of being written.
                Assert.Contains("No record in NDEF message", Click(w.butWriteMultiNdefRecords))
                w.butReturnToMessagePreparation.PerformClick()
                w.txtNdefMessageText.Text = "Hello"
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatUri.Checked = True
                w.lstListOfUriPrefix.SelectedIndex = 2
                ' &= keeps what the box already holds and adds the host after it; prefix index 2
                ' appears as the URI record's first payload byte, 02.
                w.txtNdefMessageUri.Text &= "st.com"
                w.butAddRecordToNDEFfile.PerformClick()
                w.butViewNDEFfile2Write.PerformClick()
                Assert.Contains("RECORD N°2", objRtfType4AMultiNdefRecordsEdit.Text)
                Dim log = Click(w.butWriteMultiNdefRecords)
                Succeeded(log)
                ' The two records, MB set on the first and ME on the last, then their length.
                Assert.Contains("(Address=0002 DATA=9101085402656E48656C6C6F510107550273742E636F6D)", log)
                w.tabFILES.SelectedTab = w.tabReadNDEFfile
                Click(w.butReadNDEFfile)
                ' Lengths from the data above: the text record is 4 header bytes and 8 payload
                ' bytes (status, en, Hello) and the URI record is 4 and 7, so 12 + 11 = 23 = 0x17;
                ' the data starts at 0002, after the two length bytes.
                Assert.Equal("0x0017", w.txtNDEFlength.Text)
                Assert.Contains("Hello", w.txtEEPROM.Text)
                Assert.Contains("st.com", w.txtEEPROM.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddRecordOfEachFormat()
        Run(Function(f) f.tabWriteNDEFfile,
            Sub(w)
                w.rdbNDEFformatSmartPoster.Checked = True
                w.butViewNDEFfile2Write.PerformClick()
                w.butClearNDEFMessage.PerformClick()
                w.butReturnToMessagePreparation.PerformClick()
                w.txtNdefMessageText.Text = "Hi"
                w.txtNdefMessageUri.Text = "st.com"
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatMIMEvcard.Checked = True
                w.txtVcardName.Text = "Doe"
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatMIMEBTpairing.Checked = True
                CType(w.Controls.Find("chkOptLocalName", True).Single(), CheckBox).Checked = True
                CType(w.Controls.Find("butSetDefaultValues", True).Single(), Button).PerformClick()
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatMIMEmedia.Checked = True
                w.cboMIMEtype.Text = "text/plain"
                w.txtMIMEmessage.Text = "plain"
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatMIMEvarious.Checked = True
                w.rdbTNF_EXTERNAL.Checked = True
                w.txtMIMEvarioustype.Text = "st.com:x"
                w.txtMIMEvariousMessage.Text = "ext"
                w.butAddRecordToNDEFfile.PerformClick()
                w.rdbNDEFformatMIMEproprietary.Checked = True
                w.butAddRecordToNDEFfile.PerformClick()
                ' Six Add clicks give five records, because the proprietary one, with nothing
                ' entered, adds none.
                Assert.Equal(5, glngMNRnumber)
                ' The smart poster record has the type Sp (5370), with its URI and text held
                ' inside its payload.
                Assert.Matches("^D102..5370.*" & Hex("st.com") & ".*" & Hex("Hi"), gastrNDEFrecords(1))
                Assert.Contains(Hex("Doe"), gastrNDEFrecords(2))
                ' The Bluetooth pairing record holds the local name that the default values fill
                ' in.
                Assert.Contains(Hex("Logitech Boombox"), gastrNDEFrecords(3))
                ' Each stored record carries both MB and ME, so the flags are only set by position
                ' when the message is written, as the 91 and 51 of ComposeAndWriteNdefMessage
                ' show; D20A05 is a media record with a 10-byte type and a 5-byte payload.
                Assert.Equal("D20A05" & Hex("text/plain") & Hex("plain"), gastrNDEFrecords(4))
                ' D4 is TNF 4, external, with an 8-character type and a 3-byte payload.
                Assert.Equal("D40803" & Hex("st.com:x") & Hex("ext"), gastrNDEFrecords(5))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadNdefFileInChunks()
        Run(Function(f) f.tabWriteNDEFfile,
            Sub(w)
                ' A 400-character text record: written and read back in 246-byte pieces.
                Dim text = String.Concat(Enumerable.Repeat("0123456789", 40))
                Succeeded(WriteText(w, text))
                w.tabFILES.SelectedTab = w.tabReadNDEFfile
                Dim log = Click(w.butReadNDEFfile)
                ' Reads go in 246-byte pieces after the two length bytes, so the second piece
                ' starts at 2 + 246 = 248 = 00F8.
                Assert.Contains("Read NDEF File @add=00F8 Nb bytes=", log)
                Succeeded(log)
                ' 400 characters plus the status byte and en give a 403-byte payload, too long for
                ' a short record, so the header takes 7 bytes: 403 + 7 = 410 = 0x19A.
                Assert.Equal("0x019A", w.txtNDEFlength.Text)
                Assert.Contains(text, w.txtEEPROM.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PasswordProtectNdefFileOnReadAndWrite()
        Run(Function(f) f.tabPasswordLock,
            Sub(w)
                PresentI2CPassword(w, False)
                ' Enabling the read requirement is Denied without the I2C password; with the
                ' password both requirements are set, and the access bytes read 8080.
                Assert.Contains(Denied, Click(w.butEnableVerificationRequirementOnRead))
                PresentI2CPassword(w, True)
                Succeeded(Click(w.butEnableVerificationRequirementOnRead, w.butEnableVerificationRequirementOnWrite))
                Assert.Equal("8080", Rights(w))
                ' Without the I2C password the file can be neither read nor written.
                PresentI2CPassword(w, False)
                Assert.Contains(Denied, WriteText(w, "Locked"))
                w.tabFILES.SelectedTab = w.tabReadNDEFfile
                Assert.Contains(Denied, Click(w.butReadNDEFfile))
                PresentI2CPassword(w, True)
                ' With the password present the file can be written again, and clearing both
                ' requirements brings the bytes back to 0000.
                Succeeded(WriteText(w, "Unlocked"))
                w.tabFILES.SelectedTab = w.tabPasswordLock
                Succeeded(Click(w.butDisableVerificationRequirementOnRead, w.butDisableVerificationRequirementOnWrite))
                Assert.Equal("0000", Rights(w))
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub PermanentLockOnReadAndWrite()
        Run(Function(f) f.tabPasswordLock,
            Sub(w)
                PresentI2CPassword(w, True)
                Succeeded(Click(w.butEnablePermanentStateOnRead, w.butEnablePermanentStateOnWrite))
                Assert.Equal("FEFF", Rights(w))
                ' Not even the I2C password opens a permanent lock, nor can it be turned into a
                ' password protection.
                Assert.Contains(Denied, WriteText(w, "Locked"))
                w.tabFILES.SelectedTab = w.tabPasswordLock
                Assert.Contains(Denied, Click(w.butEnableVerificationRequirementOnWrite))
                ' Lifting both permanent states with the I2C password present brings the access
                ' bytes back to 0000.
                Succeeded(Click(w.butDisablePermanentStateOnRead, w.butDisablePermanentStateOnWrite))
                Assert.Equal("0000", Rights(w))
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub ChangeI2CPassword()
        Run(Function(f) f.tabPasswordLock,
            Sub(w)
                Dim other = New String("2"c, 32)
                PresentI2CPassword(w, True)
                w.butClickChangeI2Cpassword.PerformClick()
                w.txtNewI2Cpassword.Text = other
                Succeeded(Click(w.butChangeI2Cpassword))
                ' The old password is now refused, the new one accepted.
                Assert.Contains("63C2 : Password incorrect (remains 2 trials)", Click(w.butChangeI2Cpassword))
                PresentI2CPassword(w, True, other)
                w.txtNewI2Cpassword.Text = Zeros
                Succeeded(Click(w.butChangeI2Cpassword))
            End Sub)
    End Sub

    <Fact>
    Public Sub GpoConfigurationWriteAndRead()
        Run(Function(f) f.tabGPO,
            Sub(w)
                Click(w.butWriteGPOconfiguration)
                ' With no list items chosen, the write only shows a prompt, which Ui.Messages
                ' catches.
                Assert.Equal("Please, select I2C & RF GPO configuration values.", Ui.Messages.Single())
                PresentI2CPassword(w, False)
                w.cboGPOconfigurationRF.SelectedIndex = 3
                w.cboGPOconfigurationI2C.SelectedIndex = 5
                Assert.Contains(Denied, Click(w.butWriteGPOconfiguration))
                ' The same items 3 and 5, now with the password present; the read-back shows the
                ' values 2 and 4 as three bits each.
                Succeeded(WriteGpo(w, 2, 4))
                Succeeded(Click(w.butReadGPOconfiguration))
                Assert.Equal("010 : WIP", w.txtGPOconfigurationRF.Text)
                Assert.Equal("100 : Interrupt", w.txtGPOconfigurationI2C.Text)
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub GpoInterruptNeedsInterruptSetting()
        Run(Function(f) f.tabGPO,
            Sub(w)
                ' Send Interrupt is Denied until the I2C GPO setting is 4, the one read back as
                ' Interrupt.
                Assert.Contains(Denied, Click(w.butSendInterruptCommand))
                WriteGpo(w, 1, 4)
                Succeeded(Click(w.butSendInterruptCommand))
            End Sub, restore:=True)
    End Sub

    <Fact>
    Public Sub GpoStateControlDrivesPin()
        Run(Function(f) f.tabGPO,
            Sub(w)
                ' With the I2C GPO value 5, State Control drives the pin, which is read on the
                ' datasheet tab: set gives 0 and reset gives 1.
                WriteGpo(w, 1, 5)
                w.rdbStateControl_SetValue.Checked = True
                Succeeded(Click(w.butManageStateControl))
                w.tabFILES.SelectedTab = w.tabDatasheetCommands
                Click(w.butReadGPOpinValue)
                Assert.Equal("0", w.txtGPOpinValue.Text)
                w.tabFILES.SelectedTab = w.tabGPO
                w.rdbStateControl_ResetValue.Checked = True
                Succeeded(Click(w.butManageStateControl))
                w.tabFILES.SelectedTab = w.tabDatasheetCommands
                Click(w.butReadGPOpinValue)
                Assert.Equal("1", w.txtGPOpinValue.Text)
            End Sub, restore:=True)
    End Sub
End Class
