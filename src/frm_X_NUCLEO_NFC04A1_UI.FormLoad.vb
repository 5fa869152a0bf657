Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads, whatever the method is named, because it is bound through
    ''' Handles MyBase.Load. It fills every grid, list and combo box, so the grids start empty and
    ''' get their fixed rows here.
    ''' </summary>
    Private Sub frm_ST25DV_UI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As UInt32

        ' The vbCrLf breaks split each caption over two or three lines, so the buttons must be
        ' tall enough to show every line.
        butStaticREGISTERSreadAll.Text = "Read Configuration" & vbCrLf & "(ALL STATIC REGISTERS)"
        butDynamicREGISTERSreadAll.Text = "Read Dynamic Configuration" & vbCrLf & "(ALL DYNAMIC REGISTERS)"
        butDynamicREGISTERSread.Text = "Read" & vbCrLf & "Dynamic Configuration"
        butDisplayWriteDynamicREGISTER.Text = "Write" & vbCrLf & "Dynamic Configuration"
        butReadDynamicRegister_MB_CTRL.Text = "Read" & vbCrLf & "Dynamic Configuration" & vbCrLf & "(MB_CTRL_Dyn)"
        butDynamicREGISTERSread_I2CSSO.Text = "Read" & vbCrLf & "DYNAMIC REGISTER" & vbCrLf & "I2C_SSO_Dyn"
        '--------------------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW  gridStaticREGISTERS WITH COMMANDS   CONFIGURATION DU DATAGRIDVIEW  gridStaticREGISTERS
        '--------------------------------------------------------------------------------------------------------------------------
        With gridStaticREGISTERS.Rows
            ' Sixteen rows in address order, so the row index equals the register address. Row 10,
            ' for example, is RFA4SS at 000A. The cell handler passes the row index on unchanged,
            ' so reordering or inserting rows changes which register a row number refers to. The
            ' third cell starts empty in every row.
            .Add("GPO", "0000", "")
            .Add("IT_TIME", "0001", "")
            .Add("EH_MODE", "0002", "")
            .Add("RF_MNGT", "0003", "")
            .Add("RFA1SS", "0004", "")
            .Add("EndA1", "0005", "")
            .Add("RFA2SS", "0006", "")
            .Add("EndA2", "0007", "")
            .Add("RFA3SS", "0008", "")
            .Add("EndA3", "0009", "")
            .Add("RFA4SS", "000A", "")
            .Add("I2CSS", "000B", "")
            .Add("LOCK_CCFILE", "000C", "")
            .Add("MB_MODE", "000D", "")
            .Add("MB_WDG", "000E", "")
            .Add("LOCK_CFG", "000F", "")
        End With

        '--------------------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW GRIDSTATICREGISTERS WITH BITS   CONFIGURATION DU DATAGRIDVIEW GRIDSTATICREGISTERS WITH BITS
        '--------------------------------------------------------------------------------------------------------------------------
        With gridStaticREGISTERSbits.Rows
            ' Row index equals bit position, from b0 in row 0 to b7 in row 7, and only the name
            ' cell is filled.
            .Add("b0", "", "")
            .Add("b1", "", "")
            .Add("b2", "", "")
            .Add("b3", "", "")
            .Add("b4", "", "")
            .Add("b5", "", "")
            .Add("b6", "", "")
            .Add("b7", "", "")

        End With

        '--------------------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW GRIDSTATICREGISERTSRFInfos   CONFIGURATION DU DATAGRIDVIEW GRIDSTATICREGISERTSRFInfos
        '--------------------------------------------------------------------------------------------------------------------------
        With gridStaticREGISERTSRFInfos.Rows
            ' These addresses continue from 0010, right after LOCK_CFG at 000F. The row index is
            ' not a fixed offset from the address, because MEM_SIZE and UID each take one row for
            ' several bytes. Up to AFI, row 3 is 0013, but BLK_SIZE is row 5 at 0016.
            .Add("LOCK_SFID", "0010", "")
            .Add("LOCK_AFI", "0011", "")
            .Add("DSFID", "0012", "")
            .Add("AFI", "0013", "")
            ' Two bytes, 0014 and 0015, share this one row.
            .Add("MEM_SIZE", "0014-0015", "")
            .Add("BLK_SIZE", "0016", "")
            .Add("IC_REF", "0017", "")
            ' 0018 to 001F is 0x1F - 0x18 + 1 = 8 bytes, all in this one row.
            .Add("UID", "0018-001F", "")
            .Add("IC_REV", "0020", "")
            ' Three rows have the same name, so only the address cell tells them apart. A lookup
            ' by name would find only the first one.
            .Add("ST Reserved", "0021", "")
            .Add("ST Reserved", "0022", "")
            .Add("ST Reserved", "0023", "")
        End With


        '--------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW gridDynamicREGISTERS  CONFIGURATION DU DATAGRIDVIEW gridDynamicREGISTERS
        '--------------------------------------------------------------------------------------------------------------
        With gridDynamicREGISTERS.Rows
            ' Dynamic addresses use a 0x prefix, unlike the static tables. Row index plus 0x2000
            ' gives the address, so row 6 is MB_CTRL_Dyn at 0x2006.
            .Add("GPO_CTRL_Dyn", "0x2000", "")
            .Add("ST Reserved", "0x2001", "")
            .Add("EH_CTRL_Dyn", "0x2002", "")
            .Add("RF_MNGT_Dyn", "0x2003", "")
            ' The same register, at the same address, is also the single row of
            ' gridDynamicREGISTERS_PASSWORD.
            .Add("I2C_SSO_Dyn", "0x2004", "")
            .Add("IT_STS_Dyn", "0x2005", "")
            .Add("MB_CTRL_Dyn", "0x2006", "")
            .Add("MB_LEN_Dyn", "0x2007", "")
        End With

        '------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW gridDynamicREGISTERSbits  CONFIGURATION DU DATAGRIDVIEW gridDynamicREGISTERSbits
        '------------------------------------------------------------------------------------------------------
        With gridDynamicREGISTERSbits.Rows
            .Add("b0", "", "")
            .Add("b1", "", "")
            .Add("b2", "", "")
            .Add("b3", "", "")
            .Add("b4", "", "")
            .Add("b5", "", "")
            .Add("b6", "", "")
            .Add("b7", "", "")

        End With

        '----------------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU DATAGRIDVIEW gridDynamicRegister_MB_CTRL  CONFIGURATION DU DATAGRIDVIEW gridDynamicRegister_MB_CTRL
        '----------------------------------------------------------------------------------------------------------------------
        With gridDynamicRegister_MB_CTRL.Rows
            ' Row index equals bit number, and the second cell holds the bit name rather than an
            ' address.
            .Add("b0", "MB_EN", "")
            .Add("b1", "HOST_PUT_MSG", "")
            .Add("b2", "RF_PUT_MSG", "")
            .Add("b3", "RFU", "")
            .Add("b4", "HOST_MISS_MSG", "")
            .Add("b5", "RF_MISS_MSG", "")
            .Add("b6", "HOST_CURRENT_MSG", "")
            .Add("b7", "RF_CURRENT_MSG", "")

        End With

        '------------------------------------------------------------------------------------------------
        'program the datagridview gridDynamicREGISTERS_PASSWORD
        'Programmation du datagridview gridDynamicREGISTERS_PASSWORD
        '------------------------------------------------------------------------------------------------
        With gridDynamicREGISTERS_PASSWORD.Rows
            ' A single row, so row index 0 is the only valid data row in this grid.
            .Add("I2C_SSO_Dyn", "0x2004", "")
        End With

        '------------------------------------------------------------------------------------------------
        'program the datagridview gridDynamicREGISTERSbits_I2CSSO
        'Programmation du datagridview gridDynamicREGISTERSbits_I2CSSO
        '------------------------------------------------------------------------------------------------
        With gridDynamicREGISTERSbits_I2CSSO.Rows
            ' Only b0 is named, and b1 to b7 are shown as RFU. Row index equals bit number here as
            ' well.
            .Add("b0", "I2C SSO", "")
            .Add("b1", "RFU", "")
            .Add("b2", "RFU", "")
            .Add("b3", "RFU", "")
            .Add("b4", "RFU", "")
            .Add("b5", "RFU", "")
            .Add("b6", "RFU", "")
            .Add("b7", "RFU", "")
        End With

        '------------------------------------------------------------------------------------------------
        'CONFIGURATION DU COMBOBOX cboEEPROMwriteBytesNumber
        'CONFIGURATION OF THE COMBOBOX cboEEPROMwriteBytesNumber
        '------------------------------------------------------------------------------------------------
        cboEEPROMwriteBytesNumber.Items.Clear()
        ' The box is cleared first so the list always holds exactly 256 items.
        With cboEEPROMwriteBytesNumber.Items
            ' The items run from "1" to "256" with no zero entry, so an item's index is its value
            ' minus one. "256" is at index 255.
            For i = 1 To 256
                .Add(i.ToString)
            Next
        End With
        ' The default is the largest count offered.
        cboEEPROMwriteBytesNumber.Text = "256"

        '------------------------------------------------------------------------------------------------
        'CONFIGURATION DU COMBOBOX cboFTMwriteBytesNumber
        'CONFIGURATION OF THE COMBOBOX cboFTMwriteBytesNumber
        '------------------------------------------------------------------------------------------------
        cboFTMwriteBytesNumber.Items.Clear()
        With cboFTMwriteBytesNumber.Items
            ' Same 1 to 256 list as the EEPROM box, where item index = value - 1.
            For i = 1 To 256
                .Add(i.ToString)
            Next
        End With
        cboFTMwriteBytesNumber.Text = "256"

        '------------------------------------------------------------------------------------------------
        'LES CONTROLES LISTVIEW_EEPROMaREAD ET LISTVIEW_FTMaREAD SERONT RENDUS VISIBLES QUAND LA COMMANDE
        'sont invisibles par défaut CAR IL SONT EN MODE VUE "DETAILS"
        'de lecture sera demandé par l'utilisateur
        '------------------------------------------------------------------------------------------------
        lstReadEEPROMView.Visible = False
        lstReadFTMView.Visible = False

        '------------------------------------------------------------------------------------------------
        'LES CONTROLES panNDEFproprietary, panNDEFvcard, panNDEFvcard, panNDEFMIME, panNDEFTextUriSmartPoster, panNDEFBTPairing
        'sont invisibles par défaut
        '------------------------------------------------------------------------------------------------
        panNDEFproprietary.Visible = False 'invisible par defaut
        ' All six NDEF panels get the same position and size (Top 15, Left 204, 700 x 300), so
        ' they lie on top of each other. Only one can be seen at a time.
        panNDEFproprietary.Top = 15
        panNDEFproprietary.Left = 204
        panNDEFproprietary.Width = 700
        panNDEFproprietary.Height = 300

        panNDEFvcard.Visible = False 'invisible par defaut
        panNDEFvcard.Top = 15
        panNDEFvcard.Left = 204
        panNDEFvcard.Width = 700
        panNDEFvcard.Height = 300

        panNDEFMIME.Visible = False 'invisible par defaut
        panNDEFMIME.Top = 15
        panNDEFMIME.Left = 204
        panNDEFMIME.Width = 700
        panNDEFMIME.Height = 300

        panNDEFTextUriSmartPoster.Visible = False 'invisible par defaut
        panNDEFTextUriSmartPoster.Top = 15
        panNDEFTextUriSmartPoster.Left = 204
        panNDEFTextUriSmartPoster.Width = 700
        panNDEFTextUriSmartPoster.Height = 300


        panNDEFBTPairing.Visible = False 'invisible par defaut
        panNDEFBTPairing.Top = 15
        panNDEFBTPairing.Left = 204
        panNDEFBTPairing.Width = 700
        panNDEFBTPairing.Height = 300

        panNDEFMIMEvarious.Visible = False 'invisible par defaut
        panNDEFMIMEvarious.Top = 15
        panNDEFMIMEvarious.Left = 204
        panNDEFMIMEvarious.Width = 700
        panNDEFMIMEvarious.Height = 300

        '------------------------------------------------------------------------------------------------
        'CONFIGURATION DU LISTBOX lstListOfUriPrefix
        '------------------------------------------------------------------------------------------------
        lstListOfUriPrefix.Items.Clear()
        With lstListOfUriPrefix.Items
            ' The entry at index 0 is a single space, not an empty string. It stands for the case
            ' with no prefix.
            .Add(" ")
            ' In this order the list index equals the one-byte URI identifier code of an NDEF URI
            ' record, from 0x00 to 0x23. For example, index 5 is "tel:" for code 0x05, and index
            ' 35 is "urn:nfc:" for 0x23. The number at the end of each trailing comment is not the
            ' list index. Inserting, removing or reordering an entry shifts every later code.
            .Add("http://www.")           'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_00     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_00 
            .Add("https://www.")          'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_01     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_01 
            .Add("http://")               'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_02     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_02 
            .Add("https://")              'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_03     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_03 
            .Add("tel:")                  'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_05     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_05 
            .Add("mailto:")               'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_06     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_06 
            .Add("ftp://anonymous:anonymous@")             'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_07     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_07 
            .Add("ftp://ftp.")             'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_08     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_08 
            .Add("ftps://")                'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_09     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_09 
            .Add("sftp://")                'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_10     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_10                                                                        
            .Add("smb://")                 'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_11     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_11 
            .Add("nfs://")                 'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_12     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_12 
            .Add("ftp://")                 'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_13     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_13 
            .Add("dav://")                 'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_14     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_14 
            .Add("news://")                'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_15     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_15 
            .Add("telnet://")              'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_16     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_16 
            .Add("imap:")                  'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_17     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_17 
            .Add("rtsp://")                'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_18     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_18 
            .Add("urn:")                   'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_19     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_19 
            .Add("pop:")                   'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_20     'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_20 
            .Add("sip:")                   'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_21      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_21 
            .Add("sips:")                  'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_22      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_22 
            .Add("tftp:")                  'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_23      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_23
            .Add("btspp://")               'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_24      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_24 
            .Add("btl2cap://")             'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_25      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_25 
            .Add("btgoep://")              'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_26      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_26 
            .Add("tcpobex://")             'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_27      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_27 
            .Add("irdaobex://")            'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_28      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_28 
            .Add("file://")                'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_29      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_29 
            .Add("urn:epc:id:")            'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_30      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_30 
            .Add("urn:epc:tag:")           'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_31      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_31 
            .Add("urn:epc:pat:")           'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_32      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_32 
            .Add("urn:epc:raw:")           'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_33      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_33 
            .Add("urn:epc:")               'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_34      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_34 
            .Add("urn:nfc:")               'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_35      'prefix uri NDEF_T4A_TEXTuri_SMARTPOSTER_PREFIX_uri_35

        End With
        ' "" does not equal the single-space entry at index 0.
        lstListOfUriPrefix.Text = ""

        '------------------------------------------------------------------------------------------------
        'CONFIGURATION DU COMBOBOX cboVcardTitle
        '------------------------------------------------------------------------------------------------
        cboVcardTitle.Items.Clear()
        With cboVcardTitle.Items
            ' The blank title is a real item at index 0, a single space, so the default shown
            ' below matches an item in the list.
            .Add(" ")   ''Por     This field can contain an option.
            .Add("Dr.")    'This field can contain an option.
            .Add("Miss")    'This field can contain an option.
            .Add("Mr.")    'This field can contain an option.
            .Add("Mrs.")    'This field can contain an option.
            .Add("Ms.")    'This field can contain an option.
            .Add("Prof.")    'This field can contain an option.
        End With
        ' " " matches the first item, so the box starts on the blank title.
        cboVcardTitle.Text = " "

        '------------------------------------------------------------------------------------------------------------
        'CONFIGURATION DU COMBOBOX cboMIMEtype
        '------------------------------------------------------------------------------------------------------------
        cboMIMEtype.Items.Clear()
        With cboMIMEtype.Items
            .Add("application/st-launcher/")             'This field can contain an option.
            .Add("application/acad")             'This field can contain an option.
            .Add("application/applefile")             'This field can contain an option.
            .Add("application/astound")             'This field can contain an option.
            .Add("application/dsptype")             'This field can contain an option.
            .Add("application/dxf")             'This field can contain an option.
            .Add("application/futuresplash")             'This field can contain an option.
            .Add("application/gzip")             'This field can contain an option.
            .Add("application/listenup")             'This field can contain an option.
            .Add("application/mac-binhex40")             'This field can contain an option.
            .Add("application/mbedlet")             'This field can contain an option.
            .Add("application/mif")             'This field can contain an option.
            .Add("application/msexcel")             'This field can contain an option.
            .Add("application/mshelp")             'This field can contain an option.
            .Add("application/mspowerpoint")             'This field can contain an option.
            .Add("application/msword")             'This field can contain an option.
            .Add("application/octet-stream")             'This field can contain an option.
            .Add("application/oda")             'This field can contain an option.
            .Add("application/pdf")             'This field can contain an option.
            .Add("application/postscrit")             'This field can contain an option.
            .Add("application/rtc")             'This field can contain an option.
            .Add("application/rtf")             'This field can contain an option.
            .Add("application/studiom")             'This field can contain an option.
            .Add("application/toolbooh")             'This field can contain an option.
            .Add("application/xhtml+xml")             'This field can contain an option.
            .Add("application/xml")             'This field can contain an option.
            .Add("application/x-bcpio")             'This field can contain an option.
            .Add("application/x-compress")             'This field can contain an option.
            .Add("application/x-cpio")             'This field can contain an option.
            .Add("application/x-csh")             'This field can contain an option.
            .Add("application/x-director")             'This field can contain an option.
            .Add("application/x-dvi")             'This field can contain an option.
            .Add("application/x-envoy")             'This field can contain an option.
            .Add("application/x-gtar")             'This field can contain an option.
            .Add("application/x-hdf")             'This field can contain an option.
            .Add("application/x-httpd-php")             'This field can contain an option.
            .Add("application/x-javascript")             'This field can contain an option.
            .Add("application/x-latex")             'This field can contain an option.
            .Add("application/x-macbinary")             'This field can contain an option.
            .Add("application/x-mif")             'This field can contain an option.
            .Add("application/x-netcdf")             'This field can contain an option.
            .Add("application/x-nschat")             'This field can contain an option.
            .Add("application/x-sh")             'This field can contain an option.
            .Add("application/x-shar")             'This field can contain an option.
            .Add("application/x-sprite")             'This field can contain an option.
            .Add("application/x-stuffit")             'This field can contain an option.
            .Add("application/x-supercard")             'This field can contain an option.
            .Add("application/x-sv4cpio")             'This field can contain an option.
            .Add("application/x-sv4crc")             'This field can contain an option.
            .Add("application/x-tar")             'This field can contain an option.
            .Add("image/cis-cod")             'This field can contain an option.
            .Add("image/cmu-raster")             'This field can contain an option.
            .Add("image/fif")             'This field can contain an option.
            .Add("image/gif")             'This field can contain an option.
            .Add("image/jef")             'This field can contain an option.
            .Add("image/jpeg")             'This field can contain an option.
            .Add("image/png")             'This field can contain an option.
            .Add("image/tiff")             'This field can contain an option.
            .Add("image/vasa")             'This field can contain an option.
            .Add("image/vnd.wap.wbmp")             'This field can contain an option.
            .Add("image/x-freehand")             'This field can contain an option.
            .Add("image/x-icon")             'This field can contain an option.
            .Add("image/x-portable-anymap")             'This field can contain an option.
            .Add("image/x-portable-bitmap")             'This field can contain an option.
            .Add("image/x-portable-graymap")             'This field can contain an option.
            .Add("image/x-portable-pixmap")             'This field can contain an option.
            .Add("image/x-rgb")             'This field can contain an option.
            .Add("image/x-windowdump")             'This field can contain an option.
            .Add("image/x-xbitmap")             'This field can contain an option.
            .Add("image/x-xpixmap")             'This field can contain an option.
            .Add("message/external-body")             'This field can contain an option.
            .Add("message/http")             'This field can contain an option.
            .Add("message/news")             'This field can contain an option.
            .Add("message/partial")             'This field can contain an option.
            .Add("message/rfc822")             'This field can contain an option.
            .Add("text/css")             'This field can contain an option.
            .Add("text/html")             'This field can contain an option.
            .Add("text/javascript")             'This field can contain an option.
            .Add("text/plain")             'This field can contain an option.
            .Add("text/richtext")             'This field can contain an option.
            .Add("text/rtf")             'This field can contain an option.
            .Add("text/tab-separated-values")             'This field can contain an option.
            .Add("text/vnd.wap.wml")             'This field can contain an option.
            .Add("text/vnd.wap.wmlscript")             'This field can contain an option.
            .Add("text/xml")             'This field can contain an option.
            .Add("text/x-select")             'This field can contain an option.
            .Add("text/x-sgml")             'This field can contain an option.
            .Add("text/x-speech")             'This field can contain an option.
            .Add("text/x-vcard")             'This field can contain an option.
            .Add("text/xvcal")             'This field can contain an option.
            .Add("video/mpeg")             'This field can contain an option.
            .Add("video/quicktime")             'This field can contain an option.
            .Add("video/vnd.vivo")             'This field can contain an option.
            .Add("video/x-msvideo")             'This field can contain an option.

        End With

        '------------------------------------------------------------------------------------------------
        'CONFIGURATION DU COMBO BOX UUID PDG enable (UUDI = UNIQUE UNIVERSAL SERVIE IDENTIFIER 
        'CONFIGURATION OF THE COMBO BOX UUID PDG enable (UUDI = UNIQUE UNIVERSAL SERVIE IDENTIFIER 
        '-------------------------------------------------------------------------------------------------
        cboUUDIexamples.Items.Clear()
        With cboUUDIexamples.Items
            ' Every entry from index 1 up to the last but one has the form "0xNNNN : name". Index
            ' 0 and the final " ... " are labels, not UUIDs, and have no hex value to read.
            .Add("Example of existing UUID")
            .Add("0x1101 : Serial Port Profile (SPP)")
            .Add("0x1106 : File Transfer Profile (FTP)")
            .Add("0x1108 : Headset Profile (HSP)")
            .Add("0x110A : Advanced Audio Distribution Profile (A2DP)")
            ' 0x110A, 0x110B and 0x110D show the same profile name, so only the hex part tells
            ' them apart.
            .Add("0x110B : Advanced Audio Distribution Profile (A2DP)")
            .Add("0x110D : Advanced Audio Distribution Profile (A2DP)")
            .Add("0x1118 : Direct Printing Profile (DPP)")
            .Add("0x1124 : Human Interface Device (HID)")
            .Add(" ... ")

        End With
        ' The default is the label entry, not a UUID.
        cboUUDIexamples.Text = "Example of existing UUID"

        '-------------------------------------------------------------------------------------------------------
        'initialization of empty Rich Text Format object for display NDEF type 4 multi records message to create	
        'Initialisation of Rich Text Format object for display empty NDEF type 4 multi record message to create	
        ' *    Declaration of Rich Text Format object
        ' *    Declaration of TEXT string to display in Rich Text Format object 
        '-------------------------------------------------------------------------------------------------------
        'Declaration of Rich Text Format object
        objRtfType4AMultiNdefRecordsEdit = rtfMultiNdefRecords
        'Declare TEXT string to display in Rich Text Format object
        txtMultiNdefRecords = "EMPTY NDEF MESSAGE"
        'Display TEXT string
        With objRtfType4AMultiNdefRecordsEdit
            ' The placeholder is only put on screen. Right after this, txtMultiNdefRecords is
            ' reset to vbNullString (Nothing). That way later text starts from Nothing and not
            ' from "EMPTY NDEF MESSAGE".
            .Text = txtMultiNdefRecords
            .Visible = True
        End With
        '
        txtMultiNdefRecords = vbNullString 'init
        '
    End Sub

    ''' <summary>
    ''' Runs each time another tab page is selected. It clears the highlighted selection on the
    ''' grids of the newly shown page.
    ''' </summary>
    Private Sub tabAREAs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabAREAs.SelectedIndexChanged

        ' The branch is picked by matching TabPage.Name as a string. If a page is renamed in the
        ' designer, its branch stops matching, with no compile error.
        If tabAREAs.SelectedTab.Name = "tabFTM" Then

            ' ClearSelection removes the highlight but does not change CurrentCell. Refresh then
            ' repaints the grid without the highlight.
            gridDynamicRegister_MB_CTRL.ClearSelection()
            gridDynamicRegister_MB_CTRL.Refresh()

        ElseIf tabAREAs.SelectedTab.Name = "tabDynamicRegisters" Then

            gridDynamicREGISTERSbits.ClearSelection()
            gridDynamicREGISTERSbits.Refresh()

        ElseIf tabAREAs.SelectedTab.Name = "tabStaticRegisters" Then

            ' Only the bits grid is cleared here; gridStaticREGISTERS keeps its selection.
            gridStaticREGISTERSbits.ClearSelection()
            gridStaticREGISTERSbits.Refresh()

        ElseIf tabAREAs.SelectedTab.Name = "tabStaticRegistersRFinfos" Then

            gridStaticREGISERTSRFInfos.ClearSelection()
            gridStaticREGISERTSRFInfos.Refresh()

        ElseIf tabAREAs.SelectedTab.Name = "tabPasswordManagement" Then

            gridDynamicREGISTERS_PASSWORD.ClearSelection()
            gridDynamicREGISTERS_PASSWORD.Refresh()

            ' The password page has two grids, so both are cleared.
            gridDynamicREGISTERSbits_I2CSSO.ClearSelection()
            gridDynamicREGISTERSbits_I2CSSO.Refresh()

        ElseIf tabAREAs.SelectedTab.Name = "tabCCfile" Then

        End If
    End Sub

    ''' <summary>
    ''' Bound to both CellEnter and CellClick. A click on a new cell raises both events, so the
    ''' handler can run twice for one click. A click on the header row raises CellClick with
    ''' RowIndex -1.
    ''' </summary>
    Private Sub gridStaticREGISTERS_function(sender As Object, e As DataGridViewCellEventArgs) Handles gridStaticREGISTERS.CellEnter, gridStaticREGISTERS.CellClick

        ' The row index passed on is also the register address (see the row list above), from 0
        ' for GPO to 15 for LOCK_CFG.
        ADDRESS_MANAGEMENT_ON_STATICREGISTERS(e.RowIndex)

    End Sub

End Class
