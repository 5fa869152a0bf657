' Reads from the NFC board and shows the results, and closes the write-data panel. Both read
' handlers disable every top-level control while the board is being read and re-enable them
' afterwards, but only the register-range read does this inside a Finally block. The fixed-block
' read calls Nucleo_ST25DV_Read, gets back a hex string and cuts it into fields for gridStaticOTP.
' The user-range read calls ST25DV_read, stores a start offset in shared state and then calls
' displayResults.
Imports XNUCLEONFC_software.ListViewModule
Imports XNUCLEONFC_software.LogModule
Imports XNUCLEONFC_software.mod_Utils
Imports XNUCLEONFC_software.Nucleo_ST25DV
Imports XNUCLEONFC_software.Global_variables
Imports XNUCLEONFC_software.ST25DV_Driver
Imports XNUCLEONFC_software.mod_Utils_Write_data

Partial Public Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads addresses 20 through 35 (nb = 35 - 20 + 1 = 16 bytes) in one call and splits the reply
    ''' into eight grid rows; the elapsed time is logged whether or not the read succeeded.
    ''' </summary>
    Private Sub butOTPreadAll_Click(sender As Object, e As EventArgs) Handles butOTPreadAll.Click
        For Each ctrl As Control In Me.Controls
            ctrl.Enabled = False
        Next

        ' Clears the value column first, so a failed read leaves the rows empty instead of showing
        ' the previous result.
        gridStaticOTP.Rows(0).Cells(2).Value = ""
        gridStaticOTP.Rows(1).Cells(2).Value = ""
        gridStaticOTP.Rows(2).Cells(2).Value = ""
        gridStaticOTP.Rows(3).Cells(2).Value = ""
        gridStaticOTP.Rows(4).Cells(2).Value = ""
        gridStaticOTP.Rows(5).Cells(2).Value = ""
        gridStaticOTP.Rows(6).Cells(2).Value = ""
        gridStaticOTP.Rows(7).Cells(2).Value = ""

        Dim time As Double

        countermicro(startcount)


        Dim begin As Long = 20
        Dim final As Long = 35
        Dim nb As Long = final - begin + 1


        Dim deviceSelect As String
        Dim adr_str As String
        Dim nb_str As String

        Dim result As String

        deviceSelect = "AE"
        ' The address and byte count are passed as 4-character hex strings built by i2hhh.
        adr_str = i2hhh(begin, 4)
        nb_str = i2hhh(nb, 4)
        result = Nucleo_ST25DV_Read(deviceSelect, adr_str, nb_str)

        ' A reply that starts with "00" is treated as success; the data starts at character 3,
        ' with two hex characters per byte.
        If Mid(result, 1, 2) = "00" Then
            addLineLogWithoutNumber("Read sequence 0k ")
            ' Multi-byte fields are joined with the later byte first: row 0 puts characters 5-6
            ' before 3-4, and row 3 joins eight bytes from characters 25-26 down to 11-12.
            gridStaticOTP.Rows(0).Cells(2).Value = Mid(result, 5, 2) + Mid(result, 3, 2)
            gridStaticOTP.Rows(1).Cells(2).Value = Mid(result, 7, 2)
            gridStaticOTP.Rows(2).Cells(2).Value = Mid(result, 9, 2)
            gridStaticOTP.Rows(3).Cells(2).Value = Mid(result, 25, 2) + Mid(result, 23, 2) + Mid(result, 21, 2) + Mid(result, 19, 2) + Mid(result, 17, 2) + Mid(result, 15, 2) + Mid(result, 13, 2) + Mid(result, 11, 2)
            gridStaticOTP.Rows(4).Cells(2).Value = Mid(result, 27, 2)
            gridStaticOTP.Rows(5).Cells(2).Value = Mid(result, 29, 2)
            gridStaticOTP.Rows(6).Cells(2).Value = Mid(result, 31, 2)
            gridStaticOTP.Rows(7).Cells(2).Value = Mid(result, 33, 2)

        Else
            addLineLogWithoutNumber("Read sequence failed ")
        End If

        time = countermicro(stopcount)
        Dim timestring = time.ToString()
        Dim split() As String
        ' Splitting on both "." and "," finds the whole and fractional parts under either decimal
        ' separator, so "1,23456" is logged as "1.23 s"; with no fraction, decimals stays empty.
        split = timestring.Split(New Char() {"."c, ","c})
        Dim decimals As String = ""
        If split.Length > 1 Then decimals = Mid(split(1), 1, 2)

        addLineLogWithoutNumber("Complete time of reading : " + split(0) + "." + decimals + " s")

        For Each ctrl As Control In Me.Controls
            ctrl.Enabled = True
        Next
    End Sub

    Private Sub butRAMread_Click(sender As Object, e As EventArgs) Handles butRAMread.Click
        For Each ctrl As Control In Me.Controls
            ctrl.Enabled = False
        Next
        Try

        ' The textbox text is prefixed with "&h" and converted implicitly, so it is parsed as hex;
        ' text that is not hex throws, and Finally still re-enables the controls.
        Dim begin As Long = "&h" + txtRAMaddressLow.Text
        Dim final As Long = "&h" + txtRAMaddressHigh.Text

        ' The range is inclusive: a low of 2008 and a high of 200F give nb = 8.
        Dim nb As Long = final - begin + 1


        ST25DV_read(&HA6, begin, nb)
        ' Stores the start as an offset from &H2008 in shared state before displayResults runs; a
        ' low of 2010 gives 8.
        firstadress = begin - &H2008

        finishDisplay = True
        displayResults(ListViewRAM, nb)

        Finally
        For Each ctrl As Control In Me.Controls
            ctrl.Enabled = True
        Next
        End Try
    End Sub


    ''' <summary>
    ''' Disables and hides the write panel, its launch and cancel buttons and the sixteen PWData
    ''' fields, then re-enables every control directly in Me.Controls.
    ''' </summary>
    Private Sub butCancelWrite_Click(sender As Object, e As EventArgs) Handles butCancelWrite.Click

        panWriteData.Enabled = False

        lblAutoFill.Enabled = False
        mskFillPage.Enabled = False
        butLaunchWrite.Enabled = False
        butCancelWrite.Enabled = False
        PWData_0.Enabled = False
        PWData_1.Enabled = False
        PWData_2.Enabled = False
        PWData_3.Enabled = False
        PWData_4.Enabled = False
        PWData_5.Enabled = False
        PWData_6.Enabled = False
        PWData_7.Enabled = False
        PWData_8.Enabled = False
        PWData_9.Enabled = False
        PWData_10.Enabled = False
        PWData_11.Enabled = False
        PWData_12.Enabled = False
        PWData_13.Enabled = False
        PWData_14.Enabled = False
        PWData_15.Enabled = False

        panWriteData.Visible = False
        butLaunchWrite.Visible = False
        butCancelWrite.Visible = False

        For Each ctrl In Me.Controls
            ctrl.Enabled = True
        Next


    End Sub

    Private Sub ListViewEEPROM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewEEPROM.SelectedIndexChanged

    End Sub

    Private Sub cboRAMwriteBytesNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRAMwriteBytesNumber.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub


End Class
