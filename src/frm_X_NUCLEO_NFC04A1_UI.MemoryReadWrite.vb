' Event handlers for the EEPROM and FTM tabs of the form, which read, write and display tag memory
' through the Nucleo_ST25DV_READ and Nucleo_ST25DV_WRITE calls. Read buttons disable the form's
' controls and call ST25DV_read, which clears a Memoire object and refills it with one text row
' per 16 bytes, in requests of at most MAXBYTESNUMBER bytes. The handlers then list a bounded set
' of those rows with hex addresses. After every exchange the code treats the text "80" in
' frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus as success. The display-write buttons open an
' entry panel that butEEPROMWrite_Click later sends and closes, and KeyDown handlers keep the
' entry boxes to hex digits.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    '********************************************************************************************************************************************************************************************************************************
    '* EEPROM memory
    '*******************************************************************************************************************************************************************************************************************************

    Private Sub PWDataFTM_9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_9.KeyDown
        ' IsNumeric accepts "&h" plus the character only when together they form a valid hex
        ' literal, so any key HexKeyChar does not turn into a hex digit is suppressed before it
        ' reaches the box.
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_10.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_11.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_12.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_13.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_14.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataFTM_15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataFTM_15.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ' *******************************************************************
    ' Name: PASSWORDPresentWriteMask
    ' Inputs: None
    ' Returns:None
    '
    ' Description:   Allows the password to be presented before writing it to the password authentification prior to accessing protected data
    ' Date: OCT 2015
    Private Sub PASSWORDPresentWriteMask()
        Dim i, charMasque As Integer
        Dim ligneAffichageMasque As Integer = 0
        charMasque = 0
        Dim chaine As String
        ' The box stays hidden while its mask and text are reset, and is shown again once the new
        ' mask is in place.
        PWDataPASSWORD_0.Visible = False
        PWDataPASSWORD_0.Enabled = True
        butWritePASSWORD.Enabled = True
        butCancelPresentWritePASSWORD.Enabled = True
        mskFillPASSWORD.Enabled = True
        lblAutoFillPASSWORD.Enabled = True
        ' Each of these four controls is hidden and then made visible again a few lines later, so
        ' only the final True values remain.
        butWritePASSWORD.Visible = False
        butCancelPresentWritePASSWORD.Visible = False
        mskFillPASSWORD.Visible = False
        lblAutoFillPASSWORD.Visible = False
        butWritePASSWORD.Visible = True
        butCancelPresentWritePASSWORD.Visible = True
        mskFillPASSWORD.Visible = True
        lblAutoFillPASSWORD.Visible = True
        ' The mask is cleared before the text so the blank text is not forced through the old
        ' mask. The new mask is then set before the zero text is written, so the zeros fall into
        ' the new positions.
        PWDataPASSWORD_0.Mask = Nothing
        PWDataPASSWORD_0.Text = Nothing
        PWDataPASSWORD_0.Visible = True
        ' '>' upper-cases what follows and each 'A' is a required letter or digit, giving eight
        ' two-character bytes. Each byte is followed by a space, the same separator the fill
        ' handlers append.
        PWDataPASSWORD_0.Mask = ">AA AA AA AA AA AA AA AA "
        PWDataPASSWORD_0.Text = "00 00 00 00 00 00 00 00 "
    End Sub

    ' This event is raised each time the text of the mskFillPASSWORD MaskedTextBox changes
    Private Sub mskFillPASSWORD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskFillPASSWORD.TextChanged
        ' The fill only happens once every required position of the fill box's mask is typed, so a
        ' half-entered byte is not repeated.
        If mskFillPASSWORD.MaskCompleted Then
            ' The password is always eight bytes; NbPetitesLignes, the remainder of 7 divided by
            ' gMemoryOrganisation, decides how many copies of the fill byte are written.
            Dim OctetsAEcrire As Long = 8
            Dim NbGrandesLignes As Long = (OctetsAEcrire - 1) \ gMemoryOrganisation
            Dim NbPetitesLignes As Long = (OctetsAEcrire - 1) Mod gMemoryOrganisation
            Dim TrameEt As String = mskFillPASSWORD.Text + " "
            Dim j As Integer
            Dim chaine As String = Nothing
            For j = 0 To gMemoryOrganisation - 1
                chaine = chaine + TrameEt
            Next
            ' This text is replaced straight away by the string built in the next loop, so only
            ' the second assignment lasts.
            PWDataPASSWORD_0.Text = chaine
            chaine = Nothing
            ' The loop runs NbPetitesLignes + 1 times. For example, typing "A5" with
            ' gMemoryOrganisation at 16 gives 7 Mod 16 = 7, so eight "A5 " pairs exactly fill the
            ' eight-byte password mask.
            For j = 0 To NbPetitesLignes
                chaine = chaine + TrameEt
            Next
            PWDataPASSWORD_0.Text = chaine
        End If
    End Sub

    Private Sub mskFillPASSWORD_LostFocus(sender As Object, e As EventArgs) Handles mskFillPASSWORD.LostFocus
        ' Unlike the TextChanged handler, this fills on any non-empty text, so a partly typed
        ' byte is repeated too. The "__" the write panels' fill boxes are reset to reads back
        ' as "".
        If mskFillPASSWORD.Text <> "" Then
            ' Same byte count and repetition as the TextChanged handler, so any change to how the
            ' password is filled belongs in both handlers.
            Dim OctetsAEcrire As Long = 8
            Dim NbGrandesLignes As Long = (OctetsAEcrire - 1) \ gMemoryOrganisation
            Dim NbPetitesLignes As Long = (OctetsAEcrire - 1) Mod gMemoryOrganisation
            Dim TrameEt As String = mskFillPASSWORD.Text + " "
            Dim j As Integer
            Dim chaine As String = Nothing
            For j = 0 To gMemoryOrganisation - 1
                chaine = chaine + TrameEt
            Next
            PWDataPASSWORD_0.Text = chaine
            chaine = Nothing
            For j = 0 To NbPetitesLignes
                chaine = chaine + TrameEt
            Next
            PWDataPASSWORD_0.Text = chaine
        End If
    End Sub

    Private Sub mskFillPASSWORD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskFillPASSWORD.KeyDown
        ' The same hex-digit filter keeps the fill byte made of hex digits only.
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PWDataPASSWORD_0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWDataPASSWORD_0.KeyDown
        If Not IsNumeric("&h" & HexKeyChar(e.KeyCode)) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ' Description: Manage a presentation of rigth EEPROM view to write content
    ' Date:        Sept 2015
    Private Sub butDisplayEEPROMwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisplayWriteEEPROM.Click
        ' Buttons stay disabled while the write panel is open; butEEPROMWrite_Click calls
        ' EnableButtons(True) after sending.
        Call EnableButtons(False)
        lstReadEEPROMView.Visible = False
        panWriteDataEEPROM.Enabled = True
        lblAutoFillEEPROM.Enabled = True
        mskFillEEPROM.Enabled = True
        butWriteEEPROM.Enabled = True
        butCancelWriteEEPROM.Enabled = True
        PWDataEEPROM_0.Enabled = True
        PWDataEEPROM_1.Enabled = True
        PWDataEEPROM_2.Enabled = True
        PWDataEEPROM_3.Enabled = True
        PWDataEEPROM_4.Enabled = True
        PWDataEEPROM_5.Enabled = True
        PWDataEEPROM_6.Enabled = True
        PWDataEEPROM_7.Enabled = True
        PWDataEEPROM_8.Enabled = True
        PWDataEEPROM_9.Enabled = True
        PWDataEEPROM_10.Enabled = True
        PWDataEEPROM_11.Enabled = True
        PWDataEEPROM_12.Enabled = True
        PWDataEEPROM_13.Enabled = True
        PWDataEEPROM_14.Enabled = True
        PWDataEEPROM_15.Enabled = True
        panWriteDataEEPROM.Visible = True
        butWriteEEPROM.Visible = True
        butCancelWriteEEPROM.Visible = True
        ' Resetting the fill box before the mask is rebuilt keeps a byte from an earlier write
        ' from being offered again.
        mskFillEEPROM.Text = "__"
        ' CInt throws if the byte-count combo text is not a whole number, so the panel is then
        ' left open with buttons disabled.
        Call EEPROMWriteMask(CInt(cboEEPROMwriteBytesNumber.Text))
        PWDataEEPROM_0.Focus()
    End Sub

    Private Sub butEEPROMreadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEEPROMreadAll.Click
        Dim ctl As Control
        ' Only the form's direct child controls are toggled; they are all re-enabled once the
        ' listing is built or hidden.
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next
        Dim lngAddressLow As Long = &H0
        Dim lngAddressHigh As Long = &H1FFF
        ' The range is inclusive, so 0x1FFF - 0x0000 + 1 gives 8192 bytes.
        Dim lngNbBytes2Read As Long = (lngAddressHigh - lngAddressLow) + 1
        Dim NbGrandesLignes As Long = (lngNbBytes2Read - 1) \ gMemoryOrganisation
        Dim returnCode As Long
        Dim chaineAdresse As String
        Dim NbGrandesLignesIol, NbPetitesLignesIol As Long
        LogModule.addLineLog("READ EEPROM from adress 0x0000 to address 0x1FFF :")
        ' The return value is not checked; success is judged from the status box that the read
        ' leaves behind.
        returnCode = ST25DV_read(lngAddressLow, lngNbBytes2Read, EEPROMmemory)
        lstReadEEPROMView.Items.Clear()
        lstReadEEPROMView.Visible = True
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            If lngNbBytes2Read > 256 Then
                ' For 8192 bytes and gMemoryOrganisation 16, (8192 - 257) \ 16 + 2 = 497. That is
                ' the 1-based Contenu index of the first listed row, because 8192 bytes make 512
                ' sixteen-byte rows and the last 16 start at row 497.
                EEPROM_ligne_courante = (lngNbBytes2Read - (255 + 1 + 1)) \ gMemoryOrganisation + 2
                ' Only the last gMemoryOrganisation rows are listed. Row indices are 0-based here
                ' while Contenu is 1-based, hence the + 1 on lookup.
                For NbGrandesLignesIol = EEPROMmemory.Size() - gMemoryOrganisation To EEPROMmemory.Size() - 1
                    ' The label is the start address plus the row index times gMemoryOrganisation,
                    ' masked with glngAddMax. For example, row 496 with 16 gives 0x1F00.
                    chaineAdresse = i2hhh(lngAddressLow + (NbGrandesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadEEPROMView.Items.Add(chaineAdresse & "   " & EEPROMmemory.Contenu(NbGrandesLignesIol + 1).ToString)
                Next
            Else
                EEPROM_ligne_courante = 1
                ' Up to 256 bytes, every row is listed from the start. With 256 bytes and
                ' gMemoryOrganisation 16, (256 - 1) \ 16 = 15 gives rows 0 to 15.
                For NbPetitesLignesIol = 0 To (lngNbBytes2Read - 1) \ gMemoryOrganisation
                    chaineAdresse = i2hhh(lngAddressLow + (NbPetitesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadEEPROMView.Items.Add(chaineAdresse & "   " & EEPROMmemory.Contenu(NbPetitesLignesIol + 1).ToString)
                Next
            End If
        Else
            ' On a failed read the list is hidden rather than showing stale rows.
            lstReadEEPROMView.Visible = False
        End If
        For Each ctl In Me.Controls
            ctl.Enabled = True
        Next
    End Sub

    Private Sub butEEPROMread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEEPROMread.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next
        ' The Finally re-enables the controls even when parsing or reading throws, though the
        ' exception still leaves the handler.
        Try
        ' The typed text is read as hex; empty or non-hex text makes CLng throw.
        Dim lngAddressLow As Long = CLng("&h" + txtEEPROMreadAddressLow.Text)
        Dim lngAddressHigh As Long = CLng("&h" + txtEEPROMreadAddressHigh.Text)
        ' An inclusive count, so 0x0010 to 0x001F is 16 bytes. A high address below the low one
        ' gives a negative count that cannot convert to ST25DV_read's UInt32 parameter and raises
        ' an exception.
        Dim lngNbBytes2Read As Long = (lngAddressHigh - lngAddressLow) + 1
        Dim NbGrandesLignes As Long = (lngNbBytes2Read - 1) \ gMemoryOrganisation
        Dim returnCode As Long
        Dim chaineAdresse As String
        Dim NbGrandesLignesIol, NbPetitesLignesIol As Long
        LogModule.addLineLog("READ EEPROM from adress 0x" & txtEEPROMreadAddressLow.Text & " to address 0x" & txtEEPROMreadAddressHigh.Text & " :")
        returnCode = ST25DV_read(lngAddressLow, lngNbBytes2Read, EEPROMmemory)
        lstReadEEPROMView.Items.Clear()
        lstReadEEPROMView.Visible = True
        ' Display logic is the same as the read-all handler, including the 256-byte split and the
        ' row-index arithmetic.
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            If lngNbBytes2Read > 256 Then
                EEPROM_ligne_courante = (lngNbBytes2Read - (255 + 1 + 1)) \ gMemoryOrganisation + 2
                For NbGrandesLignesIol = EEPROMmemory.Size() - gMemoryOrganisation To EEPROMmemory.Size() - 1
                    chaineAdresse = i2hhh(lngAddressLow + (NbGrandesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadEEPROMView.Items.Add(chaineAdresse & "   " & EEPROMmemory.Contenu(NbGrandesLignesIol + 1).ToString)
                Next
            Else
                EEPROM_ligne_courante = 1
                For NbPetitesLignesIol = 0 To (lngNbBytes2Read - 1) \ gMemoryOrganisation
                    chaineAdresse = i2hhh(lngAddressLow + (NbPetitesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadEEPROMView.Items.Add(chaineAdresse & "   " & EEPROMmemory.Contenu(NbPetitesLignesIol + 1).ToString)
                Next
            End If
        Else
            lstReadEEPROMView.Visible = False
        End If
        Finally
        For Each ctl In Me.Controls
            ctl.Enabled = True
        Next
        End Try
    End Sub


    Private Sub butFTMread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFTMread.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next
        Try
        Dim lngAddressLow As Long = CLng("&h" + txtFTMaddressLow.Text)
        Dim lngAddressHigh As Long = CLng("&h" + txtFTMaddressHigh.Text)
        Dim lngNbBytes2Read As Long = (lngAddressHigh - lngAddressLow) + 1
        Dim NbGrandesLignes As Long = (lngNbBytes2Read - 1) \ gMemoryOrganisation
        Dim returnCode As Long
        Dim chaineAdresse As String
        Dim NbGrandesLignesIol, NbPetitesLignesIol As Long
        LogModule.addLineLog("READ FTM from adress 0x" & txtFTMaddressLow.Text & " to address 0x" & txtFTMaddressHigh.Text & " :")
        ' FTMmemory is cleared and refilled exactly as EEPROMmemory is for the EEPROM tab, and
        ' FTM_ligne_courante follows the same formula.
        returnCode = ST25DV_read(lngAddressLow, lngNbBytes2Read, FTMmemory)
        lstReadFTMView.Items.Clear()
        lstReadFTMView.Visible = True
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            If lngNbBytes2Read > 256 Then
                FTM_ligne_courante = (lngNbBytes2Read - (255 + 1 + 1)) \ gMemoryOrganisation + 2
                For NbGrandesLignesIol = FTMmemory.Size() - gMemoryOrganisation To FTMmemory.Size() - 1
                    chaineAdresse = i2hhh(lngAddressLow + (NbGrandesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadFTMView.Items.Add(chaineAdresse & "   " & FTMmemory.Contenu(NbGrandesLignesIol + 1).ToString)
                Next
            Else
                FTM_ligne_courante = 1
                For NbPetitesLignesIol = 0 To (lngNbBytes2Read - 1) \ gMemoryOrganisation
                    chaineAdresse = i2hhh(lngAddressLow + (NbPetitesLignesIol * gMemoryOrganisation) And glngAddMax, gAddressFormat)
                    lstReadFTMView.Items.Add(chaineAdresse & "   " & FTMmemory.Contenu(NbPetitesLignesIol + 1).ToString)
                Next
            End If
        Else
            lstReadFTMView.Visible = False
        End If
        Finally
        For Each ctl In Me.Controls
            ctl.Enabled = True
        Next
        End Try
    End Sub

    Private Sub butFTMlengthread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFTMlengthread.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next
        ' A single byte at 0x2007, which the log line names as the FTM length.
        Dim lngAddressLow As Long = &H2007
        Dim lngAddressHigh As Long = &H2007
        Dim lngNbBytes2Read As Long = 1
        Dim NbGrandesLignes As Long = (lngNbBytes2Read - 1) \ gMemoryOrganisation
        Dim dataread As String = Nothing
        Dim returnCode As Long
        LogModule.addLineLog("READ FTM LENGTH (address 0x2007) :")
        ' ST25DV_read_data stores the returned hex text in dataread as is, so the length shows as
        ' hex without conversion.
        returnCode = ST25DV_read_data(lngAddressLow, lngNbBytes2Read, dataread)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            LogModule.addLineLogWithoutNumber("FTM length = 0x" & dataread)
            lblI2CcommunicationStatus.Text = "OK"
            txtFTMlength.Text = dataread
        Else
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            ' "XX" marks that the length could not be read.
            txtFTMlength.Text = "XX"
        End If
        For Each ctl In Me.Controls
            ctl.Enabled = True
        Next
    End Sub

    ' *******************************************************************
    ' Name: ST25DV_read
    ' Inputs: Lowest Address, number of bytes to read, memory to fill
    ' Returns: The number of bytes read. -1 on failure.
    '
    ' Description:   Fills "memory" with (hexi) values found in ST25DV from the low address on
    ' Date: OCT 2015
    Private Function ST25DV_read(ByVal lngAddressLow As Long, ByVal lngNbBytes2Read As UInt32, memory As Memoire) As Long
        Dim strAdresse As String
        Dim strReadBytesnb As String
        Dim chaineRead As String
        Dim strDataRead As String
        Dim strTimes2Display() As String
        Dim time As Double
        Dim lngTick As UInt32 = 0
        Dim lngNbBytes2ReadInAPage As UInt32
        Dim indice As UInt32 = 0
        Dim i As Integer
        Dim compteurBytes As Long = 0
        ' The target is cleared first, so rows from an earlier read never mix with this one.
        memory.Clear()
        countermicro(startcount)
        While lngNbBytes2Read > 0
            ' Long reads are split into requests of at most MAXBYTESNUMBER bytes. If that were
            ' 256, a 300-byte read would go out as 256 bytes and then 44.
            If lngNbBytes2Read > MAXBYTESNUMBER Then
                lngNbBytes2ReadInAPage = MAXBYTESNUMBER
            Else
                lngNbBytes2ReadInAPage = lngNbBytes2Read
            End If
            ' Address and count go to Nucleo_ST25DV_READ as hex text, the same form the log line
            ' prints after "0x".
            strAdresse = i2hhh(lngAddressLow, 4)
            strReadBytesnb = i2hhh(lngNbBytes2ReadInAPage, 4)
            LogModule.addLineLogWithoutNumber("READ " & lngNbBytes2ReadInAPage & " bytes from adress 0x" & strAdresse & " :")
            chaineRead = Nucleo_ST25DV_READ(strAdresse, strReadBytesnb)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                ' The reply holds two hex characters per byte, and each 16-byte step becomes one
                ' space-separated row. For example, at lngTick 16 with i 0, Mid reads characters
                ' 33 and 34. In a request whose length is not a multiple of 16, Mid returns short
                ' or empty text past the end, so the last row holds fewer bytes.
                For lngTick = 0 To lngNbBytes2ReadInAPage - 1 Step 16
                    strDataRead = ""
                    For i = 0 To 15
                        strDataRead = strDataRead & Mid(chaineRead, ((lngTick + i) * 2 + 1), 2) & " "
                    Next
                    memory.AddItem(strDataRead)
                Next
                LogModule.addLineLogWithoutNumber(" > Read Ok.")
                ' Address, remaining count and total advance only after a successful request, so
                ' the next request starts where this one ended.
                lngAddressLow = lngAddressLow + lngNbBytes2ReadInAPage
                lngNbBytes2Read = lngNbBytes2Read - lngNbBytes2ReadInAPage
                compteurBytes = compteurBytes + lngNbBytes2ReadInAPage
                lblI2CcommunicationStatus.Text = "OK"
            Else
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                ' On failure the result is -1 and reading stops, but rows from earlier successful
                ' requests remain in memory.
                compteurBytes = -1
                Exit While
            End If
        End While
        time = countermicro(stopcount)
        strTimes2Display = time.ToString.Split("."c)
        Return compteurBytes
    End Function

    Private Function ST25DV_read_data(ByVal lngAddressLow As Long, ByVal lngNbBytes2Read As UInt32, ByRef data As String) As Long
        Dim strAdresse As String
        Dim strReadBytesnb As String
        Dim chaineRead As String
        Dim strTimes2Display() As String
        Dim time As Double
        Dim lngTick As UInt32 = 0
        Dim lngNbBytes2ReadInAPage As UInt32
        Dim indice As UInt32 = 0
        Dim compteurBytes As Long = 0
        countermicro(startcount)
        ' Only one request is sent: a count above MAXBYTESNUMBER is cut to that maximum and the
        ' rest is not read.
        If lngNbBytes2Read > MAXBYTESNUMBER Then
            lngNbBytes2ReadInAPage = MAXBYTESNUMBER
        Else
            lngNbBytes2ReadInAPage = lngNbBytes2Read
        End If
        strAdresse = i2hhh(lngAddressLow, 4)
        strReadBytesnb = i2hhh(lngNbBytes2ReadInAPage, 4)
        chaineRead = Nucleo_ST25DV_READ(strAdresse, strReadBytesnb)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            ' data changes only on success; on failure it keeps whatever the caller passed in.
            data = chaineRead
        Else
            compteurBytes = -1
        End If
        time = countermicro(stopcount)
        strTimes2Display = time.ToString.Split("."c)
        ' compteurBytes is never incremented here, so the result is 0 on success and -1 on
        ' failure, unlike ST25DV_read, which returns the byte count.
        Return compteurBytes
    End Function

    Private Sub butEEPROMWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteEEPROM.Click

        Dim strTimes2Display() As String
        Dim time As Double
        Dim lngAddressLow, lngAddressHigh As Long
        Dim strAddress As String
        Dim strData As String
        Dim strlongueur As String
        Dim lngpages, lngnbbytesdata, lngpagewidth As Long
        countermicro(startcount)
        ' The same button serves both tabs; the selected tab decides the addresses, byte count and
        ' step.
        If tabAREAs.SelectedTab.Name = "tabEEPROM" Then
            ' Typed addresses are read as hex and kept to their low 16 bits.
            lngAddressLow = CLng("&h" + txtEEPROMwriteAddressLow.Text) And &HFFFF
            lngAddressHigh = CLng("&h" + txtEEPROMwriteAddressHigh.Text) And &HFFFF
            ' Byte count and page step both come from the combo, so each write covers one page of
            ' that size.
            lngnbbytesdata = cboEEPROMwriteBytesNumber.Text
            lngpagewidth = cboEEPROMwriteBytesNumber.Text
        ElseIf tabAREAs.SelectedTab.Name = "tabFTM" Then
            ' FTM writes go to the single address 0x2008, with low equal to high, so the loop
            ' below sends exactly once.
            lngAddressLow = &H2008
            lngAddressHigh = &H2008
            lngnbbytesdata = cboFTMwriteBytesNumber.Text
            ' A step of 0 tells the loop to advance by the byte count instead of a page width.
            lngpagewidth = 0
        End If
        ' lngpages is the index of the last entry box to include. For example, 64 bytes with
        ' gMemoryOrganisation 16 gives (64 - 1) \ 16 = 3, so boxes 0 to 3 are joined.
        lngpages = (lngnbbytesdata - 1) \ gMemoryOrganisation
        strData = ""
        If lngpages >= 0 Then strData = strData + PWDataEEPROM_0.Text
        If lngpages >= 1 Then strData = strData + PWDataEEPROM_1.Text
        If lngpages >= 2 Then strData = strData + PWDataEEPROM_2.Text
        If lngpages >= 3 Then strData = strData + PWDataEEPROM_3.Text
        If lngpages >= 4 Then strData = strData + PWDataEEPROM_4.Text
        If lngpages >= 5 Then strData = strData + PWDataEEPROM_5.Text
        If lngpages >= 6 Then strData = strData + PWDataEEPROM_6.Text
        If lngpages >= 7 Then strData = strData + PWDataEEPROM_7.Text
        If lngpages >= 8 Then strData = strData + PWDataEEPROM_8.Text
        If lngpages >= 9 Then strData = strData + PWDataEEPROM_9.Text
        If lngpages >= 10 Then strData = strData + PWDataEEPROM_10.Text
        If lngpages >= 11 Then strData = strData + PWDataEEPROM_11.Text
        If lngpages >= 12 Then strData = strData + PWDataEEPROM_12.Text
        If lngpages >= 13 Then strData = strData + PWDataEEPROM_13.Text
        If lngpages >= 14 Then strData = strData + PWDataEEPROM_14.Text
        If lngpages >= 15 Then strData = strData + PWDataEEPROM_15.Text
        ' Spaces between the displayed bytes are removed, leaving a continuous hex string for the
        ' write frame.
        strData = Replace(strData, " ", "")
        strlongueur = i2hhh(lngnbbytesdata, 4)
        LogModule.addLineLog("WRITE EEPROM from adress 0x" & txtEEPROMwriteAddressLow.Text & " to address 0x" & txtEEPROMwriteAddressHigh.Text & " :")
        ' The body runs at least once. The same data block is then written again at each step
        ' until the address reaches the high address.
        Do
            strAddress = i2hhh(lngAddressLow, 4)
            'fabrication de la trame a envoyer sur la liaison I²C
            LogModule.addLineLogWithoutNumber("Write " & lngnbbytesdata & " bytes @ address " & strAddress)
            Dim chaineRead As String = Nucleo_ST25DV_WRITE(strAddress, strData, strlongueur)
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                LogModule.addLineLogWithoutNumber("> Write Ok")
                lblI2CcommunicationStatus.Text = "OK"
            Else
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                ' A failed write stops the loop, but the panel is still closed and buttons
                ' re-enabled below.
                Exit Do
            End If
            If lngpagewidth = 0 Then
                lngAddressLow = lngAddressLow + lngnbbytesdata
            Else
                lngAddressLow = lngAddressLow + lngpagewidth
            End If
        Loop While lngAddressLow < lngAddressHigh
        time = countermicro(stopcount)
        strTimes2Display = time.ToString.Split("."c)
        panWriteDataEEPROM.Visible = False
        Call EnableButtons(True)
    End Sub

    Private Sub butDisplayWriteFTM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisplayWriteFTM.Click
        ' Mirrors the EEPROM display handler for the FTM panel; buttons stay disabled until a
        ' write finishes.
        Call EnableButtons(False)
        lstReadFTMView.Visible = False
        panWriteDataFTM.Enabled = True
        lblAutoFillFTM.Enabled = True
        mskFillFTM.Enabled = True
        butWriteFTM.Enabled = True
        butCancelWriteFTM.Enabled = True
        PWDataFTM_0.Enabled = True
        PWDataFTM_1.Enabled = True
        PWDataFTM_2.Enabled = True
        PWDataFTM_3.Enabled = True
        PWDataFTM_4.Enabled = True
        PWDataFTM_5.Enabled = True
        PWDataFTM_6.Enabled = True
        PWDataFTM_7.Enabled = True
        PWDataFTM_8.Enabled = True
        PWDataFTM_9.Enabled = True
        PWDataFTM_10.Enabled = True
        PWDataFTM_11.Enabled = True
        PWDataFTM_12.Enabled = True
        PWDataFTM_13.Enabled = True
        PWDataFTM_14.Enabled = True
        PWDataFTM_15.Enabled = True
        panWriteDataFTM.Visible = True
        butWriteFTM.Visible = True
        butCancelWriteFTM.Visible = True
        ' The fill box is reset so a byte from an earlier FTM write is not reused.
        mskFillFTM.Text = "__"
        ' CInt throws on a non-numeric byte count; FTMWriteMask receives the number of bytes to
        ' lay out.
        Call FTMWriteMask(CInt(cboFTMwriteBytesNumber.Text))
        PWDataFTM_0.Focus()
    End Sub

End Class
