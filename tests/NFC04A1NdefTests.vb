''' <summary>
''' The NFC04A1 window's CC file and NDEF jobs on the ST25DV stand-in, and the NDEF encoders and
''' decoder (src/mod_NDEF_format.vb) that they rest on.
''' </summary>
Public Class NFC04A1NdefTests

    ''' <summary>
    ''' From the program's start, a fresh NFC04A1 window (its Load points the shared NDEF edit box at
    ''' its own, which an NFC01A1 window loaded since has taken): empty the prepared message and
    ''' show the compose tab.
    ''' </summary>
    Private Shared Function Window() As frm_X_NUCLEO_NFC04A1_UI
        Dim win = NFC04A1MemoryTests.Open(Function(w) w.tabWriteNDEFfile)
        ' Clearing first empties the prepared message and resets the record counter, so the first
        ' record a test adds is numbered 1 and lands in gastrNDEFrecords(1), which the encoder
        ' tests below read directly.
        win.butClearNDEFMessage.PerformClick()
        win.tabAREAs.SelectedTab = win.tabPrepareNDEFfile
        Return win
    End Function

    ''' <summary>Writes the CC file from the boxes (bytes as "E1 40 40 00", 4 or 8 of them).</summary>
    Private Shared Sub WriteCC(win As frm_X_NUCLEO_NFC04A1_UI, cc As String)
        ' The CC tab is selected before the boxes are filled, so the write runs from that tab.
        win.tabAREAs.SelectedTab = win.tabCCfile
        ' Splits on single spaces, so the bytes must be separated by exactly one space; "E1 40 40
        ' 00" gives four strings.
        Dim b = cc.Split(" "c)
        ' The byte count picks the CC size before the boxes are filled. With four bytes, boxes 4
        ' to 7 keep whatever text they already held.
        win.chkUse8BytesCCFile.Checked = b.Length = 8
        Dim boxes = {win.txtCCFileByte0, win.txtCCFileByte1, win.txtCCFileByte2, win.txtCCFileByte3, win.txtCCFileByte4, win.txtCCFileByte5, win.txtCCFileByte6, win.txtCCFileByte7}
        For i = 0 To b.Length - 1
            boxes(i).Text = b(i)
        Next
        win.butWriteCCfile.PerformClick()
    End Sub

    ''' <summary>
    ''' Writes the prepared message to the tag and reads it back, returning the decoded text. The
    ''' raw tag bytes stay in txtReadNdefBinaryData for the caller to check afterwards.
    ''' </summary>
    Private Shared Function WriteAndRead(win As frm_X_NUCLEO_NFC04A1_UI) As String
        win.butViewNDEFfile2Write.PerformClick()
        ' The view button must have moved the window to the write tab before the write button is
        ' pressed.
        Assert.Same(win.tabWriteNDEFfile, win.tabAREAs.SelectedTab)
        win.butWriteMultiNdefRecords.PerformClick()
        win.tabAREAs.SelectedTab = win.tabReadNDEFfile
        win.butReadNDEFfile.PerformClick()
        Return win.txtReadNdefMessage.Text
    End Function

    ''' <summary>
    ''' Gives each character's code as two uppercase hex digits, matching the record encoders for
    ''' ASCII text; for example, "ab" gives "6162".
    ''' </summary>
    Private Shared Function HexOf(text As String) As String
        Return String.Concat(text.Select(Function(c) AscW(c).ToString("X2")))
    End Function

    <Fact>
    Public Sub CcFileWrittenFromBoxesIsReadBack()
        Ui.Run(Sub()
                   Dim win = Window()
                   WriteCC(win, "E2 40 00 01 00 00 03 FF")
                   ' Blanking two boxes and clearing the 8-byte tick means the read that follows
                   ' must restore all of them from the tag, not from what was typed.
                   win.txtCCFileByte0.Text = "" : win.txtCCFileByte7.Text = ""
                   win.chkUse8BytesCCFile.Checked = False
                   win.butCCfile.PerformClick()
                   Assert.Equal("E2 40 00 01 00 00 03 FF", String.Join(" ", {win.txtCCFileByte0, win.txtCCFileByte1, win.txtCCFileByte2, win.txtCCFileByte3, win.txtCCFileByte4, win.txtCCFileByte5, win.txtCCFileByte6, win.txtCCFileByte7}.Select(Function(t) t.Text)))
                   ' Reading back the 8-byte CC also switches the window to extended commands and
                   ' ticks the 8-byte box.
                   Assert.True(win.rdbUseEXTENDEDCommands.Checked)
                   Assert.True(win.chkUse8BytesCCFile.Checked)
                   WriteCC(win, "E1 40 40 09")
                   win.butCCfile.PerformClick()
                   Assert.Equal("E1 40 40 09", String.Join(" ", {win.txtCCFileByte0, win.txtCCFileByte1, win.txtCCFileByte2, win.txtCCFileByte3}.Select(Function(t) t.Text)))
                   Assert.True(win.rdbUseSTDCommands.Checked)
                   Assert.False(win.chkUse8BytesCCFile.Checked)
                   ' Byte 3 is 09, binary 0000 1001, so bits 0 and 3 are ticked and bit 4 is not.
                   Assert.True(win.chkCCFileByte3Bit0.Checked And win.chkCCFileByte3Bit3.Checked)
                   Assert.False(win.chkCCFileByte3Bit4.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub TextRecordWrittenToTagIsReadAndDecoded()
        Ui.Run(Sub()
                   Dim win = Window()
                   WriteCC(win, "E1 40 40 00")
                   win.tabAREAs.SelectedTab = win.tabPrepareNDEFfile
                   win.rdbNDEFformatText.Checked = True
                   win.txtNdefMessageText.Text = "Hello tag"
                   win.butAddRecordToNDEFfile.PerformClick()
                   Assert.Contains("RECORD N°1 ---", win.rtfMultiNdefRecords.Text)
                   Assert.Contains("record type : TEXT" & vbCrLf & "Hello tag", WriteAndRead(win))
                   ' After the CC comes TLV tag 03 with length 10 hex, which is 16 bytes. That is
                   ' the header D1, type length 01, payload length 0C and type 54, then a 12-byte
                   ' payload: status 02, "en" and the 9 characters of "Hello tag". So 3 + 1 + 12 =
                   ' 16. The dump shows four bytes per row.
                   Assert.StartsWith("E1 40 40 00 " & vbCrLf & "03 10 D1 01 " & vbCrLf & "0C 54 02 65 ", win.txtReadNdefBinaryData.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Three records (a long one first) after an 8-byte CC: a TLV with a 3-byte length, whose last
    ''' block must reach the tag too.
    ''' </summary>
    <Fact>
    Public Sub LongMessageAfterEightByteCcIsWrittenWhole()
        Ui.Run(Sub()
                   Dim win = Window()
                   WriteCC(win, "E2 40 00 01 00 00 03 FF")
                   win.tabAREAs.SelectedTab = win.tabPrepareNDEFfile
                   ' 60 pieces of five characters each ("t0xyz" to "t9xyz") make a 300-character
                   ' text, too long for a one-byte payload length.
                   Dim longText = String.Concat(Enumerable.Range(0, 60).Select(Function(i) "t" & (i Mod 10) & "xyz"))
                   win.rdbNDEFformatText.Checked = True
                   win.txtNdefMessageText.Text = longText
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' Text is typed into the MIME type box here, rather than picking an item, as
                   ' MimeMediaRecord does.
                   win.rdbNDEFformatMIMEmedia.Checked = True
                   win.cboMIMEtype.Text = "text/plain"
                   win.txtMIMEmessage.Text = "middle"
                   win.butAddRecordToNDEFfile.PerformClick()
                   win.rdbNDEFformatUri.Checked = True
                   win.txtNdefMessageUri.Text = "https://st.com/endXYZ"
                   win.butAddRecordToNDEFfile.PerformClick()
                   Dim read = WriteAndRead(win)
                   Assert.Contains("TEXT" & vbCrLf & longText & vbCrLf, read)
                   Assert.Contains("MIME : text/plain" & vbCrLf & "middle", read)
                   ' The URI record comes last in the message, so finding it whole shows the
                   ' message's tail was written and read.
                   Assert.Contains(" https://st.com/endXYZ" & vbCrLf, read)
                   ' 81: MB and a 4-byte payload length; the middle record has neither MB nor ME.
                   Assert.StartsWith("E2 40 00 01 " & vbCrLf & "00 00 03 FF " & vbCrLf & "03 FF 01 5B " & vbCrLf & "81 01 00 00 ", win.txtReadNdefBinaryData.Text)
                   ' Row breaks are removed so the middle record's header can be matched across
                   ' rows. It reads 12 (SR, TNF 2), type length 0A, payload 06, then "text/".
                   Assert.Contains("12 0A 06 74 65 78 74 2F", win.txtReadNdefBinaryData.Text.Replace(vbCrLf, ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub UriRecordFromPrefixList()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatUri.Checked = True
                   ' Choosing an entry puts its prefix into the URI box, which is why the number
                   ' is appended with &= rather than typed over.
                   win.lstListOfUriPrefix.SelectedIndex = 5
                   win.txtNdefMessageUri.Text &= "+33123"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' Header D1, type length 01, payload length 07 (the code byte plus six
                   ' characters), type 55, then code 05, which is "tel:" in Prefixes below.
                   Assert.Equal("D101075505" & HexOf("+33123"), gastrNDEFrecords(1))
                   Assert.Contains("RTD_URI " & vbCrLf & " tel:+33123", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SmartPosterRecordNestsUriAndText()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatSmartPoster.Checked = True
                   win.txtNdefMessageText.Text = "Hello"
                   win.txtNdefMessageUri.Text = "http://www.st.com"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' The outer payload 17 hex (23) holds the nested URI record 91 01 07 55 (4 + 7
                   ' = 11 bytes, code 01 then "st.com") and the nested text record 51 01 08 54 (4
                   ' + 8 = 12 bytes). 91 marks only the first as MB, 51 only the last as ME.
                   Assert.Equal("D102175370" & "91010755017374" & "2E636F6D" & "5101085402656E48656C6C6F", gastrNDEFrecords(1))
                   Assert.Contains("SMART POSTER record : " & vbCrLf & vbCrLf & "NDEF RECORD  " & vbCrLf & "record type : RTD_URI " & vbCrLf & " http://www.st.com" & vbCrLf & vbCrLf & "NDEF RECORD  " & vbCrLf & "record type : TEXT" & vbCrLf & "Hello", win.rtfMultiNdefRecords.Text)
               End Sub)
        ' With act bytes after them, the nested records before the act take no ME, and the first one takes MB.
        Dim act = "510301" & HexOf("act") & "00"
        ' The outer payload 17 hex is 7 for the URI (code 00, "z:"), 9 for the text and 7 for the
        ' act bytes; the text header 11 carries neither MB nor ME.
        Assert.Equal("D102175370" & "91010355007A3A" & "1101055402656E4869" & act, NDEFMessageFormating_MAIN_SmartPoster("Hi", "z:", act))
        ' With no text, only the URI and the act bytes remain: 7 + 7 = 14, which is 0E.
        Assert.Equal("D1020E5370" & "91010355007A3A" & act, NDEFMessageFormating_MAIN_SmartPoster("", "z:", act))
        Assert.Equal("D1020E5370" & "91010355007A3A" & act, NDEFMessageFormating_MAIN_SmartPoster_SONY("", "z:", act))
        ' With no URI, the second encoder leaves out the URI record and tags the text with
        ' language 6A61 ("ja") instead of 656E; the payload is 9 + 7 = 16, which is 10 hex.
        Assert.Equal("D102105370" & "91010554026A614869" & act, NDEFMessageFormating_MAIN_SmartPoster_SONY("Hi", "", act))
    End Sub

    <Fact>
    Public Sub VcardByFieldKeepsTitleInFormattedName()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatMIMEvcard.Checked = True
                   win.rdbVcardConfigByField.Checked = True
                   win.cboVcardTitle.Text = "Dr."
                   win.txtVcardFirstName.Text = "John"
                   win.txtVcardName.Text = "Smith"
                   win.txtVcardPhoneNumber.Text = "0123"
                   win.butAddRecordToNDEFfile.PerformClick()
                   Dim shown = win.rtfMultiNdefRecords.Text
                   Assert.Contains("MIME : text/x-vcard", shown)
                   ' The name is shown last name first, while the formatted name puts the title
                   ' before first and last name and ends with a space.
                   Assert.Contains("NAME : Smith John" & vbCrLf & "FORMATED NAME : Dr. John Smith " & vbCrLf & "TEL : 0123", shown)
               End Sub)
    End Sub

    ''' <summary>
    ''' The import's open-file dialog (Mono's, a form of its own) is answered from a timer on the UI
    ''' thread as a user would: go to the file's folder (the dialog may open on a folder that is
    ''' gone), then open the file; Cancel if it is still open after 5 s.
    ''' </summary>
    <Fact>
    Public Sub VcardFromFileCarriesFileBytes()
        Ui.Run(Sub()
                   Dim win = Window()
                   ' A fixed name in the temp folder, rewritten on each run and deleted once
                   ' imported.
                   Dim vcf = IO.Path.Combine(IO.Path.GetTempPath(), "nfc04-ndef-test.vcf")
                   Dim card = "BEGIN:VCARD" & vbCrLf & "VERSION:2.1" & vbCrLf & "FN:Ann Lee" & vbCrLf & "END:VCARD" & vbCrLf
                   IO.File.WriteAllText(vcf, card)
                   win.rdbNDEFformatMIMEvcard.Checked = True
                   win.rdbVcardConfigByFile.Checked = True
                   Assert.False(win.rdbVcardConfigByField.Checked)
                   ' Counts 100 ms ticks; it drives the give-up branch below.
                   Dim ticks = 0
                   ' The Using block stops and disposes the timer, so it cannot keep clicking
                   ' dialogs in later tests.
                   Using answer As New Timer With {.Interval = 100}
                       AddHandler answer.Tick, Sub()
                                                   ticks += 1
                                                   ' The list is copied first because pressing Open or
                                                   ' Cancel can close the form and change OpenForms
                                                   ' while it is being walked.
                                                   For Each dialog In Application.OpenForms.OfType(Of Form).Where(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible).ToList()
                                                       Dim buttons = dialog.Controls.OfType(Of Button)()
                                                       If ticks > 50 Then buttons.First(Function(b) b.Text = "Cancel").PerformClick() : Continue For
                                                       For Each name In {IO.Path.GetDirectoryName(vcf), vcf}
                                                           dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                                                           buttons.First(Function(b) b.Text = "Open").PerformClick()
                                                       Next
                                                   Next
                                               End Sub
                       ' The timer starts before the import click because that click does not
                       ' return until the dialog closes; the ticks fire from the dialog's own
                       ' message loop on this thread.
                       answer.Start()
                       win.butImportVcard.PerformClick()
                   End Using
                   ' The file is gone before the record is built, so the record's bytes must come
                   ' from what the import already read.
                   IO.File.Delete(vcf)
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' D2 sets MB, ME, SR and TNF 2. 0C is the 12 characters of "text/x-vCard". The
                   ' card's length fits the one payload-length byte as two hex digits.
                   Assert.Equal("D20C" & card.Length.ToString("X2") & "746578742F782D7643617264" & HexOf(card), gastrNDEFrecords(1))
                   Assert.Contains("FORMATED NAME : Ann Lee", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BluetoothPairingWithDefaultValues()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatMIMEBTpairing.Checked = True
                   ' The defaults fill the local name, the device class and the service UUID
                   ' checked below; the three boxes ticked next make those fields part of the
                   ' record.
                   win.butSetDefaultValues.PerformClick()
                   win.chkOptLocalName.Checked = True : win.chkOptClassOfDevice.Checked = True : win.chkOpt16bitServiceClass.Checked = True
                   Dim address = {win.txtBTdeviceAddress_0, win.txtBTdeviceAddress_1, win.txtBTdeviceAddress_2, win.txtBTdeviceAddress_3, win.txtBTdeviceAddress_4, win.txtBTdeviceAddress_5}
                   ' Boxes 0 to 5 get A0 to A5, so the order of the address bytes in the record
                   ' can be seen.
                   For i = 0 To 5
                       address(i).Text = "A" & i
                   Next
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' The payload is 23 hex (35) bytes. It is the length again as 23 00, the
                   ' address in reverse order (A5 first), the name field (11 hex = 17: a type byte
                   ' 09 plus the 16-character default name), class 04 0D plus three bytes, and
                   ' UUID list 03 03 0B 11. So 2 + 6 + 18 + 5 + 4 = 35.
                   Assert.Equal("D22023" & HexOf(MIME_APP_BLUETOOTH) & "2300A5A4A3A2A1A0" & "11" & "09" & HexOf("Logitech Boombox") & "040D142424" & "03030B11", gastrNDEFrecords(1))
                   Assert.Contains("Bluetooth Device Address : " & vbCrLf & vbTab & "A0 : A1 : A2 : A3 : A4 : A5" & vbCrLf & "Local Name : " & vbCrLf & vbTab & "Logitech Boombox", win.rtfMultiNdefRecords.Text)
                   Assert.Contains("16bit Service Class UUID list : " & vbCrLf & vbTab & "0x110B", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MimeMediaRecord()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatMIMEmedia.Checked = True
                   ' Here the MIME type is picked from the list's items rather than typed.
                   win.cboMIMEtype.SelectedItem = "text/plain"
                   win.txtMIMEmessage.Text = "hello"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' D2 0A 05: MB, ME, SR and TNF 2, type length 10 for "text/plain", payload
                   ' length 5 for "hello".
                   Assert.Equal("D20A05" & HexOf("text/plainhello"), gastrNDEFrecords(1))
                   Assert.Contains("record type : MIME : text/plain" & vbCrLf & "hello", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MimeVariousExternalTypeRecord()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatMIMEvarious.Checked = True
                   ' Choosing the external type clears the MIME option, so the two exclude each
                   ' other.
                   win.rdbTNF_EXTERNAL.Checked = True
                   Assert.False(win.rdbTNF_MIME.Checked)
                   win.txtMIMEvarioustype.Text = "st.com:x"
                   win.txtMIMEvariousMessage.Text = "hello"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' D4 is TNF 4 with MB, ME and SR; 08 is the length of "st.com:x".
                   Assert.Equal("D40805" & HexOf("st.com:xhello"), gastrNDEFrecords(1))
                   Assert.Contains("TNF EXTERNAL TYPE" & vbCrLf & "record type : st.com:x" & vbCrLf & "hello", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProprietaryRecordTakesTypedHexBytes()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatMIMEproprietary.Checked = True
                   win.txtBINARYmessage.Text = "D1 01 03 55 00 61 62"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' The typed bytes are kept as they are, minus the spaces, and decode as a URI
                   ' record with code 00 and payload "ab".
                   Assert.Equal("D1010355006162", gastrNDEFrecords(1))
                   Assert.Contains("RTD_URI " & vbCrLf & " ab", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesMessageAndRestartsNumbering()
        Ui.Run(Sub()
                   Dim win = Window()
                   win.rdbNDEFformatText.Checked = True
                   win.txtNdefMessageText.Text = "one"
                   win.butAddRecordToNDEFfile.PerformClick()
                   ' Adding again with the same text makes a second record; after the first add,
                   ' the button's caption changes.
                   win.butAddRecordToNDEFfile.PerformClick()
                   Assert.Equal("ADD ANOTHER RECORD TO NDEF MESSAGE", win.butAddRecordToNDEFfile.Text)
                   win.butViewNDEFfile2Write.PerformClick()
                   Assert.Contains("RECORD N°2", win.rtfMultiNdefRecords.Text)
                   win.butClearNDEFMessage.PerformClick()
                   Assert.Equal("", win.rtfMultiNdefRecords.Text)
                   ' The clear also puts the global record counter back to zero, not only the
                   ' display.
                   Assert.Equal(0, glngMNRnumber)
                   Assert.Equal("CREATE NDEF MESSAGE WITH SELECTED RECORD", win.butAddRecordToNDEFfile.Text)
                   ' Returning to the compose tab lets the next add number its record from 1
                   ' again.
                   win.butReturn2NDEFMessage.PerformClick()
                   win.butAddRecordToNDEFfile.PerformClick()
                   Assert.StartsWith("RECORD N°1 ---", win.rtfMultiNdefRecords.Text)
                   Assert.DoesNotContain("N°2", win.rtfMultiNdefRecords.Text)
               End Sub)
    End Sub

    ' ---- The encoders and the decoder ----

    ''' <summary>URI identifier codes 01..23 in order, as the URI and smart poster encoders use them.</summary>
    Private Shared ReadOnly Prefixes() As String = {"http://www.", "https://www.", "http://", "https://", "tel:", "mailto:", "ftp://anonymous:anonymous@", "ftp://ftp.", "ftps://", "sftp://", "smb://", "nfs://", "ftp://", "dav://", "news://", "telnet://", "imap:", "rtsp://", "urn:", "pop:", "sip:", "sips:", "tftp:", "btspp://", "btl2cap://", "btgoep://", "tcpobex://", "irdaobex://", "file://", "urn:epc:id:", "urn:epc:tag:", "urn:epc:pat:", "urn:epc:raw:", "urn:epc:", "urn:nfc:"}

    <Fact>
    Public Sub UriPrefixesEncodeToTheirCodesAndDecodeBack()
        For i = 1 To Prefixes.Length
            Dim uri = Prefixes(i - 1) & "Ab"
            Dim record = NDEFMessageFormating_MAIN_URI(uri)
            Assert.Equal("D10103" & "55" & i.ToString("X2") & "4162", record)
            Assert.Contains(" " & uri & vbCrLf, strDecodeNdefMessageMAIN_MultiRecords(record))
            ' A smart poster with only a URI nests that record alone, so its header is D1 (both MB
            ' and ME), and the outer payload is 4 + 3 = 7.
            Assert.Equal("D102075370" & "D10103" & "55" & i.ToString("X2") & "4162", NDEFMessageFormating_MAIN_SmartPoster("", uri, ""))
        Next
        ' Text that starts with no listed prefix gets code 00 and is carried whole.
        Assert.Equal("D101035500" & "7A3A", NDEFMessageFormating_MAIN_URI("z:"))
        Assert.Contains("RTD_URI " & vbCrLf & " z:", strDecodeNdefMessageMAIN_MultiRecords("D101035500" & "7A3A"))
    End Sub

    ''' <summary>Payloads of 255 bytes and more: header without SR and a 4-byte payload length.</summary>
    <Fact>
    Public Sub LongRecordsUseFourByteLengthAndDecode()
        ' 300 bytes is past the 255 limit of the one-byte length, so every encoder must drop SR
        ' (C1/C2/C4 instead of D1/D2/D4).
        Dim t = New String("q"c, 300)
        Dim cases = {
            ("C101" & "0000012F" & "54", NDEFMessageFormating_MAIN_TEXT(t)),
            ("C101" & "0000012D" & "5500", NDEFMessageFormating_MAIN_URI(t)),
            ("C20A" & "0000012C" & HexOf("text/plain"), NDEFMessageFormating_MAIN_MIME(t, "text/plain", False)),
            ("C408" & "0000012C" & HexOf("st.com:x"), NDEFMessageFormating_MAIN_MIME(t, "st.com:x", True)),
            ("C102" & "00000136" & "5370" & "C1010000012F54", NDEFMessageFormating_MAIN_SmartPoster(t, "", ""))}
        For Each c In cases
            Assert.StartsWith(c.Item1, c.Item2)
            ' FE is appended as the message terminator before decoding.
            Assert.Contains(t, strDecodeNdefMessageMAIN_MultiRecords(c.Item2 & "FE"))
        Next
        ' The vCard-from-file encoder takes hex digits, so 600 characters are 300 bytes, which is
        ' 12C hex.
        Assert.StartsWith("C20C0000012C746578742F782D7643617264", NDEFMessageFormating_MAIN_CUSTOM_Vcard_FromFile(New String("0"c, 600)))
    End Sub

    <Fact>
    Public Sub VcardFieldsEncodeAsLinesAndDecode()
        Dim record = NDEFMessageFormating_MAIN_CUSTOM_Vcard("Prof.", "Ann", "Lee", "ST", "Engineer", "0123", "0456", "1 Rue", "Paris", "IDF", "75001", "France", "www.st.com", "ann@st.com")
        ' Over 254 bytes: C2, type length 0C, a 4-byte payload length, text/x-vCard, the vCard text.
        Assert.StartsWith("C20C", record)
        ' Skips 18 header bytes (36 hex digits): the flags, the type length, the 4-byte payload
        ' length and the 12-byte type. Then it turns the remaining pairs of hex digits back into
        ' text.
        Dim payload = Text.Encoding.ASCII.GetString(Enumerable.Range(0, record.Length \ 2 - 18).Select(Function(i) Convert.ToByte(record.Substring(36 + 2 * i, 2), 16)).ToArray())
        Assert.StartsWith("BEGIN:VCARD" & vbCrLf & "VERSION:2.1" & vbCrLf & "N;LANGUAGE=en-us:Lee;Ann" & vbCrLf & "FN:Prof. Ann Lee " & vbCrLf & "ORG:ST" & vbCrLf, payload)
        Assert.EndsWith("END:VCARD" & vbCrLf, payload)
        ' The 4-byte length field (hex digits 4 to 11) must equal the vCard text's length.
        Assert.Equal(Convert.ToInt32(record.Substring(4, 8), 16), payload.Length)
        Dim shown = strDecodeNdefMessageMAIN_MultiRecords(record)
        For Each line In {"NAME : Lee Ann", "FORMATED NAME : Prof. Ann Lee ", "ORGANISTION : ST", "TITLE : Engineer", "TEL : 0123", "FAX : 0456", "ADDRESS :   1 Rue Paris IDF 75001 France", "LABEL : 1 Rue" & vbLf & vbTab & "75001 Paris" & vbLf & vbTab & "France", "URL : www.st.com", "EMAIL : ann@st.com"}
            ' Line breaks on both sides make each expected line match as a whole line of the
            ' decoded text.
            Assert.Contains(vbCrLf & line & vbCrLf, shown)
        Next
    End Sub

    ''' <summary>
    ''' Record flags and the message end: MB/ME/SR bits, the smart poster's nested headers, the FE
    ''' terminator, a cut message and unknown types.
    ''' </summary>
    <Fact>
    Public Sub DecoderFollowsRecordsToTerminatorAndSurvivesCutMessages()
        Assert.Equal("D102105370" & "D1010C5402656E" & HexOf("Only text"), NDEFMessageFormating_MAIN_SmartPoster("Only text", "", ""))
        Assert.Equal("D101055402656E4869", NDEFMessageFormating_MAIN_TEXT("Hi"))
        ' The records are text "Hi" (91, MB), URI "ab" (11, no flags) and MIME type "x/y" with
        ' payload "Z" (52, ME). Then come the terminator FE and one more text record, "XX", which
        ' must not be decoded.
        Dim message = "91010554" & "02656E4869" & "11010355006162" & "52030178" & "2F795A" & "FE" & "D101055402656E5858"
        Dim shown = strDecodeNdefMessageMAIN_MultiRecords(message)
        Assert.Contains("TEXT" & vbCrLf & "Hi" & vbCrLf, shown)
        Assert.Contains("RTD_URI " & vbCrLf & " ab", shown)
        Assert.Contains("record type : MIME : " & vbCrLf & "x/y" & vbCrLf & "Z", shown)
        Assert.DoesNotContain("XX", shown)
        ' "NDEF RECORD" is 11 characters, so the length removed by the replace, divided by 11,
        ' counts its headings: exactly three.
        Assert.Equal(3, (shown.Length - shown.Replace("NDEF RECORD", "").Length) \ 11)
        ' The header promises 0A (10) payload bytes but only 6 follow; the decoder shows what is
        ' there ("Hel") without failing.
        Assert.EndsWith("record type : TEXT" & vbCrLf & "Hel", strDecodeNdefMessageMAIN_MultiRecords("D1010A5402656E48656C"))
        ' The single-message decoder keeps earlier records' text and reads an external record whole.
        Dim external = "1408" & "03" & HexOf("st.com:x") & HexOf("ext")
        ' This decoder joins the records' outputs with no separator: the text, the external
        ' record's block, then the next text.
        Assert.Equal("Hi" & "TNF EXTERNAL TYPE" & vbCrLf & vbCrLf & "record type : st.com:x" & vbCrLf & vbCrLf & "ext" & "Yo", strDecodeNdefMessageMAIN("9101055402656E4869" & external & "5101055402656E596F" & "FE"))
        For Each type In {"text/plain", "x/y"}
            ' Both a listed MIME type and an unlisted one end with the type, a line break and the
            ' payload.
            Assert.EndsWith(type & vbCrLf & "plain", strDecodeNdefMessageMAIN("D2" & type.Length.ToString("X2") & "05" & HexOf(type) & HexOf("plain") & "FE"))
        Next
    End Sub
End Class
