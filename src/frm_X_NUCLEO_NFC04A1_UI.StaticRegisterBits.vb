' Turns a row picked in the static register table into an eight-bit breakdown beside it, and opens
' the FTM write panel for data entry. ADDRESS_MANAGEMENT_ON_STATICREGISTERS first writes the eight
' bit names of the chosen register into gridStaticREGISTERSbits. When the table row holds a value,
' it then splits that hex byte into one bit per row and moves the arrow and the bits grid next to
' the row. Both grids follow one layout: column 2 of gridStaticREGISTERS holds the register byte
' as hex text, and the bits grid has at least eight rows, with names in column 1 and bit values in
' column 2. butFtMwrite_Click enables and shows the write controls, then has FTMWriteMask apply
' the byte count chosen in cboFTMwriteBytesNumber before it puts focus on the first data field.
Partial Public Class frm_X_NUCLEO_NFC04A1_UI

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iSelectedRow is the index of the clicked row in gridStaticREGISTERS. Rows 0 to 15 are known
    ''' registers, and the row index is also the register address, so row 10 is shown through
    ''' i2hhh(&amp;HA, 4). Any other index, including -1, goes to Case Else. Names are written
    ''' before values are checked, so a known register with an empty value cell still gets its
    ''' labels, even though the grid ends up hidden.
    ''' </summary>
    Private Sub ADDRESS_MANAGEMENT_ON_STATICREGISTERS(ByVal iSelectedRow As Integer)
        ' Only the sixteen known cases set this to True. It stays False in Case Else, and that
        ' sends control to the branch below that hides and blanks the bits grid.
        Dim addressOK As Boolean = False

        ' The colour is reset on every call, so the address box starts in the default colour
        ' whatever colour it had before.
        txtStaticREGISTERaddress.ForeColor = System.Windows.Forms.Control.DefaultForeColor
        Select Case iSelectedRow
            ' Each case writes all eight name cells, bit 0 in row 0 up to bit 7 in row 7, so no
            ' label from the previously selected register survives. Reserved positions are
            ' labelled RFU.
            Case 0
                txtStaticREGISTERaddress.Text = i2hhh(&H0, 4)
                ' This Visible = True only holds for now. The If block after the Select hides the
                ' grid again when the register's value cell is empty.
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "RF_USER_EN"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RF_ACTIVITY_EN"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RF_INTERRUPT_EN"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "FIELD_CHANGE_EN"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RF_PUT_MSG_EN"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RF_GET_MSG_EN"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RF_WRITE_EN"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "GPO_EN"
                addressOK = True
                Exit Select
            Case 1
                txtStaticREGISTERaddress.Text = i2hhh(1, 4)
                gridStaticREGISTERSbits.Visible = True
                ' A multi-bit field is labelled with its bit index in brackets, lowest bit in the
                ' lowest row. So IT_TIME fills rows 0 to 2, and the value column shows each of its
                ' bits on its own line, not the field's combined number.
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "IT_TIME[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "IT_TIME[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "IT_TIME[2]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 2
                txtStaticREGISTERaddress.Text = i2hhh(2, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "EH_MODE"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 3
                txtStaticREGISTERaddress.Text = i2hhh(3, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "RF_DISABLE"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RF_SLEEP"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 4
                txtStaticREGISTERaddress.Text = i2hhh(4, 4)
                gridStaticREGISTERSbits.Visible = True
                ' Registers 4, 6, 8 and 10 share one layout: two password-control bits and two
                ' protection bits for areas A1 to A4. Registers 5, 7 and 9 label every bit as one
                ' bit of ENDA1, ENDA2 and ENDA3.
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "PWD_CTRL_A1[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "PWD_CTRL_A1[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RW_PROTECTION_A1[0]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RW_PROTECTION_A1[1]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 5
                txtStaticREGISTERaddress.Text = i2hhh(&H5, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "ENDA1[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "ENDA1[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "ENDA1[2]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "ENDA1[3]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "ENDA1[4]"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "ENDA1[5]"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "ENDA1[6]"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "ENDA1[7]"
                addressOK = True
                Exit Select
            Case 6
                txtStaticREGISTERaddress.Text = i2hhh(&H6, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "PWD_CTRL_A2[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "PWD_CTRL_A2[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RW_PROTECTION_A2[0]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RW_PROTECTION_A2[1]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 7
                txtStaticREGISTERaddress.Text = i2hhh(&H7, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "ENDA2[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "ENDA2[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "ENDA2[2]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "ENDA2[3]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "ENDA2[4]"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "ENDA2[5]"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "ENDA2[6]"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "ENDA2[7]"
                addressOK = True
                Exit Select
            Case 8
                txtStaticREGISTERaddress.Text = i2hhh(&H8, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "PWD_CTRL_A3[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "PWD_CTRL_A3[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RW_PROTECTION_A3[0]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RW_PROTECTION_A3[1]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 9
                txtStaticREGISTERaddress.Text = i2hhh(&H9, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "ENDA3[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "ENDA3[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "ENDA3[2]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "ENDA3[3]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "ENDA3[4]"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "ENDA3[5]"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "ENDA3[6]"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "ENDA3[7]"
                addressOK = True
                Exit Select
            Case 10
                txtStaticREGISTERaddress.Text = i2hhh(&HA, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "PWD_CTRL_A4[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "PWD_CTRL_A4[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RW_PROTECTION_A4[0]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RW_PROTECTION_A4[1]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 11
                txtStaticREGISTERaddress.Text = i2hhh(&HB, 4)
                gridStaticREGISTERSbits.Visible = True
                ' Register 11 holds the protection bits of all four areas in one byte. Its names
                ' repeat the ones shown for bits 2 and 3 of registers 4, 6, 8 and 10, two rows per
                ' area.
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "RW_PROTECTION_A1[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RW_PROTECTION_A1[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RW_PROTECTION_A2[0]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RW_PROTECTION_A2[1]"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RW_PROTECTION_A3[0]"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RW_PROTECTION_A3[1]"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RW_PROTECTION_A4[0]"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RW_PROTECTION_A4[1]"
                addressOK = True
                Exit Select
            Case 12
                txtStaticREGISTERaddress.Text = i2hhh(&HC, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "LCKBCK0"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "LCKBCK1"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 13
                txtStaticREGISTERaddress.Text = i2hhh(&HD, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "MB Mode"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 14
                txtStaticREGISTERaddress.Text = i2hhh(&HE, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "MB_WDG[0]"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "MB_WDG[1]"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "MB_WDG[2]"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            Case 15
                txtStaticREGISTERaddress.Text = i2hhh(&HF, 4)
                gridStaticREGISTERSbits.Visible = True
                gridStaticREGISTERSbits.Rows(0).Cells(1).Value = "LCK_CFG"
                gridStaticREGISTERSbits.Rows(1).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(2).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(3).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(4).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(5).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(6).Cells(1).Value = "RFU"
                gridStaticREGISTERSbits.Rows(7).Cells(1).Value = "RFU"
                addressOK = True
                Exit Select
            ' Any index outside 0 to 15 lands here. The names column keeps its old labels, but the
            ' grid is hidden and addressOK stays False, so those labels are never shown next to
            ' values.
            Case Else
                ' The address box is given 0 with the same width argument of 4, so it still shows
                ' an address while no register is selected.
                txtStaticREGISTERaddress.Text = i2hhh(0, 4)
                gridStaticREGISTERSbits.Visible = False
                Exit Select
        End Select

        ' The grid is only looked up for a known register, so a header click (row -1) reaching
        ' Case Else is safe. An empty value cell leaves the arrow hidden and the bits grid hidden
        ' and blanked, even for a known register.
        If addressOK AndAlso gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value <> "" Then
            pictStaticREGISTERSarrow.Visible = True
            ' The arrow follows the selected row in 22-pixel steps from an offset of 25, so row 0
            ' sits at 25 and row 3 at 91.
            pictStaticREGISTERSarrow.Top = 25 + 22 * iSelectedRow
            gridStaticREGISTERSbits.Visible = True
            ' The bits grid follows the row only up to row 6. From row 7 on it stays at 25 + 22 *
            ' 7 = 179 while the arrow keeps moving: row 12 puts the arrow at 289 and the grid at
            ' 179.
            If iSelectedRow < 7 Then
                gridStaticREGISTERSbits.Top = 25 + 22 * iSelectedRow
            Else
                gridStaticREGISTERSbits.Top = 25 + 22 * 7
            End If
            ' The value cell is read as hex text by prefixing &h, so "A5" becomes the byte 165
            ' (binary 10100101). Rows 0 to 7 then get BitValue of that byte for positions 0 to 7,
            ' in the same order as the names above. Text that is not hex, or a value above FF,
            ' makes CByte throw here, and nothing in this method catches it.
            gridStaticREGISTERSbits.Rows(0).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 0).ToString
            ' Each of the eight lines repeats the cell read and the CByte conversion, so a change
            ' to how the value is parsed must be made in all eight.
            gridStaticREGISTERSbits.Rows(1).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 1).ToString
            gridStaticREGISTERSbits.Rows(2).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 2).ToString
            gridStaticREGISTERSbits.Rows(3).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 3).ToString
            gridStaticREGISTERSbits.Rows(4).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 4).ToString
            gridStaticREGISTERSbits.Rows(5).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 5).ToString
            gridStaticREGISTERSbits.Rows(6).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 6).ToString
            gridStaticREGISTERSbits.Rows(7).Cells(2).Value = BitValue(CByte("&h" & gridStaticREGISTERS.Rows(iSelectedRow).Cells(2).Value), 7).ToString
        Else
            ' This branch covers both an unknown index and a known register whose value cell is
            ' empty. The arrow and the grid are hidden together, so neither points at a row
            ' without a value.
            pictStaticREGISTERSarrow.Visible = False
            gridStaticREGISTERSbits.Visible = False
            ' The value column is blanked so bits from the previously selected register are not
            ' left behind for the next time the grid is shown.
            gridStaticREGISTERSbits.Rows(0).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(1).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(2).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(3).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(4).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(5).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(6).Cells(2).Value = ""
            gridStaticREGISTERSbits.Rows(7).Cells(2).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Readies the FTM write panel for new data. It enables the panel's controls and the sixteen
    ''' data fields, hides the read list, shows the panel and then limits entry to the byte count
    ''' picked in cboFTMwriteBytesNumber.
    ''' </summary>
    Private Sub butFtMwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each cControl As Object In Me.Controls
        Next

        ' Enabling comes before the call to FTMWriteMask. Any enabled state that FTMWriteMask then
        ' gives these controls or the data fields replaces the settings made here.
        panWriteDataFTM.Enabled = True
        lblAutoFillFTM.Enabled = True
        mskFillFTM.Enabled = True
        butWriteFTM.Enabled = True
        butCancelWriteFTM.Enabled = True

        ' All sixteen fields, PWDataFTM_0 to PWDataFTM_15, are switched on whatever byte count is
        ' selected. Narrowing them to the chosen count is left to FTMWriteMask below.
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

        ' The read list and the write panel take turns in the same view: the list is hidden before
        ' the panel and its two buttons are shown.
        lstReadFTMView.Visible = False

        panWriteDataFTM.Visible = True
        butWriteFTM.Visible = True
        butCancelWriteFTM.Visible = True

        ' Any fill value left from an earlier write is replaced with two underscores.
        mskFillFTM.Text = "__"

        ' CInt on the combo text throws if the text is empty or not a number, so the combo must
        ' hold a count before this button is used. A text of 8 passes 8.
        FTMWriteMask(CInt(cboFTMwriteBytesNumber.Text))

        ' Focus is set last, after FTMWriteMask has run, so the cursor ends in the first data
        ' field.
        PWDataFTM_0.Focus()
    End Sub
End Class
