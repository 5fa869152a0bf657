' Lets the user read and write a device's memory areas through serial request frames and shows the
' results in list views and grids. Every button handler disables all top-level controls, does its
' work and then re-enables them. Reads go through ST25DV_read or straight to Nucleo_ST25DV_Read,
' and writes go through Nucleo_ST25DV_Write. Both build a frame from text boxes on
' frm_X_NUCLEO_CONNECTION, send it with SerialSendReceiveData and return the reply without spaces.
' A reply counts as good only when it starts with "00"; data bytes follow as hex pairs from
' character 3. Bulk reads fill tabbufferListView, then set firstadress and finishDisplay before
' displayResults draws the listing.
Partial Public Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

    '==================================================================
    'EEPROM
    '==================================================================
    'buttons according to write/read mode
    Private Sub butEEPROMwrite_Click(sender As Object, e As EventArgs) Handles butEEPROMwrite.Click
        ' Lock every top-level control first, so that only the write panel enabled below accepts
        ' input until butLaunchWrite_Click re-enables everything.
        Dim ctl As Object
        For Each ctl In Controls
            ctl.Enabled = False
        Next

        'Write data
        panWriteData.Enabled = True
        lblAutoFill.Enabled = True
        mskFillPage.Enabled = True
        butLaunchWrite.Enabled = True
        butCancelWrite.Enabled = True
        PWData_0.Enabled = True
        PWData_1.Enabled = True
        PWData_2.Enabled = True
        PWData_3.Enabled = True
        PWData_4.Enabled = True
        PWData_5.Enabled = True
        PWData_6.Enabled = True
        PWData_7.Enabled = True
        PWData_8.Enabled = True
        PWData_9.Enabled = True
        PWData_10.Enabled = True
        PWData_11.Enabled = True
        PWData_12.Enabled = True
        PWData_13.Enabled = True
        PWData_14.Enabled = True
        PWData_15.Enabled = True
        panWriteData.Visible = True
        butLaunchWrite.Visible = True
        butCancelWrite.Visible = True
        ' Clear the fill mask so no fill value from an earlier session is carried over.
        mskFillPage.Text = "__"
        ' Let PageWriteMask shape the data fields for the byte count chosen in the combo box.
        PageWriteMask(cboEEPROMwriteBytesNumber.Text)
        PWData_0.Focus()
    End Sub

    Private Sub butEEPROMreadAll_Click(sender As Object, e As EventArgs) Handles butEEPROMreadAll.Click
        Dim lngAddressLow As Long
        Dim lngAddressHigh As Long
        Dim lngNbBytes As Long
        Dim ctl As Control

        For Each ctl In Controls
            ctl.Enabled = False
        Next

        ' Full EEPROM span: 0 to &H1FFF is 8192 bytes, which ST25DV_read splits into BULKDATASIZE
        ' chunks.
        lngAddressLow = 0
        lngAddressHigh = &H1FFF
        lngNbBytes = lngAddressHigh + 1
        ST25DV_read(&HA6, lngAddressLow, lngNbBytes)
        ' firstadress and finishDisplay must be set before displayResults runs, since that call
        ' lists the buffer that ST25DV_read just filled.
        firstadress = lngAddressLow
        finishDisplay = True
        displayResults(ListViewEEPROM, lngNbBytes)

        For Each ctl In Controls
            ctl.Enabled = True
        Next
    End Sub


    Private Sub butEEPROMread_Click(sender As Object, e As EventArgs) Handles butEEPROMread.Click
        Dim lngAddressLow As Long
        Dim lngAddressHigh As Long
        Dim lngNbBytes As Long
        Dim ctl As Control

        For Each ctl In Controls
            ctl.Enabled = False
        Next

        ' The address boxes hold bare hex digits; "&h" is added so CLng parses them as hex, and
        ' any parse error only clears this flag.
        Dim addressesValid As Boolean = True
        Try
            lngAddressLow = CLng("&h" & txtEEPROMreadAddressLow.Text)
            lngAddressHigh = CLng("&h" & txtEEPROMreadAddressHigh.Text)
        Catch ex As Exception
            addressesValid = False
        End Try
        ' Inclusive range: low 10 and high 1F give &H1F - &H10 + 1 = 16 bytes. A high below the
        ' low gives a count under 1 and is rejected.
        lngNbBytes = lngAddressHigh - lngAddressLow + 1
        If Not addressesValid OrElse lngNbBytes < 1 Then
            ' Controls are re-enabled before the message box so the form is usable again when the
            ' handler exits early.
            For Each ctl In Controls
                ctl.Enabled = True
            Next
            MsgBox("Invalid address range")
            Exit Sub
        End If
        ST25DV_read(&HA6, lngAddressLow, lngNbBytes)
        firstadress = lngAddressLow
        finishDisplay = True
        displayResults(ListViewEEPROM, lngNbBytes)

        For Each ctl In Controls
            ctl.Enabled = True
        Next

    End Sub


    '==================================================================
    'RAM
    '==================================================================
    Private Sub butRAMreadAll_Click(sender As Object, e As EventArgs) Handles butRAMreadAll.Click
        Dim lngAddressLow As Long
        Dim lngAddressHigh As Long
        Dim lngNbBytes As Long
        Dim ctl As Control

        For Each ctl In Controls
            ctl.Enabled = False
        Next

        ' The RAM window runs from &H2008 to &H2107 inclusive, which is 256 bytes.
        lngAddressLow = &H2008
        lngAddressHigh = &H2107
        lngNbBytes = lngAddressHigh - lngAddressLow + 1
        ST25DV_read(&HA6, lngAddressLow, lngNbBytes)
        ' Rebase the first address of the listing to 0, so the RAM view numbers its bytes from the
        ' start of the window and not from &H2008.
        firstadress = lngAddressLow - &H2008
        finishDisplay = True
        displayResults(ListViewRAM, lngNbBytes)

        For Each ctl In Controls
            ctl.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Reads lngNbBytes2Read bytes from lngAddressLow in blocks of at most BULKDATASIZE bytes,
    ''' storing one block per tabbufferListView entry, and logs the elapsed time. The device select
    ''' is always sent as "A6", whatever bytDeviceSelect holds.
    ''' </summary>
    Public Sub ST25DV_read(ByVal bytDeviceSelect As Byte, ByVal lngAddressLow As Long, ByVal lngNbBytes2Read As UInt32)
        '// Ex : read 6 bytes from address 0xE
        'lngNbBytes2Read : number of bytes to read
        Dim lngNbByte2ReadTemp As Long

        Dim j As UInt32 = 0
        Dim count As UInt32 = 0

        Dim timeSec As Double

        countermicro(startcount)

        ' tabbufferListView is resized on each call, so it holds only the result of the latest
        ' read.
        ReDim tabbufferListView(lngNbBytes2Read)

        lngNbByte2ReadTemp = lngNbBytes2Read

        Do While lngNbByte2ReadTemp > 0

            Dim nbbytes4Block As UInt32
            ' Cap each request at BULKDATASIZE. If BULKDATASIZE were 256, a read of 600 bytes
            ' would send requests of 256, 256 and 88 bytes.
            If lngNbByte2ReadTemp > BULKDATASIZE Then
                nbbytes4Block = BULKDATASIZE
            Else
                nbbytes4Block = lngNbByte2ReadTemp
            End If


            Dim deviceSelect As String
            Dim addressHex As String
            Dim response As String

            deviceSelect = "A6"
            addressHex = i2hhh(lngAddressLow, 4)
            Dim nbbytes = i2hhh(nbbytes4Block, 4)

            'Read
            response = Nucleo_ST25DV_Read(deviceSelect, addressHex, nbbytes)
            ' A reply is "00" followed by two hex characters per byte; byte j sits at character
            ' j*2+3, so byte 0 is at 3 and byte 1 is at 5.
            If (Mid(response, 1, 2) = "00") Then
                For j = 0 To nbbytes4Block - 1
                    tabbufferListView(count).Initialize()
                    tabbufferListView(count).bufferlistview(j) = CByte("&h" & Mid(response, (j * 2) + 3, 2))
                Next

                ' Address and remaining count only advance on success. On a bad status the loop
                ' ends and the rest of the buffer is left unfilled.
                lngAddressLow = lngAddressLow + nbbytes4Block
                lngNbByte2ReadTemp = lngNbByte2ReadTemp - nbbytes4Block
            Else
                Exit Do
            End If

            ' count indexes the block, so each tabbufferListView entry holds one block of bytes.
            count = count + 1
        Loop

        timeSec = countermicro(stopcount)
        Dim tabString() As String
        ' Format with invariant culture so the split on "." always finds the decimal point. For
        ' example, 1.234567 becomes "1" and "234567", which is logged as "1.23 s".
        tabString = timeSec.ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture).Split(".")
        LogModule.addLineLogWithoutNumber("Complete time of reading : " + tabString(0) + "." + Mid(tabString(1), 1, 2) + " s")
    End Sub

    ''' <summary>
    ''' Sends one read request and returns the reply with spaces removed. The request data is device
    ''' select, address and byte count, concatenated as hex text.
    ''' </summary>
    Private Function Nucleo_ST25DV_Read(ByVal deviceselect As String, ByVal address As String, ByVal bytesNumber As String) As String
        If (_NucleoBoard = True) Then

            ' Clear the old reply first, so that a failed exchange cannot return stale data.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""

            'create frame data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text() = i2hhh(cCMD_ST25DV_Read, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text() = deviceselect + address + bytesNumber

            'create frame command
            Dim frame As String
            ' The frame is built from the two device-address boxes on the connection form, which
            ' must already be filled, followed by the command and data boxes set just above.
            frame = frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            'send and receive frame by communication
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text() = SerialSendReceiveData(frame, (8 + CInt("&h" + bytesNumber)))

        Else
            ' With no board flagged, the reply is left empty, so the caller's check for "00" fails
            ' and nothing is shown.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_Read = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")

    End Function

    ''' <summary>
    ''' Collects the data fields into one hex string and writes it at one or more addresses,
    ''' according to the selected tab, then restores the controls and hides the write panel.
    ''' </summary>
    Private Sub butLaunchWrite_Click(sender As Object, e As EventArgs) Handles butLaunchWrite.Click
        'get parameters from fixed param and put into the current var
        Dim lngAddressLowTemp As Long
        Dim lngAddressHighTemp As Long
        Dim lngNbBytesTemp As Long
        Dim lngSteppingTemp As Long
        Dim addressHex As String
        Dim step2fill As Long

        Dim ctl As Object
        For Each ctl In Controls
            ctl.Enabled = False
        Next

        Dim timeSec As Double

        ' Timing starts before the parameters are parsed, so the logged time covers the whole
        ' write sequence.
        countermicro(startcount)

        If (tabAREAs.SelectedTab.Name = "tabEEPROM") Then
            ' Keep only the low 16 bits of each typed address; for example, "1FFFF" becomes
            ' &HFFFF.
            lngAddressLowTemp = CLng("&h" & txtEEPROMwriteAddressLow.Text) And &HFFFF&
            lngAddressHighTemp = CLng("&h" & txtEEPROMwriteAddressHigh.Text) And &HFFFF&
            lngNbBytesTemp = CLng(cboEEPROMwriteBytesNumber.Text)
            lngSteppingTemp = CLng(cboWriteEEPROMStepping.Text)
        ElseIf (tabAREAs.SelectedTab.Name = "tabRAM") Then
            ' For RAM the low and high addresses are equal, so the loop below, which tests its
            ' condition only after each pass, writes exactly once at &H2008.
            lngAddressLowTemp = &H2008
            lngAddressHighTemp = &H2008
            lngNbBytesTemp = CLng(cboRAMwriteBytesNumber.Text)
            lngSteppingTemp = 0
        End If

        ' step2fill is the index of the last data field to include. For 16 bytes and a gORG of 4
        ' it is 15 \ 4 = 3, so PWData_0 to PWData_3 are joined.
        step2fill = (lngNbBytesTemp - 1) \ gORG

        Dim fullData2Send As String
        Dim nbByte2Write As String
        Dim response As String
        Dim deviceSelect As String

        fullData2Send = ""
        If (step2fill >= 0) Then
            fullData2Send = fullData2Send + PWData_0.Text
        End If
        If (step2fill >= 1) Then
            fullData2Send = fullData2Send + PWData_1.Text
        End If
        If (step2fill >= 2) Then
            fullData2Send = fullData2Send + PWData_2.Text
        End If
        If (step2fill >= 3) Then
            fullData2Send = fullData2Send + PWData_3.Text
        End If
        If (step2fill >= 4) Then
            fullData2Send = fullData2Send + PWData_4.Text
        End If
        If (step2fill >= 5) Then
            fullData2Send = fullData2Send + PWData_5.Text
        End If
        If (step2fill >= 6) Then
            fullData2Send = fullData2Send + PWData_6.Text
        End If
        If (step2fill >= 7) Then
            fullData2Send = fullData2Send + PWData_7.Text
        End If
        If (step2fill >= 8) Then
            fullData2Send = fullData2Send + PWData_8.Text
        End If
        If (step2fill >= 9) Then
            fullData2Send = fullData2Send + PWData_9.Text
        End If
        If (step2fill >= 10) Then
            fullData2Send = fullData2Send + PWData_10.Text
        End If
        If (step2fill >= 11) Then
            fullData2Send = fullData2Send + PWData_11.Text
        End If
        If (step2fill >= 12) Then
            fullData2Send = fullData2Send + PWData_12.Text
        End If
        If (step2fill >= 13) Then
            fullData2Send = fullData2Send + PWData_13.Text
        End If
        If (step2fill >= 14) Then
            fullData2Send = fullData2Send + PWData_14.Text
        End If
        If (step2fill >= 15) Then
            fullData2Send = fullData2Send + PWData_15.Text
        End If

        ' Spaces typed or masked in the fields are removed so that only hex digits are sent.
        fullData2Send = Replace(fullData2Send, " ", "")

        ' The byte count is formatted once and reused for every address written in the loop.
        nbByte2Write = i2hhh(lngNbBytesTemp, 4)

        ' The loop tests its condition at the end, so at least one write is always sent.
        Do
            '------------------------------------------------------------
            deviceSelect = "A6"

            addressHex = i2hhh(lngAddressLowTemp, 4)
            Call addLineLogWithoutNumber("Write address= 0x" + addressHex)

            response = Nucleo_ST25DV_Write(deviceSelect, addressHex, fullData2Send, nbByte2Write)

            ' A non-zero stepping sets the address increment; otherwise writes follow each other.
            ' For example, low 0, high &H40 and 16 bytes with stepping 0 write at 0, &H10, &H20
            ' and &H30.
            If lngSteppingTemp <> 0 Then
                lngAddressLowTemp = lngAddressLowTemp + lngSteppingTemp
            Else
                lngAddressLowTemp = lngAddressLowTemp + lngNbBytesTemp
            End If
        Loop While (lngAddressLowTemp < lngAddressHighTemp)


        timeSec = countermicro(stopcount)
        Dim tabString() As String
        tabString = timeSec.ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture).Split(".")
        LogModule.addLineLogWithoutNumber("Complete time of reading : " + tabString(0) + "." + Mid(tabString(1), 1, 2) + " s")

        For Each ctl In Controls
            ctl.Enabled = True
        Next
        panWriteData.Visible = False
    End Sub

    ''' <summary>
    ''' Same frame layout as Nucleo_ST25DV_Read, with the data hex appended after the byte count.
    ''' The reply is passed through without a status check.
    ''' </summary>
    Private Function Nucleo_ST25DV_Write(ByVal deviceselect As String, ByVal address As String, ByVal data As String, ByVal bytesNumber As String) As String
        If (_NucleoBoard = True) Then

            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""

            'create frame data
            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text() = i2hhh(cCMD_ST25DV_Write, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text() = deviceselect + address + bytesNumber + data

            'create frame command
            Dim frame As String
            frame = frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text + frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text
            'send and receive frame by communication
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text() = SerialSendReceiveData(frame, 7)

        Else
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = ""
            MsgBox("There are no Com Ports detected!")
        End If

        Nucleo_ST25DV_Write = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    Private Sub butREGISTERSreadAll_Click(sender As Object, e As EventArgs) Handles butREGISTERSreadAll.Click
        Dim Control As Control

        Dim lngAddressLow As Long
        Dim lngAddressHigh As Long
        Dim lngNbBytes As Long
        Dim response As String
        Dim deviceSelect As String
        Dim addressHex As String

        For Each Control In Controls
            Control.Enabled() = False
        Next

        ' Clear the value column first, so a failed read leaves blanks and not old values.
        gridStaticREGISTERS.Rows(0).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(1).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(2).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(3).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(4).Cells(2).Value = ""
        gridStaticREGISTERS.Rows(5).Cells(2).Value = ""

        Dim timeSec As Double

        countermicro(startcount)
        ' &H2002 to &H2007 is 6 bytes, matching grid rows 0 to 5.
        lngAddressLow = &H2002
        lngAddressHigh = &H2007
        lngNbBytes = lngAddressHigh - lngAddressLow + 1

        deviceSelect = "A6"
        addressHex = i2hhh(lngAddressLow, 4)
        Dim nbbytes = i2hhh(lngNbBytes, 4)

        response = Nucleo_ST25DV_Read(deviceSelect, addressHex, nbbytes)

        If (Mid(response, 1, 2) = "00") Then
            LogModule.addLineLogWithoutNumber("Read sequence 0k ")
            ' Row n takes the hex pair at character 2n+3, so row 5 reads characters 13 and 14.
            gridStaticREGISTERS.Rows(0).Cells(2).Value = Mid(response, 3, 2)
            gridStaticREGISTERS.Rows(1).Cells(2).Value = Mid(response, 5, 2)
            gridStaticREGISTERS.Rows(2).Cells(2).Value = Mid(response, 7, 2)
            gridStaticREGISTERS.Rows(3).Cells(2).Value = Mid(response, 9, 2)
            gridStaticREGISTERS.Rows(4).Cells(2).Value = Mid(response, 11, 2)
            gridStaticREGISTERS.Rows(5).Cells(2).Value = Mid(response, 13, 2)
        Else
            LogModule.addLineLogWithoutNumber("Read sequence failed ")
        End If


        timeSec = countermicro(stopcount)
        Dim tabString() As String
        tabString = timeSec.ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture).Split(".")
        LogModule.addLineLogWithoutNumber("Complete time of reading : " + tabString(0) + "." + Mid(tabString(1), 1, 2) + " s")

        For Each Control In Controls
            Control.Enabled() = True
        Next

    End Sub

    Private Sub butREGISTERSread_Click(sender As Object, e As EventArgs) Handles butREGISTERSread.Click
        Dim Control As Control

        Dim lngAddressLow As Long
        Dim lngNbBytes As Long

        For Each Control In Controls
            Control.Enabled() = False
        Next

        ' Text that does not parse as hex becomes 0, which the range check below rejects.
        lngAddressLow = If(IsNumeric("&h" & txtREGISTERSreadAddressLow.Text), CLng("&h" & txtREGISTERSreadAddressLow.Text), 0)
        lngNbBytes = 1
        ' Only one of the six addresses shown in the grid is accepted, so the row index computed
        ' below stays between 0 and 5.
        If lngAddressLow < &H2002 OrElse lngAddressLow > &H2007 Then
            For Each Control In Controls
                Control.Enabled() = True
            Next
            MsgBox("Invalid register address")
            Exit Sub
        End If

        ' Row index is the offset from &H2002; for example, &H2005 goes to row 3.
        gridStaticREGISTERS.Rows(lngAddressLow - &H2002).Cells(2).Value = ""

        Dim response As String
        Dim deviceSelect As String
        Dim addressHex As String

        Dim timeSec As Double

        countermicro(startcount)
        deviceSelect = "A6"

        addressHex = i2hhh(lngAddressLow, 4)
        Dim nbbytes = i2hhh(lngNbBytes, 4)

        response = Nucleo_ST25DV_Read(deviceSelect, addressHex, nbbytes)

        If (Mid(response, 1, 2) = "00") Then
            LogModule.addLineLogWithoutNumber("Read sequence 0k ")
            gridStaticREGISTERS.Rows(lngAddressLow - &H2002).Cells(2).Value = Mid(response, 3, 2)
        Else
            LogModule.addLineLogWithoutNumber("Read sequence failed ")
        End If

        timeSec = countermicro(stopcount)
        Dim tabString() As String
        tabString = timeSec.ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture).Split(".")
        LogModule.addLineLogWithoutNumber("Complete time of reading : " + tabString(0) + "." + Mid(tabString(1), 1, 2) + " s")

        For Each Control In Controls
            Control.Enabled() = True
        Next
    End Sub

    Private Sub butCONFIGreadAll_Click(sender As Object, e As EventArgs) Handles butCONFIGreadAll.Click
        Dim Control As Control

        Dim lngAddressLow As Long
        Dim lngAddressHigh As Long
        Dim lngNbBytes As Long
        Dim response As String
        Dim deviceSelect As String
        Dim addressHex As String

        For Each Control In Controls
            Control.Enabled() = False
        Next

        gridStaticSYSTEM.Rows(0).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(1).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(2).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(3).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(4).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(5).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(6).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(7).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(8).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(9).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(10).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(11).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(12).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(13).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(14).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(15).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(16).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(17).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(18).Cells(2).Value = ""
        gridStaticSYSTEM.Rows(19).Cells(2).Value = ""

        Dim timeSec As Double

        countermicro(startcount)
        ' Twenty bytes from address 0, read with device select "AE" instead of "A6", fill grid
        ' rows 0 to 19.
        lngAddressLow = &H0
        lngAddressHigh = &H0 + 19
        lngNbBytes = lngAddressHigh - lngAddressLow + 1
        deviceSelect = "AE"
        addressHex = i2hhh(lngAddressLow, 4)
        Dim nbbytes = i2hhh(lngNbBytes, 4)

        response = Nucleo_ST25DV_Read(deviceSelect, addressHex, nbbytes)

        If (Mid(response, 1, 2) = "00") Then
            LogModule.addLineLogWithoutNumber("Read sequence 0k ")
            ' Row n takes the hex pair at character 2n+3, so row 19 reads characters 41 and 42.
            gridStaticSYSTEM.Rows(0).Cells(2).Value = Mid(response, 3, 2)
            gridStaticSYSTEM.Rows(1).Cells(2).Value = Mid(response, 5, 2)
            gridStaticSYSTEM.Rows(2).Cells(2).Value = Mid(response, 7, 2)
            gridStaticSYSTEM.Rows(3).Cells(2).Value = Mid(response, 9, 2)
            gridStaticSYSTEM.Rows(4).Cells(2).Value = Mid(response, 11, 2)
            gridStaticSYSTEM.Rows(5).Cells(2).Value = Mid(response, 13, 2)
            gridStaticSYSTEM.Rows(6).Cells(2).Value = Mid(response, 15, 2)
            gridStaticSYSTEM.Rows(7).Cells(2).Value = Mid(response, 17, 2)
            gridStaticSYSTEM.Rows(8).Cells(2).Value = Mid(response, 19, 2)
            gridStaticSYSTEM.Rows(9).Cells(2).Value = Mid(response, 21, 2)
            gridStaticSYSTEM.Rows(10).Cells(2).Value = Mid(response, 23, 2)
            gridStaticSYSTEM.Rows(11).Cells(2).Value = Mid(response, 25, 2)
            gridStaticSYSTEM.Rows(12).Cells(2).Value = Mid(response, 27, 2)
            gridStaticSYSTEM.Rows(13).Cells(2).Value = Mid(response, 29, 2)
            gridStaticSYSTEM.Rows(14).Cells(2).Value = Mid(response, 31, 2)
            gridStaticSYSTEM.Rows(15).Cells(2).Value = Mid(response, 33, 2)
            gridStaticSYSTEM.Rows(16).Cells(2).Value = Mid(response, 35, 2)
            gridStaticSYSTEM.Rows(17).Cells(2).Value = Mid(response, 37, 2)
            gridStaticSYSTEM.Rows(18).Cells(2).Value = Mid(response, 39, 2)
            gridStaticSYSTEM.Rows(19).Cells(2).Value = Mid(response, 41, 2)
        Else
            LogModule.addLineLogWithoutNumber("Read sequence failed ")
        End If


        timeSec = countermicro(stopcount)
        Dim tabString() As String
        tabString = timeSec.ToString("0.000000", System.Globalization.CultureInfo.InvariantCulture).Split(".")
        LogModule.addLineLogWithoutNumber("Complete time of reading : " + tabString(0) + "." + Mid(tabString(1), 1, 2) + " s")

        For Each Control In Controls
            Control.Enabled() = True
        Next

    End Sub

    Private Sub gridStaticSYSTEM_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridStaticSYSTEM.CellContentClick

    End Sub
End Class
