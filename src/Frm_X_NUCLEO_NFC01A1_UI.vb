' Sets up and drives a form that views the CC and SYSTEM files and sends session and deselect
' commands over a serial link. On load it fills two grids with the byte offsets and meanings of
' the CC and SYSTEM file fields. It also fills combo and list boxes whose item positions stand for
' command values, stacks hidden NDEF editing panels at one spot, and hands the multi-record edit
' box to Global_variables. The button handlers disable the buttons, call a helper that builds a
' request frame in frm_X_NUCLEO_CONNECTION's text boxes and sends it through
' SerialSendReceiveData, check the returned string, log the outcome, and re-enable the buttons on
' every path. The connection form's text boxes act as shared state: the helpers read the address
' fields from them and write the command, length and response into them.
Partial Public Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every list control and sets the starting state once, when the form loads. The height
    ''' of 354 set first matches the height tabFILES_Click gives most tabs, so the form looks the
    ''' same before and after the first tab click.
    ''' </summary>
    Private Sub frm_X_NUCLEO_NFC01A1_UI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Used only as the loop counter for the two byte-count lists further down.
        Dim i As UInt32

        '*********************************************************************************
        'Preparation of list box, combo,....
        '*********************************************************************************

        tabFILES.Height = 354

        '--------------------------------------------------------------------
        Global_variables.GetKillSession = 1        'Enable SessiON when nul

        ' Starts with no I2C password requested. The value lives in Global_variables, so any other
        ' form or module reading it sees this reset.
        Global_variables.PresentI2CPasswordRequested = 0
        ' All seven NDEF panels start hidden and share one top-left corner at (15, 204), so they
        ' overlap exactly; whichever is shown covers the same area as the others.
        panNDEFproprietary.Visible = False
        panNDEFproprietary.Top = 15
        panNDEFproprietary.Left = 204
        panNDEFproprietary.Width = 700
        panNDEFproprietary.Height = 300

        panNDEFvcard.Visible = False
        panNDEFvcard.Top = 15
        panNDEFvcard.Left = 204
        panNDEFvcard.Width = 700
        panNDEFvcard.Height = 300

        panNDEFMIME.Visible = False
        panNDEFMIME.Top = 15
        panNDEFMIME.Left = 204
        panNDEFMIME.Width = 700
        panNDEFMIME.Height = 300

        panNDEFTextUriSmartPoster.Visible = False
        panNDEFTextUriSmartPoster.Top = 15
        panNDEFTextUriSmartPoster.Left = 204
        panNDEFTextUriSmartPoster.Width = 700
        panNDEFTextUriSmartPoster.Height = 300

        panNDEFBTPairing.Visible = False
        panNDEFBTPairing.Top = 15
        panNDEFBTPairing.Left = 204
        panNDEFBTPairing.Width = 700
        panNDEFBTPairing.Height = 300

        panNDEFMIMEvarious.Visible = False
        panNDEFMIMEvarious.Top = 15
        panNDEFMIMEvarious.Left = 204
        panNDEFMIMEvarious.Width = 700
        panNDEFMIMEvarious.Height = 300

        panNDEFpreparation.Visible = False
        panNDEFpreparation.Top = 15
        panNDEFpreparation.Left = 204
        ' Only the preparation panel is 900 wide instead of 700, so from the same origin it
        ' reaches 200 further to the right than the rest.
        panNDEFpreparation.Width = 900
        panNDEFpreparation.Height = 300

        'GridCC file for the view of CC file
        With gridCCfile.Rows
            ' Each row holds offset, value and meaning, with the value column left empty here. The
            ' offsets are hex, so the gap to the next row gives a field's size; for example 0X0003
            ' to 0X0005 means the read limit takes two bytes.
            .Add("0X0000", "", "Number of bytes of CC file")
            .Add("0X0002", "", "Mapping version")
            .Add("0X0003", "", "Maximum number of bytes that can be read")
            .Add("0X0005", "", "Maximum number of bytes that can be written")
            .Add("0X0007", "", "NDEF file : T field")
            .Add("0X0008", "", "NDEF file : L field")
            .Add("0X0009", "", "NDEF file : Field ID")
            .Add("0X000B", "", "NDEF file : Maximum NDEF file size")
            .Add("0X000D", "", "NDEF file : Read access")
            .Add("0X000E", "", "NDEF file : Write access")
        End With

        'GridSYSTEM file for the view of SYSTEM file
        With gridSYSTEMfile.Rows
            ' Same three-column layout for the SYSTEM file; the UID starts at 0X0008 and the next
            ' row at 0X000F, so the UID row covers 0x0F - 0x08 = 7 bytes.
            .Add("0X0000", "", "Number of bytes of SYSTEM file")
            .Add("0X0002", "", "I²C protect")
            .Add("0X0003", "", "I²C watchdog")
            .Add("0X0004", "", "GPO")
            .Add("0X0005", "", "ST reserved")
            .Add("0X0006", "", "RF enable")
            .Add("0X0007", "", "NDEF File number")
            .Add("0X0008", "", "UID")
            .Add("0X000F", "", "Memory size")
            .Add("0X0011", "", "Product code")
        End With

        'Preparation of several combobox
        cboGPOconfigurationRF.Items.Clear()
        ' Item 0 is a prompt, so the item at index k carries the 3-bit code k-1 shown in its text;
        ' for example, index 4 is "011 : MIP", code 3.
        With cboGPOconfigurationRF.Items
            .Add("Select GPO configuration for RF")
            .Add("000 : High impedance")                        'b2b1b0=000 : High impedance => HEX 0x00
            .Add("001 : Session opened")                        'b2b1b0=001 : Session opened => HEX 0x01
            .Add("010 : WIP")                                   'b2b1b0=010 : WIP => HEX 0x02
            .Add("011 : MIP")                                   'b2b1b0=011 : MIP => HEX 0x03
            .Add("100 : Interrupt")                             'b2b1b0=100 : Interrupt => HEX 0x04
            .Add("101 : State Control")                         'b2b1b0=101 : State Control => HEX 0x05
            .Add("110 : RF Busy")                               'b2b1b0=110 : RF Busy => HEX 0x06
            .Add("111 : RFU")                                   'b2b1b0=111 : RFU => HEX 0x07
        End With
        ' The list starts on the prompt text rather than on a real configuration, so nothing is
        ' chosen until the user picks one.
        cboGPOconfigurationRF.Text = "Select GPO configuration for RF"

        cboGPOconfigurationI2C.Items.Clear()
        ' Uses the same prompt-first layout as the RF list, but the code sits in bits 5 to 3, so
        ' the byte value is the code times 8; "011" gives 3 × 8 = 24 = 0x18.
        With cboGPOconfigurationI2C.Items
            .Add("Select GPO configuration for I2C")
            .Add("000 : High impedance")                        'b5b4b3=000 : High impedance => HEX 0x00
            .Add("001 : Session opened")                        'b5b4b3=001 : Session opened => HEX 0x08
            .Add("010 : WIP")                                   'b5b4b3=010 : WIP => HEX 0x10
            .Add("011 : I2C Answer Ready")                      'b5b4b3=011 : I2C Answer Ready => HEX 0x18
            .Add("100 : Interrupt")                             'b5b4b3=100 : Interrupt => HEX 0x20
            .Add("101 : State Control")                         'b5b4b3=101 : State Control => HEX 0x28
            .Add("110 : RFU")                                   'b5b4b3=110 : RFU => HEX 0x30
            .Add("111 : RFU")                                   'b5b4b3=111 : RFU => HEX 0x38
        End With
        cboGPOconfigurationI2C.Text = "Select GPO configuration for I2C"

        'Preparation of List box
        lstListOfUriPrefix.Items.Clear()
        ' Each prefix's position in the list equals its code in the trailing comment, and the
        ' single space at index 0 stands for no prefix. Inserting or reordering items would shift
        ' every code after the change.
        With lstListOfUriPrefix.Items
            .Add(" ")                                           'Value 0x00 : HEX 0X00
            .Add("http://www.")                                 'Value 0x01 : HEX 0X01
            .Add("https://www.")                                'Value 0x02 : HEX 0X02
            .Add("http://")                                     'Value 0x03 : HEX 0X03
            .Add("https://")                                    'Value 0x04 : HEX 0X04
            .Add("tel:")                                        'Value 0x05 : HEX 0X05
            .Add("mailto:")                                     'Value 0x06 : HEX 0X06
            .Add("ftp://anonymous:anonymous@")                  'Value 0x07 : HEX 0X07
            .Add("ftp://ftp.")                                  'Value 0x08 : HEX 0X08
            .Add("ftps://")                                     'Value 0x09 : HEX 0X09
            .Add("sftp://")                                     'Value 0x0A : HEX 0X0A
            .Add("smb://")                                      'Value 0x0B : HEX 0X0B
            .Add("nfs://")                                      'Value 0x0C : HEX 0X0C
            .Add("ftp://")                                      'Value 0x0D : HEX 0X0D
            .Add("dav://")                                      'Value 0x0E : HEX 0X0E
            .Add("news://")                                     'Value 0x0F : HEX 0X0F
            .Add("telnet://")                                   'Value 0x10 : HEX 0X10
            .Add("imap:")                                       'Value 0x11 : HEX 0X11
            .Add("rtsp://")                                     'Value 0x12 : HEX 0X12
            .Add("urn:")                                        'Value 0x13 : HEX 0X13
            .Add("pop:")                                        'Value 0x14 : HEX 0X14
            .Add("sip:")                                        'Value 0x15 : HEX 0X15
            .Add("sips:")                                       'Value 0x16 : HEX 0X16
            .Add("tftp:")                                       'Value 0x17 : HEX 0X17
            .Add("btspp://")                                    'Value 0x18 : HEX 0X18
            .Add("btl2cap://")                                  'Value 0x19 : HEX 0X19
            .Add("btgoep://")                                   'Value 0x1A : HEX 0X1A
            .Add("tcpobex://")                                  'Value 0x1B : HEX 0X1B
            .Add("irdaobex://")                                 'Value 0x1C : HEX 0X1C
            .Add("file://")                                     'Value 0x1D : HEX 0X1D
            .Add("urn:epc:id:")                                 'Value 0x1E : HEX 0X1E
            .Add("urn:epc:tag:")                                'Value 0x1F : HEX 0X1F
            .Add("urn:epc:pat:")                                'Value 0x20 : HEX 0X20
            .Add("urn:epc:raw:")                                'Value 0x21 : HEX 0X21
            .Add("urn:epc:")                                    'Value 0x22 : HEX 0X22
            .Add("urn:nfc:")                                    'Value 0x23 : HEX 0X23
        End With
        ' Leaves no prefix text shown after loading.
        lstListOfUriPrefix.Text = ""

        cboVcardTitle.Items.Clear()
        ' The first entry is a single space so that no title can be chosen, and that space is also
        ' the starting text.
        With cboVcardTitle.Items
            .Add(" ")
            .Add("Dr.")
            .Add("Miss")
            .Add("Mr.")
            .Add("Mrs.")
            .Add("Ms.")
            .Add("Prof.")
        End With
        cboVcardTitle.Text = " "

        'Defining ComboBox with MIME type
        'SOURCE http://www.freeformatter.com/mime-types-list.html
        cboMIMEtype.Items.Clear()
        ' Unlike the other combo boxes, no starting Text is assigned to this one after filling.
        With cboMIMEtype.Items
            .Add("application/st-launcher/")        'ST-Launcher specific application -- [RFC3023]
            .Add("application/acad")
            .Add("application/applefile")
            .Add("application/astound")
            .Add("application/dsptype")
            .Add("application/dxf")
            .Add("application/futuresplash")
            .Add("application/gzip")
            .Add("application/listenup")
            .Add("application/mac-binhex40")
            .Add("application/mbedlet")
            .Add("application/mif")
            .Add("application/msexcel")
            .Add("application/mshelp")
            .Add("application/mspowerpoint")
            .Add("application/msword")
            .Add("application/octet-stream")
            .Add("application/oda")
            .Add("application/pdf")
            .Add("application/postscrit")
            .Add("application/rtc")
            .Add("application/rtf")
            .Add("application/studiom")
            .Add("application/toolbooh")
            .Add("application/xhtml+xml")           'XHTML -- [RFC3236] [RFC3023]
            .Add("application/xml")
            .Add("application/x-bcpio")
            .Add("application/x-compress")
            .Add("application/x-cpio")
            .Add("application/x-csh")
            .Add("application/x-director")
            .Add("application/x-dvi")
            .Add("application/x-envoy")
            .Add("application/x-gtar")
            .Add("application/x-hdf")
            .Add("application/x-httpd-php")
            .Add("application/x-javascript")
            .Add("application/x-latex")
            .Add("application/x-macbinary")
            .Add("application/x-mif")
            .Add("application/x-netcdf")
            .Add("application/x-nschat")
            .Add("application/x-sh")
            .Add("application/x-shar")
            .Add("application/x-sprite")
            .Add("application/x-stuffit")
            .Add("application/x-supercard")
            .Add("application/x-sv4cpio")
            .Add("application/x-sv4crc")
            .Add("application/x-tar")
            .Add("image/cis-cod")
            .Add("image/cmu-raster")
            .Add("image/fif")
            .Add("image/gif")
            .Add("image/jef")
            .Add("image/jpeg")
            .Add("image/png")
            .Add("image/tiff")
            .Add("image/vasa")
            .Add("image/vnd.wap.wbmp")
            .Add("image/x-freehand")
            .Add("image/x-icon")
            .Add("image/x-portable-anymap")
            .Add("image/x-portable-bitmap")
            .Add("image/x-portable-graymap")
            .Add("image/x-portable-pixmap")
            .Add("image/x-rgb")
            .Add("image/x-windowdump")
            .Add("image/x-xbitmap")
            .Add("image/x-xpixmap")
            .Add("message/external-body")
            .Add("message/http")
            .Add("message/news")
            .Add("message/partial")
            .Add("message/rfc822")
            .Add("text/css")
            .Add("text/html")
            .Add("text/javascript")
            .Add("text/plain")
            .Add("text/richtext")
            .Add("text/rtf")
            .Add("text/tab-separated-values")
            .Add("text/vnd.wap.wml")
            .Add("text/vnd.wap.wmlscript")
            .Add("text/xml")
            .Add("text/x-select")
            .Add("text/x-sgml")
            .Add("text/x-speech")
            .Add("text/x-vcard")
            .Add("text/xvcal")
            .Add("video/mpeg")
            .Add("video/quicktime")
            .Add("video/vnd.vivo")
            .Add("video/x-msvideo")
        End With

        'UUID example for Bluetooth AFH connection
        cboUUDIexamples.Items.Clear()
        ' The first item is a prompt and the last, " ... ", is a placeholder. The UUID is the hex
        ' value before the colon, and A2DP appears under three different values.
        With cboUUDIexamples.Items
            .Add("Example of existing UUID")
            .Add("0x1101 : Serial Port Profile (SPP)")                  '0x1101	Serial Port                The Serial Port Profile (SPP) provides the emulation of serial cable connection between two peer devices. This is the basis for legacy serial-port based applications.
            .Add("0x1106 : File Transfer Profile (FTP)")                'x1106 - FTP profile
            .Add("0x1108 : Headset Profile (HSP)")                      '0x1108	Headset                    The Headset profile provides a way to use a headset through Bluetooth. The headset may be a standalone device or integrated with a device such as a mobile phone.
            .Add("0x110A : Advanced Audio Distribution Profile (A2DP)") '(0x1111, 0x1112,0x110A to 0x110D)
            .Add("0x110B : Advanced Audio Distribution Profile (A2DP)")
            .Add("0x110D : Advanced Audio Distribution Profile (A2DP)")
            .Add("0x1118 : Direct Printing Profile (DPP)")              'x1118 - Direct Printing Profile
            .Add("0x1124 : Human Interface Device (HID)")               '0x1124	Human Interface Device     The Bluetooth Human Interface Device Profile (HID) provides use of Human Interface Devices such as keyboards, pointing devices, gaming devices and remote monitoring devices.
            .Add(" ... ")

        End With
        ' Shows the prompt so that no example UUID is chosen at start.
        cboUUDIexamples.Text = "Example of existing UUID"

        cboVerifyLc.Items.Clear()
        With cboVerifyLc.Items
            ' Offers two length values, and the box starts on "0x10".
            .Add("0x10")
            .Add("0x00")
        End With
        cboVerifyLc.Text = "0x10"

        cboVerifyPasswordIdentification.Items.Clear()
        ' Password identifiers range over 0001 to 0003, and the box starts on 0003; the
        ' change-reference list below uses the same range and default.
        With cboVerifyPasswordIdentification.Items
            .Add("0001")
            .Add("0002")
            .Add("0003")
        End With
        cboVerifyPasswordIdentification.Text = "0003"

        cboChangeRefDataPasswordIdentification.Items.Clear()
        With cboChangeRefDataPasswordIdentification.Items
            .Add("0001")
            .Add("0002")
            .Add("0003")
        End With
        cboChangeRefDataPasswordIdentification.Text = "0003"

        cboEnableVerificationRequirementAttribute.Items.Clear()
        ' The four attribute lists below offer only 0001 and 0002, and each starts on 0002.
        With cboEnableVerificationRequirementAttribute.Items
            .Add("0001")
            .Add("0002")
        End With
        cboEnableVerificationRequirementAttribute.Text = "0002"

        cboDisableVerificationRequirementAttribute.Items.Clear()
        With cboDisableVerificationRequirementAttribute.Items
            .Add("0001")
            .Add("0002")
        End With
        cboDisableVerificationRequirementAttribute.Text = "0002"

        cboEnablePermanentStateAttribute.Items.Clear()
        With cboEnablePermanentStateAttribute.Items
            .Add("0001")
            .Add("0002")
        End With
        cboEnablePermanentStateAttribute.Text = "0002"

        cboDisablePermanentStateAttribute.Items.Clear()
        With cboDisablePermanentStateAttribute.Items
            .Add("0001")
            .Add("0002")
        End With
        cboDisablePermanentStateAttribute.Text = "0002"


        cboStateControlData.Items.Clear()
        ' State control data is either 00 or 01, starting at 00.
        With cboStateControlData.Items
            .Add("00")
            .Add("01")
        End With
        cboStateControlData.Text = "00"

        'ComboBox for multiple-selection item for reading
        cboNbBytes2Read.Items.Clear()
        ' Offers byte counts from 1 to 246, each string built by i2hhh(i, 2), and the box starts
        ' showing "02".
        With cboNbBytes2Read.Items
            For i = 1 To 246
                .Add(i2hhh(i, 2))
            Next
        End With
        cboNbBytes2Read.Text = "02"

        'ComboBox for multiple-selection item for extended reading
        cboNbBytes2ExtendedRead.Items.Clear()
        ' Built by the same loop as the plain read list; the two are independent, so changing the
        ' range means editing both loops.
        With cboNbBytes2ExtendedRead.Items
            For i = 1 To 246
                .Add(i2hhh(i, 2))
            Next
        End With
        cboNbBytes2ExtendedRead.Text = "02"

        'Preparation for EDIT TEXT BOX of Multi NDEF records Preparation Type 5
        '----------------------------------------------------------------------
        Global_variables.objRtfType4AMultiNdefRecordsEdit = rtfMultiNdefRecords ' the RTB for editing current multi NDEF Records
        ' The box starts by showing the placeholder "EMPTY NDEF MESSAGE".
        txtMultiNdefRecords = "EMPTY NDEF MESSAGE"
        With Global_variables.objRtfType4AMultiNdefRecordsEdit
            .Text = txtMultiNdefRecords
            .Visible = True
        End With
        ' The box keeps showing the placeholder after this, because its Text already holds its own
        ' string; only Global_variables.txtMultiNdefRecords becomes Nothing.
        Global_variables.txtMultiNdefRecords = Nothing


    End Sub

    Private Sub frm_X_NUCLEO_NFC01A1_UI_close(sender As Object, e As System.EventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Runs on a click on the tab control. The six file, password and GPO tabs show the session,
    ''' password and NDEF-name panels at height 354. The datasheet-commands tab hides the panels and
    ''' grows to 454, and any other tab hides them at 354.
    ''' </summary>
    Private Sub tabFILES_Click(sender As Object, e As EventArgs) Handles tabFILES.Click
        Dim selectedTab As String
        ' Compares tab pages by Name, and both sides read the same property, so the test still
        ' holds if a page is renamed in the designer.
        selectedTab = tabFILES.SelectedTab.Name
        If selectedTab = tabCCFile.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabSYSTEMfile.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabReadNDEFfile.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabWriteNDEFfile.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabPasswordLock.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabGPO.Name Then
            panGetKillSessionChoise.Visible = True
            panI2CPasswordUsed.Visible = True
            panNDEFfileNameUsed.Visible = True
            tabFILES.Height = 354
        ElseIf selectedTab = tabDatasheetCommands.Name Then
            panGetKillSessionChoise.Visible = False
            panI2CPasswordUsed.Visible = False
            panNDEFfileNameUsed.Visible = False
            tabFILES.Height = 454

        Else
            panGetKillSessionChoise.Visible = False
            panI2CPasswordUsed.Visible = False
            panNDEFfileNameUsed.Visible = False
            tabFILES.Height = 354
        End If
    End Sub

    ''' <summary>
    ''' Sends the get-session command and accepts only a response ending in "9000". Every path,
    ''' runtime errors included, ends at ExitLine, so the buttons disabled at the start are always
    ''' re-enabled.
    ''' </summary>
    Private Sub butGetSession_Click(sender As System.Object, e As System.EventArgs) Handles butGetI2CSession.Click
        Dim FrameResponse As String = ""

        ' Any runtime error after this line, whether from the serial exchange or from the string
        ' slicing, jumps to TimeOutError and is logged as a communication error.
        On Error GoTo TimeOutError

        EnableButtons(False)

        'SEND FRAME
        '-----------------------------------------
        addLineLog("Send Get Session command")
        FrameResponse = GetSession()

        ' Success requires the last four characters to be "9000". An empty response, as returned
        ' when no port is found, gives Mid a start of 0 - 4 + 1 = -3, which raises an exception.
        ' That case therefore ends in TimeOutError, not ErrorHandler.
        If Mid(FrameResponse, Len(FrameResponse) - 4 + 1, 4) <> "9000" Then
            ' On failure, the first four characters go to strReturnCodeAnalysis; if it returns "",
            ' the raw four characters are logged instead.
            If strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(FrameResponse, 1, 4))
            End If
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("OK - Session opened ")

        GoTo ExitLine
ErrorHandler:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        GoTo ExitLine
TimeOutError:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

        GoTo ExitLine
ExitLine:
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Builds the request frame in the text boxes of frm_X_NUCLEO_CONNECTION and sends it. The two
    ''' address boxes there are only read, never set here, so they must already hold values.
    ''' </summary>
    Private Function GetSession() As String
        Dim FullFrame As String
        '----------------------------------------------------
        If _NucleoBoard = True Then

            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_GetSession, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = "" 'Data starting at character 4 (1 to 10 Length)
            ' The length field counts data bytes: the data text with spaces removed has its
            ' character count integer-divided by 2. Here the data is empty, so the count is 0;
            ' data "01 02" would give 4 \ 2 = 2.
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)

            ' The frame is PCDevAdd, MicroDevAdd, command, length and data, joined in that order
            ' with no separators.
            FullFrame = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            ' The response is also stored in the connection form's response box, so it stays
            ' visible there. The 9 is passed unchanged to SerialSendReceiveData.
            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(FullFrame, 9)
        Else
            MsgBox("There are no Com Ports detected!")
            Return ""
        End If

        ' Spaces are removed so that callers can slice the status out by character position.
        GetSession = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Follows the same flow as the get-session button, but calls KillSession, including the same
    ''' "9000" test and the same exception on an empty response.
    ''' </summary>
    Private Sub butKillSession_Click(sender As System.Object, e As System.EventArgs) Handles butKillRFSession.Click
        Dim FrameResponse As String = ""
        On Error GoTo TimeOutError

        EnableButtons(False)

        'SEND FRAME
        '-----------------------------------------
        addLineLog("Send Kill Session command")
        FrameResponse = KillSession()

        ' As with get session, an empty response makes Mid raise an exception, and control goes to
        ' TimeOutError.
        If Mid(FrameResponse, Len(FrameResponse) - 4 + 1, 4) <> "9000" Then
            If strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS : SW=" & strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS : SW=" & Mid(FrameResponse, 1, 4))
            End If
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("OK - Session opened ")

        GoTo ExitLine
ErrorHandler:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        GoTo ExitLine
TimeOutError:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

        GoTo ExitLine
ExitLine:
        EnableButtons(True)
    End Sub

    ''' <summary>
    ''' Matches GetSession except for the command constant, so any change to the frame layout has to
    ''' be made in both functions.
    ''' </summary>
    Private Function KillSession() As String
        Dim FullFrame As String
        '----------------------------------------------------
        If _NucleoBoard = True Then

            frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text = i2hhh(cCMD_M24SR_KillSession, 2)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text = "" 'Data starting at character 4 (1 to 10 Length)
            frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text = i2hhh(Len(Replace(frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text, " ", "")) \ 2, 4)

            FullFrame = frm_X_NUCLEO_CONNECTION.txtFrameRequestPCDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestMicroDevAdd.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestCMD.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestDATALEN.Text & frm_X_NUCLEO_CONNECTION.txtFrameRequestData.Text

            frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text = SerialSendReceiveData(FullFrame, 9)
        Else
            MsgBox("There are no Com Ports detected!")
            Return ""
        End If

        KillSession = Replace(frm_X_NUCLEO_CONNECTION.txtFrameResponseData.Text, " ", "")
    End Function

    ''' <summary>
    ''' Deselect uses a different test from the session buttons: characters 3 and 4 of the response
    ''' must be "C2", and a trailing status is not checked.
    ''' </summary>
    Private Sub butDeselect_Click(sender As System.Object, e As System.EventArgs) Handles butDeselect.Click
        Dim FrameResponse As String = ""
        On Error GoTo TimeOutError

        EnableButtons(False)

        'SEND FRAME
        '-----------------------------------------
        addLineLog("Send Deselect command")
        FrameResponse = Deselect()

        'Answer to 0xC2
        txtAnswer.Text = FrameResponse

        ' For example, "00C2" passes because Mid(..., 3, 2) is "C2". An empty response does not
        ' raise an exception here, since Mid with a start past the end returns "". It therefore
        ' takes the error-code path rather than TimeOutError.
        If Mid(FrameResponse, 3, 2) <> "C2" Then
            If strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)) <> "" Then
                addLineLogWithoutNumber("HS (" & strReturnCodeAnalysis(Mid(FrameResponse, 1, 4)))
            Else
                addLineLogWithoutNumber("HS (SW=" & Mid(FrameResponse, 1, 4))
            End If
            GoTo ErrorHandler
        End If

        addLineLogWithoutNumber("OK : Answer = 0xC2")

        GoTo ExitLine
ErrorHandler:
        addLineLogWithoutNumber("!!! ERROR DETECTED : Process stopped due to error code return")

        GoTo ExitLine
TimeOutError:
        addLineLogWithoutNumber("!!! Process stopped due to communication error")

        GoTo ExitLine
ExitLine:
        ' Runs on every path out of the handler, so the buttons come back after success, a bad
        ' answer or a communication error.
        EnableButtons(True)

    End Sub

End Class
