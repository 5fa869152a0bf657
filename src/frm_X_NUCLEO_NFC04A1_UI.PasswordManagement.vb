' Drives the password, dynamic-register-bit and NDEF-format parts of the form. The display
' handlers call EnableButtons(False), re-enable only the controls of the panel they open, and show
' it. The present and write handlers strip spaces from the password, pass it to
' Nucleo_ST25DV_PRESENTPASSWORD or Nucleo_ST25DV_WRITEPASSWORD, judge the outcome only by the
' status text on frm_X_NUCLEO_CONNECTION ("80" counts as success), then close the panel and call
' EnableButtons(True). ADDRESS_MANAGEMENT_ON_DYNAMICREGISTERS and the present handler both spread
' a two-digit register value from a grid cell over an eight-row bits grid through BitValue, one
' row per bit index. The NDEF radio-button handlers clear one another by hand and switch which
' entry panels and fields are visible.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

#Region "PASSWORD : GUI"
    ''' <summary>
    ''' Sets up the address box and the shared bits grid for the register row iSelectedRow (0 to 7),
    ''' then shows that row's value bit by bit. Row n gets address 8192 + n, so row 3 shows
    ''' i2hhh(8195, 4). Each bit-mapped row writes eight names into column 1 of the bits grid, one
    ''' per bit index from 0 to 7. Rows 1 and 7 get no names and keep the grid hidden.
    ''' </summary>
    Private Sub ADDRESS_MANAGEMENT_ON_DYNAMICREGISTERS(ByVal iSelectedRow As Integer)

        Dim iRow As Integer
        ' Stays False for row 1, row 7 and any other index, and that hides the arrow and the bits
        ' grid below.
        Dim ProcessDataBit As Boolean = False

        ' Resets the address colour each time the selection changes, so a colour set earlier does
        ' not carry over to the new row.
        txtDynamicREGISTERSaddress.ForeColor = DefaultForeColor

        'What register is selected?
        Select Case iSelectedRow

            ' Row 0 to address 8192. The names written to column 1 stay in the grid until another
            ' bit-mapped row overwrites them.
            Case 0
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8192, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "RF_USER_EN"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "RF_ACTIVITY_EN"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "RF_INTERRUPT_EN"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "FIELD_CHNAGE_EN"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "RF_PUT_MSG_EN"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RF_GET_MSG_ENn"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "RF_WRITE_EN"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "GPO_EN"

            ' Row 1 has no bit names. ProcessDataBit is set False, so the arrow and bits grid are
            ' hidden below.
            Case 1
                ProcessDataBit = False
                txtDynamicREGISTERSaddress.Text = i2hhh(8193, 4)
                gridDynamicREGISTERSbits.Visible = False

            Case 2
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8194, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "EH_EN"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "EH_ON"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "FIELD_ON"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "VCC_ON"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "RFU"

            Case 3
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8195, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "RF_DISABLE"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "RF_SLEEP"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "RFU"

            ' Row 4 has only one named bit, at index 0. The other seven rows show "RFU".
            Case 4
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8196, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "I2C_SSO"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "RFU"

            Case 5
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8197, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "RF_USER"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "RF_ACTIVITY"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "RF_INTERRUPT"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "FIELD_FALLING"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "FIELD_RISING"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RF_PUT_MSG"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "RF_GET_MSG"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "RF_WRITE"

            Case 6
                ProcessDataBit = True
                txtDynamicREGISTERSaddress.Text = i2hhh(8198, 4)
                gridDynamicREGISTERSbits.Visible = True
                gridDynamicREGISTERSbits.Rows(0).Cells(1).Value = "MB_EN"
                gridDynamicREGISTERSbits.Rows(1).Cells(1).Value = "HOST_PUT_MSG"
                gridDynamicREGISTERSbits.Rows(2).Cells(1).Value = "RF_PUT_MSG"
                gridDynamicREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridDynamicREGISTERSbits.Rows(4).Cells(1).Value = "HOST_MISS_MSG"
                gridDynamicREGISTERSbits.Rows(5).Cells(1).Value = "RF_MISS_MSG"
                gridDynamicREGISTERSbits.Rows(6).Cells(1).Value = "HOST_CURRENT_MSG"
                gridDynamicREGISTERSbits.Rows(7).Cells(1).Value = "RF_CURRENT_MSG"

            ' ProcessDataBit keeps its False default here, so this row is shown only as a whole
            ' value with no bit breakdown.
            Case 7
                txtDynamicREGISTERSaddress.Text = i2hhh(8199, 4)
                gridDynamicREGISTERSbits.Visible = False

            ' For an index outside 0 to 7 the address box is not updated and keeps its previous
            ' text. Only the grid is hidden.
            Case Else
                gridDynamicREGISTERSbits.Visible = False

        End Select

        'Draw  an arrow indicating that data are hold in subsequent boxes
        If ProcessDataBit AndAlso (gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value <> "") Then
            ' This branch runs only when the row is bit-mapped and its column 2 holds text.
            ' Because AndAlso short-circuits, gridDynamicREGISTERS.Rows is never indexed for rows
            ' 1, 7 or an out-of-range index.
            pictDynamicREGISTERSarrow.Visible = True
            ' For row 6 the bits grid is placed at row 5's height while the arrow stays at row 6.
            ' Every other row puts both at the same height.
            If iSelectedRow = 6 Then
                iRow = 5
            Else
                iRow = iSelectedRow
            End If

            ' Each register row is 22 pixels below the previous one, starting at 55. Row 6 puts
            ' the arrow at 55 + 22 * 6 = 187 and the grid at 55 + 22 * 5 = 165.
            pictDynamicREGISTERSarrow.Top = 55 + 22 * iSelectedRow
            gridDynamicREGISTERSbits.Visible = True
            gridDynamicREGISTERSbits.Top = 55 + 22 * iRow

            ' The row's text in column 2 gets the "&h" prefix and is passed to BitValue with bit
            ' index 0 to 7. The result for index n goes into column 2 of bits-grid row n, next to
            ' the name set above.
            gridDynamicREGISTERSbits.Rows(0).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 0).ToString
            gridDynamicREGISTERSbits.Rows(1).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 1).ToString
            gridDynamicREGISTERSbits.Rows(2).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 2).ToString
            gridDynamicREGISTERSbits.Rows(3).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 3).ToString
            gridDynamicREGISTERSbits.Rows(4).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 4).ToString
            gridDynamicREGISTERSbits.Rows(5).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 5).ToString
            gridDynamicREGISTERSbits.Rows(6).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 6).ToString
            gridDynamicREGISTERSbits.Rows(7).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS.Rows(iSelectedRow).Cells(2).Value), 7).ToString

        Else
            ' Clears every bit value, so bits from an earlier selection do not reappear the next
            ' time the grid is shown.
            pictDynamicREGISTERSarrow.Visible = False
            gridDynamicREGISTERSbits.Visible = False
            gridDynamicREGISTERSbits.Rows(0).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(1).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(2).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(3).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(4).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(5).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(6).Cells(2).Value = ""
            gridDynamicREGISTERSbits.Rows(7).Cells(2).Value = ""
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Locks the rest of the form with EnableButtons(False), then enables and shows only the
    ''' static-register write panel, its data box and its write and cancel buttons. Enabled is set
    ''' after the EnableButtons call, so the panel is usable even though the panels around it are
    ''' locked.
    ''' </summary>
    Private Sub butDisplayWriteStaticREGISTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisplayWriteStaticREGISTER.Click

        EnableButtons(False)
        panWriteDataStaticREGISTER.Enabled = True
        butStaticREGISTERwrite.Enabled = True
        butCancelStaticREGISTERwrite.Enabled = True
        txtStaticREGISTERdataWrite.Enabled = True

        panWriteDataStaticREGISTER.Visible = True
        butStaticREGISTERwrite.Visible = True
        butCancelStaticREGISTERwrite.Visible = True
        txtStaticREGISTERdataWrite.Visible = True

    End Sub

    ''' <summary>
    ''' Opens the shared password panel in present mode. Everything else is locked first. Then the
    ''' panel, the auto-fill label and mask, the present and cancel buttons, and the password field
    ''' are turned back on.
    ''' </summary>
    Private Sub butDisplayPresentPASSWORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisplayPresentPASSWORD.Click

        EnableButtons(False)
        panPresentWriteDataPASSWORD.Enabled = True
        lblAutoFillPASSWORD.Enabled = True
        mskFillPASSWORD.Enabled = True

        butPresentPASSWORD.Enabled = True
        butCancelPresentWritePASSWORD.Enabled = True
        PWDataPASSWORD_0.Enabled = True

        panPresentWriteDataPASSWORD.Visible = True
        butPresentPASSWORD.Visible = True
        butCancelPresentWritePASSWORD.Visible = True

        ' The mask field is reset before PASSWORDPresentWriteMask runs. That shows the write button,
        ' which present mode then hides. Focus is set last, once the field is enabled.
        mskFillPASSWORD.Text = "__"
        PASSWORDPresentWriteMask()
        butWritePASSWORD.Visible = False
        PWDataPASSWORD_0.Focus()

    End Sub

    ''' <summary>
    ''' Opens the same password panel in write mode. The present button is hidden before the panel
    ''' is shown, so only the write and cancel actions are offered.
    ''' </summary>
    Private Sub butDisplayWritePASSWORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisplayWritePASSWORD.Click

        EnableButtons(False)
        panPresentWriteDataPASSWORD.Enabled = True
        lblAutoFillPASSWORD.Enabled = True
        mskFillPASSWORD.Enabled = True

        butWritePASSWORD.Enabled = True
        butCancelPresentWritePASSWORD.Enabled = True
        PWDataPASSWORD_0.Enabled = True

        butPresentPASSWORD.Visible = False
        panPresentWriteDataPASSWORD.Visible = True
        butWritePASSWORD.Visible = True
        butCancelPresentWritePASSWORD.Visible = True

        ' The mask is reset to "__" and PASSWORDPresentWriteMask runs again. In this mode the
        ' write button is left visible afterwards, and focus goes to the password field last.
        mskFillPASSWORD.Text = "__"
        PASSWORDPresentWriteMask()
        PWDataPASSWORD_0.Focus()

    End Sub

    ''' <summary>
    ''' Sends the password typed in PWDataPASSWORD_0 to the tag as a new password. The write counts
    ''' as successful only when the connection form's status text is exactly "80". Either way the
    ''' panel closes and the form's controls are turned back on.
    ''' </summary>
    Private Sub butWritePASSWORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWritePASSWORD.Click

        Dim RESULT, txtResults(), SecurityPassword As String
        Dim dElapsed As Double

        ' Starts the microsecond counter. It is stopped with stopcount after the exchange, so
        ' dElapsed covers the whole write and its logging.
        countermicro(startcount)

        ' Eight password bytes. With integer division, (8 - 1) \ gMemoryOrganisation gives 1 if
        ' gMemoryOrganisation is 4, and 0 if it is 8.
        Dim lNbBytes As Long = 8
        Dim lLastBlock As Long = (lNbBytes - 1) \ gMemoryOrganisation

        'Secure password
        SecurityPassword = PWDataPASSWORD_0.Text
        ' All spaces are removed before sending, so "01 02 03 04 05 06 07 08" becomes a
        ' 16-character hex string.
        SecurityPassword = Replace(SecurityPassword, " ", "")

        'Write password
        'PASSWORD writing when sending password  1               
        addLineLog("WRITE PASSWORD ******** :")
        ' The returned string is not read. The outcome is taken only from
        ' frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus, which must be filled in by the time this
        ' call returns.
        RESULT = Nucleo_ST25DV_WRITEPASSWORD(SecurityPassword)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Write password Ok")
            lblI2CcommunicationStatus.Text = "OK"
        Else
            ' Any status other than "80" is passed to DisplayLog_ErrorDetected, and its return
            ' value becomes the status label. The password-register arrow is hidden so no earlier
            ' value looks current.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            pictDynamicREGISTERSarrow_PASSWORD.Visible = False
        End If


        '***********************************************************************************************************
        dElapsed = countermicro(stopcount)
        Dim words As String() = dElapsed.ToString.Split(New Char() {"."c})


        ' Runs on success and on failure alike. The panel is hidden and EnableButtons(True) undoes
        ' the lock set by the display handler.
        panPresentWriteDataPASSWORD.Visible = False
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' Presents the typed password to the tag. On success the first two characters of the reply are
    ''' taken as the I2C_SSO register value, logged, stored in the password register grid, and
    ''' spread over the I2C_SSO bits grid.
    ''' </summary>
    Private Sub butPresentPASSWORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPresentPASSWORD.Click

        Dim RESULT, txtResults(), sI2C_SSO, SecurityPassword As String
        Dim dElapsed As Double

        countermicro(startcount)

        Dim lNbBytes As Long = 8
        Dim lLastBlock As Long = (lNbBytes - 1) \ gMemoryOrganisation

        'Secure password
        SecurityPassword = PWDataPASSWORD_0.Text
        ' Spaces are stripped the same way as in the write handler, so both handlers send the same
        ' string for the same input.
        SecurityPassword = Replace(SecurityPassword, " ", "")

        'Read out password register
        'to verify that write was good and it sending password 
        addLineLog("PRESENT PASSWORD ******** :")
        ' Only the status text "80" counts as success. The reply string RESULT is read only on
        ' that path.
        RESULT = Nucleo_ST25DV_PRESENTPASSWORD(SecurityPassword)
        If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
            addLineLogWithoutNumber("> Present password Ok")
            lblI2CcommunicationStatus.Text = "OK"
            ' Mid is 1-based, so a reply "01..." gives sI2C_SSO = "01". A reply shorter than two
            ' characters gives whatever characters it has.
            sI2C_SSO = (Mid(RESULT, 1, 2))
            addLineLogWithoutNumber("> Read out I2C_SSO register = 0x" & sI2C_SSO)

            ' The value is stored in the grid first. The bit expansion below reads it back from
            ' this cell, not from sI2C_SSO.
            gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value = Mid(RESULT, 1, 2)
            pictDynamicREGISTERSarrow_PASSWORD.Visible = True

            gridDynamicREGISTERSbits_I2CSSO.Visible = True
            ' Same expansion as in the dynamic-register view. The result for bit index n goes into
            ' column 2 of I2C_SSO bits row n.
            gridDynamicREGISTERSbits_I2CSSO.Rows(0).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 0).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(1).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 1).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(2).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 2).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(3).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 3).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(4).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 4).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(5).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 5).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(6).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 6).ToString
            gridDynamicREGISTERSbits_I2CSSO.Rows(7).Cells(2).Value = BitValue(("&h" & gridDynamicREGISTERS_PASSWORD.Rows(0).Cells(2).Value), 7).ToString

        Else
            ' On failure the arrow and bits grid are hidden and all eight bit cells are cleared.
            ' The value cell in gridDynamicREGISTERS_PASSWORD keeps its previous content.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
            pictDynamicREGISTERSarrow_PASSWORD.Visible = False
            gridDynamicREGISTERSbits_I2CSSO.Visible = False
            gridDynamicREGISTERSbits_I2CSSO.Rows(0).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(1).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(2).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(3).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(4).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(5).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(6).Cells(2).Value = ""
            gridDynamicREGISTERSbits_I2CSSO.Rows(7).Cells(2).Value = ""
        End If

        '***********************************************************************************************************
        dElapsed = countermicro(stopcount)
        Dim words As String() = dElapsed.ToString.Split(New Char() {"."c})

        ' The panel closes and controls are turned back on whatever the outcome, just as in the
        ' write handler.
        panPresentWriteDataPASSWORD.Visible = False
        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' Disables and hides every control of the password panel, including both the write and present
    ''' buttons, whichever mode opened it. Then EnableButtons(True) turns the rest of the form back
    ''' on.
    ''' </summary>
    Private Sub butCancelPresentWritePASSWORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancelPresentWritePASSWORD.Click

        panPresentWriteDataPASSWORD.Enabled = False
        lblAutoFillPASSWORD.Enabled = False
        mskFillPASSWORD.Enabled = False

        butWritePASSWORD.Enabled = False
        butPresentPASSWORD.Enabled = False
        butCancelPresentWritePASSWORD.Enabled = False
        PWDataPASSWORD_0.Enabled = False

        panPresentWriteDataPASSWORD.Visible = False
        butWritePASSWORD.Visible = False
        butPresentPASSWORD.Visible = False
        butCancelPresentWritePASSWORD.Visible = False

        EnableButtons(True)

    End Sub

    ''' <summary>
    ''' Switches the Enabled state of the EEPROM, FTM, dynamic-register, static-register, RF-info
    ''' and password groups, plus the I2C_SSO read and GPO/LPD pin buttons, all at once. The
    ''' password present/write panel and the static-register write controls are not in this list.
    ''' That is why the display handlers can lock the form and then re-enable only their own panel.
    ''' Each lock with False needs a matching call with True, as the action and cancel handlers
    ''' make.
    ''' </summary>
    Public Sub EnableButtons(ByVal status As Boolean)

        panEEPROM.Enabled = status
        butEEPROMreadAll.Enabled = status
        butEEPROMread.Enabled = status
        butDisplayWriteEEPROM.Enabled = status
        txtEEPROMreadAddressLow.Enabled = status
        txtEEPROMreadAddressHigh.Enabled = status
        txtEEPROMwriteAddressLow.Enabled = status
        txtEEPROMwriteAddressHigh.Enabled = status

        panFTM.Enabled = status
        butFTMlengthread.Enabled = status
        butFTMread.Enabled = status
        butDisplayWriteFTM.Enabled = status
        cboFTMwriteBytesNumber.Enabled = status
        txtFTMaddressLow.Enabled = status
        txtFTMaddressHigh.Enabled = status

        butReadDynamicRegister_MB_CTRL.Enabled = status
        gridDynamicRegister_MB_CTRL.Enabled = status
        panDynamicREGISTERS.Enabled = status
        butDynamicREGISTERSreadAll.Enabled = status
        butDynamicREGISTERSread.Enabled = status
        butDisplayWriteDynamicREGISTER.Enabled = status
        gridDynamicREGISTERS.Enabled = status
        pictDynamicREGISTERSarrow.Enabled = status
        gridDynamicREGISTERSbits.Enabled = status

        panStaticREGISTERS.Enabled = status
        butStaticREGISTERSreadAll.Enabled = status
        butStaticREGISTERSread.Enabled = status
        butDisplayWriteStaticREGISTER.Enabled = status
        gridStaticREGISTERS.Enabled = status
        pictStaticREGISTERSarrow.Enabled = status
        gridStaticREGISTERSbits.Enabled = status

        panRFINFOS.Enabled = status
        butStaticREGISTERSRFinfosReadAll.Enabled = status
        gridStaticREGISERTSRFInfos.Enabled = status

        panPASSWORD.Enabled = status
        butDisplayPresentPASSWORD.Enabled = status
        butDisplayWritePASSWORD.Enabled = status

        butDynamicREGISTERSread_I2CSSO.Enabled = status
        but_ReadGPOpin.Enabled = status
        but_ResetLPDpin.Enabled = status
        but_SetLPDpin.Enabled = status

    End Sub

#Region "GENERATE AN NDEF FILE TO WRITE INTO DYNAMIC MEMORY : EVENTS"

    ''' <summary>
    ''' Acts on the Checked = True edge only. Clearing the other format buttons raises their
    ''' CheckedChanged with Checked = False, which their handlers ignore, so the calls do not
    ''' recurse. Text mode shows the shared text/URI/smart-poster panel with only the text fields.
    ''' </summary>
    Private Sub rdbNDEFformatText_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatText.CheckedChanged
        If rdbNDEFformatText.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False

            panNDEFproprietary.Visible = False

            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False

            lblPleaseTypeText.Visible = True
            txtNdefMessageText.Visible = True
            lblPleaseTypeUri.Visible = False
            txtNdefMessageUri.Visible = False
            lblUriPrefix.Visible = False
            lstListOfUriPrefix.Visible = False
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' URI mode uses the same shared panel as text mode, but shows the URI field, prefix label and
    ''' prefix list, and hides the text field.
    ''' </summary>
    Private Sub rdbNDEFformatUri_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatUri.CheckedChanged
        If rdbNDEFformatUri.Checked = True Then
            rdbNDEFformatText.Checked = False
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False

            panNDEFproprietary.Visible = False

            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False

            lblPleaseTypeText.Visible = False
            txtNdefMessageText.Visible = False
            lblPleaseTypeUri.Visible = True
            txtNdefMessageUri.Visible = True
            lblUriPrefix.Visible = True
            lstListOfUriPrefix.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Jumps to the tab at index 10 of tabAREAs. The target depends on the tab order, so adding or
    ''' reordering tabs changes where this lands.
    ''' </summary>
    Private Sub butViewNDEFfile2Write_Click(sender As Object, e As EventArgs) Handles butViewNDEFfile2Write.Click
        tabAREAs.SelectTab(10)
    End Sub

    ''' <summary>
    ''' Restores the format-selection view, with the preparation panel hidden, the option panel
    ''' shown and every format panel hidden. Then it rebuilds the panel for whichever format is
    ''' still selected.
    ''' </summary>
    Private Sub butReturnToMessagePreparation_Click(sender As Object, e As EventArgs) Handles butReturnToMessagePreparation.Click
        panNDEFpreparation.Visible = False
        butAddRecordToNDEFfile.Visible = True
        panNDEFformatOptions.Visible = True
        butReturnToMessagePreparation.Visible = False
        butViewNDEFfile2Write.Visible = True
        panNDEFproprietary.Visible = False
        panNDEFvcard.Visible = False
        panNDEFMIME.Visible = False
        panNDEFTextUriSmartPoster.Visible = False
        panNDEFBTPairing.Visible = False
        panNDEFMIMEvarious.Visible = False

        ' Checked is set to False first, so that PerformClick, which re-checks the button, is a
        ' real change and raises CheckedChanged again. That handler then makes its panels visible
        ' again. In the handlers shown here, re-checking one format clears the others, so the
        ' later tests find them False.
        If rdbNDEFformatText.Checked = True Then
            rdbNDEFformatText.Checked = False
            rdbNDEFformatText.PerformClick()
        End If
        If rdbNDEFformatUri.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatUri.PerformClick()
        End If
        If rdbNDEFformatSmartPoster.Checked = True Then
            rdbNDEFformatSmartPoster.Checked = False
            rdbNDEFformatSmartPoster.PerformClick()
        End If
        If rdbNDEFformatMIMEvcard.Checked = True Then
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEvcard.PerformClick()
        End If
        If rdbNDEFformatMIMEBTpairing.Checked = True Then
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEBTpairing.PerformClick()
        End If
        If rdbNDEFformatMIMEmedia.Checked = True Then
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEmedia.PerformClick()
        End If
        If rdbNDEFformatMIMEvarious.Checked = True Then
            rdbNDEFformatMIMEvarious.Checked = False
            rdbNDEFformatMIMEvarious.PerformClick()
        End If
        If rdbNDEFformatMIMEproprietary.Checked = True Then
            rdbNDEFformatMIMEproprietary.Checked = False
            rdbNDEFformatMIMEproprietary.PerformClick()
        End If


    End Sub

    ''' <summary>
    ''' Smart-poster mode shows both the text and the URI fields, with the prefix list, on the
    ''' shared panel. It relies on the same Checked = True guard as the text and URI handlers.
    ''' </summary>
    Private Sub rdbNDEFformatSmartPoster_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNDEFformatSmartPoster.CheckedChanged
        If rdbNDEFformatSmartPoster.Checked = True Then
            rdbNDEFformatUri.Checked = False
            rdbNDEFformatText.Checked = False
            rdbNDEFformatMIMEvcard.Checked = False
            rdbNDEFformatMIMEBTpairing.Checked = False
            rdbNDEFformatMIMEmedia.Checked = False
            rdbNDEFformatMIMEvarious.Checked = False


            panNDEFproprietary.Visible = False
            panNDEFvcard.Visible = False
            panNDEFMIME.Visible = False
            panNDEFTextUriSmartPoster.Visible = True
            panNDEFBTPairing.Visible = False
            panNDEFMIMEvarious.Visible = False

            lblPleaseTypeText.Visible = True
            txtNdefMessageText.Visible = True
            lblPleaseTypeUri.Visible = True
            txtNdefMessageUri.Visible = True
            lblUriPrefix.Visible = True
            lstListOfUriPrefix.Visible = True
            butAddRecordToNDEFfile.Visible = True
            butViewNDEFfile2Write.Visible = True

        End If
    End Sub

#End Region

End Class
