Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    '***************************************************************************************
    'EEPROM & FTM
    '***************************************************************************************
    Private Sub lstReadEEPROMView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstReadEEPROMView.KeyDown
        ' The list shows a 16-row window of memory lines, from EEPROM_ligne_courante to
        ' EEPROM_ligne_courante + 15. Each row is a hex address, three spaces, then the Contenu
        ' text of that line. Every key that moves the window clears the list and rebuilds all 16
        ' rows. The base address comes from the top row on screen, so the list itself is where the
        ' address mapping is read back from.
        Dim decoup() As String
        ' The address given to the top row of the rebuilt window. Row k then gets valeur_travail +
        ' k * gMemoryOrganisation before masking.
        Dim valeur_travail As Long
        Dim address As String
        Dim addressdepart As Long
        Dim i As Long
        Dim pavehaut As Byte
        Dim selectionedindex As Integer

        ' Needs at least one row in the list. The part before the first three spaces must be hex,
        ' or CLng raises.
        decoup = Split(lstReadEEPROMView.Items(0), "   ", 2)
        ' Lines are gMemoryOrganisation address units apart. Example: with gMemoryOrganisation 4,
        ' a top row of 0010 and EEPROM_ligne_courante 5, addressdepart = &H10 - 4 * 4 = 0.
        addressdepart = CLng("&h" & decoup(0)) - (gMemoryOrganisation * (EEPROM_ligne_courante - 1))
        Select Case e.KeyCode
            Case Keys.End
                ' Moves the window so its last row is line Size. Nothing happens if the window is
                ' already at or past that point.
                If EEPROM_ligne_courante < EEPROMmemory.Size - 15 Then
                    EEPROM_ligne_courante = EEPROMmemory.Size - 15
                    lstReadEEPROMView.Items.Clear()
                    lstReadEEPROMView.Refresh()
                    valeur_travail = addressdepart + gMemoryOrganisation * (EEPROM_ligne_courante - 1)
                    For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                        ' And binds weaker than + and *, so the whole sum is masked, keeping only
                        ' the bits set in glngAddMax.
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                    Next
                End If
            Case Keys.Right, Keys.Down
                ' Scrolls only when the selection is already on the bottom row. Elsewhere the list
                ' box moves the selection itself.
                If lstReadEEPROMView.SelectedIndex = 15 Then
                    ' Scrolls by one only if a line after the current window exists (new last row
                    ' ligne + 16 <= Size).
                    If ((EEPROM_ligne_courante + 16) <= EEPROMmemory.Size) Then
                        ' The list is rebuilt only when there is a line to scroll to. Either way,
                        ' the bottom row is reselected afterwards.
                        lstReadEEPROMView.Items.Clear()
                        lstReadEEPROMView.Refresh()
                        EEPROM_ligne_courante = EEPROM_ligne_courante + 1
                        ' The new top row is the old top row's line plus one, so its address is
                        ' one line's width further on.
                        valeur_travail = CLng("&h" & decoup(0)) + gMemoryOrganisation
                        For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                            address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                            lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                        Next
                    End If
                    ' Items.Clear drops the selection, so the bottom row is selected again.
                    lstReadEEPROMView.SelectedIndex = 15
                End If
            Case Keys.PageDown
                ' Saved before Items.Clear, which drops the selection.
                selectionedindex = lstReadEEPROMView.SelectedIndex
                ' A page move needs at least one line beyond the current window. Otherwise the
                ' list is left as it is.
                If ((EEPROM_ligne_courante + 16) <= EEPROMmemory.Size) Then
                    lstReadEEPROMView.Items.Clear()
                    lstReadEEPROMView.Refresh()
                    If (EEPROM_ligne_courante <= (EEPROMmemory.Size - 32)) Then
                        EEPROM_ligne_courante = EEPROM_ligne_courante + 16
                        ' Sixteen lines on from the old top row's address.
                        valeur_travail = CLng("&h" & decoup(0)) + 16 * gMemoryOrganisation
                    Else
                        EEPROM_ligne_courante = EEPROMmemory.Size - 15
                        ' The step is shorter than a full page here, so the address is rebuilt
                        ' from addressdepart instead of being offset from the old top row.
                        valeur_travail = (addressdepart + (gMemoryOrganisation - pavehaut) * (EEPROM_ligne_courante - 1))
                    End If
                    For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                    Next
                End If
                ' Restores the row position the selection had before the list was rebuilt.
                lstReadEEPROMView.SelectedIndex = selectionedindex
            Case Keys.Left, Keys.Up
                ' Scrolls up only when the selection is on the top row. On other rows the list box
                ' moves the selection itself.
                If lstReadEEPROMView.SelectedIndex = 0 Then
                    If EEPROM_ligne_courante > 1 Then
                        lstReadEEPROMView.Items.Clear()
                        lstReadEEPROMView.Refresh()
                        EEPROM_ligne_courante = EEPROM_ligne_courante - 1
                        ' One line's width before the old top row's address, mirroring the Down
                        ' case.
                        valeur_travail = CLng("&h" & decoup(0)) - gMemoryOrganisation
                        For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                            address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                            lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                        Next
                    End If
                    lstReadEEPROMView.SelectedIndex = 0
                End If
            Case Keys.PageUp
                selectionedindex = lstReadEEPROMView.SelectedIndex
                If (EEPROM_ligne_courante > 1) Then
                    lstReadEEPROMView.Items.Clear()
                    lstReadEEPROMView.Refresh()
                    If (EEPROM_ligne_courante > 16) Then
                        EEPROM_ligne_courante = EEPROM_ligne_courante - 16
                        valeur_travail = (CLng("&h" & decoup(0))) - (16 * gMemoryOrganisation)
                    Else
                        EEPROM_ligne_courante = 1
                        ' With the line set to 1 the product is zero, so this is addressdepart
                        ' itself.
                        valeur_travail = addressdepart - (gMemoryOrganisation * (EEPROM_ligne_courante - 1))
                    End If
                    For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                    Next
                End If
                ' If nothing was selected, the saved value is -1, and setting it back leaves the
                ' list with no selection.
                lstReadEEPROMView.SelectedIndex = selectionedindex
            Case Keys.Home
                If EEPROM_ligne_courante <> 1 Then
                    EEPROM_ligne_courante = 1
                    lstReadEEPROMView.Items.Clear()
                    lstReadEEPROMView.Refresh()
                    valeur_travail = addressdepart + gMemoryOrganisation * (EEPROM_ligne_courante - 1)
                    For i = EEPROM_ligne_courante To (EEPROM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - EEPROM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadEEPROMView.Items.Add(address & "   " & EEPROMmemory.Contenu(i))
                    Next
                End If
        End Select
    End Sub

    Private Sub lstReadFTMView_DblClick()
        Dim Objet As New DataObject
        Objet.SetData(DataFormats.Text, "hello")
        Clipboard.SetDataObject(Objet)
    End Sub

    ''' <summary>
    ''' Same paging rules and row format as the EEPROM view, applied to FTMmemory and
    ''' FTM_ligne_courante.
    ''' </summary>
    Private Sub lstReadFTMView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstReadFTMView.KeyDown
        ' This handler keeps its own position in FTM_ligne_courante and never touches the EEPROM
        ' window. It shares gMemoryOrganisation, glngAddMax and gAddressFormat with that view.
        Dim decoup() As String
        Dim valeur_travail As Long
        Dim address As String
        Dim addressdepart As Long
        Dim i As Long
        Dim pavehaut As Byte
        Dim selectionedindex As Integer

        ' Needs at least one row in the list, and the first field must be hex.
        decoup = Split(lstReadFTMView.Items(0), "   ", 2)
        ' Same derivation as the EEPROM view, but based on FTM_ligne_courante.
        addressdepart = CLng("&h" & decoup(0)) - (gMemoryOrganisation * (FTM_ligne_courante - 1))
        Select Case e.KeyCode
            Case Keys.End
                If FTM_ligne_courante < FTMmemory.Size - 15 Then
                    FTM_ligne_courante = FTMmemory.Size - 15
                    lstReadFTMView.Items.Clear()
                    lstReadFTMView.Refresh()
                    valeur_travail = addressdepart + gMemoryOrganisation * (FTM_ligne_courante - 1)
                    For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                    Next
                End If
            Case Keys.Right, Keys.Down
                If lstReadFTMView.SelectedIndex = 15 Then
                    ' The new last line, FTM_ligne_courante + 16, must still exist in FTMmemory.
                    If ((FTM_ligne_courante + 16) <= FTMmemory.Size) Then
                        lstReadFTMView.Items.Clear()
                        lstReadFTMView.Refresh()
                        FTM_ligne_courante = FTM_ligne_courante + 1
                        valeur_travail = CLng("&h" & decoup(0)) + gMemoryOrganisation
                        For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                            address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                            lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                        Next
                    End If
                    lstReadFTMView.SelectedIndex = 15
                End If
            Case Keys.PageDown
                selectionedindex = lstReadFTMView.SelectedIndex
                If ((FTM_ligne_courante + 16) <= FTMmemory.Size) Then
                    lstReadFTMView.Items.Clear()
                    lstReadFTMView.Refresh()
                    If (FTM_ligne_courante <= (FTMmemory.Size - 32)) Then
                        FTM_ligne_courante = FTM_ligne_courante + 16
                        valeur_travail = CLng("&h" & decoup(0)) + 16 * gMemoryOrganisation
                    Else
                        FTM_ligne_courante = FTMmemory.Size - 15
                        valeur_travail = (addressdepart + (gMemoryOrganisation - pavehaut) * (FTM_ligne_courante - 1))
                    End If
                    For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                    Next
                End If
                lstReadFTMView.SelectedIndex = selectionedindex
            Case Keys.Left, Keys.Up
                If lstReadFTMView.SelectedIndex = 0 Then
                    If FTM_ligne_courante > 1 Then
                        lstReadFTMView.Items.Clear()
                        lstReadFTMView.Refresh()
                        FTM_ligne_courante = FTM_ligne_courante - 1
                        valeur_travail = CLng("&h" & decoup(0)) - gMemoryOrganisation
                        For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                            address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                            lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                        Next
                    End If
                    lstReadFTMView.SelectedIndex = 0
                End If
            Case Keys.PageUp
                selectionedindex = lstReadFTMView.SelectedIndex
                If (FTM_ligne_courante > 1) Then
                    lstReadFTMView.Items.Clear()
                    lstReadFTMView.Refresh()
                    If (FTM_ligne_courante > 16) Then
                        FTM_ligne_courante = FTM_ligne_courante - 16
                        valeur_travail = (CLng("&h" & decoup(0))) - (16 * gMemoryOrganisation)
                    Else
                        FTM_ligne_courante = 1
                        valeur_travail = addressdepart - (gMemoryOrganisation * (FTM_ligne_courante - 1))
                    End If
                    For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                    Next
                End If
                lstReadFTMView.SelectedIndex = selectionedindex
            Case Keys.Home
                If FTM_ligne_courante <> 1 Then
                    FTM_ligne_courante = 1
                    lstReadFTMView.Items.Clear()
                    lstReadFTMView.Refresh()
                    valeur_travail = addressdepart + gMemoryOrganisation * (FTM_ligne_courante - 1)
                    For i = FTM_ligne_courante To (FTM_ligne_courante + 15)
                        address = i2hhh(valeur_travail + gMemoryOrganisation * (i - FTM_ligne_courante) And glngAddMax, gAddressFormat)
                        lstReadFTMView.Items.Add(address & "   " & FTMmemory.Contenu(i))
                    Next
                End If
        End Select
    End Sub

    '***************************************************************************************
    'STATIC REGISTERS
    '***************************************************************************************
    Private Sub butStaticREGISTERSread_Click(sender As Object, e As EventArgs) Handles butStaticREGISTERSread.Click
        ' Reads one configuration byte at the register index typed in hex. Its two hex characters
        ' go into column 2 of that grid row, and the index is then passed to
        ' ADDRESS_MANAGEMENT_ON_STATICREGISTERS.
        Dim controle As Control
        Dim registeraddress As String
        Dim registeraddress_i As Long
        Dim registersize As String
        Dim result As String

        Dim timeascii As Double
        Dim decoup() As String


        ' Every control stays disabled for the whole read, so no second click or key starts
        ' another serial transaction meanwhile.
        For Each controle In Me.Controls
            controle.Enabled = False
        Next

        ' The Finally block re-enables every control even if CLng or the read throws; the
        ' exception itself still propagates to the caller.
        Try
        ' Starts the timer that the stopcount call reads back, which happens only on the in-range
        ' path.
        countermicro(startcount)
        '----------------------------------------------------------------------------------------
        registeraddress_i = CLng("&h" & txtStaticREGISTERaddress.Text)
        ' gridStaticREGISTERS is indexed directly by this value, so only 0 to 15 are accepted.
        If (registeraddress_i < 0) Or (registeraddress_i > 15) Then
            txtStaticREGISTERaddress.ForeColor = Color.Red
            pictStaticREGISTERSarrow.Visible = 0
            gridStaticREGISTERSbits.Visible = 0
            addLineLogWithoutNumber("Address Out of Range (must be between 0x0000 & 0x000F)")
        Else
            '-----
            gridStaticREGISTERS.Rows(registeraddress_i).Cells(2).Value = ""
            '-----
            registeraddress = i2hhh(registeraddress_i, 4)
            ' Always one byte per read.
            registersize = i2hhh(1, 4)
            addLineLog("READ STATIC REGISTERS address 0x" & registeraddress & " :")
            ' The connection form's status text, not result, decides below whether the read
            ' succeeded.
            result = Nucleo_ST25DV_READ_CONFIGURATION(registeraddress, registersize)

            '-----
            If frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80" Then
                ' Status "80" is the success code checked after each device read here.
                addLineLogWithoutNumber("> Read 0k ")
                lblI2CcommunicationStatus.Text = "OK"
                ' The first two characters of the result are the hex text of the byte read.
                gridStaticREGISTERS.Rows(registeraddress_i).Cells(2).Value = Mid(result, 1, 2)
            Else
                ' DisplayLog_ErrorDetected maps the failing status code to the text shown in the
                ' label.
                lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
                ' The value cell is left empty on failure, so no stale value from an earlier read
                ' stays visible.
                gridStaticREGISTERS.Rows(registeraddress_i).Cells(2).Value = ""
            End If
            '-----
            ADDRESS_MANAGEMENT_ON_STATICREGISTERS(registeraddress_i)
            timeascii = countermicro(stopcount)
            decoup = timeascii.ToString.Split(".")
        End If
        Finally
        '----------------------------------------------------------------------------------------
        For Each controle In Me.Controls
            controle.Enabled = True
        Next
        End Try
    End Sub

    '***************************************************************************************
    'DYNAMIC REGISTER MB_CTRL
    '***************************************************************************************
    Private Sub butReadDynamicRegister_MB_CTRL_Click(sender As Object, e As EventArgs) Handles butReadDynamicRegister_MB_CTRL.Click
        ' Reads the single byte at &H2006 and spreads it over the grid, one bit per row (rows 0 to
        ' 7).
        Dim controle As Control
        Dim Fulldata As String
        Dim address_i As Long
        Dim address As Long
        Dim size As Long
        Dim pave As Long
        Dim Nbytes_read As Long

        ' Controls stay disabled for the duration of the serial read, as in the static register
        ' read.
        For Each controle In Me.Controls
            controle.Enabled = False
        Next

        '-----
        gridDynamicRegister_MB_CTRL.Rows(0).Cells(2).Value = ""
        ' With row 0 above, all eight bit cells are blanked before the read. A failed read
        ' therefore leaves them empty instead of showing the previous byte.
        gridDynamicRegister_MB_CTRL.Rows(1).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(2).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(3).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(4).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(5).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(6).Cells(2).Value = ""
        gridDynamicRegister_MB_CTRL.Rows(7).Cells(2).Value = ""

        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------
        address_i = &H2006

        address = address_i
        ' Always a single byte.
        size = 1
        pave = (size - 1) \ gMemoryOrganisation

        addLineLog("READ DYNAMIC REGISTER (address 0x2006) :")
        ' Fulldata is read back after this call as the hex text of the register byte.
        Nbytes_read = ST25DV_read_data(address, size, Fulldata)

        ' Success is judged from the connection form's status text, not from Nbytes_read.
        If (frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text = "80") Then
            lblI2CcommunicationStatus.Text = "OK"
            ' The raw hex is logged before it is split into bits.
            addLineLogWithoutNumber("Dynamic register value =  0x" & Fulldata)
            ' Row n gets BitValue of the byte at index n. Fulldata must be hex text of at most one
            ' byte, or CByte raises.
            gridDynamicRegister_MB_CTRL.Rows(0).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 0).ToString
            gridDynamicRegister_MB_CTRL.Rows(1).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 1).ToString
            gridDynamicRegister_MB_CTRL.Rows(2).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 2).ToString
            gridDynamicRegister_MB_CTRL.Rows(3).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 3).ToString
            gridDynamicRegister_MB_CTRL.Rows(4).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 4).ToString
            gridDynamicRegister_MB_CTRL.Rows(5).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 5).ToString
            gridDynamicRegister_MB_CTRL.Rows(6).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 6).ToString
            gridDynamicRegister_MB_CTRL.Rows(7).Cells(2).Value = BitValue(CByte("&h" & Fulldata), 7).ToString
        Else
            ' On failure the bit cells stay blank from the clearing above the read.
            lblI2CcommunicationStatus.Text = DisplayLog_ErrorDetected(frm_X_NUCLEO_CONNECTION.txtFrameResponseStatus.Text)
        End If

        '----------------------------------------------------------------------------------------
        For Each controle In Me.Controls
            ' Controls are re-enabled only after the grid and status label are updated.
            controle.Enabled = True
        Next
        '----------------------------------------------------------------------------------------
    End Sub

    '----------------------------------------------------------------------------------------
    'Function - FULL REGISTER MAP - click/move on a cell of the Register grid
    '----------------------------------------------------------------------------------------
    Private Sub gridDynamicREGISTERS_function(sender As Object, e As DataGridViewCellEventArgs) Handles gridDynamicREGISTERS.CellEnter, gridDynamicREGISTERS.CellClick
        ' CellEnter also fires when the current cell moves by keyboard, so arrow keys and clicks
        ' both update the address display. A header click gives RowIndex -1, which is passed on
        ' unchanged.
        ADDRESS_MANAGEMENT_ON_DYNAMICREGISTERS(e.RowIndex)
    End Sub
End Class
