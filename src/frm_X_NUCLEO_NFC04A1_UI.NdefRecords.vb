' Builds, shows, writes and reads NDEF messages for the tag page of the form. The format radio
' buttons pick which input panel is visible. The add button turns that panel's fields into one hex
' record string, which AddRecordToNDEFMessage stores in gastrNDEFrecords from index 1 upward, with
' glngMNRnumber as the count, and appends in decoded form to the multi-record view.
' butWriteMultiNdefRecords_Click later joins the stored records, rewriting each header's MB and ME
' bits by position, and passes the hex message to WriteNDEFformatedMessage;
' butClearNDEFMessage_Click resets the store and the count. butReadNDEFfile_Click works the other
' way: it reads the CC and the blocks after it in 4-byte steps through ST25DV_read_data, finds the
' NDEF TLV and decodes its bytes, while butImportVcard_Click must run before adding a by-file
' vCard because it fills strVcardSavingVariable.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

#Region "VARIABLES - INITITAL FILE NAMES"

    ''' <summary>
    ''' Selecting the vCard format shows only panNDEFvcard and reveals the add and view buttons.
    ''' Setting the other buttons' Checked to False re-enters their handlers, but the handlers in
    ''' this file do work only when their own button becomes checked, so the cascade goes no
    ''' further.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEvcard_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatMIMEvcard.CheckedChanged
        If rdbNDEFformatMIMEvcard.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False

            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = True
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False

            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Same pattern, showing panNDEFBTPairing; the checked button, not the visible panel, decides
    ''' which branch of butAddRecordToNDEFfile_Click builds the record.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEBTpairing_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatMIMEBTpairing.CheckedChanged
        If rdbNDEFformatMIMEBTpairing.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False

            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = True
            panNDEFMIMEvarious.Visible = False

            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows panNDEFMIME. The media and various formats both build through
    ''' NDEFMessageFormating_MAIN_MIME, and media always passes False as the TNF flag.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEmedia_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatMIMEmedia.CheckedChanged
        If rdbNDEFformatMIMEmedia.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False

            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = True
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows panNDEFMIMEvarious, where rdbTNF_MIME and rdbTNF_EXTERNAL choose the TNF flag passed
    ''' to the builder.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEvarious_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatMIMEvarious.CheckedChanged
        If rdbNDEFformatMIMEvarious.Checked = True Then

            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False

            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows panNDEFproprietary, whose hex text becomes the record without any building step.
    ''' </summary>
    Private Sub rdbNDEFformatMIMEproprietary_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatMIMEproprietary.CheckedChanged
        If rdbNDEFformatMIMEproprietary.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False

            panNDEFproprietary.Visible = True
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = False
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two vCard source options exclusive. Clearing the other option re-enters its
    ''' handler, which does nothing because it acts only on a check.
    ''' </summary>
    Private Sub rdbVcardConfigByFile_CheckedChanged(sender As Object, e As EventArgs) Handles rdbVcardConfigByFile.CheckedChanged
        If rdbVcardConfigByFile.Checked = True Then
            rdbVcardConfigByField.Checked = False
        End If
    End Sub

    Private Sub rdbVcardConfigByField_CheckedChanged(sender As Object, e As EventArgs) Handles rdbVcardConfigByField.CheckedChanged
        If rdbVcardConfigByField.Checked = True Then
            rdbVcardConfigByFile.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same exclusive pairing for the two TNF options used by the various-MIME format.
    ''' </summary>
    Private Sub rdbTNF_MIME_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTNF_MIME.CheckedChanged
        If rdbTNF_MIME.Checked = True Then
            rdbTNF_EXTERNAL.Checked = False
        End If
    End Sub

    Private Sub rdbTNF_EXTERNAL_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTNF_EXTERNAL.CheckedChanged
        If rdbTNF_EXTERNAL.Checked = True Then
            rdbTNF_MIME.Checked = False
        End If
    End Sub

#End Region


#Region "BUTTON CLICK"

    ''' <summary>
    ''' Builds one record from the checked format and adds it to the pending message. Select Case
    ''' True takes the first Case whose button is checked, so if two are checked at once, the order
    ''' of the Cases decides. After the first click the caption invites adding another record, and
    ''' butClearNDEFMessage_Click restores it.
    ''' </summary>
    Private Sub butAddRecordToNDEFfile_Click(sender As Object, e As EventArgs) Handles butAddRecordToNDEFfile.Click
        butAddRecordToNDEFfile.Text = "ADD ANOTHER RECORD TO NDEF MESSAGE"
        Call EnableButtons(False)

        'reset the reord message
        Dim strNDEFmessageMsg As String = ""
        Dim strNDEFrecord As String

        Dim page_count As Long
        Select Case True
            Case rdbNDEFformatText.Checked   ' Text RTD type
                strNDEFmessageMsg = "TEXT record added"
                Dim strText As String = txtNdefMessageText.Text
                strNDEFrecord = NDEFMessageFormating_MAIN_TEXT(strText)

            Case rdbNDEFformatUri.Checked     ' URI RTD type
                strNDEFmessageMsg = "URI record added"
                Dim strUri As String = txtNdefMessageUri.Text
                strNDEFrecord = NDEFMessageFormating_MAIN_URI(strUri)

            Case rdbNDEFformatSmartPoster.Checked   ' Smart poster RTD type
                strNDEFmessageMsg = "SMARTPOSTER record added"
                Dim strText As String = txtNdefMessageText.Text
                Dim strUri As String = txtNdefMessageUri.Text

                ' Smart poster reuses the Text and URI boxes of the shared panel, and an empty
                ' string is passed as the third argument.
                strNDEFrecord = NDEFMessageFormating_MAIN_SmartPoster(strText, strUri, "")


            Case rdbNDEFformatMIMEvcard.Checked   ' vcard MIME type
                ' By-file mode takes the card from the hex that the import left in
                ' strVcardSavingVariable. By-field mode assembles it from the title, name,
                ' organisation, job, phone, fax, address, URL and e-mail boxes.
                If rdbVcardConfigByFile.Checked = True Then                  ' Vcard Customisation by file selection
                    Dim strTextMessage1 As String = page_count & " bytes / " & page_count * 8 & " bits"
                    strNDEFmessageMsg = "VCARD record added"
                    Dim strdebug As String = ""
                    For page_counter As Long = 0 To page_count - 1
                    Next page_counter

                    strNDEFrecord = NDEFMessageFormating_MAIN_CUSTOM_Vcard_FromFile(strVcardSavingVariable)

                ElseIf rdbVcardConfigByField.Checked = True Then
                    strNDEFmessageMsg = "VCARD record added"
                    strNDEFrecord = NDEFMessageFormating_MAIN_CUSTOM_Vcard(cboVcardTitle.Text, txtVcardFirstName.Text, txtVcardName.Text, txtVcardOrganisation.Text, txtVcardJobTitle.Text, txtVcardPhoneNumber.Text, txtVcardFaxNumber.Text, txtVcardAddressStreet.Text, txtVcardAddressCity.Text, txtVcardAddressState.Text, txtVcardAddressZIP.Text, txtVcardAddressCountry.Text, txtVcardUrl.Text, txtVcardEmail.Text)
                End If

            Case rdbNDEFformatMIMEBTpairing.Checked '    ' MIME TYPE - BLUETOOTH pairing
                strNDEFmessageMsg = "BT PAIRINIG record added"

                Dim bOptClassOfDevice As Boolean = chkOptClassOfDevice.Checked
                Dim bOptLocalName As Boolean = chkOptLocalName.Checked
                Dim bOpt16bitServiceClass As Boolean = chkOpt16bitServiceClass.Checked

                ' The three option checkboxes are passed next to the values they govern: the
                ' UUIDs, the class of device bytes and the local name. The six device address
                ' boxes are passed in every case.
                strNDEFrecord = NDEFMessageFormating_MAIN_BlueTooth(bOpt16bitServiceClass, txtBTUUID_0.Text, txtBTUUID_1.Text, bOptClassOfDevice, txtBTClassDevice_0.Text, txtBTClassDevice_1.Text, txtBTClassDevice_2.Text, txtBTdeviceAddress_0.Text, txtBTdeviceAddress_1.Text, txtBTdeviceAddress_2.Text, txtBTdeviceAddress_3.Text, txtBTdeviceAddress_4.Text, txtBTdeviceAddress_5.Text, bOptLocalName, txtBTLocalName.Text)

            Case rdbNDEFformatMIMEmedia.Checked     ' MIME TYPE - Media
                strNDEFmessageMsg = "MIME record added"
                strNDEFrecord = NDEFMessageFormating_MAIN_MIME(txtMIMEmessage.Text, cboMIMEtype.Text, False)

            Case rdbNDEFformatMIMEvarious.Checked     ' MIME TYPE - various
                'TNF condition
                Const TNF_MIME As Boolean = False
                Const TNF_EXTERNAL As Boolean = True
                Dim bTNF As Boolean
                ' MIME gives False and External gives True; with neither option checked, the Else
                ' gives the External flag.
                If rdbTNF_MIME.Checked = True Then
                    bTNF = TNF_MIME
                Else
                    bTNF = TNF_EXTERNAL
                End If
                strNDEFmessageMsg = "MIME various record added"
                strNDEFrecord = NDEFMessageFormating_MAIN_MIME(txtMIMEvariousMessage.Text, txtMIMEvarioustype.Text, bTNF)

            Case rdbNDEFformatMIMEproprietary.Checked  ' MIME TYPE - Proprietary
                strNDEFmessageMsg = "PROPRIETARY record added"
                ' The proprietary record is the typed hex with its spaces removed, e.g. "D1 01 02"
                ' becomes "D10102".
                strNDEFrecord = Replace(txtBINARYmessage.Text, " ", "")


        End Select

        'ERROR if the strNDEFrecord = "///ERROR\\\"
        If strNDEFrecord <> "///ERROR\\\" Then
            'Add this record to the message
            Dim strNDEFstatus As String = AddRecordToNDEFMessage(strNDEFrecord)
        End If

        Call EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Stores the record and refreshes the view. The counter rises before the store, so records sit
    ''' at indices 1 to glngMNRnumber and index 0 stays unused; after a clear, the first record goes
    ''' to gastrNDEFrecords(1) and is shown as RECORD N°1. The record is kept and counted even when
    ''' decoding fails, and only the display step is skipped. The function assigns no return value,
    ''' so it yields Nothing.
    ''' </summary>
    Private Function AddRecordToNDEFMessage(ByVal strData As String) As String
        ' Add the new Record to the NDEF Message
        glngMNRnumber = glngMNRnumber + 1
        gastrNDEFrecords(glngMNRnumber) = strData

        ' Decodes the hex back into readable text for the view. The sentinel is tested as the
        ' first 11 characters, which is exactly the length of ///ERROR\\\.
        Dim strNDEFrecordDisplay As String = strDecodeNdefMessageMAIN_MultiRecords(strData)
        If Mid(strNDEFrecordDisplay, 1, 11) = "///ERROR\\\" Then
            Exit Function
        End If

        ' The placeholder text is removed from both the string and the rich text box before the
        ' first real record, so it does not stay at the top of the list.
        If txtMultiNdefRecords = "EMPTY NDEF MESSAGE" Then
            Dim rtf As System.Windows.Forms.RichTextBox = objRtfType4AMultiNdefRecordsEdit
            rtf.Text = ""
            rtf = Nothing
            txtMultiNdefRecords = ""
        End If

        ' Each record is appended with a numbered header and a blank line, and the whole string is
        ' written back, so the box is rewritten with the full list each time.
        txtMultiNdefRecords = txtMultiNdefRecords & "RECORD N°" & glngMNRnumber & " --------------------------------------------------------" & vbCrLf & strNDEFrecordDisplay & vbCrLf & vbCrLf
        Dim rtfMulti As System.Windows.Forms.RichTextBox = objRtfType4AMultiNdefRecordsEdit
        rtfMulti.Text = txtMultiNdefRecords
        rtfMulti = Nothing
    End Function

    ''' <summary>
    ''' Loads a .vcf file chosen by the user for the by-file vCard record. If the dialog is
    ''' cancelled, strVcardSavingVariable keeps its earlier value.
    ''' </summary>
    Private Sub butImportVcard_Click(sender As Object, e As EventArgs) Handles butImportVcard.Click
        Dim FileBuffer() As Byte
        Dim ofdImportVcard As New System.Windows.Forms.OpenFileDialog

        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        OpenFileDlg.InitialDirectory = "c:\"
        OpenFileDlg.Filter = "vCard Files (*.vcf)|*.vcf"
        OpenFileDlg.FilterIndex = 2
        OpenFileDlg.RestoreDirectory = True

        If OpenFileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim strFilename As String = OpenFileDlg.FileName
                If Not strFilename Is Nothing Then
                    ' If ReadAllBytes throws, control jumps to the Catch before the reset below,
                    ' so a failed read keeps the previously imported card and a successful one
                    ' replaces it.
                    FileBuffer = My.Computer.FileSystem.ReadAllBytes(strFilename)
                    ' The file's bytes as hex text, which the vCard record is built from.
                    strVcardSavingVariable = ""
                    For Each FileByte As Byte In FileBuffer
                        strVcardSavingVariable = strVcardSavingVariable & i2hhh(FileByte, 2)
                    Next
                End If
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the Bluetooth panel with a sample local name, class of device bytes and a 16-bit UUID,
    ''' and blanks the second UUID box. The device address boxes and option checkboxes are left
    ''' unchanged.
    ''' </summary>
    Private Sub butSetDefaultValues_Click(sender As Object, e As EventArgs) Handles butSetDefaultValues.Click
        txtBTLocalName.Text = "Logitech Boombox"
        txtBTClassDevice_0.Text = "24"
        txtBTClassDevice_1.Text = "24"
        txtBTClassDevice_2.Text = "14"
        txtBTUUID_0.Text = "110B"
        txtBTUUID_1.Text = ""
    End Sub

    ''' <summary>
    ''' Picking a prefix replaces the whole URI text, so anything already typed is lost.
    ''' </summary>
    Private Sub lstListOfUriPrefix_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstListOfUriPrefix.SelectedIndexChanged
        txtNdefMessageUri.Text = lstListOfUriPrefix.Text
    End Sub


    ''' <summary>
    ''' Discards the pending message. Slots 0 to 100 are emptied and the count returns to 0, so the
    ''' next added record goes back to slot 1 and the add button gets its first-record caption
    ''' again. txtMultiNdefRecords becomes empty rather than the placeholder, so the next record is
    ''' simply appended to an empty string.
    ''' </summary>
    Private Sub butClearNDEFMessage_Click(sender As Object, e As EventArgs) Handles butClearNDEFMessage.Click
        ' Clear NDEF msg
        rtfMultiNdefRecords.Clear()
        For i As Integer = 0 To 100
            gastrNDEFrecords(i) = ""
        Next i

        glngMNRnumber = 0
        txtMultiNdefRecords = ""
        butAddRecordToNDEFfile.Text = "CREATE NDEF MESSAGE WITH SELECTED RECORD"
    End Sub

#End Region


    Private Sub panNDEFpreparation_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Reads the tag memory over I2C in 4-byte blocks: the CC at address 0, an extended CC at
    ''' address 4 when the CC size byte is 0, then three more blocks, then as many blocks as the
    ''' NDEF TLV length needs. Each block's hex goes into ccBytes by byte offset and into
    ''' strBuffData as one spaced line. Blocks after the CC also go into read_data, which is decoded
    ''' at the end. Each read counts as successful only when the connection form's response status
    ''' is 80.
    ''' </summary>
    Private Sub butReadNDEFfile_Click(sender As Object, e As EventArgs) Handles butReadNDEFfile.Click

        Dim datai As Long
        ' Holds one two-character hex byte per index, where the index is the byte's address
        ' counted from 0. Valid indices run from 0 to 10000.
        Dim ccBytes(10000) As String
        Dim strI2Cdata As String = ""
        Dim strBuffData As String = ""

        Dim Address As Long

        Dim GlobalByteCounter As Long
        Dim Read_IndexByteCounter As Long
        Dim BufferByteIndex As Long
        Dim ByteCounter As Integer

        Dim X_0001_magicNumber As Integer
        Dim X_0002_VersionNumber As Integer
        Dim X_0003_AccessConditionRead As Integer
        Dim X_0005_MemorySize As Integer

        Dim ExtCC_Tag As Integer
        Dim ExtCC_Length As Integer
        Dim ExtCC_VersionNumber As Integer
        Dim ExtCC_MemorySize As Integer

        Dim BlockCounter As Integer

        Dim bExtendedCC As Boolean

        Dim TagMemorySize As Long
        Dim bCheckMemorySize As Boolean = False

        Dim bCheckPageMemorySizeMultipleOf2 As Boolean

        Dim X_00xx_VersionNumber As Integer
        Dim X_00xx_VersionNumber_W As Integer
        Dim X_00xx_VersionNumber_X As Integer

        Dim X_00xx_PageAddress As Integer

        Dim X_00xx_currentReg As String

        Dim bCheckSystemfile As Boolean

        ' Any runtime error after this point, such as a CInt on a non-hex byte or an index outside
        ' ccBytes, jumps to errReadingtagMemory, which exits without a message.
        On Error GoTo errReadingtagMemory

        LogModule.addLineLog("READ NDEF FILE")

        ' The output boxes are cleared first, so any early exit leaves them empty.
        txtReadNdefMessage.Text = ""
        txtReadNdefBinaryData.Text = ""
        Address = 0
        txtNdefMessageMsg = ""

        Dim read_data As String = ""
        GlobalByteCounter = 0
        Read_IndexByteCounter = 0
        BufferByteIndex = 0

        '**************************************************************************************
        'CC file 4 bytes : Address = 0x00000000 - 0x000000003
        'VALUE of CC  = E1h 40h 08h 00h or E2h 40h 08h 00h
        '* E1h or E2h (magic number and version number)
        'The second byte details the CC version number =01 00 ab with a= 0 Major version / b=0 Minor version
        'The third byte encodesthe size of a memory block. =08h=8x8=64 bytes (1 Data Booc = 8 bytes)
        'Other bytes identify the Accessconditions read and write = 00h     
        '**************************************************************************************
        LogModule.addLineLogWithoutNumber("Read CC file 4 bytes address 0x " & i2hhh(Address, 4))


        ' *** I2C Data From MODULE :
        datai = ST25DV_read_data(Address, 4, strI2Cdata)

        ' *** CASE of VALID data from module :
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            LogModule.addLineLogWithoutNumber("> Read Ok = " & strI2Cdata)
            lblI2CcommunicationStatus.Text = "OK"

            For ByteCounter = 0 To 3
                ' Byte n of the response is characters 2n+1 and 2n+2 of the hex string; for
                ' example, byte 2 is Mid(strI2Cdata, 5, 2).
                ccBytes(Read_IndexByteCounter + ByteCounter) = Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)
                strBuffData = strBuffData & ccBytes(Read_IndexByteCounter + ByteCounter) & " "
            Next ByteCounter

            strBuffData = strBuffData & vbCrLf
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            GoTo ExitReadingCCfile
        End If


        '**************************************************************************************
        ' Bytes 1 : Magic number = E1h or E2h
        '**************************************************************************************
        X_0001_magicNumber = CInt("&h" & ccBytes(BufferByteIndex))
        ' Only E1h and E2h are accepted; any other first byte ends the read with the boxes empty.
        ' bExtendedCC records which one was seen, but whether the extended CC is read depends on
        ' the size byte instead.
        If X_0001_magicNumber = &HE1 Then
            bExtendedCC = False
        ElseIf X_0001_magicNumber = &HE2 Then
            bExtendedCC = True
        Else
            GoTo ExitReadingCCfile
        End If


        '**************************************************************************************
        ' Bytes 2 : Version number =01 00 ab with a= 0 Major version / b=0 Minor version
        '**************************************************************************************
        BufferByteIndex = BufferByteIndex + 1
        X_0002_VersionNumber = CInt("&h" & ccBytes(BufferByteIndex))


        '**************************************************************************************
        ' Bytes 3  : = 08 : MemorySize 
        '**************************************************************************************
        BufferByteIndex = BufferByteIndex + 1
        ' A size byte of 0 is what triggers reading the extended CC at address 4 below.
        X_0005_MemorySize = CInt("&h" & ccBytes(BufferByteIndex))

        ' see data in the datasheet for more explanation with the following values
        If X_0005_MemorySize = 0 Then
            bCheckMemorySize = True
        Else
            bCheckMemorySize = False
        End If

        '**************************************************************************************
        ' Bytes 4 : Other bytes identify the Accessconditions read and write = 00h 
        '**************************************************************************************
        BufferByteIndex = BufferByteIndex + 1
        ' Bit 0 of this byte sets bCheckSystemfile, and bits 3, 4 and 5 are tested further down.
        X_0003_AccessConditionRead = CInt("&h" & ccBytes(BufferByteIndex))
        ' see data in the datasheet for more explanation with the following values
        If (X_0003_AccessConditionRead And &H1) = 1 Then
            bCheckSystemfile = True
        Else

            bCheckSystemfile = False
        End If


        ' When this block runs, BufferByteIndex ends at 7 instead of 3 and GlobalByteCounter at 4,
        ' so every later address and index shifts by 4 bytes.
        If bCheckMemorySize = True Then
            ' *** Read 4 bytes form the I2C device so one PAGE = 4 bytes
            ' *** ***************************************************
            GlobalByteCounter = GlobalByteCounter + 4
            Read_IndexByteCounter = Read_IndexByteCounter + 4

            '**************************************************************************************
            'EXTENDED CC file 4 bytes : Address = 0x00000004 - 0x000000007
            '**************************************************************************************

            ' *** CASE of Extended CC file
            LogModule.addLineLogWithoutNumber("Read Extended CC file : 4 bytes address 0x " & i2hhh(GlobalByteCounter, 4))

            ' *** I2C Data From MODULE :
            datai = ST25DV_read_data(GlobalByteCounter, 4, strI2Cdata)
            ' *** CASE of VALID data from module :
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                LogModule.addLineLogWithoutNumber("> Read Ok data = " & strI2Cdata)
                lblI2CcommunicationStatus.Text = "OK"

                For ByteCounter = 0 To 3
                    ccBytes(Read_IndexByteCounter + ByteCounter) = Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)
                    strBuffData = strBuffData & ccBytes(Read_IndexByteCounter + ByteCounter) & " "
                Next ByteCounter

                strBuffData = strBuffData & vbCrLf
            Else
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                GoTo ExitReadingExtendedCCfile
            End If

            '**************************************************************************************
            ' Extended CC byte 1:  03 : Tag, 
            '**************************************************************************************
            BufferByteIndex = BufferByteIndex + 1
            ExtCC_Tag = CInt("&h" & ccBytes(BufferByteIndex))

            '**************************************************************************************
            ' Extended CC byte 2: 03 : Lenght
            '**************************************************************************************
            BufferByteIndex = BufferByteIndex + 1
            ExtCC_Length = CInt("&h" & ccBytes(BufferByteIndex))


            '**************************************************************************************
            ' Extended CC byte 3: 01 : Version number
            '**************************************************************************************
            BufferByteIndex = BufferByteIndex + 1
            ExtCC_VersionNumber = CInt("&h" & ccBytes(BufferByteIndex))

            '**************************************************************************************
            ' Extended CC byte 4: 40: memorysize
            '**************************************************************************************
            BufferByteIndex = BufferByteIndex + 1
            ExtCC_MemorySize = CInt("&h" & ccBytes(BufferByteIndex))

        Else
            ' *** CASE of NORMAL CC file
        End If


        ' *** Next I2C Data to read after CC file
        ' *** ***********************************************
        LogModule.addLineLogWithoutNumber("Read EERPROM from address 0x " & i2hhh(GlobalByteCounter, 4))

        ' Three blocks follow the CC: addresses 4, 8 and 12 for a plain CC, or 8, 12 and 16 after
        ' an extended CC, because both counters step by 4 before each read. These 12 bytes begin
        ' read_data, so read_data starts at the first TLV tag.
        For BlockCounter = 0 To 2
            ' *** Read 4 bytes form the I2C device so one PAGE = 4 bytes
            ' *** ***************************************************
            GlobalByteCounter = GlobalByteCounter + 4
            Read_IndexByteCounter = Read_IndexByteCounter + 4

            ' *** I2C Data From MODULE :
            datai = ST25DV_read_data(GlobalByteCounter, 4, strI2Cdata)
            ' *** CASE of VALID data from module :
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                LogModule.addLineLogWithoutNumber("> Read 4 bytes address 0x " & i2hhh(GlobalByteCounter, 4) & " = " & strI2Cdata)
                lblI2CcommunicationStatus.Text = "OK"

                For ByteCounter = 0 To 3
                    ccBytes(Read_IndexByteCounter + ByteCounter) = Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)
                    read_data = read_data & Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)
                    strBuffData = strBuffData & ccBytes(Read_IndexByteCounter + ByteCounter) & " "
                Next ByteCounter

                strBuffData = strBuffData & vbCrLf
            Else
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                ' A failed block read ends the method here, before any TLV is examined.
                GoTo ReadingNdefMessage
            End If
        Next BlockCounter

        ' ***
        ' *** Page address - Analog version number
        ' ***
        X_00xx_PageAddress = (X_0002_VersionNumber And &HC0) \ (16 * 4)
        ' ***
        ' *** Page address - Analog version number
        ' ***
        X_00xx_VersionNumber = (X_0002_VersionNumber And &H30) \ 16


        ' ***
        ' *** Page address - Analog version number
        ' ***
        X_00xx_VersionNumber_W = (X_0002_VersionNumber And &HC) \ 4

        ' ***
        ' *** Page address - Analog version number
        ' ***
        X_00xx_VersionNumber_X = X_0002_VersionNumber And &H3

        ' ***
        ' *** CHECK Nb of Data Read from the PAGES
        ' ***
        ' *** ***********************************************************************************
        TagMemorySize = X_0005_MemorySize * CInt(8)   'X_0005_MemorySize = (N nb of blocks)

        ' Before this test, the version byte was split into four 2-bit fields (bits 7-6, 5-4, 3-2
        ' and 1-0; 40h gives 1, 0, 0, 0), and TagMemorySize was set to the size byte times 8 (40h
        ' = 64 gives 512). This flag only marks a size of zero.
        If TagMemorySize = 0 Then
            bCheckPageMemorySizeMultipleOf2 = True
        Else
            bCheckPageMemorySizeMultipleOf2 = False
        End If

        ' *** ***********************************************************************************
        Dim bCheckLockBytes As Boolean
        ' Bits 3, 4 and 5 of the access byte become the lock, reserved and proprietary flags; for
        ' 08h only bCheckLockBytes is True.
        If (X_0003_AccessConditionRead And &H8) <> &H0 Then
            bCheckLockBytes = True
        Else
            bCheckLockBytes = False
        End If

        ' *** ***********************************************************************************
        Dim bCheckReservedBytes As Boolean
        If (X_0003_AccessConditionRead And &H10) <> &H0 Then
            bCheckReservedBytes = True
        Else
            bCheckReservedBytes = False
        End If

        ' *** ***********************************************************************************
        Dim bCheckProprietaryBytes As Boolean
        If (X_0003_AccessConditionRead And &H20) <> &H0 Then
            bCheckProprietaryBytes = True
        Else
            bCheckProprietaryBytes = False
        End If
        ' *** ***********************************************************************************
        Dim bNoTagReadFailure = (X_0003_AccessConditionRead And &H1)


        ' *** Decoding the data - WARNING - use the buffer not the reformating data
        Dim TLV_T As String
        Dim TLV_L As String

        Dim L_lenght As Long



        ' ***
        ' *** AFTER THE PAGE HEADER - READ THE CALIBRATION VALUES FOLLOWING THE 2 PAGES
        ' ***
        BufferByteIndex = BufferByteIndex + 1
        ' BufferByteIndex now points at the first byte after the CC, which is index 4, or 8 after
        ' an extended CC, and that byte is read as the first TLV's tag.
        X_00xx_currentReg = ccBytes(BufferByteIndex)


        ' *** Decoding the data - WARNING - use the buffer not the reformating data
        ' TAG type
        ' **********************
        Select Case X_00xx_currentReg
            ' The tag byte is mapped to a description, and the later tests compare against these
            ' exact strings, so the wording must match in both Select blocks and in the If tests.
            Case "00"
                TLV_T = "Used to Padding"
            Case "01"
                TLV_T = "Defines details of the lock bits"
            Case "02"
                TLV_T = "Identify reserved memory areas"
            Case "03"
                TLV_T = "Contains NDEF message"
            Case "FD"
                TLV_T = "Tag proprietary information"
            Case "FE"
                TLV_T = "Last TLV block in the data area"
            Case Else
                TLV_T = "No Info"
        End Select

        ' A lock-control TLV is stepped over as if its value were 3 bytes, whatever its length
        ' byte holds: the next tag is read at the lock tag's index + 5, which is index 9 for a
        ' plain CC. Only one such TLV is skipped, and any tag other than NDEF or terminator after
        ' it ends the method.
        If TLV_T = "Defines details of the lock bits" Then
            BufferByteIndex = BufferByteIndex + 1
            TLV_L = ccBytes(BufferByteIndex)
            BufferByteIndex = BufferByteIndex + 1
            BufferByteIndex = BufferByteIndex + 1
            BufferByteIndex = BufferByteIndex + 1
            BufferByteIndex = BufferByteIndex + 1
            X_00xx_currentReg = ccBytes(BufferByteIndex)
            Select Case X_00xx_currentReg
                Case "00"
                    TLV_T = "Used to Padding"
                Case "01"
                    TLV_T = "Defines details of the lock bits"
                Case "02"
                    TLV_T = "Identify reserved memory areas"
                Case "03"
                    TLV_T = "Contains NDEF message"
                Case "FD"
                    TLV_T = "Tag proprietary information"
                Case "FE"
                    TLV_T = "Last TLV block in the data area"
                Case Else
                    TLV_T = "No Info"
            End Select
        End If

        ' TAG Length data
        ' **********************
        If TLV_T = "Contains NDEF message" Then
            Dim X_00xx_currentReg_L As String
            Dim X_00xx_currentReg_V1 As String
            Dim X_00xx_currentReg_V2 As String

            BufferByteIndex = BufferByteIndex + 1
            ' A length byte of 00 means an empty message and ends the read. FF starts the 3-byte
            ' form, where the next two bytes give the length big-endian, e.g. FF 01 2C gives 300.
            ' Any other value is the length itself, e.g. 1A gives 26.
            X_00xx_currentReg_L = ccBytes(BufferByteIndex)

            ' 00 : 1 byte data
            ' ff + 2 bytes
            Select Case X_00xx_currentReg_L
                Case "00"
                    GoTo ExitReadingNDEFfile
                Case "FF"
                    BufferByteIndex = BufferByteIndex + 1
                    X_00xx_currentReg_V1 = ccBytes(BufferByteIndex)
                    BufferByteIndex = BufferByteIndex + 1
                    X_00xx_currentReg_V2 = ccBytes(BufferByteIndex)
                    L_lenght = CLng("&h" & X_00xx_currentReg_V1 & X_00xx_currentReg_V2)
                    Address = BufferByteIndex + 2
                    ' Drops the tag, FF and the two length bytes, 8 hex characters, from
                    ' read_data. Because read_data starts at the first TLV tag, this lines up only
                    ' when the NDEF TLV is the first TLV.
                    read_data = read_data.Substring(8)
                Case Else
                    L_lenght = CLng("&h" & X_00xx_currentReg_L)
                    ' Drops the tag and the 1-byte length, 4 hex characters, under the same
                    ' condition.
                    read_data = read_data.Substring(4)
            End Select


            ' *********************************************************************************************************
            ' NDEF Message details
            ' *********************************************************************************************************

            ' *** Reading the NDEF message itself
            GlobalByteCounter = GlobalByteCounter + 4
            ' Both counters move past the three blocks already held, so the first message block is
            ' read at address 16, or at 20 after an extended CC.
            Read_IndexByteCounter = Read_IndexByteCounter + 4

            Dim DataLenthCounter As Integer
            ' Reads ceil(L/4) blocks; for L = 26 the counter takes 0, 4, ... 24, which is seven
            ' blocks or 28 bytes. With a plain CC and a short length, 10 message bytes are already
            ' in read_data, so it ends with 38 bytes, more than L, and all of them go to the
            ' decoder.
            For DataLenthCounter = 0 To L_lenght - 1 Step 4

                ' *** I2C Data From MODULE :
                datai = ST25DV_read_data(GlobalByteCounter + DataLenthCounter, 4, strI2Cdata)
                ' *** CASE of VALID data from module :
                If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                    LogModule.addLineLogWithoutNumber("> Read 4 bytes address 0x " & i2hhh(GlobalByteCounter + DataLenthCounter, 4) & " = " & strI2Cdata)
                    lblI2CcommunicationStatus.Text = "OK"

                    For ByteCounter = 0 To 3
                        ' Indices follow the absolute address. An address past 10000 falls outside
                        ' ccBytes and raises an error, which the On Error jump sends to
                        ' errReadingtagMemory.
                        ccBytes(Read_IndexByteCounter + DataLenthCounter + ByteCounter) = Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)

                        read_data = read_data & Mid(strI2Cdata, (ByteCounter * 2) + 1, 2)
                        strBuffData = strBuffData & ccBytes(Read_IndexByteCounter + DataLenthCounter + ByteCounter) & " "
                    Next ByteCounter

                    strBuffData = strBuffData & vbCrLf
                Else
                    lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)

                    ' A failed block read exits with the boxes still empty, because they are
                    ' filled only after the loop.
                    GoTo ExitAllReadingProcedure
                End If

            Next DataLenthCounter

            ' Format data....
            Dim strNDEFmessage As String

            ' Both boxes are filled before the error check, so a decoding error still shows the
            ' decoder's text and the raw hex dump.
            strNDEFmessage = strDecodeNdefMessageMAIN_MultiRecords(read_data)
            txtReadNdefMessage.Text = strNDEFmessage
            txtReadNdefBinaryData.Text = strBuffData

            If Mid(strNDEFmessage, 1, 11) = "///ERROR\\\" Then
                Exit Sub
            End If

        ElseIf TLV_T = "Last TLV block in the data area" Then
            ' End of analysis when "Last TLV block in the data area"
            Exit Sub
        End If


        ' Each label below only exits. Failures are reported through lblI2CcommunicationStatus and
        ' the log, and otherwise leave the read boxes blank.
        Exit Sub ' normal exit

ExitAllReadingProcedure:
        Exit Sub ' ERROR exit
ReadingNdefMessage:
        Exit Sub ' ERROR exit
        ' *** END - NDEF CHECKING : Reading NDEF message



        ' *** ERROR MANAGEMENT and EXIT procedures


ExitReadingCCfile:
        ' *** ERROR MANAGEMENT
        Exit Sub ' ERROR exit

ExitReadingExtendedCCfile:
        ' *** ERROR MANAGEMENT
        Exit Sub ' ERROR exit

ExitReadingNDEFfile:
        ' *** ERROR MANAGEMENT
        Exit Sub ' ERROR exit


errReadingtagMemory:
        Exit Sub

    End Sub

#Region "AFTER MULTIRECORDS"

    ''' <summary>
    ''' Joins the stored records into one hex message and fixes each record's header byte by
    ''' position: the first record gets MB, the last gets ME, a single record gets both and middle
    ''' records get neither. And binds tighter than Or in VB, so And &amp;H3F first clears the top
    ''' two bits, which are MB and ME in an NDEF header, and the flags are then ORed back; for
    ''' example, header D1 becomes 11 before the flags are added.
    ''' </summary>
    Private Sub butWriteMultiNdefRecords_Click(sender As Object, e As EventArgs) Handles butWriteMultiNdefRecords.Click

        ' Buttons stay disabled while the message is built and handed on for writing.
        Call EnableButtons(False)
        LogModule.addLineLog("WRITE NDEF MESSAGE : ")

        ' Build the NDEF message final
        Dim recordIndex As Integer
        Dim byteold As Long
        Dim bytenew As Long
        Dim Message As String = ""
        Dim strData As String

        Select Case glngMNRnumber
            Case Is = 0
                ' With no records, a fixed three-byte record is used, so the message passed on is
                ' never empty.
                Message = "D00000"
            Case Is = 1
                ' Only the first two hex characters, the header byte, are rewritten; Substring(2)
                ' keeps the rest of the record unchanged.
                strData = Mid(gastrNDEFrecords(1), 1, 2)
                byteold = CLng("&h" & strData)
                bytenew = byteold And &H3F Or FLAG_MB Or FLAG_ME
                strData = i2hhh(bytenew, 2)
                Message = strData & gastrNDEFrecords(1).Substring(2)
            Case Else
                strData = Mid(gastrNDEFrecords(1), 1, 2)
                byteold = CLng("&h" & strData)
                bytenew = byteold And &H3F Or FLAG_MB
                strData = i2hhh(bytenew, 2)
                Message = strData & gastrNDEFrecords(1).Substring(2)
                For recordIndex = 2 To glngMNRnumber - 1
                    strData = Mid(gastrNDEFrecords(recordIndex), 1, 2)
                    byteold = CLng("&h" & strData)
                    ' Or &H0 leaves both flags cleared for the middle records.
                    bytenew = byteold And &H3F Or &H0
                    strData = i2hhh(bytenew, 2)
                    Message = Message & strData & gastrNDEFrecords(recordIndex).Substring(2)
                Next

                ' This relies on the For loop leaving recordIndex one past its limit, which is
                ' glngMNRnumber. With exactly two records the loop body never runs and recordIndex
                ' stays 2, so this still picks the last record.
                strData = Mid(gastrNDEFrecords(recordIndex), 1, 2)
                byteold = CLng("&h" & strData)
                bytenew = byteold And &H3F Or FLAG_ME
                strData = i2hhh(bytenew, 2)
                Message = Message & strData & gastrNDEFrecords(recordIndex).Substring(2)

        End Select

        ' FORMAT THE NDEF MESSAGE
        Dim strNDEFmessage As String
        strNDEFmessage = WriteNDEFformatedMessage(Message)

        Call EnableButtons(True)

    End Sub

#End Region


End Class
