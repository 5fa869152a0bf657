''' <summary>
''' Converts NDEF data between hex-digit strings, two digits per byte, and readable text. Two
''' decoders walk a hex string record by record, and a set of builders each return a ready hex
''' string for one record or for a smart poster that wraps nested records. The decoders keep an
''' index into an array of byte pairs plus a count of unread bytes, read a header byte, a type
''' length, a one- or four-byte payload length and the type, then pick a branch by TNF and type. The
''' builders assemble each record back to front, prepending payload, type, payload length, type
''' length and finally a header byte whose bits come from the FLAG_ and TNF_ constants. No state is
''' shared between calls beyond the module constants, and the URI prefix codes, vCard keys and
''' Bluetooth layout that the builders write are the ones the decoders read back.
''' </summary>
Module mod_NDEF_format

    ''' <summary>
    ''' The eight TNF values fill the low three bits of a record header byte. The decoders recover
    ''' them by masking with FLAG_IL - 1, which is 7. The builders add them to flag bits, so FLAG_MB
    ''' + FLAG_ME + FLAG_SR + TNF_WELL_KNOWN is &amp;H80 + &amp;H40 + &amp;H10 + 1 = &amp;HD1, the
    ''' header most builders here emit.
    ''' </summary>
    Public Const TNF_EMPTY = 0
    Public Const TNF_WELL_KNOWN = &H1
    Public Const TNF_MIME_MEDIA = &H2
    Public Const TNF_ABSOLUTE_URI = &H3
    Public Const TNF_EXTERNAL_TYPE = &H4
    Public Const TNF_UNKNOWN = &H5
    Public Const TNF_UNCHANGED = &H6
    Public Const TNF_RESERVED = &H7


    ' NFC Forum Well known type
    Public Const RTD_TEXT As String = "54"
    ''' <summary>
    ''' Well-known type names are held as hex digit pairs, not as characters. The decoders build the
    ''' type field of a well-known record from the raw pairs and compare it directly with these
    ''' strings, and the builders prepend them unchanged as the type field. A one-byte type is two
    ''' digits here and a two-byte type is four, which is why the smart-poster builders write type
    ''' length 02.
    ''' </summary>
    Public Const RTD_URI As String = "55"
    Public Const RTD_SMART_POSTER As String = "5370"
    Public Const RTD_ALTERNATIVE_CARRIER As String = "6163"
    Public Const RTD_HANDOVER_CARRIER As String = "4863"
    Public Const RTD_HANDOVER_REQUEST As String = "4872"
    Public Const RTD_HANDOVER_SELECT As String = "4873"

    ' NFC Action Record Type Type and Payload Values

    Public Const RTD_ACT As String = "616374"

    ''' <summary>
    ''' These are the header bits: MB marks the first record of a message, ME the last, CF a chunked
    ''' record, SR a one-byte payload length instead of four, and IL the presence of an ID length
    ''' byte. The bits don't overlap, so the builders can combine them with either Or or +. The
    ''' decoders also use FLAG_IL - 1 (7) as the TNF mask, and FLAG_ME - 1 (63) as the
    ''' language-length mask of a text status byte.
    ''' </summary>
    Public Const FLAG_MB = &H80
    Public Const FLAG_ME = &H40
    Public Const FLAG_CF = &H20
    Public Const FLAG_SR = &H10
    Public Const FLAG_IL = &H8

    Public Const NDEF_RTD_URI_PREFIX_http_www = "http://www."
    Public Const NDEF_RTD_URI_PREFIX_https_www = "https://www."
    Public Const NDEF_RTD_URI_PREFIX_http = "http://"
    Public Const NDEF_RTD_URI_PREFIX_https = "https://"
    Public Const NDEF_RTD_URI_PREFIX_tel = "tel:"
    Public Const NDEF_RTD_URI_PREFIX_mailto = "mailto:"
    Public Const NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous = "ftp://anonymous:anonymous@"
    Public Const NDEF_RTD_URI_PREFIX_ftp_ftp = "ftp://ftp."
    Public Const NDEF_RTD_URI_PREFIX_ftps = "ftps://"
    Public Const NDEF_RTD_URI_PREFIX_sftp = "sftp://"
    Public Const NDEF_RTD_URI_PREFIX_smb = "smb://"
    Public Const NDEF_RTD_URI_PREFIX_nfs = "nfs://"
    Public Const NDEF_RTD_URI_PREFIX_ftp = "ftp://"
    Public Const NDEF_RTD_URI_PREFIX_dav = "dav://"
    Public Const NDEF_RTD_URI_PREFIX_news = "news://"
    Public Const NDEF_RTD_URI_PREFIX_telnet = "telnet://"
    Public Const NDEF_RTD_URI_PREFIX_imap = "imap:"
    Public Const NDEF_RTD_URI_PREFIX_rtsp = "rtsp://"
    Public Const NDEF_RTD_URI_PREFIX_urn = "urn:"
    Public Const NDEF_RTD_URI_PREFIX_pop = "pop:"
    Public Const NDEF_RTD_URI_PREFIX_sip = "sip:"
    Public Const NDEF_RTD_URI_PREFIX_sips = "sips:"
    Public Const NDEF_RTD_URI_PREFIX_tftp = "tftp:"
    Public Const NDEF_RTD_URI_PREFIX_btspp = "btspp://"
    Public Const NDEF_RTD_URI_PREFIX_btl2cap = "btl2cap://"
    Public Const NDEF_RTD_URI_PREFIX_btgoep = "btgoep://"
    Public Const NDEF_RTD_URI_PREFIX_tcpobex = "tcpobex://"
    Public Const NDEF_RTD_URI_PREFIX_irdaobex = "irdaobex://"
    Public Const NDEF_RTD_URI_PREFIX_file = "file://"
    Public Const NDEF_RTD_URI_PREFIX_URN_epc_id = "urn:epc:id:"
    Public Const NDEF_RTD_URI_PREFIX_URN_epc_tag = "urn:epc:tag:"
    Public Const NDEF_RTD_URI_PREFIX_URN_epc_pat = "urn:epc:pat:"
    Public Const NDEF_RTD_URI_PREFIX_URN_epc_raw = "urn:epc:raw:"
    Public Const NDEF_RTD_URI_PREFIX_urn_epc = "urn:epc:"
    Public Const NDEF_RTD_URI_PREFIX_urn_nfc = "urn:nfc:"


    ' MIME Media TYPE //// ANDROID APPLICATION //////

    Public Const MIME_APP_ACAD = "application/acad"
    ''' <summary>
    ''' Within this module only MIME_APP_BLUETOOTH and MIME_TEXT_X_VCARD are read. The decoders
    ''' match MIME types by lowercasing the type field and testing prefixes, so the rest of these
    ''' names are not consulted when decoding or building.
    ''' </summary>
    Public Const MIME_APP_APPLEFILE = "application/applefile"
    Public Const MIME_APP_ASTOUND = "application/astound"
    Public Const MIME_APP_DSPTYPE = "application/dsptype"
    Public Const MIME_APP_DXF = "application/dxf"
    Public Const MIME_APP_FUTURESPLASH = "application/futuresplash"
    Public Const MIME_APP_GZIP = "application/gzip"
    Public Const MIME_APP_LISTENUP = "application/listenup"
    Public Const MIME_APP_MAC_BINHEX = "application/mac-binhex40"
    Public Const MIME_APP_MBEDLET = "application/mbedlet"
    Public Const MIME_APP_MIF = "application/mif"
    Public Const MIME_APP_MSEXCEL = "application/msexcel"
    Public Const MIME_APP_MSHELP = "application/mshelp"
    Public Const MIME_APP_MSPOWERPOINT = "application/mspowerpoint"
    Public Const MIME_APP_MSWORD = "application/msword"
    Public Const MIME_APP_OCTET_STREAM = "application/octet-stream"
    Public Const MIME_APP_ODA = "application/oda"
    Public Const MIME_APP_PDF = "application/pdf"
    Public Const MIME_APP_PDF_POSTSCRIPT = "application/pdfapplication/postscript"
    Public Const MIME_APP_POSTSCRIPT = "application/postscrit"
    Public Const MIME_APP_RTC = "application/rtc"
    Public Const MIME_APP_RTF = "application/rtf"
    Public Const MIME_APP_STUDIOM = "application/studiom"
    Public Const MIME_APP_TOOLBOOH = "application/toolbooh"
    ''' <summary>
    ''' The Bluetooth builder writes these 32 characters as the type field and takes the one-byte
    ''' type length from that count. The decoders compare Mid(type, 1, 33) with this value, which
    ''' matches only when the type is exactly these 32 characters, since a longer type would give 33
    ''' characters.
    ''' </summary>
    Public Const MIME_APP_BLUETOOTH = "application/vnd.bluetooth.ep.oob"
    Public Const MIME_APP_XHTML_XML = "application/xhtml+xml"
    Public Const MIME_APP_XML = "application/xml"
    Public Const MIME_APP_X_BCPIO = "application/x-bcpio"
    Public Const MIME_APP_X_COMPRESS = "application/x-compress"
    Public Const MIME_APP_X_CPIO = "application/x-cpio"
    Public Const MIME_APP_X_CSH = "application/x-csh"
    Public Const MIME_APP_X_DIRECTORY = "application/x-director"
    Public Const MIME_APP_X_DVI = "application/x-dvi"
    Public Const MIME_APP_X_ENVOY = "application/x-envoy"
    Public Const MIME_APP_X_GTAR = "application/x-gtar"
    Public Const MIME_APP_X_HDF = "application/x-hdf"
    Public Const MIME_APP_HTTPD_PHP = "application/x-httpd-php"
    Public Const MIME_APP_X_JAVASCRIPT = "application/x-javascript"
    Public Const MIME_APP_X_LATEX = "application/x-latex"
    Public Const MIME_APP_X_MACBINARY = "application/x-macbinary"
    Public Const MIME_APP_X_MIF = "application/x-mif"
    Public Const MIME_APP_X_NETCDF = "application/x-netcdf"
    Public Const MIME_APP_X_NSCHAT = "application/x-nschat"
    Public Const MIME_APP_X_SH = "application/x-sh"
    Public Const MIME_APP_X_SHAR = "application/x-shar"
    Public Const MIME_APP_X_SPRITE = "application/x-sprite"
    Public Const MIME_APP_X_STUFFIT = "application/x-stuffit"
    Public Const MIME_APP_X_SUPERCARD = "application/x-supercard"
    Public Const MIME_APP_X_SV4CPIO = "application/x-sv4cpio"
    Public Const MIME_APP_X_SV4CRC = "application/x-sv4crc"
    Public Const MIME_APP_X_TAR = "application/x-tar"

    ' MIME Media TYPE //// ANDROID Image //////

    Public Const MIME_IMAGE_CIS_COD = "image/cis-cod"
    Public Const MIME_IMAGE_CMU_RASTER = "image/cmu-raster"
    Public Const MIME_IMAGE_FIF = "image/fif"
    Public Const MIME_IMAGE_GIF = "image/gif"
    Public Const MIME_IMAGE_JEF = "image/jef"
    Public Const MIME_IMAGE_JPEG = "image/jpeg"
    Public Const MIME_IMAGE_PNG = "image/png"
    Public Const MIME_IMAGE_TIFF = "image/tiff"
    Public Const MIME_IMAGE_VASA = "image/vasa"
    Public Const MIME_IMAGE_VND_WAP_WBMP = "image/vnd.wap.wbmp"
    Public Const MIME_IMAGE_X_FREEHAND = "image/x-freehand"
    Public Const MIME_IMAGE_X_ICON = "image/x-icon"
    Public Const MIME_IMAGE_X_PORTABLE_ANYMAP = "image/x-portable-anymap"
    Public Const MIME_IMAGE_X_PORTABLE_BITMAP = "image/x-portable-bitmap"
    Public Const MIME_IMAGE_X_PORTABLE_GRAYMAP = "image/x-portable-graymap"
    Public Const MIME_IMAGE_X_PORTABLE_PIXMAP = "image/x-portable-pixmap"
    Public Const MIME_IMAGE_X_RGB = "image/x-rgb"
    Public Const MIME_IMAGE_X_WINDOWDUMP = "image/x-windowdump"
    Public Const MIME_IMAGE_X_XBITMAP = "image/x-xbitmap"
    Public Const MIME_IMAGE_X_XPIXMAP = "image/x-xpixmap"

    ' MIME Media TYPE //// ANDROID MESSAGE //////

    Public Const MIME_MESSAGE_EXTERNAL_BODY = "message/external-body"
    Public Const MIME_MESSAGE_HTTP = "message/http"
    Public Const MIME_MESSAGE_NEWS = "message/news"
    Public Const MIME_MESSAGE_PARTIAL = "message/partial"
    Public Const MIME_MESSAGE_RFC822 = "message/rfc822"

    ' MIME Media TYPE //// ANDROID TEXT //////

    Public Const MIME_TEXT_CSS = "text/css"
    Public Const MIME_TEXT_HTML = "text/html"
    Public Const MIME_TEXT_JAVASCRIPT = "text/javascript"
    Public Const MIME_TEXT_PLAIN = "text/plain"
    Public Const MIME_TEXT_RICHTEXT = "text/richtext"
    Public Const MIME_TEXT_RTF = "text/rtf"
    Public Const MIME_TEXT_TAB_SEPARATED_VALUES = "text/tab-separated-values"
    Public Const MIME_TEXT_VND_WAP_WML = "text/vnd.wap.wml"
    Public Const MIME_TEXT_NVD_WAP_WMLSCRIPT = "text/vnd.wap.wmlscript"
    Public Const MIME_TEXT_XML = "text/xml"
    Public Const MIME_TEXT_X_SELECT = "text/x-select"
    Public Const MIME_TEXT_X_SGML = "text/x-sgml"
    Public Const MIME_TEXT_X_SPEECH = "text/x-speech"
    ''' <summary>
    ''' The decoders compare the first 12 characters of the lowercased type field with this value.
    ''' The vCard builders write the type with mixed case, and it still matches once it has been
    ''' lowercased.
    ''' </summary>
    Public Const MIME_TEXT_X_VCARD = "text/x-vcard"
    Public Const MIME_TEXT_XVCAL = "text/xvcal"

    ' MIME Media TYPE //// ANDROID VIDEO //////

    Public Const MIME_VIDEO_MPEG_ = "video/mpeg"
    Public Const MIME_VIDEO_QUICKTIME = "video/quicktime"
    Public Const MIME_VIDEO_VND_VIVO = "video/vnd.vivo"
    Public Const MIME_VIDEO_X_MSVIDEO = "video/x-msvideo"

    '----
    Public Function strDecodeNdefMessageMAIN(strCodedNDEFMessage As String) As String

        ' Decodes a message given as hex digit pairs, spaces allowed, into readable text, one
        ' record per pass of the main loop. It renders well-known text, URI and action records,
        ' MIME records (vCard, Bluetooth, and any other type dumped as characters) and
        ' external-type records. Decoding stops after the first MIME record, at an FE byte
        ' following a record, when no bytes remain, or after 20 passes. Any runtime error ends
        ' decoding quietly, and the text gathered so far is returned.
        Dim boolMBfromTNF, boolMBfromNDEF As Boolean
        Dim boolMEfromTNF, boolMEfromNDEF As Boolean
        Dim boolCFfromTNF, boolCFfromNDEF As Boolean
        Dim boolSRfromTNF, boolSRfromNDEF As Boolean
        Dim bolIL As Integer

        Dim intRecordTNF As Integer
        Dim byteTNF As Integer
        Dim intIndex As Long
        Dim lngTypeLength, lngPayloadLength, lngIDlength As Long
        Dim i, j As Long
        Dim lngReturnedCharacter As Long

        Dim intRecordTypeLength As Integer
        Dim intPayloadLength As Integer
        Dim strPayload As String

        Dim intURIidentifierCode As Integer

        Dim intArrayPosition, intHelpPointer As Integer

        Dim strHexValue As String
        Dim strCompareRecordType As String
        Dim strURIprefix As String
        Dim boolEndOfRecordFlag As Boolean

        Dim intByteGetForFlag, intBytesReadCnt As Integer
        Dim strResults, strReturnedString As String
        Dim strTNFtype As String

        Dim intByteNDEFMessageReceivedCounter As Integer
        Dim lenDEC As Long
        Dim intHEX_CodedMessage() As String

        Dim l As Long
        Dim intTypeLenght, intPayloadLen, intIdLen, lngPayloadLenght As Long
        Dim intPayloadType As String
        Dim strTypeField, strIDfield As String

        Dim intTypeLength As Integer

        ' vCard parsing
        Dim strVcardHeader, strMimeMedia, strHelpPointer As String
        Dim boolMimeFlag, boolTextFlag As Boolean
        Dim strContactsFormatedName, strContactsName, strContactsDepartment, strContactsJobTitle As String
        Dim strContactsFaxNumber, strContactsPhoneNumber, strContactsAddress, strContactsEMail As String

        ' Bluetooth OOB parsing
        Dim lngPayloadLen, lngBTbytesCount As Long
        Dim strLocalName, strRecord, strUUIDvalue As String


        ' Any runtime error jumps to the handler at the end of the function, which returns the
        ' text built so far, and nothing is raised to the caller. Errors here include reading past
        ' the last stored byte, a pair that is not hex, and Mid called with start 0. An empty
        ' input string ends this way on its first read and returns an empty string.
        On Error GoTo err_strDecodeNdefMessage

        strReturnedString = ""
        strResults = ""

        ' Compression of Char in Tag Buffer to remove space
        strCodedNDEFMessage = Replace(strCodedNDEFMessage, " ", "")

        ' Spaces are removed first so that every two characters form one byte. With an odd digit
        ' count, integer division drops the last digit. Bytes are stored from index 1 and index 0
        ' stays empty, so intIndex, which starts at 0 and is advanced before every read, always
        ' names the byte just read. For the input "D1 01", "D1" is stored at 1 and "01" at 2.
        lenDEC = Len(strCodedNDEFMessage) \ 2
        ReDim intHEX_CodedMessage(lenDEC)
        For i = 0 To lenDEC - 1
            intHEX_CodedMessage(i + 1) = Mid(strCodedNDEFMessage, 1 + (i * 2), 2)
        Next
        ' lngIDlength counts the bytes not yet read. Every advance of intIndex in the function is
        ' paired with a decrement of it, and the outer loop stops once it reaches 0. It starts
        ' equal to lenDEC, so a count of 0 means the cursor is on the last stored byte.
        lngIDlength = Len(strCodedNDEFMessage) \ 2
        intByteGetForFlag = 0
        intBytesReadCnt = 0
        lngReturnedCharacter = 0
        intIndex = lngReturnedCharacter
        strReturnedString = ""


        ' Each pass decodes one record, starting at its header byte. A branch must leave intIndex
        ' on the last byte it consumed, because the next pass's first advance is taken as the
        ' following record's header. A branch that reads less than its record therefore makes the
        ' next pass start inside that record's payload.
        Do                                          ' Get The TNF byte
            ' The header pair is converted from "&h" text to an Integer, and each flag is found by
            ' a bit test against the FLAG_ constants. Of these flags, only SR changes how the
            ' following bytes are read. For example, header D1 sets MB, ME and SR, and after
            ' masking it gives TNF 1.
            intIndex = intIndex + 1
            lngIDlength = lngIDlength - 1

            ' DecodeNDEFMessage
            byteTNF = "&h" & intHEX_CodedMessage(intIndex)

            '   Get MB value  in NDEF format
            If ((byteTNF And FLAG_MB) = FLAG_MB) Then
                boolMBfromNDEF = True
            Else
                boolMBfromNDEF = False
            End If

            'NDEF  end of record
            If ((byteTNF And FLAG_ME) = FLAG_ME) Then
                boolMEfromNDEF = True
            Else
                boolMEfromNDEF = False
            End If

            ' check if the record is chaining
            If ((byteTNF And FLAG_CF) = FLAG_CF) Then
                boolCFfromNDEF = True
            Else
                boolCFfromNDEF = False
            End If

            '  record class format short
            If ((byteTNF And FLAG_SR) = FLAG_SR) Then
                boolSRfromNDEF = True
            Else
                boolSRfromNDEF = False
            End If

            ' ID length existing
            If ((byteTNF And FLAG_IL) = FLAG_IL) Then
                bolIL = -1
            Else
                bolIL = 0
            End If

            '   Mask to reset not used bits and
            '    Get the TNF value from TNF byte
            byteTNF = byteTNF And (FLAG_IL - 1)

            ' The mask keeps bits 0 to 2, so &HD1 becomes 1, &HD2 becomes 2 and &HD4 becomes 4.
            ' TNF values without a Case (empty, unknown, unchanged and reserved) add no text and
            ' consume only the header byte, so the next pass reads the byte after it as a header.
            Select Case byteTNF

                ' Well-known and absolute-URI records share this branch, and their type bytes are
                ' compared as hex with the RTD_ constants. Record framing after the header is a
                ' type length byte, then the payload length (one byte when SR is set, else four),
                ' then the type bytes. The payload follows the type.
                Case TNF_WELL_KNOWN, TNF_ABSOLUTE_URI
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------

                    '   Get the record type lenght
                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    ' The type length is a single byte, 0 to 255, and it controls how many type
                    ' pairs the loop below gathers.
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght
                    '---------------------------
                    If (boolSRfromNDEF = True) Then

                        ' record has short format
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        ' In the short form the payload length is this single byte, so it can be
                        ' at most 255.
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record long format
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        ' In the long form four pairs are joined most significant first and
                        ' converted as one "&h" value. For example, bytes 00 00 01 2C give
                        ' "&h0000012C", which is 300.
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If


                    ' Get NDEF record type
                    strTypeField = ""       ' clear string

                    ' The type field of a well-known record is gathered as raw hex digits, not
                    ' characters, so it can be compared directly with the RTD_ strings. A one-byte
                    ' type gives two digits and the two-byte smart-poster type gives four.
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strTypeField = strTypeField & intHEX_CodedMessage(intIndex)
                    Next
                    ' The Case order matters only in that each Case is an exact string match. A
                    ' type that matches none of them falls to Case Else, which reads none of the
                    ' payload.
                    strCompareRecordType = strTypeField

                    ' The TEXT and URI cases consume exactly the payload, so the next pass starts
                    ' on the next header. The ACT case consumes only the first payload byte.
                    Select Case strCompareRecordType

                        Case RTD_TEXT
                            ' The first payload byte of a text record is a status byte. Its top
                            ' bit, tested with FLAG_MB as the mask, overwrites boolMBfromNDEF and
                            ' does not change how bytes are read. Its low six bits, masked with
                            ' FLAG_ME - 1 (63), give the length of the language code that follows.
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            intPayloadLen = "&h" & intHEX_CodedMessage(intIndex)
                            ' Text record encoding & language in Payload?
                            If ((intPayloadLen And FLAG_MB) = FLAG_MB) Then
                                boolMBfromNDEF = True
                            Else
                                boolMBfromNDEF = False
                            End If
                            'lengh of language code
                            intPayloadLen = intPayloadLen And (FLAG_ME - 1)
                            'move to text
                            If (intPayloadLen > 0) Then
                                ' The language code bytes are stepped over only: the index and the
                                ' remaining count move, and nothing is added to the output.
                                For l = 0 To intPayloadLen - 1
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                Next
                            End If
                            ' get text
                            For l = intPayloadLen To lngPayloadLenght - 2
                                ' The loop runs from the language length to the payload length
                                ' minus 2. That is payload length minus 1 minus language length
                                ' passes, which covers exactly the bytes after the status and
                                ' language code. With status 02 and a payload length of 7, l runs
                                ' from 2 to 5 and four characters are read. Each byte becomes one
                                ' character through Chr, so a multi-byte character appears as
                                ' several.
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                            Next

                        ' The first payload byte is the identifier code. Codes 1 to 35 pick a
                        ' prefix, while 0 and any larger value give none. The output is a space,
                        ' the prefix, the remaining payload bytes as characters, and CR LF.
                        Case RTD_URI
                            'Get the first byte of the payload
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            ' The code byte is read as a number and matched against decimal Case
                            ' values. The builders write it as two hex digits, so "13" arrives
                            ' here as 19.
                            intIdLen = "&h" & intHEX_CodedMessage(intIndex)

                            'Get URi prefix
                            Select Case intIdLen
                                Case 0
                                    strURIprefix = ""           'No prefix
                                Case 1
                                    strURIprefix = NDEF_RTD_URI_PREFIX_http_www
                                Case 2
                                    strURIprefix = NDEF_RTD_URI_PREFIX_https_www
                                Case 3
                                    strURIprefix = NDEF_RTD_URI_PREFIX_http
                                Case 4
                                    strURIprefix = NDEF_RTD_URI_PREFIX_https
                                Case 5
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tel
                                Case 6
                                    strURIprefix = NDEF_RTD_URI_PREFIX_mailto
                                Case 7
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous
                                Case 8
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp_ftp
                                Case 9
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftps
                                Case 10
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sftp
                                Case 11
                                    strURIprefix = NDEF_RTD_URI_PREFIX_smb
                                Case 12
                                    strURIprefix = NDEF_RTD_URI_PREFIX_nfs
                                Case 13
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp
                                Case 14
                                    strURIprefix = NDEF_RTD_URI_PREFIX_dav
                                Case 15
                                    strURIprefix = NDEF_RTD_URI_PREFIX_news
                                Case 16
                                    strURIprefix = NDEF_RTD_URI_PREFIX_telnet
                                Case 17
                                    strURIprefix = NDEF_RTD_URI_PREFIX_imap
                                Case 18
                                    strURIprefix = NDEF_RTD_URI_PREFIX_rtsp
                                Case 19
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn
                                Case 20
                                    strURIprefix = NDEF_RTD_URI_PREFIX_pop
                                Case 21
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sip
                                Case 22
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sips
                                Case 23
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tftp
                                Case 24
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btspp
                                Case 25
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btl2cap
                                Case 26
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btgoep
                                Case 27
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tcpobex
                                Case 28
                                    strURIprefix = NDEF_RTD_URI_PREFIX_irdaobex
                                Case 29
                                    strURIprefix = NDEF_RTD_URI_PREFIX_file
                                Case 30
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_id
                                Case 31
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_tag
                                Case 32
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_pat
                                Case 33
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_raw
                                Case 34
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn_epc
                                Case 35
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn_nfc
                                Case Else
                                    strURIprefix = ""
                            End Select

                            ' insert URI prefix in parsing results
                            strReturnedString = strReturnedString & " " & strURIprefix

                            'GET URI suffix
                            For l = 0 To lngPayloadLenght - 2
                                ' After the code byte, payload length minus 1 bytes remain, which
                                ' is why the loop's upper bound is lngPayloadLenght - 2. For code
                                ' 5 with a payload length of 4, the output is " tel:" followed by
                                ' three characters.
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                strURIprefix = strURIprefix & Chr("&h" & intHEX_CodedMessage(intIndex))
                            Next

                            ' Each URI ends its own line, so several URI records decoded in one
                            ' message each appear on a separate line.
                            strReturnedString = strReturnedString & vbCrLf

                        ' Only a label is added here, and the cursor stays just after the type
                        ' field. The next pass therefore reads the nested records inside the
                        ' smart-poster payload as if they followed at top level, and their text,
                        ' URI and action records are decoded in turn.
                        Case RTD_SMART_POSTER
                            strReturnedString = strReturnedString & "SMART POSTER record : " & vbCrLf

                        ' The alternative carrier, the three handover types and unmatched types
                        ' add no text and consume none of their payload.
                        Case RTD_ALTERNATIVE_CARRIER

                        Case RTD_HANDOVER_CARRIER

                        Case RTD_HANDOVER_REQUEST

                        Case RTD_HANDOVER_SELECT

                        ' The single payload byte chooses one of three action lines. Any other
                        ' value adds only the two heading lines above it.
                        Case RTD_ACT

                            'Process record ACTION
                            strReturnedString = strReturnedString & "ACTION : " & vbCrLf
                            strReturnedString = strReturnedString & "type : 'act'" & vbCrLf

                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            ' The action code is one byte, converted like every other pair. Codes
                            ' 0, 1 and 2 are the only ones that produce a line.
                            intURIidentifierCode = "&h" & intHEX_CodedMessage(intIndex)
                            Select Case intURIidentifierCode
                                Case 0
                                    strReturnedString = strReturnedString & "- do the action" & vbCrLf
                                Case 1
                                    strReturnedString = strReturnedString & "- save the action for later" & vbCrLf
                                Case 2
                                    strReturnedString = strReturnedString & "- open the action" & vbCrLf
                                Case Else
                            End Select

                        Case Else

                    End Select

                ' MIME records are framed like well-known ones. Their type bytes, however, are
                ' turned into characters and lowercased before any comparison, so matching ignores
                ' case.
                Case TNF_MIME_MEDIA
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------

                    '   Get the record type lenght

                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    ' The type length byte here counts characters of the media type, for example
                    ' 12 for the vCard type or 32 for the Bluetooth type.
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght

                    If (boolSRfromNDEF = True) Then
                        ' record is short format
                        ' get a byte for payload length
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record is LONG format
                        ' get 4 bytes  for payload length field
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If


                    ' GET THE RECORD MEDIA TYPE
                    '---------------------------
                    strTypeField = ""
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        ' Unlike the well-known branch, each type pair becomes a character, so the
                        ' comparisons below work on readable type names.
                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                    Next
                    strTypeField = LCase(strTypeField)
                    ' strCompareRecordType keeps the lowercased type for the output labels, while
                    ' strTypeField is reused below as a buffer for the vCard text. The checks are
                    ' tried in this order: vCard, Bluetooth, then the prefixes application/,
                    ' text/, image/, audio/, video/, and finally a fallback.
                    strCompareRecordType = strTypeField

                    ' Check if application is vCard (TAG_ANDROID workaround)
                    If (Mid(strTypeField, 1, 12) = MIME_TEXT_X_VCARD) Then

                        'init
                        strTypeField = ""
                        ' The vCard path first reads exactly 11 payload bytes. The body is parsed
                        ' only when those bytes spell BEGIN:VCARD; otherwise the record adds no
                        ' text.
                        strVcardHeader = ""

                        'look for beginning of vCard
                        For i = 1 To 11
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            strVcardHeader = strVcardHeader & Chr("&h" & intHEX_CodedMessage(intIndex))
                        Next
                        'continue only if found
                        If (strVcardHeader = "BEGIN:VCARD") Then

                            ' The label uses the lowercased type, so a type written as
                            ' text/x-vCard is shown here as text/x-vcard.
                            strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf


                            intIndex = intIndex + 1                     'To jump to the next field : separator
                            lngIDlength = lngIDlength - 1
                            ' The loop below examines the byte at intIndex before it advances. The
                            ' step above therefore puts the cursor on the first byte after the
                            ' header, normally the CR that ends the BEGIN line. That CR closes an
                            ' empty line, which produces no label.
                            strMimeMedia = ""
                            boolMimeFlag = False

                            '  get the data stream  and get the text VCARD INFO
                            strTypeField = strTypeField & strVcardHeader

                            ' Parsing runs until the byte at the cursor is FE or no bytes remain,
                            ' and the record's payload length is not a bound here. Each physical
                            ' line is gathered into strMimeMedia. At a line end, the key at the
                            ' start of the line picks the label, and the text after the first
                            ' colon is written.
                            Do While CLng("&h" & intHEX_CodedMessage(intIndex)) <> &HFE And lngIDlength > 0

                                'parse data and allocate to variables along pattern MIME RFC 6350 vCard  2.1
                                strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))

                                'check if CR+LF delimiter
                                If (CLng("&h" & intHEX_CodedMessage(intIndex)) <> &HD And CLng("&h" & intHEX_CodedMessage(intIndex + 1)) <> &HA) Then
                                    'add data
                                    strMimeMedia = strMimeMedia & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    ' A byte is taken as line data only when it is not 0D and the
                                    ' byte after it is not 0A; any other case is handled as a line
                                    ' end. boolMimeFlag records that the current line holds data,
                                    ' so an empty line produces no label.
                                    boolMimeFlag = True
                                Else
                                    'check if end of linear MIME vcard
                                    If (CLng("&h" & intHEX_CodedMessage(intIndex - 7)) = &H3D And CLng("&h" & intHEX_CodedMessage(intIndex - 6)) = &H30 And CLng("&h" & intHEX_CodedMessage(intIndex - 5)) = &H44 And CLng("&h" & intHEX_CodedMessage(intIndex - 4)) = &H3D And CLng("&h" & intHEX_CodedMessage(intIndex - 3)) = &H30 And CLng("&h" & intHEX_CodedMessage(intIndex - 2)) = &H41 And CLng("&h" & intHEX_CodedMessage(intIndex - 1)) = &H3D) Then
                                        ' When the seven bytes before the CR match the fixed
                                        ' pattern, the line is not closed and the LF after the CR
                                        ' is not skipped. On the next pass that LF counts as data
                                        ' and stays in strMimeMedia, so the next physical line
                                        ' joins the same value. The Replace below then turns
                                        ' "=0D=0A=" followed by LF into a line break and a tab.
                                        strHelpPointer = strHelpPointer & vbTab & vbTab & vbTab
                                    Else

                                        ' These two positions are reset for every closed line.
                                        ' intArrayPosition becomes the index of the first
                                        ' character after the colon, and intHelpPointer becomes
                                        ' the index of the ';' in an ORG value.
                                        intArrayPosition = 0
                                        intHelpPointer = 0

                                        ' vCard base MIME object ?
                                        boolTextFlag = True

                                        ' A key is recognised by an exact uppercase prefix
                                        ' followed by ':' or ';'. So "N;LANGUAGE=en-us:" and "N:"
                                        ' both map to NAME, while "NOTE:" does not. A TEL line
                                        ' containing FAX in any case is labelled FAX. Keys that
                                        ' are not listed, such as VERSION and REV, clear
                                        ' boolTextFlag and write nothing.
                                        If boolMimeFlag = True Then

                                            ' we compare in turn from the line received
                                            If (Mid(strMimeMedia, 1, 1) = "N" And (Mid(strMimeMedia, 2, 1) = ":" Or Mid(strMimeMedia, 2, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "NAME : "

                                            ElseIf (Mid(strMimeMedia, 1, 2) = "FN" And (Mid(strMimeMedia, 3, 1) = ":" Or Mid(strMimeMedia, 3, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "FORMATED NAME : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "ORG" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "ORGANISTION : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "TITLE" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "TITLE : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "TEL" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                If (InStr(1, strMimeMedia, "FAX", vbTextCompare) > 0) Then
                                                    strReturnedString = strReturnedString & vbCr & vbLf & "FAX : "
                                                Else
                                                    strReturnedString = strReturnedString & vbCr & vbLf & "TEL : "
                                                End If

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "ADR" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "ADDRESS : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "LABEL" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "LABEL : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "URL" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "URL : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "EMAIL" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "EMAIL : "

                                            Else
                                                'unknown key (REV, VERSION, ETC...), so skip
                                                boolTextFlag = False
                                            End If

                                            ' ORG lines keep their semicolons, and the ORG value
                                            ' is split at its first ';' further down. On every
                                            ' other line the semicolons become spaces, so
                                            ' "N;LANGUAGE=en-us:A;B" becomes "N LANGUAGE=en-us:A
                                            ' B", and the value written is "A B".
                                            If (Mid(strMimeMedia, 1, 3) = "ORG" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                            Else
                                                strMimeMedia = Replace(strMimeMedia, ";", " ")
                                            End If

                                            ' we manage line
                                            If (boolTextFlag = True) Then

                                                ' The value starts one character after the first
                                                ' colon, and setting i to 10000 ends the For loop at
                                                ' that colon. If a recognised line has no colon,
                                                ' intArrayPosition stays 0, and Mid with start 0
                                                ' raises an error. Decoding then ends through the
                                                ' handler with the text gathered so far.
                                                For i = 1 To Len(strMimeMedia)
                                                    If (Mid(strMimeMedia, i, 1) = ":") Then
                                                        intArrayPosition = i + 1
                                                        i = 10000
                                                    End If
                                                Next

                                                ' Len(strMimeMedia) is used as the count, and it is
                                                ' never shorter than the remainder, so Mid returns
                                                ' everything from the value start to the end of the
                                                ' line.
                                                strHelpPointer = Mid(strMimeMedia, intArrayPosition, Len(strMimeMedia))

                                                ' replace CR+LF in linear MIME by vbLf
                                                If (InStr(1, strHelpPointer, "=0D=0A", vbTextCompare) > 0) Then
                                                    ' Lines that the pattern check kept joined carry
                                                    ' "=0D=0A=" followed by LF, and replacing that pair
                                                    ' with LF and a tab prints each continuation as an
                                                    ' indented line. Values without the marker are
                                                    ' appended unchanged, directly after the label
                                                    ' written above.
                                                    strReturnedString = strReturnedString & Replace(strHelpPointer, "=0D=0A=" & vbLf, vbLf & vbTab)
                                                Else
                                                    strReturnedString = strReturnedString & strHelpPointer
                                                End If

                                                'ExtractVCard def.
                                                If (Mid(strMimeMedia, 1, 2) = "FN") Then
                                                    strContactsFormatedName = strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "ORG") Then
                                                    intHelpPointer = InStr(1, strHelpPointer, ";")
                                                    If (intHelpPointer > 0) Then
                                                        strContactsName = Mid(strHelpPointer, 1, intHelpPointer - 1)
                                                        strContactsDepartment = Mid(strHelpPointer, intHelpPointer + 1, Len(strMimeMedia))
                                                    Else
                                                        strContactsName = strHelpPointer
                                                    End If
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "TITLE") Then
                                                    strContactsJobTitle = strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "TEL") Then
                                                    If (InStr(1, strMimeMedia, "FAX") > 0) Then
                                                        strContactsFaxNumber = "Fax : " & strHelpPointer
                                                    Else
                                                        strContactsPhoneNumber = "Phone : " & strHelpPointer
                                                    End If
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "LABEL") Then
                                                    strContactsAddress = Replace(strHelpPointer, "=0D=0A=", " ")
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "EMAIL") Then
                                                    strContactsEMail = "E-mail : " & strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "URL") Then
                                                End If

                                            End If

                                            'flag to trig next or end of line
                                            strMimeMedia = ""
                                            boolMimeFlag = False
                                            boolTextFlag = True
                                        End If

                                        'skip LF
                                        intIndex = intIndex + 1
                                        ' The byte after the CR is consumed here as the LF, and
                                        ' the shared step at the end of the loop then moves past
                                        ' it. So each CR LF pair costs two advances, and the next
                                        ' examined byte starts the next line. Empty lines pass
                                        ' through this step as well.
                                        lngIDlength = lngIDlength - 1
                                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    End If

                                End If
                                ' Every pass of the loop ends by moving to the next byte. This is
                                ' the only advance for data bytes, and the second advance for a
                                ' line end.
                                intIndex = intIndex + 1               'next char
                                lngIDlength = lngIDlength - 1
                            Loop
                            ' In this function a parsed vCard ends decoding: the flag stops the
                            ' outer loop after this pass, even when more records follow.
                            boolEndOfRecordFlag = True
                        End If

                    Else
                        ' Check BluetoothOOB MIME media application
                        If (Mid(strTypeField, 1, 33) = MIME_APP_BLUETOOTH) Then

                            ' The type is written twice, once as the label line and once on its
                            ' own line, before the device fields.
                            strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf


                            strReturnedString = strReturnedString & strCompareRecordType & vbCrLf & vbCrLf

                            ' A payload of two bytes or fewer adds only the type lines, because at
                            ' least the length field and the address are needed.
                            If (lngPayloadLenght > 2) Then

                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                ' The payload starts with a two-byte length, low byte first: 0D 00
                                ' gives 13 + 0 × 256 = 13. The Bluetooth builder writes it this
                                ' way, and the value counts the two length bytes themselves.
                                lngPayloadLen = "&h" & intHEX_CodedMessage(intIndex)

                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                lngPayloadLen = lngPayloadLen + CLng("&h" & intHEX_CodedMessage(intIndex)) * 256

                                ' lngBTbytesCount starts at 2 only when the embedded length equals
                                ' the record's payload length; otherwise it keeps its earlier
                                ' value, which is 0 on first use. Eight more are added after the
                                ' address is read, and the block loop then runs while the counter
                                ' stays below the embedded length.
                                If (lngPayloadLen = lngPayloadLenght) Then
                                    lngBTbytesCount = 2
                                End If

                                'Bluetooth Device Address    (M)
                                strReturnedString = strReturnedString & "Bluetooth Device Address : " & vbCrLf & vbTab
                                ' The six address bytes are stored last byte first. Each byte read
                                ' is put in front of the string built so far, so bytes stored as
                                ' 66 55 44 33 22 11 are shown as 11 : 22 : 33 : 44 : 55 : 66.
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex)
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield

                                strReturnedString = strReturnedString & strIDfield & vbCrLf

                                'Bluetooth local name (O)
                                lngBTbytesCount = lngBTbytesCount + 8
                                ' Each optional block is a length byte, a type byte and data,
                                ' where the length counts the type byte plus the data. Type 09 is
                                ' read as a name of length - 1 characters, and 0D as three class
                                ' bytes. Types 03 and 02 are read as (length - 1) \ 2 two-byte
                                ' UUIDs. Each read advances the counter.
                                While (lngBTbytesCount < lngPayloadLen)

                                    strLocalName = ""
                                    strRecord = ""

                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    ' The block's length byte is converted to a number, but the
                                    ' type byte is kept as two hex digits and compared as a
                                    ' string. A lowercase type pair such as "0d" would therefore
                                    ' not match the branches below.
                                    intTypeLenght = "&h" & intHEX_CodedMessage(intIndex)
                                    lngBTbytesCount = lngBTbytesCount + 1 ' on a lu 2 caractères
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    intPayloadType = intHEX_CodedMessage(intIndex)
                                    lngBTbytesCount = lngBTbytesCount + 1

                                    If (intPayloadType = "09") Then
                                        'Local name
                                        strLocalName = "Local Name : " & vbCrLf & vbTab

                                        ' A name block of length 4 reads three characters here,
                                        ' one per byte, because the length includes the type byte.
                                        For i = 0 To intTypeLenght - 2
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strRecord = strRecord & Chr("&h" & intHEX_CodedMessage(intIndex))
                                            lngBTbytesCount = lngBTbytesCount + 1
                                        Next
                                    ElseIf (intPayloadType = "0D") Then
                                        'Class of Device
                                        strLocalName = "Class of Device : " & vbCrLf
                                        ' This branch adds 3 to the counter over its three reads,
                                        ' matching the three class bytes. The first byte read is
                                        ' labelled minor, the second major and the third service.
                                        ' Each new line goes in front, so the service line prints
                                        ' first and the minor line last.
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Minor Device Class"
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Major Device Class" & vbCrLf & strRecord
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Service Device Class" & vbCrLf & strRecord
                                    ElseIf (intPayloadType = "03") Then
                                        '	List of Complete 16-bit Service class UUID(s)
                                        strLocalName = "16bit Service Class UUID list : " & vbCrLf
                                        strRecord = ""

                                        ' Each UUID is two bytes, low byte first, and the second
                                        ' byte read is placed before the first, so stored 34 12
                                        ' prints as 0x1234. A block of length 5 holds (5 - 1) \ 2
                                        ' = 2 UUIDs.
                                        For i = 1 To ((intTypeLenght - 1) \ 2)

                                            strUUIDvalue = ""
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = intHEX_CodedMessage(intIndex)
                                            lngBTbytesCount = lngBTbytesCount + 1

                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = vbTab & "0x" & intHEX_CodedMessage(intIndex) & strUUIDvalue

                                            lngBTbytesCount = lngBTbytesCount + 1
                                            strRecord = strRecord & strUUIDvalue
                                        Next
                                    ElseIf (intPayloadType = "02") Then
                                        ' More 16-bit Service UUID(s)
                                        strLocalName = "16bit Service Class UUID list : " & vbCrLf
                                        strRecord = ""

                                        ' Type 02 is handled exactly like 03, including the label
                                        ' text, so the output doesn't show which type the list
                                        ' came from.
                                        For i = 1 To ((intTypeLenght - 1) \ 2)

                                            strUUIDvalue = ""
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = intHEX_CodedMessage(intIndex)
                                            lngBTbytesCount = lngBTbytesCount + 1

                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = vbTab & "0x" & intHEX_CodedMessage(intIndex) & strUUIDvalue

                                            lngBTbytesCount = lngBTbytesCount + 1
                                            strRecord = strRecord & strUUIDvalue
                                        Next
                                    End If


                                    ' Block types other than 09, 0D, 03 and 02 leave strLocalName
                                    ' and strRecord empty, so only a blank line is added for them.
                                    strReturnedString = strReturnedString & strLocalName & strRecord & vbCrLf

                                End While

                            End If
                            boolEndOfRecordFlag = True

                        Else
                            ' Each of these prefix branches writes the same two type lines and
                            ' copies all payload bytes as characters. They differ only in which
                            ' prefix matched, and the final Else does the same for any other type.
                            ' Every one of them then sets the end flag.
                            If (Mid(strTypeField, 1, 12) = "application/") Then

                                strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                ' The loop copies exactly lngPayloadLenght bytes, so binary
                                ' content such as an image is shown as one character per byte.
                                For i = 0 To lngPayloadLenght - 1
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                Next
                                boolEndOfRecordFlag = True
                            Else
                                If (Mid(strTypeField, 1, 5) = "text/") Then

                                    strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                    strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                    For i = 0 To lngPayloadLenght - 1
                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    Next
                                    boolEndOfRecordFlag = True
                                Else
                                    If (Mid(strTypeField, 1, 6) = "image/") Then

                                        strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                        strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                        For i = 0 To lngPayloadLenght - 1
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                        Next
                                        boolEndOfRecordFlag = True
                                    Else
                                        If (Mid(strTypeField, 1, 6) = "audio/") Then

                                            strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                            strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                            For i = 0 To lngPayloadLenght - 1
                                                intIndex = intIndex + 1
                                                lngIDlength = lngIDlength - 1
                                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                            Next
                                            boolEndOfRecordFlag = True
                                        Else
                                            If (Mid(strTypeField, 1, 6) = "video/") Then

                                                strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                                strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                                For i = 0 To lngPayloadLenght - 1
                                                    intIndex = intIndex + 1
                                                    lngIDlength = lngIDlength - 1
                                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                                Next

                                                boolEndOfRecordFlag = True
                                            Else
                                                'unknown application
                                                strReturnedString = strReturnedString & "type:MIME:" & strCompareRecordType & vbCrLf & vbCrLf
                                                strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                                For i = 0 To lngPayloadLenght - 1
                                                    intIndex = intIndex + 1
                                                    lngIDlength = lngIDlength - 1
                                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                                Next
                                                boolEndOfRecordFlag = True
                                            End If

                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If


                ' External-type records print the TNF label, the type characters, and then every
                ' payload byte as a character. No end flag is set, so decoding continues with the
                ' next record.
                Case TNF_EXTERNAL_TYPE
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------
                    strTNFtype = "TNF EXTERNAL TYPE" & vbCrLf & vbCrLf

                    '   Get the record type lenght

                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    ' External types use the same framing as well-known and MIME records: a
                    ' one-byte type length, then a short or long payload length selected by SR.
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght

                    If (boolSRfromNDEF = True) Then
                        ' record is short format
                        ' get a byte for payload length
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record is LONG format
                        ' get 4 bytes  for payload length field
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If

                    ' GET THE RECORD TYPE
                    '---------------------------
                    strTypeField = "record type : "
                    ' strTypeField starts with the "record type : " label, so the type characters
                    ' are appended straight after it, and one CR LF then closes the line.
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                    Next
                    strTypeField = strTypeField & vbCrLf

                    strReturnedString = strReturnedString & strTNFtype & strTypeField & vbCrLf

                    ' All payload bytes are copied, leaving the cursor on the record's last byte
                    ' for the next pass.
                    For i = 0 To lngPayloadLenght - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))

                    Next

                ' Unlisted TNF values consume only the header byte read at the top of the pass.
                Case Else

            End Select

            ' The pass counter caps decoding at 20 records, whatever the input, which also ends
            ' the loop if the records keep coming without FE or an end flag.
            intByteNDEFMessageReceivedCounter = intByteNDEFMessageReceivedCounter + 1

            strDecodeNdefMessageMAIN = strDecodeNdefMessageMAIN & strReturnedString & vbCrLf & vbCrLf

            ' This peeks one byte ahead, and a following FE ends decoding. When the last stored
            ' byte has just been read, this index lies past the array, so the access raises and
            ' the handler returns the text so far. A message that fills the input exactly ends
            ' that way.
            If CLng("&h" & intHEX_CodedMessage(intIndex + 1)) = &HFE Then
                boolEndOfRecordFlag = True
            End If
        Loop While (lngIDlength > 0 And intByteNDEFMessageReceivedCounter < 20 And Not boolEndOfRecordFlag)

        ' The value returned is strReturnedString, which holds the text of every record decoded,
        ' because it is never cleared inside the loop.
        strDecodeNdefMessageMAIN = strReturnedString
        Exit Function

err_strDecodeNdefMessage:
        ' On any error the result is the same as on a normal exit, only cut at the point reached.
        strDecodeNdefMessageMAIN = strReturnedString
    End Function

    ''' <summary>
    ''' Decodes like strDecodeNdefMessageMAIN, but labels each record and keeps going after MIME
    ''' records. vCard parsing is bounded by the record's payload length through PayloadLen, and the
    ''' Bluetooth and other MIME branches don't set the end flag. A message with several records
    ''' therefore yields text for each one, until an FE byte, the end of input, an error, or 20
    ''' passes.
    ''' </summary>
    Public Function strDecodeNdefMessageMAIN_MultiRecords(strCodedNDEFMessage As String) As String

        Dim boolMBfromTNF, boolMBfromNDEF As Boolean
        Dim boolMEfromTNF, boolMEfromNDEF As Boolean
        Dim boolCFfromTNF, boolCFfromNDEF As Boolean
        Dim boolSRfromTNF, boolSRfromNDEF As Boolean
        Dim bolIL As Integer

        Dim intRecordTNF As Integer
        Dim byteTNF As Integer
        Dim intIndex As Long
        Dim lngTypeLength, lngPayloadLength, lngIDlength As Long
        Dim i, j As Long
        Dim lngReturnedCharacter As Long

        Dim intRecordTypeLength As Integer
        Dim intPayloadLength As Integer
        Dim strPayload As String

        Dim intURIidentifierCode As Integer

        Dim intArrayPosition, intHelpPointer As Integer

        Dim strHexValue As String
        Dim strCompareRecordType As String
        Dim strURIprefix As String
        Dim boolEndOfRecordFlag As Boolean

        Dim intByteGetForFlag, intBytesReadCnt As Integer
        Dim strResults, strReturnedString As String
        Dim strTNFtype As String

        Dim intByteNDEFMessageReceivedCounter As Integer
        Dim lenDEC As Long
        Dim intHEX_CodedMessage() As String

        Dim l As Long
        Dim intTypeLenght, intPayloadLen, intIdLen, lngPayloadLenght As Long
        Dim intPayloadType As String
        Dim strTypeField, strIDfield As String

        Dim intTypeLength As Integer
        Dim PayloadLen As Long

        ' vCard parsing
        Dim strVcardHeader, strMimeMedia, strHelpPointer As String
        Dim boolMimeFlag, boolTextFlag As Boolean
        Dim strContactsFormatedName, strContactsName, strContactsDepartment, strContactsJobTitle As String
        Dim strContactsFaxNumber, strContactsPhoneNumber, strContactsAddress, strContactsEMail As String

        ' Bluetooth OOB parsing
        Dim lngPayloadLen, lngBTbytesCount As Long
        Dim strLocalName, strRecord, strUUIDvalue As String


        ' As in the single-record decoder, any error returns the text gathered so far, and running
        ' past the last stored byte is the usual way an input without FE ends.
        On Error GoTo err_strDecodeNdefMessage

        strReturnedString = ""
        strResults = ""

        ' Compression of Char in Tag Buffer to remove space
        strCodedNDEFMessage = Replace(strCodedNDEFMessage, " ", "")

        ' The byte array is filled from index 1, just as in strDecodeNdefMessageMAIN, so the same
        ' cursor rules apply: advance, decrement lngIDlength, then read.
        lenDEC = Len(strCodedNDEFMessage) \ 2
        ReDim intHEX_CodedMessage(lenDEC)
        For i = 0 To lenDEC - 1
            intHEX_CodedMessage(i + 1) = Mid(strCodedNDEFMessage, 1 + (i * 2), 2)
        Next
        lngIDlength = Len(strCodedNDEFMessage) \ 2
        intByteGetForFlag = 0
        intBytesReadCnt = 0
        lngReturnedCharacter = 0
        intIndex = lngReturnedCharacter
        strReturnedString = ""


        Do                                          ' Get The TNF byte
            ' The marker line is added at the start of every pass, including a pass whose record
            ' produces no text, such as one with an unlisted TNF.
            strReturnedString = strReturnedString & vbCrLf & "NDEF RECORD  " & vbCrLf

            intIndex = intIndex + 1
            lngIDlength = lngIDlength - 1

            ' DecodeNDEFMessage
            byteTNF = "&h" & intHEX_CodedMessage(intIndex)

            '   Get MB value  in NDEF format
            If ((byteTNF And FLAG_MB) = FLAG_MB) Then
                boolMBfromNDEF = True
            Else
                boolMBfromNDEF = False
            End If

            'NDEF  end of record
            If ((byteTNF And FLAG_ME) = FLAG_ME) Then
                boolMEfromNDEF = True
            Else
                boolMEfromNDEF = False
            End If

            ' check if the record is chaining
            If ((byteTNF And FLAG_CF) = FLAG_CF) Then
                boolCFfromNDEF = True
            Else
                boolCFfromNDEF = False
            End If

            '  record class format short
            If ((byteTNF And FLAG_SR) = FLAG_SR) Then
                boolSRfromNDEF = True
            Else
                boolSRfromNDEF = False
            End If

            ' ID length existing
            If ((byteTNF And FLAG_IL) = FLAG_IL) Then
                bolIL = -1
            Else
                bolIL = 0
            End If

            '   Mask to reset not used bits and
            '    Get the TNF value from TNF byte
            byteTNF = byteTNF And (FLAG_IL - 1)

            ' The masked TNF picks the branch exactly as in the single-record decoder. Unlisted
            ' values again consume only the header byte.
            Select Case byteTNF

                Case TNF_WELL_KNOWN, TNF_ABSOLUTE_URI
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------
                    If (byteTNF = TNF_WELL_KNOWN) Then
                        ' strTNFtype is set for both well-known and absolute-URI records, but
                        ' these branches write their own "record type" lines instead of it.
                        strTNFtype = "TNF NFC FORUM WELL KNOWN TYPE" & vbCrLf
                    Else
                        strTNFtype = "TNF ABSOLUTE URI TYPE" & vbCrLf
                    End If

                    '   Get the record type lenght
                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght
                    '---------------------------
                    If (boolSRfromNDEF = True) Then

                        ' record has short format
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record long format
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If


                    ' Get NDEF record type
                    strTypeField = ""       ' clear string

                    ' As before, the well-known type is gathered as raw hex digits so it can be
                    ' compared with the RTD_ strings.
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strTypeField = strTypeField & intHEX_CodedMessage(intIndex)
                    Next
                    strCompareRecordType = strTypeField

                    Select Case strCompareRecordType

                        ' Text decoding skips the status and language bytes as in the
                        ' single-record decoder, and adds a label line before the characters.
                        Case RTD_TEXT
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            intPayloadLen = "&h" & intHEX_CodedMessage(intIndex)
                            ' Text record encoding & language in Payload?
                            If ((intPayloadLen And FLAG_MB) = FLAG_MB) Then
                                boolMBfromNDEF = True
                            Else
                                boolMBfromNDEF = False
                            End If
                            'lengh of language code
                            intPayloadLen = intPayloadLen And (FLAG_ME - 1)
                            'move to text
                            If (intPayloadLen > 0) Then
                                For l = 0 To intPayloadLen - 1
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                Next
                            End If
                            ' The label is written after the language bytes have been skipped, so
                            ' it sits directly before the text on its own line.
                            strReturnedString = strReturnedString & "record type : TEXT" & vbCrLf
                            ' get text
                            For l = intPayloadLen To lngPayloadLenght - 2
                                ' The bounds match the single-record decoder: payload length minus
                                ' 1 minus language length characters are read. With status 02 and
                                ' a payload length of 7, the result is four characters.
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                            Next

                        ' The URI prefix table is the same as in the single-record decoder, so the
                        ' builders' codes decode identically here.
                        Case RTD_URI
                            'Get the first byte of the payload
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            intIdLen = "&h" & intHEX_CodedMessage(intIndex)

                            'Get URi prefix
                            Select Case intIdLen
                                Case 0
                                    strURIprefix = ""           'No prefix
                                Case 1
                                    strURIprefix = NDEF_RTD_URI_PREFIX_http_www
                                Case 2
                                    strURIprefix = NDEF_RTD_URI_PREFIX_https_www
                                Case 3
                                    strURIprefix = NDEF_RTD_URI_PREFIX_http
                                Case 4
                                    strURIprefix = NDEF_RTD_URI_PREFIX_https
                                Case 5
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tel
                                Case 6
                                    strURIprefix = NDEF_RTD_URI_PREFIX_mailto
                                Case 7
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous
                                Case 8
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp_ftp
                                Case 9
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftps
                                Case 10
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sftp
                                Case 11
                                    strURIprefix = NDEF_RTD_URI_PREFIX_smb
                                Case 12
                                    strURIprefix = NDEF_RTD_URI_PREFIX_nfs
                                Case 13
                                    strURIprefix = NDEF_RTD_URI_PREFIX_ftp
                                Case 14
                                    strURIprefix = NDEF_RTD_URI_PREFIX_dav
                                Case 15
                                    strURIprefix = NDEF_RTD_URI_PREFIX_news
                                Case 16
                                    strURIprefix = NDEF_RTD_URI_PREFIX_telnet
                                Case 17
                                    strURIprefix = NDEF_RTD_URI_PREFIX_imap
                                Case 18
                                    strURIprefix = NDEF_RTD_URI_PREFIX_rtsp
                                Case 19
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn
                                Case 20
                                    strURIprefix = NDEF_RTD_URI_PREFIX_pop
                                Case 21
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sip
                                Case 22
                                    strURIprefix = NDEF_RTD_URI_PREFIX_sips
                                Case 23
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tftp
                                Case 24
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btspp
                                Case 25
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btl2cap
                                Case 26
                                    strURIprefix = NDEF_RTD_URI_PREFIX_btgoep
                                Case 27
                                    strURIprefix = NDEF_RTD_URI_PREFIX_tcpobex
                                Case 28
                                    strURIprefix = NDEF_RTD_URI_PREFIX_irdaobex
                                Case 29
                                    strURIprefix = NDEF_RTD_URI_PREFIX_file
                                Case 30
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_id
                                Case 31
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_tag
                                Case 32
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_pat
                                Case 33
                                    strURIprefix = NDEF_RTD_URI_PREFIX_URN_epc_raw
                                Case 34
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn_epc
                                Case 35
                                    strURIprefix = NDEF_RTD_URI_PREFIX_urn_nfc
                                Case Else
                                    strURIprefix = ""
                            End Select

                            ' insert URI prefix in parsing results
                            strReturnedString = strReturnedString & "record type : RTD_URI " & vbCrLf
                            ' The prefix is preceded by a space on the line after the label, and
                            ' the loop below appends the rest of the URI to it.
                            strReturnedString = strReturnedString & " " & strURIprefix

                            'GET URI suffix
                            For l = 0 To lngPayloadLenght - 2
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                strURIprefix = strURIprefix & Chr("&h" & intHEX_CodedMessage(intIndex))
                            Next

                            strReturnedString = strReturnedString & vbCrLf

                        ' As in strDecodeNdefMessageMAIN, the poster's nested records are read by
                        ' the following passes, each after its own "NDEF RECORD" marker.
                        Case RTD_SMART_POSTER
                            strReturnedString = strReturnedString & "SMART POSTER record : " & vbCrLf

                        Case RTD_ALTERNATIVE_CARRIER

                        Case RTD_HANDOVER_CARRIER

                        Case RTD_HANDOVER_REQUEST

                        Case RTD_HANDOVER_SELECT

                        ' Only the first payload byte is read, and it selects one of three action
                        ' lines.
                        Case RTD_ACT

                            'Process record ACTION
                            strReturnedString = strReturnedString & "record type : ACT" & vbCrLf
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            intURIidentifierCode = "&h" & intHEX_CodedMessage(intIndex)
                            Select Case intURIidentifierCode
                                Case 0
                                    strReturnedString = strReturnedString & "- do the action" & vbCrLf
                                Case 1
                                    strReturnedString = strReturnedString & "- save the action for later" & vbCrLf
                                Case 2
                                    strReturnedString = strReturnedString & "- open the action" & vbCrLf
                                Case Else
                            End Select

                        Case Else

                    End Select

                ' MIME framing and type handling match the single-record decoder; here each branch
                ' ends its output with CR LF instead of stopping the loop.
                Case TNF_MIME_MEDIA
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------
                    strTNFtype = "TNF MIME MEDIA TYPE" & vbCrLf
                    '   Get the record type lenght

                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght

                    If (boolSRfromNDEF = True) Then
                        ' record is short format
                        ' get a byte for payload length
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record is LONG format
                        ' get 4 bytes  for payload length field
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If


                    ' PayloadLen starts at the record's payload length and is decremented for each
                    ' vCard byte consumed, including the 11 header bytes and each skipped LF. The
                    ' vCard loop therefore stops at the end of the record, and the next pass
                    ' starts on the following record's header.
                    PayloadLen = lngPayloadLenght

                    ' GET THE RECORD MEDIA TYPE
                    '---------------------------
                    strTypeField = ""
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                    Next
                    ' The type is lowercased before the vCard and Bluetooth comparisons, so the
                    ' checks ignore case.
                    strTypeField = LCase(strTypeField)
                    strCompareRecordType = strTypeField

                    ' Check if application is vCard (TAG_ANDROID workaround)
                    If (Mid(strTypeField, 1, 12) = MIME_TEXT_X_VCARD) Then

                        'init
                        strTypeField = ""
                        strVcardHeader = ""

                        'look for beginning of vCard
                        For i = 1 To 11
                            ' Each of these 11 header bytes also counts against PayloadLen. A
                            ' 40-byte vCard payload has 29 bytes left once BEGIN:VCARD is read.
                            intIndex = intIndex + 1
                            lngIDlength = lngIDlength - 1
                            PayloadLen = PayloadLen - 1
                            strVcardHeader = strVcardHeader & Chr("&h" & intHEX_CodedMessage(intIndex))
                        Next
                        'continue only if found
                        If (strVcardHeader = "BEGIN:VCARD") Then

                            ' Without the BEGIN:VCARD header nothing is written, and the loop that
                            ' would consume the rest of the payload does not run.
                            strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf & vbCrLf

                            strMimeMedia = ""
                            boolMimeFlag = False

                            '  get the data stream  and get the text VCARD INFO
                            strTypeField = strTypeField & strVcardHeader

                            ' Unlike the single-record decoder, this loop advances before it
                            ' reads, so the first byte examined is the one right after
                            ' BEGIN:VCARD, and no separate skip step is needed. It also stops when
                            ' PayloadLen reaches 0.
                            Do While CLng("&h" & intHEX_CodedMessage(intIndex)) <> &HFE And lngIDlength > 0 And PayloadLen > 0

                                ' Every advance of the cursor updates three counters together: the
                                ' index, the unread count for the whole input, and PayloadLen for
                                ' this record.
                                intIndex = intIndex + 1               'next char
                                lngIDlength = lngIDlength - 1
                                PayloadLen = PayloadLen - 1

                                'parse data and allocate to variables along pattern MIME RFC 6350 vCard  2.1
                                strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))

                                'check if CR+LF delimiter
                                If (CLng("&h" & intHEX_CodedMessage(intIndex)) <> &HD And CLng("&h" & intHEX_CodedMessage(intIndex + 1)) <> &HA) Then
                                    'add data
                                    strMimeMedia = strMimeMedia & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    ' The data test is the same as in the single-record decoder: a
                                    ' byte counts as data only when it is not 0D and the next byte
                                    ' is not 0A.
                                    boolMimeFlag = True
                                Else
                                    'check if end of linear MIME vcard
                                    If (CLng("&h" & intHEX_CodedMessage(intIndex - 7)) = &H3D And CLng("&h" & intHEX_CodedMessage(intIndex - 6)) = &H30 And CLng("&h" & intHEX_CodedMessage(intIndex - 5)) = &H44 And CLng("&h" & intHEX_CodedMessage(intIndex - 4)) = &H3D And CLng("&h" & intHEX_CodedMessage(intIndex - 3)) = &H30 And CLng("&h" & intHEX_CodedMessage(intIndex - 2)) = &H41 And CLng("&h" & intHEX_CodedMessage(intIndex - 1)) = &H3D) Then
                                        ' A line ending in the fixed seven-byte pattern stays
                                        ' open, so its LF becomes data and the next physical line
                                        ' joins the same value, exactly as in
                                        ' strDecodeNdefMessageMAIN.
                                        strHelpPointer = strHelpPointer & vbTab & vbTab & vbTab
                                    Else

                                        intArrayPosition = 0
                                        intHelpPointer = 0

                                        ' vCard base MIME object ?
                                        boolTextFlag = True

                                        ' The key tests and labels match the single-record
                                        ' decoder. Unknown keys write nothing, and ORG keeps its
                                        ' semicolons.
                                        If boolMimeFlag = True Then

                                            ' we compare in turn from the line received
                                            If (Mid(strMimeMedia, 1, 1) = "N" And (Mid(strMimeMedia, 2, 1) = ":" Or Mid(strMimeMedia, 2, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "NAME : "

                                            ElseIf (Mid(strMimeMedia, 1, 2) = "FN" And (Mid(strMimeMedia, 3, 1) = ":" Or Mid(strMimeMedia, 3, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "FORMATED NAME : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "ORG" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "ORGANISTION : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "TITLE" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "TITLE : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "TEL" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                If (InStr(1, strMimeMedia, "FAX", vbTextCompare) > 0) Then
                                                    strReturnedString = strReturnedString & vbCr & vbLf & "FAX : "
                                                Else
                                                    strReturnedString = strReturnedString & vbCr & vbLf & "TEL : "
                                                End If

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "ADR" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "ADDRESS : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "LABEL" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "LABEL : "

                                            ElseIf (Mid(strMimeMedia, 1, 3) = "URL" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "URL : "

                                            ElseIf (Mid(strMimeMedia, 1, 5) = "EMAIL" And (Mid(strMimeMedia, 6, 1) = ":" Or Mid(strMimeMedia, 6, 1) = ";")) Then
                                                strReturnedString = strReturnedString & vbCr & vbLf & "EMAIL : "

                                            Else
                                                'unknown key (REV, VERSION, ETC...), so skip
                                                boolTextFlag = False
                                            End If

                                            ' Outside ORG lines, semicolons become spaces before
                                            ' the value is taken, so structured name parts print
                                            ' separated by spaces.
                                            If (Mid(strMimeMedia, 1, 3) = "ORG" And (Mid(strMimeMedia, 4, 1) = ":" Or Mid(strMimeMedia, 4, 1) = ";")) Then
                                            Else
                                                strMimeMedia = Replace(strMimeMedia, ";", " ")
                                            End If

                                            ' we manage line
                                            If (boolTextFlag = True) Then

                                                For i = 1 To Len(strMimeMedia)
                                                    If (Mid(strMimeMedia, i, 1) = ":") Then
                                                        intArrayPosition = i + 1
                                                        i = 10000
                                                    End If
                                                Next

                                                ' The value is the text after the first colon; a
                                                ' recognised line without a colon makes Mid raise,
                                                ' which ends decoding through the handler.
                                                strHelpPointer = Mid(strMimeMedia, intArrayPosition, Len(strMimeMedia))

                                                ' replace CR+LF in linear MIME by vbLf
                                                If (InStr(1, strHelpPointer, "=0D=0A", vbTextCompare) > 0) Then
                                                    strReturnedString = strReturnedString & Replace(strHelpPointer, "=0D=0A=" & vbLf, vbLf & vbTab)
                                                Else
                                                    strReturnedString = strReturnedString & strHelpPointer
                                                End If

                                                'ExtractVCard def.
                                                If (Mid(strMimeMedia, 1, 2) = "FN") Then
                                                    strContactsFormatedName = strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "ORG") Then
                                                    intHelpPointer = InStr(1, strHelpPointer, ";")
                                                    If (intHelpPointer > 0) Then
                                                        strContactsName = Mid(strHelpPointer, 1, intHelpPointer - 1)
                                                        strContactsDepartment = Mid(strHelpPointer, intHelpPointer + 1, Len(strMimeMedia))
                                                    Else
                                                        strContactsName = strHelpPointer
                                                    End If
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "TITLE") Then
                                                    strContactsJobTitle = strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "TEL") Then
                                                    If (InStr(1, strMimeMedia, "FAX") > 0) Then
                                                        strContactsFaxNumber = "Fax : " & strHelpPointer
                                                    Else
                                                        strContactsPhoneNumber = "Phone : " & strHelpPointer
                                                    End If
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "LABEL") Then
                                                    strContactsAddress = Replace(strHelpPointer, "=0D=0A=", " ")
                                                ElseIf (Mid(strMimeMedia, 1, 5) = "EMAIL") Then
                                                    strContactsEMail = "E-mail : " & strHelpPointer
                                                ElseIf (Mid(strMimeMedia, 1, 3) = "URL") Then
                                                End If

                                            End If

                                            'flag to trig next or end of line
                                            strMimeMedia = ""
                                            boolMimeFlag = False
                                            boolTextFlag = True
                                        End If

                                        'skip LF
                                        intIndex = intIndex + 1
                                        ' Skipping the LF also counts against PayloadLen, so a
                                        ' vCard whose final CR LF is its last payload pair ends
                                        ' with PayloadLen at 0.
                                        lngIDlength = lngIDlength - 1
                                        PayloadLen = PayloadLen - 1
                                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    End If

                                End If

                            Loop
                            ' One CR LF closes the vCard output, and the outer loop then continues
                            ' with the next record.
                            strReturnedString = strReturnedString & vbCrLf
                        End If

                    Else
                        ' Check BluetoothOOB MIME media application
                        If (Mid(strCompareRecordType, 1, 33) = MIME_APP_BLUETOOTH) Then

                            ' Bluetooth payload parsing matches strDecodeNdefMessageMAIN: a
                            ' two-byte length, six address bytes shown in reverse, then blocks of
                            ' length, type and data. Only the labels differ, and no end flag is
                            ' set.
                            strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf


                            ' Payloads of two bytes or fewer write only the type line.
                            If (lngPayloadLenght > 2) Then

                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                lngPayloadLen = "&h" & intHEX_CodedMessage(intIndex)

                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                lngPayloadLen = lngPayloadLen + CLng("&h" & intHEX_CodedMessage(intIndex)) * 256

                                ' The counter starts at 2 only when the embedded length equals the
                                ' record's payload length, as in the single-record decoder, and 8
                                ' is added after the address.
                                If (lngPayloadLen = lngPayloadLenght) Then
                                    lngBTbytesCount = 2
                                End If

                                'Bluetooth Device Address    (M)
                                strReturnedString = strReturnedString & "Bluetooth Device Address : " & vbCrLf & vbTab
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex)
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield
                                intIndex = intIndex + 1
                                lngIDlength = lngIDlength - 1
                                strIDfield = intHEX_CodedMessage(intIndex) & " : " & strIDfield

                                strReturnedString = strReturnedString & strIDfield & vbCrLf

                                'Bluetooth local name (O)
                                lngBTbytesCount = lngBTbytesCount + 8
                                ' The loop reads name, class and UUID blocks until the counter
                                ' reaches the embedded length. Block types it does not know add
                                ' only a blank line.
                                While (lngBTbytesCount < lngPayloadLen)

                                    strLocalName = ""
                                    strRecord = ""

                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    intTypeLenght = "&h" & intHEX_CodedMessage(intIndex)
                                    lngBTbytesCount = lngBTbytesCount + 1 ' on a lu 2 caractères
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    intPayloadType = intHEX_CodedMessage(intIndex)
                                    lngBTbytesCount = lngBTbytesCount + 1

                                    If (intPayloadType = "09") Then
                                        'Local name
                                        strLocalName = "Local Name : " & vbCrLf & vbTab

                                        For i = 0 To intTypeLenght - 2
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strRecord = strRecord & Chr("&h" & intHEX_CodedMessage(intIndex))
                                            lngBTbytesCount = lngBTbytesCount + 1
                                        Next
                                    ElseIf (intPayloadType = "0D") Then
                                        'Class of Device
                                        strLocalName = "Class of Device : " & vbCrLf
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Minor Device Class"
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Major Device Class" & vbCrLf & strRecord
                                        lngBTbytesCount = lngBTbytesCount + 1

                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strRecord = vbTab & "0x" & intHEX_CodedMessage(intIndex) & " : Service Device Class" & vbCrLf & strRecord
                                    ElseIf (intPayloadType = "03") Then
                                        '	List of Complete 16-bit Service class UUID(s)
                                        strLocalName = "16bit Service Class UUID list : " & vbCrLf
                                        strRecord = ""

                                        For i = 1 To ((intTypeLenght - 1) \ 2)

                                            strUUIDvalue = ""
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = intHEX_CodedMessage(intIndex)
                                            lngBTbytesCount = lngBTbytesCount + 1

                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = vbTab & "0x" & intHEX_CodedMessage(intIndex) & strUUIDvalue

                                            lngBTbytesCount = lngBTbytesCount + 1
                                            strRecord = strRecord & strUUIDvalue
                                        Next
                                    ElseIf (intPayloadType = "02") Then
                                        ' More 16-bit Service UUID(s)
                                        strLocalName = "16bit Service Class UUID list : " & vbCrLf
                                        strRecord = ""

                                        For i = 1 To ((intTypeLenght - 1) \ 2)

                                            strUUIDvalue = ""
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = intHEX_CodedMessage(intIndex)
                                            lngBTbytesCount = lngBTbytesCount + 1

                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strUUIDvalue = vbTab & "0x" & intHEX_CodedMessage(intIndex) & strUUIDvalue

                                            lngBTbytesCount = lngBTbytesCount + 1
                                            strRecord = strRecord & strUUIDvalue
                                        Next
                                    End If


                                    ' Each block adds its heading and values followed by CR LF, so
                                    ' blocks appear in the order they are stored, which the
                                    ' builder sets as name, class, then UUIDs.
                                    strReturnedString = strReturnedString & strLocalName & strRecord & vbCrLf

                                End While

                            End If
                            strReturnedString = strReturnedString & vbCrLf

                        Else
                            ' These prefix tests use strCompareRecordType, the lowercased type.
                            ' Each branch copies the whole payload as characters and ends its
                            ' output with CR LF.
                            If (Mid(strCompareRecordType, 1, 12) = "application/") Then

                                strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf

                                For i = 0 To lngPayloadLenght - 1
                                    intIndex = intIndex + 1
                                    lngIDlength = lngIDlength - 1
                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                Next
                                strReturnedString = strReturnedString & vbCrLf

                            Else
                                If (Mid(strCompareRecordType, 1, 5) = "text/") Then

                                    strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf

                                    For i = 0 To lngPayloadLenght - 1
                                        intIndex = intIndex + 1
                                        lngIDlength = lngIDlength - 1
                                        strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                    Next
                                    strReturnedString = strReturnedString & vbCrLf
                                Else
                                    If (Mid(strCompareRecordType, 1, 6) = "image/") Then

                                        strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf

                                        For i = 0 To lngPayloadLenght - 1
                                            intIndex = intIndex + 1
                                            lngIDlength = lngIDlength - 1
                                            strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                        Next
                                        strReturnedString = strReturnedString & vbCrLf

                                    Else
                                        If (Mid(strCompareRecordType, 1, 6) = "audio/") Then

                                            strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf

                                            For i = 0 To lngPayloadLenght - 1
                                                intIndex = intIndex + 1
                                                lngIDlength = lngIDlength - 1
                                                strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                            Next
                                            strReturnedString = strReturnedString & vbCrLf
                                        Else
                                            If (Mid(strCompareRecordType, 1, 6) = "video/") Then

                                                strReturnedString = strReturnedString & "record type : MIME : " & strCompareRecordType & vbCrLf

                                                For i = 0 To lngPayloadLenght - 1
                                                    intIndex = intIndex + 1
                                                    lngIDlength = lngIDlength - 1
                                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                                Next
                                                strReturnedString = strReturnedString & vbCrLf
                                            Else
                                                'unknown application
                                                strReturnedString = strReturnedString & "record type : MIME : " & vbCrLf
                                                ' For types matching no prefix, the label line is
                                                ' written without the type, and the type follows on
                                                ' its own line.
                                                strReturnedString = strReturnedString & strCompareRecordType & vbCrLf

                                                For i = 0 To lngPayloadLenght - 1
                                                    intIndex = intIndex + 1
                                                    lngIDlength = lngIDlength - 1
                                                    strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))
                                                Next
                                                strReturnedString = strReturnedString & vbCrLf
                                            End If

                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If

                ' External-type records print the TNF label, the type characters and then every
                ' payload byte, as in the single-record decoder.
                Case TNF_EXTERNAL_TYPE
                    '---------------------------------------------------
                    '   record type
                    '---------------------------------------------------
                    strTNFtype = "TNF EXTERNAL TYPE" & vbCrLf
                    '   Get the record type lenght

                    intIndex = intIndex + 1
                    lngIDlength = lngIDlength - 1
                    intTypeLength = "&h" & intHEX_CodedMessage(intIndex)

                    ' Get the payload lenght

                    If (boolSRfromNDEF = True) Then
                        ' record is short format
                        ' get a byte for payload length
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        lngPayloadLenght = "&h" & intHEX_CodedMessage(intIndex)
                    Else
                        ' record is LONG format
                        ' get 4 bytes  for payload length field
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strHexValue = strHexValue & intHEX_CodedMessage(intIndex)

                        ' convert HEXA string to Decimal value
                        lngPayloadLenght = "&h" & strHexValue
                    End If

                    ' GET THE RECORD TYPE
                    '---------------------------
                    strTypeField = "record type : "
                    For l = 0 To intTypeLength - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strTypeField = strTypeField & Chr("&h" & intHEX_CodedMessage(intIndex))
                    Next

                    ' The TNF label, the "record type : " line and the type characters are written
                    ' together here, before any payload byte.
                    strReturnedString = strReturnedString & strTNFtype & strTypeField & vbCrLf

                    For i = 0 To lngPayloadLenght - 1
                        intIndex = intIndex + 1
                        lngIDlength = lngIDlength - 1
                        strReturnedString = strReturnedString & Chr("&h" & intHEX_CodedMessage(intIndex))

                    Next
                    ' CR LF closes the payload so that the next record's marker starts on a new
                    ' line.
                    strReturnedString = strReturnedString & vbCrLf

                ' Unlisted TNF values add only the marker line written at the top of the pass.
                Case Else

            End Select

            ' The pass counter caps the output at 20 records, even when the input holds more.
            intByteNDEFMessageReceivedCounter = intByteNDEFMessageReceivedCounter + 1

            ' This running value is replaced by strReturnedString after the loop, which already
            ' holds every record's text.
            strDecodeNdefMessageMAIN_MultiRecords = strDecodeNdefMessageMAIN_MultiRecords & strReturnedString & vbCrLf & vbCrLf

            ' A following FE ends decoding. Reading past the array after the last byte raises
            ' instead, and the handler returns the text so far.
            If CLng("&h" & intHEX_CodedMessage(intIndex + 1)) = &HFE Then
                boolEndOfRecordFlag = True
            End If
        Loop While (lngIDlength > 0 And intByteNDEFMessageReceivedCounter < 20 And Not boolEndOfRecordFlag)

        ' The result is strReturnedString, which accumulates every record's text across passes.
        strDecodeNdefMessageMAIN_MultiRecords = strReturnedString
        Exit Function

err_strDecodeNdefMessage:
        ' Errors return exactly what was decoded before they occurred.
        strDecodeNdefMessageMAIN_MultiRecords = strReturnedString
    End Function

    ''' <summary>
    ''' Builds one complete well-known text record as hex digits. The layout is header, type length
    ''' 01, payload length, type RTD_TEXT, then a payload made of status byte 02, two language
    ''' bytes, and one byte per character of strMessageText. Pieces are prepended in reverse order,
    ''' so the last one prepended becomes the first byte.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_TEXT(strMessageText As String) As String

        Dim boolRecordLongFormat As Boolean
        Dim strPayloadLenght, strNDEF_RecordFormated, strPayloadField, strTypeLengh, strLanguageCode As String
        Dim PayloadLen As Long
        Dim iLoop, iLoop1 As Long

        ' Each character contributes its Asc value, passed to i2hhh with a digit count of 2. The
        ' payload length below counts hex pairs, so it equals the character count plus 3.
        For iLoop = 1 To Len(strMessageText)
            strPayloadField = strPayloadField & i2hhh(Asc(Mid(strMessageText, iLoop, 1)), 2)
        Next

        ' The low six bits of the status byte are 2, which tells the decoders to skip the two
        ' language bytes that follow before reading text.
        strLanguageCode = "02"                                          ' "en" language
        ' These two values form the language code. It sits between the status byte and the text,
        ' and the decoders skip it rather than print it.
        strTypeLengh = i2hhh(101, 2) & i2hhh(110, 2)

        ' The payload is assembled back to front: the text first, then the language code is put
        ' before it, then the status byte before that.
        strNDEF_RecordFormated = ""
        strNDEF_RecordFormated = strPayloadField & strNDEF_RecordFormated
        strNDEF_RecordFormated = strTypeLengh & strNDEF_RecordFormated
        strNDEF_RecordFormated = strLanguageCode & strNDEF_RecordFormated

        ' compute the lenght of text message
        PayloadLen = Len(strNDEF_RecordFormated) \ 2

        'set lenght format
        If PayloadLen < 255 Then
            ' PayloadLen counts hex digit pairs, so "Hi" gives 1 + 2 + 2 = 5 bytes. Lengths under
            ' 255 get a one-byte field, and from 255 up a four-byte field is written. In this
            ' function boolRecordLongFormat is True on the one-byte path, and that selects D1
            ' below.
            strPayloadLenght = i2hhh(PayloadLen, 2)
            boolRecordLongFormat = True
        Else
            strPayloadLenght = i2hhh(PayloadLen, 8)
            boolRecordLongFormat = False
        End If
        ' The type, payload length and type length are prepended only after the length is known,
        ' because the payload length must not count them.
        strNDEF_RecordFormated = RTD_TEXT & strNDEF_RecordFormated
        strNDEF_RecordFormated = strPayloadLenght & strNDEF_RecordFormated
        ' "01" is the type length: RTD_TEXT is one byte, written as two hex digits.
        strNDEF_RecordFormated = "01" & strNDEF_RecordFormated

        ' D1 is FLAG_MB + FLAG_ME + FLAG_SR + TNF_WELL_KNOWN (&H80 + &H40 + &H10 + 1), and C1 is
        ' the same without SR. Either way the result is a message holding this single record.
        If boolRecordLongFormat Then
            ' record format short
            strNDEF_RecordFormated = "D1" & strNDEF_RecordFormated
        Else
            ' record format long
            strNDEF_RecordFormated = "C1" & strNDEF_RecordFormated
        End If

        Return strNDEF_RecordFormated

    End Function

    ''' <summary>
    ''' Builds a single well-known URI record as hex digits. The start of the lowercased input is
    ''' matched against the prefix table. The matched code becomes the first payload byte, and the
    ''' rest of the original input follows, one byte per character with its case kept. With no match
    ''' the code is 00 and the whole input is copied.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_URI(strMessageUri As String) As String


        Dim boolRecordLongFormat As Boolean
        Dim strPayloadLenght, strNDEF_RecordFormated, strPayloadField, strPayloadType, strAbbreviatedURI As String
        Dim PayloadLen As Long
        Dim lenghtTypeField, iLoop, iLoop1 As Long
        Dim strABC, strXYZ As String

        ' strPayloadField begins as the one-byte prefix code chosen below, and the remaining
        ' characters are appended to it.
        strPayloadField = ""

        '-----------
        '   Situation non adaptée : suffixe seulement et suffixe précédé par un préfixe.
        '-----------
        strABC = LCase(strMessageUri)

        'Check URI prefix
        If Mid(strABC, 1, 11) = NDEF_RTD_URI_PREFIX_http_www Then
            strPayloadField = "01"
            iLoop = 12                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 12) = NDEF_RTD_URI_PREFIX_https_www Then
            strPayloadField = "02"
            iLoop = 13                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_http Then
            strPayloadField = "03"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 8) = NDEF_RTD_URI_PREFIX_https Then
            strPayloadField = "04"
            iLoop = 9                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 4) = NDEF_RTD_URI_PREFIX_tel Then
            strPayloadField = "05"
            iLoop = 5                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_mailto Then
            strPayloadField = "06"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 26) = NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous Then
            strPayloadField = "07"
            iLoop = 27                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 10) = NDEF_RTD_URI_PREFIX_ftp_ftp Then
            strPayloadField = "08"
            iLoop = 11                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_ftps Then
            strPayloadField = "09"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_sftp Then
            strPayloadField = "0A"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 6) = NDEF_RTD_URI_PREFIX_smb Then
            strPayloadField = "0B"
            iLoop = 7                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 6) = NDEF_RTD_URI_PREFIX_nfs Then
            strPayloadField = "0C"
            iLoop = 7                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 6) = NDEF_RTD_URI_PREFIX_ftp Then
            strPayloadField = "0D"
            iLoop = 7                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 6) = NDEF_RTD_URI_PREFIX_dav Then
            strPayloadField = "0E"
            iLoop = 7                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_news Then
            strPayloadField = "0F"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 9) = NDEF_RTD_URI_PREFIX_telnet Then
            strPayloadField = "10"
            iLoop = 10                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 5) = NDEF_RTD_URI_PREFIX_imap Then
            strPayloadField = "11"
            iLoop = 6                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_rtsp Then
            strPayloadField = "12"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 4) = NDEF_RTD_URI_PREFIX_pop Then
            strPayloadField = "14"
            iLoop = 5                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 4) = NDEF_RTD_URI_PREFIX_sip Then
            strPayloadField = "15"
            iLoop = 5                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 5) = NDEF_RTD_URI_PREFIX_sips Then
            strPayloadField = "16"
            iLoop = 6                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 5) = NDEF_RTD_URI_PREFIX_tftp Then
            strPayloadField = "17"
            iLoop = 6                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 8) = NDEF_RTD_URI_PREFIX_btspp Then
            strPayloadField = "18"
            iLoop = 9                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 10) = NDEF_RTD_URI_PREFIX_btl2cap Then
            strPayloadField = "19"
            iLoop = 11                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 9) = NDEF_RTD_URI_PREFIX_btgoep Then
            strPayloadField = "1A"
            iLoop = 10                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 10) = NDEF_RTD_URI_PREFIX_tcpobex Then
            strPayloadField = "1B"
            iLoop = 11                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 11) = NDEF_RTD_URI_PREFIX_irdaobex Then
            strPayloadField = "1C"
            iLoop = 12                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 7) = NDEF_RTD_URI_PREFIX_file Then
            strPayloadField = "1D"
            iLoop = 8                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 11) = NDEF_RTD_URI_PREFIX_URN_epc_id Then
            strPayloadField = "1E"
            iLoop = 12                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_tag Then
            strPayloadField = "1F"
            iLoop = 13                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_pat Then
            strPayloadField = "20"
            iLoop = 13                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_raw Then
            strPayloadField = "21"
            iLoop = 13                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 8) = NDEF_RTD_URI_PREFIX_urn_epc Then
            strPayloadField = "22"
            iLoop = 9                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 8) = NDEF_RTD_URI_PREFIX_urn_nfc Then
            strPayloadField = "23"
            iLoop = 9                                          'Same lenght of prefix
        ElseIf Mid(strABC, 1, 4) = NDEF_RTD_URI_PREFIX_urn Then
            ' "urn:" is tested last but keeps code "13", which is 19 decimal and matches Case 19
            ' in the decoders.
            strPayloadField = "13"
            iLoop = 5                                          'Same lenght of prefix
        Else
            ' With no known prefix the identifier byte is 00, and copying starts at the first
            ' character, so the decoders print the URI unchanged.
            strPayloadField = "00"
            iLoop = 1
        End If

        '-----------------
        'Format the Payload 'URI record'
        For iLoop = iLoop To Len(strMessageUri)
            ' The For statement reuses iLoop as its counter, starting just after the prefix.
            ' Characters are taken from strMessageUri, not from the lowercased copy, so the suffix
            ' keeps its case.
            strPayloadField = strPayloadField & i2hhh(Asc(Mid(strMessageUri, iLoop, 1)), 2)
        Next

        ' Format header fields
        ' compute the lenght of text message
        PayloadLen = Len(strPayloadField) / 2

        'Set Payload lenght and check if short format record
        If PayloadLen < 255 Then
            ' PayloadLen includes the identifier byte. The / division is exact because the field
            ' always holds an even number of digits. Here boolRecordLongFormat is False on the
            ' one-byte path, and that selects D1 below; four-byte lengths get C1.
            strPayloadLenght = i2hhh(PayloadLen, 2)
            boolRecordLongFormat = False
        Else
            strPayloadLenght = i2hhh(PayloadLen, 8)
            boolRecordLongFormat = True
        End If

        ' format the Payload Field -> Only possible in the context of text record
        strNDEF_RecordFormated = ""
        ' The record is completed back to front: payload, then RTD_URI, then the payload length,
        ' then type length 01, and finally the header byte.
        strNDEF_RecordFormated = strPayloadField & strNDEF_RecordFormated
        strNDEF_RecordFormated = RTD_URI & strNDEF_RecordFormated
        strNDEF_RecordFormated = strPayloadLenght & strNDEF_RecordFormated
        strNDEF_RecordFormated = "01" & strNDEF_RecordFormated

        'Add the header field to NDEF messge
        If boolRecordLongFormat = False Then
            ' record format short
            strNDEF_RecordFormated = "D1" & strNDEF_RecordFormated
        Else
            ' record format long
            strNDEF_RecordFormated = "C1" & strNDEF_RecordFormated
        End If

        Return strNDEF_RecordFormated
    End Function


    ''' <summary>
    ''' Builds one smart-poster record whose payload holds an optional URI record, an optional text
    ''' record and the act bytes, in that order. Each nested record is first built without its
    ''' header byte, and the header is added once the parts present decide MB and ME. The outer
    ''' record gets type RTD_SMART_POSTER, type length 02, and MB, ME and SR from the total payload
    ''' length.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_SmartPoster(strMessageText As String, strMessageUri As String, strActRecord As String) As String

        Dim boolRecordLongFormat As Boolean
        Dim strPayloadLenght, strNDEF_RecordFormated, strPayloadField, strPayloadType As String
        Dim PayloadLen As Long
        Dim lenghtTypeField, iLoop, iLoop1 As Long
        Dim strABC As String
        Dim strPayloadFieldURI, strPayloadFieldAct As String
        Dim strNDEF_RecordFormatedTEXT, strNDEF_RecordFormatedURI, strNDEF_RecordFormatedAct As String
        Dim strPayloadFieldText, strTypeLengthText, strLanguageCodeText As String
        Dim strPayloadFieldURI_out, strPayloadLenghtURI_out As String
        Dim strPayloadType_URI, strPayloadType_TEXT As Long
        Dim boRecord_URI_Present, boRecord_TEXT_Present As Boolean

        ' These flags decide the nested headers below: which record takes MB, and whether the last
        ' one takes ME.
        boRecord_URI_Present = False
        boRecord_TEXT_Present = False

        ' An empty strMessageUri leaves the URI record out entirely. boRecord_URI_Present then
        ' stays False, and the flag logic treats the text record as the first record.
        If Len(strMessageUri) > 0 Then
            boRecord_URI_Present = True
            strPayloadFieldURI_out = ""
            strMessageUri = strMessageUri
            ' Prefix matching is the same as in NDEFMessageFormating_MAIN_URI, including the test
            ' order, the codes and the iLoop start positions, and it runs on a lowercased copy.
            strPayloadType = LCase(strMessageUri)
            'Exist the header ?
            If Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_http_www Then
                strPayloadFieldURI_out = "01"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_https_www Then
                strPayloadFieldURI_out = "02"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_http Then
                strPayloadFieldURI_out = "03"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_https Then
                strPayloadFieldURI_out = "04"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_tel Then
                strPayloadFieldURI_out = "05"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_mailto Then
                strPayloadFieldURI_out = "06"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 26) = NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous Then
                strPayloadFieldURI_out = "07"
                iLoop = 27                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_ftp_ftp Then
                strPayloadFieldURI_out = "08"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_ftps Then
                strPayloadFieldURI_out = "09"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_sftp Then
                strPayloadFieldURI_out = "0A"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_smb Then
                strPayloadFieldURI_out = "0B"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_nfs Then
                strPayloadFieldURI_out = "0C"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_ftp Then
                strPayloadFieldURI_out = "0D"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_dav Then
                strPayloadFieldURI_out = "0E"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_news Then
                strPayloadFieldURI_out = "0F"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 9) = NDEF_RTD_URI_PREFIX_telnet Then
                strPayloadFieldURI_out = "10"
                iLoop = 10                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_imap Then
                strPayloadFieldURI_out = "11"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_rtsp Then
                strPayloadFieldURI_out = "12"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_pop Then
                strPayloadFieldURI_out = "14"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_sip Then
                strPayloadFieldURI_out = "15"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_sips Then
                strPayloadFieldURI_out = "16"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_tftp Then
                strPayloadFieldURI_out = "17"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_btspp Then
                strPayloadFieldURI_out = "18"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_btl2cap Then
                strPayloadFieldURI_out = "19"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 9) = NDEF_RTD_URI_PREFIX_btgoep Then
                strPayloadFieldURI_out = "1A"
                iLoop = 10                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_tcpobex Then
                strPayloadFieldURI_out = "1B"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_irdaobex Then
                strPayloadFieldURI_out = "1C"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_file Then
                strPayloadFieldURI_out = "1D"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_URN_epc_id Then
                strPayloadFieldURI_out = "1E"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_tag Then
                strPayloadFieldURI_out = "1F"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_pat Then
                strPayloadFieldURI_out = "20"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_raw Then
                strPayloadFieldURI_out = "21"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_urn_epc Then
                strPayloadFieldURI_out = "22"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_urn_nfc Then
                strPayloadFieldURI_out = "23"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_urn Then
                strPayloadFieldURI_out = "13"
                iLoop = 5                                          'Same lenght of prefix
            Else
                strPayloadFieldURI_out = "00"
                iLoop = 1
            End If

            '-----------------
            'Format the Payload 'URI record'
            For iLoop = iLoop To Len(strMessageUri)
                ' Characters come from the original strMessageUri, so the suffix keeps its case.
                strPayloadFieldURI_out = strPayloadFieldURI_out & i2hhh(Asc(Mid(strMessageUri, iLoop, 1)), 2)
            Next
            'Format header fields
            ' compute the lenght of URI message
            PayloadLen = Len(strPayloadFieldURI_out) / 2
            ' Both branches leave boolRecordLongFormat False. The nested URI header's SR bit is
            ' decided later by the digit count of strPayloadLenghtURI_out, which is 2 for the
            ' short form.
            If PayloadLen < 255 Then
                strPayloadLenghtURI_out = i2hhh(PayloadLen, 2)
                boolRecordLongFormat = False
            Else
                strPayloadLenghtURI_out = i2hhh(PayloadLen, 8)
                boolRecordLongFormat = False
            End If

            ' format URI Part
            strNDEF_RecordFormatedURI = strPayloadFieldURI_out
            ' The nested URI record is held as type length 01, length, RTD_URI and payload, with
            ' no header byte yet; that byte is prepended once the flags are known.
            strNDEF_RecordFormatedURI = RTD_URI & strNDEF_RecordFormatedURI

            strNDEF_RecordFormatedURI = strPayloadLenghtURI_out & strNDEF_RecordFormatedURI
            strNDEF_RecordFormatedURI = "01" & strNDEF_RecordFormatedURI

        End If

        'TEXT record

        If Len(strMessageText) > 0 Then
            ' The text record is built as in NDEFMessageFormating_MAIN_TEXT, again without its
            ' header byte. Its length field stays in strPayloadLenght until the text header's SR
            ' test reads it, and only then is the variable reused for the outer length.
            boRecord_TEXT_Present = True
            strPayloadFieldText = ""
            For iLoop1 = 1 To Len(strMessageText)
                strPayloadFieldText = strPayloadFieldText & i2hhh(Asc(Mid(strMessageText, iLoop1, 1)), 2)
            Next

            ' Status byte 02 gives a language length of 2, matching the two type bytes that follow
            ' it.
            strLanguageCodeText = "02"
            ' format type LANG + TEXT
            strTypeLengthText = i2hhh(101, 2) & i2hhh(110, 2)
            strNDEF_RecordFormatedTEXT = strPayloadFieldText
            strNDEF_RecordFormatedTEXT = strTypeLengthText & strNDEF_RecordFormatedTEXT
            strNDEF_RecordFormatedTEXT = strLanguageCodeText & strNDEF_RecordFormatedTEXT
            ' compute the lenght of text message
            PayloadLen = Len(strNDEF_RecordFormatedTEXT) \ 2
            ' Only the digit count of strPayloadLenght matters later: 2 digits give the nested
            ' text header SR.
            If PayloadLen < 255 Then
                strPayloadLenght = i2hhh(PayloadLen, 2)
                boolRecordLongFormat = True
            Else
                strPayloadLenght = i2hhh(PayloadLen, 8)
                boolRecordLongFormat = False
            End If
            strNDEF_RecordFormatedTEXT = RTD_TEXT & strNDEF_RecordFormatedTEXT
            strNDEF_RecordFormatedTEXT = strPayloadLenght & strNDEF_RecordFormatedTEXT
            ' The nested text record is held as type length 01, length, RTD_TEXT and payload,
            ' without a header byte.
            strNDEF_RecordFormatedTEXT = "01" & strNDEF_RecordFormatedTEXT
        End If

        ' strActRecord is inserted as given, after the URI and text records, so it must already be
        ' hex digits. Its length counts toward the outer payload, and when it is present the
        ' record before it gets no ME.
        strPayloadFieldAct = ""
        If Len(strActRecord) > 0 Then
            strPayloadFieldAct = strActRecord & strPayloadFieldAct
        End If

        ' concatenation of header Record
        ' Memo : RTD_SMART_POSTER = "5370" - TNF_WELL_KNOWN = 1- FLAG_ME = &H40 - FLAG_MB = &H80 - FLAG_SR = &H10

        If (boRecord_TEXT_Present = True) Then
            ' Ajout du texte à la suite de l'URI
            strPayloadFieldAct = strNDEF_RecordFormatedTEXT & strPayloadFieldAct
            ' calcul des flags pour TEXT
            strPayloadType_TEXT = 1
            ' The Text record gets ME when no act bytes follow it. It also gets MB when no URI
            ' record comes before it.
            If (boRecord_URI_Present = True) Then
                ' With a URI present, the text is the second record and never takes MB.
                strPayloadType_TEXT = strPayloadType_TEXT Or If(Len(strActRecord) = 0, FLAG_ME, 0)
            Else
                strPayloadType_TEXT = strPayloadType_TEXT Or FLAG_MB Or If(Len(strActRecord) = 0, FLAG_ME, 0)	' "FIRST record", and FLAG_ME with FLAG_MB when it is also the LAST
            End If

            ' A 2-digit length field means the text record is short, so SR is added. For example,
            ' URI and text with no act give the text header 1 Or FLAG_ME Or FLAG_SR, which is
            ' &H51.
            If (Len(strPayloadLenght) = 2) Then
                strPayloadType_TEXT = strPayloadType_TEXT Or (FLAG_SR)
            End If
            strPayloadFieldAct = i2hhh(strPayloadType_TEXT, 2) & strPayloadFieldAct
        End If

        ' puis ajoute l'URI devant le tout traité ci-dessus
        ' concatenation of header Record
        ' Memo : RTD_SMART_POSTER = "5370" - TNF_WELL_KNOWN = 1- FLAG_ME = &H40 - FLAG_MB = &H80 - FLAG_SR = &H10

        If (boRecord_URI_Present = True) Then
            ' Text was prepended first and the URI now goes in front of it, giving URI, Text, act.
            ' The URI takes MB, and also ME when no Text record or act bytes follow it.
            strPayloadFieldAct = strNDEF_RecordFormatedURI & strPayloadFieldAct
            ' For URI and text with no act, the URI header is 1 Or FLAG_MB Or FLAG_SR, &H91,
            ' followed later by the text's &H51. A URI alone with no act gives &HD1.
            strPayloadType_URI = 1
            If (boRecord_TEXT_Present = True) Then
                strPayloadType_URI = strPayloadType_URI Or (FLAG_MB)
            Else
                strPayloadType_URI = strPayloadType_URI Or FLAG_MB Or If(Len(strActRecord) = 0, FLAG_ME, 0)
            End If
            ' The SR test reads the URI's own length field, not the text's, so each nested record
            ' gets its own short or long flag.
            If (Len(strPayloadLenghtURI_out) = 2) Then
                strPayloadType_URI = strPayloadType_URI Or (FLAG_SR)
            End If
            strPayloadFieldAct = i2hhh(strPayloadType_URI, 2) & strPayloadFieldAct
        End If

        'format the NDEF Message
        'compute lenght of payload field
        PayloadLen = Len(strPayloadFieldAct) \ 2
        'Set Payload lenght and check if short format record
        If PayloadLen < 255 Then
            ' The outer length covers all nested records and the act bytes, and it is measured
            ' after their header bytes are added. The outer header always has MB and ME, plus SR
            ' when this length took 2 digits, giving &HD1 for a poster under 255 bytes. Type
            ' length 02 matches the four-digit RTD_SMART_POSTER.
            strPayloadLenght = i2hhh(PayloadLen, 2)
            boolRecordLongFormat = True
        Else
            strPayloadLenght = i2hhh(PayloadLen, 8)
            boolRecordLongFormat = False
        End If
        ' add Type length format
        strPayloadFieldAct = RTD_SMART_POSTER & strPayloadFieldAct
        ' add payload Length
        strPayloadFieldAct = strPayloadLenght & strPayloadFieldAct
        'add typeLength
        strPayloadFieldAct = "02" & strPayloadFieldAct

        ' format header byte TNF + Flags
        PayloadLen = TNF_WELL_KNOWN
        'add flags MB + ME, and SR when the payload length is one byte
        PayloadLen = PayloadLen Or (FLAG_MB + FLAG_ME) Or If(Len(strPayloadLenght) = 2, FLAG_SR, 0)
        'Add the header field to NDEF messge
        strPayloadFieldAct = i2hhh(PayloadLen, 2) & strPayloadFieldAct

        ' The result is one complete top-level record, ready to be written as the whole message.
        NDEFMessageFormating_MAIN_SmartPoster = strPayloadFieldAct

    End Function

    ''' <summary>
    ''' Builds the same smart-poster record as NDEFMessageFormating_MAIN_SmartPoster, with two
    ''' differences. The nested text record is placed before the URI record, and the text payload's
    ''' two language bytes are replaced by the fixed value "6A61". The URI and act bytes follow the
    ''' text. MB and ME are assigned to match that order, and the outer framing is identical.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_SmartPoster_SONY(strMessageText As String, strMessageUri As String, strActRecord As String) As String

        Dim boolRecordLongFormat As Boolean
        Dim strPayloadLenght, strNDEF_RecordFormated, strPayloadField, strPayloadType As String
        Dim PayloadLen As Long
        Dim lenghtTypeField, iLoop, iLoop1 As Long
        Dim strABC As String
        Dim strPayloadFieldURI, strPayloadFieldAct As String
        Dim strNDEF_RecordFormatedTEXT, strNDEF_RecordFormatedURI, strNDEF_RecordFormatedAct As String
        Dim strPayloadFieldText, strTypeLengthText, strLanguageCodeText As String
        Dim strPayloadFieldURI_out, strPayloadLenghtURI_out As String
        Dim strPayloadType_URI, strPayloadType_TEXT As Long
        Dim boRecord_URI_Present, boRecord_TEXT_Present As Boolean

        boRecord_URI_Present = False
        boRecord_TEXT_Present = False

        ' An empty strMessageUri leaves out the URI record. The text, if present, then takes both
        ' MB and ME unless act bytes follow.
        If Len(strMessageUri) > 0 Then
            boRecord_URI_Present = True
            strPayloadFieldURI_out = ""
            strMessageUri = strMessageUri
            ' URI encoding is the same as in the other builders: the prefix code comes from the
            ' lowercased copy, and the suffix comes from the original string.
            strPayloadType = LCase(strMessageUri)
            'Exist the header ?
            If Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_http_www Then
                strPayloadFieldURI_out = "01"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_https_www Then
                strPayloadFieldURI_out = "02"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_http Then
                strPayloadFieldURI_out = "03"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_https Then
                strPayloadFieldURI_out = "04"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_tel Then
                strPayloadFieldURI_out = "05"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_mailto Then
                strPayloadFieldURI_out = "06"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 26) = NDEF_RTD_URI_PREFIX_ftp_anonymous_anonymous Then
                strPayloadFieldURI_out = "07"
                iLoop = 27                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_ftp_ftp Then
                strPayloadFieldURI_out = "08"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_ftps Then
                strPayloadFieldURI_out = "09"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_sftp Then
                strPayloadFieldURI_out = "0A"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_smb Then
                strPayloadFieldURI_out = "0B"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_nfs Then
                strPayloadFieldURI_out = "0C"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_ftp Then
                strPayloadFieldURI_out = "0D"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 6) = NDEF_RTD_URI_PREFIX_dav Then
                strPayloadFieldURI_out = "0E"
                iLoop = 7                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_news Then
                strPayloadFieldURI_out = "0F"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 9) = NDEF_RTD_URI_PREFIX_telnet Then
                strPayloadFieldURI_out = "10"
                iLoop = 10                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_imap Then
                strPayloadFieldURI_out = "11"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_rtsp Then
                strPayloadFieldURI_out = "12"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_pop Then
                strPayloadFieldURI_out = "14"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_sip Then
                strPayloadFieldURI_out = "15"
                iLoop = 5                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_sips Then
                strPayloadFieldURI_out = "16"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 5) = NDEF_RTD_URI_PREFIX_tftp Then
                strPayloadFieldURI_out = "17"
                iLoop = 6                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_btspp Then
                strPayloadFieldURI_out = "18"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_btl2cap Then
                strPayloadFieldURI_out = "19"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 9) = NDEF_RTD_URI_PREFIX_btgoep Then
                strPayloadFieldURI_out = "1A"
                iLoop = 10                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 10) = NDEF_RTD_URI_PREFIX_tcpobex Then
                strPayloadFieldURI_out = "1B"
                iLoop = 11                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_irdaobex Then
                strPayloadFieldURI_out = "1C"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 7) = NDEF_RTD_URI_PREFIX_file Then
                strPayloadFieldURI_out = "1D"
                iLoop = 8                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 11) = NDEF_RTD_URI_PREFIX_URN_epc_id Then
                strPayloadFieldURI_out = "1E"
                iLoop = 12                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_tag Then
                strPayloadFieldURI_out = "1F"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_pat Then
                strPayloadFieldURI_out = "20"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 12) = NDEF_RTD_URI_PREFIX_URN_epc_raw Then
                strPayloadFieldURI_out = "21"
                iLoop = 13                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_urn_epc Then
                strPayloadFieldURI_out = "22"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 8) = NDEF_RTD_URI_PREFIX_urn_nfc Then
                strPayloadFieldURI_out = "23"
                iLoop = 9                                          'Same lenght of prefix
            ElseIf Mid(strPayloadType, 1, 4) = NDEF_RTD_URI_PREFIX_urn Then
                strPayloadFieldURI_out = "13"
                iLoop = 5                                          'Same lenght of prefix
            Else
                strPayloadFieldURI_out = "00"
                iLoop = 1
            End If

            '-----------------
            'Format the Payload 'URI record'
            For iLoop = iLoop To Len(strMessageUri)
                strPayloadFieldURI_out = strPayloadFieldURI_out & i2hhh(Asc(Mid(strMessageUri, iLoop, 1)), 2)
            Next
            'Format header fields
            ' compute the lenght of URI message
            PayloadLen = Len(strPayloadFieldURI_out) / 2
            ' As in the other smart-poster builder, the nested URI's SR bit is decided later by
            ' the digit count of strPayloadLenghtURI_out.
            If PayloadLen < 255 Then
                strPayloadLenghtURI_out = i2hhh(PayloadLen, 2)
                boolRecordLongFormat = False
            Else
                strPayloadLenghtURI_out = i2hhh(PayloadLen, 8)
                boolRecordLongFormat = False
            End If

            ' format URI Part
            strNDEF_RecordFormatedURI = strPayloadFieldURI_out
            strNDEF_RecordFormatedURI = RTD_URI & strNDEF_RecordFormatedURI

            strNDEF_RecordFormatedURI = strPayloadLenghtURI_out & strNDEF_RecordFormatedURI
            strNDEF_RecordFormatedURI = "01" & strNDEF_RecordFormatedURI

        End If

        'TEXT record

        If Len(strMessageText) > 0 Then
            ' The text record is built without a header byte, and its length field stays in
            ' strPayloadLenght for the SR test below.
            boRecord_TEXT_Present = True
            strPayloadFieldText = ""
            For iLoop1 = 1 To Len(strMessageText)
                strPayloadFieldText = strPayloadFieldText & i2hhh(Asc(Mid(strMessageText, iLoop1, 1)), 2)
            Next

            strLanguageCodeText = "02"
            ' format type LANG + TEXT
            strTypeLengthText = i2hhh(101, 2) & i2hhh(110, 2)
            ' This assignment replaces the two language bytes computed on the previous line. The
            ' text payload is therefore status 02, these two bytes, then the text, and the
            ' decoders still skip exactly two bytes.
            strTypeLengthText = "6A61"
            strNDEF_RecordFormatedTEXT = strPayloadFieldText
            strNDEF_RecordFormatedTEXT = strTypeLengthText & strNDEF_RecordFormatedTEXT
            strNDEF_RecordFormatedTEXT = strLanguageCodeText & strNDEF_RecordFormatedTEXT
            ' compute the lenght of text message
            PayloadLen = Len(strNDEF_RecordFormatedTEXT) \ 2
            If PayloadLen < 255 Then
                strPayloadLenght = i2hhh(PayloadLen, 2)
                boolRecordLongFormat = True
            Else
                strPayloadLenght = i2hhh(PayloadLen, 8)
                boolRecordLongFormat = False
            End If
            strNDEF_RecordFormatedTEXT = RTD_TEXT & strNDEF_RecordFormatedTEXT
            strNDEF_RecordFormatedTEXT = strPayloadLenght & strNDEF_RecordFormatedTEXT
            strNDEF_RecordFormatedTEXT = "01" & strNDEF_RecordFormatedTEXT
        End If

        ' The act bytes are placed first and everything else is prepended in front of them, so
        ' they always end the payload.
        strPayloadFieldAct = ""
        If Len(strActRecord) > 0 Then
            strPayloadFieldAct = strActRecord & strPayloadFieldAct
        End If

        ' concatenation of header Record
        ' Memo : RTD_SMART_POSTER = "5370" - TNF_WELL_KNOWN = 1- FLAG_ME = &H40 - FLAG_MB = &H80 - FLAG_SR = &H10

        If (boRecord_URI_Present = True) Then
            ' The URI is prepended first, so it ends up after the text record and before the act
            ' bytes.
            strPayloadFieldAct = strNDEF_RecordFormatedURI & strPayloadFieldAct
            ' calcul des flags pour URI
            strPayloadType_URI = 1
            ' The URI gets ME when Text comes before it and no act follows. When act bytes follow
            ' it gets no ME, and MB only when no Text comes before it. It gets both when it stands
            ' alone.
            If (boRecord_TEXT_Present = True And Len(strActRecord) = 0) Then
                'si Uri + Text et pas d'act
                strPayloadType_URI = strPayloadType_URI Or (FLAG_ME)
            Else
                If (Len(strActRecord) > 0) Then
                    strPayloadType_URI = strPayloadType_URI Or If(boRecord_TEXT_Present, 0, FLAG_MB)
                Else
                    strPayloadType_URI = strPayloadType_URI Or (FLAG_ME Or FLAG_MB)	' "FIRST AND LAST record" to set FLAG_MB with FLAG_ME
                End If
            End If
            ' With text and URI and no act, the URI header becomes 1 Or FLAG_ME Or FLAG_SR, which
            ' is &H51, and the text header added below becomes &H91.
            If (Len(strPayloadLenghtURI_out) = 2) Then
                strPayloadType_URI = strPayloadType_URI Or (FLAG_SR)
            End If
            strPayloadFieldAct = i2hhh(strPayloadType_URI, 2) & strPayloadFieldAct
        End If

        ' concatenation of header Record
        ' Memo : RTD_SMART_POSTER = "5370" - TNF_WELL_KNOWN = 1- FLAG_ME = &H40 - FLAG_MB = &H80 - FLAG_SR = &H10

        '------ GESTION DU RECORD TEXT
        If (boRecord_TEXT_Present = True) Then
            ' Ajout du texte devant l'URI
            strPayloadFieldAct = strNDEF_RecordFormatedTEXT & strPayloadFieldAct
            ' calcul des flags pour TEXT
            strPayloadType_TEXT = 1
            ' Text is prepended last, so it comes first and takes MB. When nothing follows it, it
            ' takes MB and ME.
            If (boRecord_URI_Present = True) Then
                ' When a URI follows, the text record only begins the message; ME belongs to the
                ' URI or is absent because act bytes follow.
                strPayloadType_TEXT = strPayloadType_TEXT Or (FLAG_MB)
            Else
                strPayloadType_TEXT = strPayloadType_TEXT Or FLAG_MB Or If(Len(strActRecord) = 0, FLAG_ME, 0)	' "FIRST record", and FLAG_ME with FLAG_MB when it is also the LAST
            End If

            ' As in the other smart-poster builder, strPayloadLenght still holds the text's own
            ' length field here, so its digit count decides SR.
            If (Len(strPayloadLenght) = 2) Then
                strPayloadType_TEXT = strPayloadType_TEXT Or (FLAG_SR)
            End If
            strPayloadFieldAct = i2hhh(strPayloadType_TEXT, 2) & strPayloadFieldAct
        End If

        'compute lenght of payload field
        PayloadLen = Len(strPayloadFieldAct) \ 2
        'Set Payload lenght and check if short format record
        If PayloadLen < 255 Then
            ' The outer length is measured over the text record, the URI record and the act bytes.
            ' Under 255 bytes it takes one byte, and the outer header becomes &HD1.
            strPayloadLenght = i2hhh(PayloadLen, 2)
            boolRecordLongFormat = True
        Else
            strPayloadLenght = i2hhh(PayloadLen, 8)
            boolRecordLongFormat = False
        End If
        ' add Type length format
        strPayloadFieldAct = RTD_SMART_POSTER & strPayloadFieldAct
        ' add payload Length
        strPayloadFieldAct = strPayloadLenght & strPayloadFieldAct
        'add typeLength
        strPayloadFieldAct = "02" & strPayloadFieldAct

        ' format header byte TNF + Flags
        PayloadLen = TNF_WELL_KNOWN
        'add flags MB + ME, and SR when the payload length is one byte
        PayloadLen = PayloadLen Or (FLAG_MB + FLAG_ME) Or If(Len(strPayloadLenght) = 2, FLAG_SR, 0)
        'Add the header field to NDEF messge
        strPayloadFieldAct = i2hhh(PayloadLen, 2) & strPayloadFieldAct

        ' The same outer framing is used as in the other smart-poster builder: header, type length
        ' 02, payload length, RTD_SMART_POSTER, nested records.
        NDEFMessageFormating_MAIN_SmartPoster_SONY = strPayloadFieldAct

    End Function

    ''' <summary>
    ''' Builds a single MIME-media or external-type record as hex digits from a payload string and a
    ''' type string, one byte per character for each. boolExternalType only changes the TNF in the
    ''' header byte: D2 or C2 for MIME media, D4 or C4 for an external type. The D forms are used
    ''' when the payload length fits one byte.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_MIME(ByVal strMIMEmessage As String, strMIMEtype As String, ByVal boolExternalType As Boolean) As String

        Dim strMIMEmessagebytesHex, strNDEF_RecordFormated, strNDEF_PayloadFormated, strPayloadLenght, strPayloadTypeLenght As String
        Dim iLoop As Long

        'Byte format conversion of MIME message
        strMIMEmessagebytesHex = strMIMEmessage
        ' The payload is converted first, because its byte count decides whether the length field
        ' takes one byte or four.
        strNDEF_RecordFormated = ""
        For iLoop = 1 To Len(strMIMEmessagebytesHex)
            strNDEF_RecordFormated = strNDEF_RecordFormated & i2hhh(Asc(Mid(strMIMEmessagebytesHex, iLoop, 1)), 2)
        Next

        'set the string field PayLoad in NDEF record
        strNDEF_PayloadFormated = ""
        strNDEF_PayloadFormated = strNDEF_RecordFormated & strNDEF_PayloadFormated
        ' set lenght format
        If (Len(strNDEF_RecordFormated) \ 2 < 255) Then
            ' Both the test and the value count hex pairs of the converted message. A
            ' 300-character message gives 300, written as a four-byte field.
            strPayloadLenght = i2hhh(Len(strNDEF_PayloadFormated) \ 2, 2)
        Else
            strPayloadLenght = i2hhh(Len(strNDEF_PayloadFormated) \ 2, 8)
        End If

        'set MIME Type
        strMIMEmessagebytesHex = strMIMEtype
        ' strNDEF_RecordFormated is reused for the type bytes, after the payload has been kept in
        ' strNDEF_PayloadFormated.
        strNDEF_RecordFormated = ""
        For iLoop = 1 To Len(strMIMEmessagebytesHex)
            strNDEF_RecordFormated = strNDEF_RecordFormated & i2hhh(Asc(Mid(strMIMEmessagebytesHex, iLoop, 1)), 2)
        Next

        ' The type length is always written as one byte, and the decoders read it as one byte too.
        strPayloadTypeLenght = i2hhh(Len(strNDEF_RecordFormated) \ 2, 2)

        'Concatenate all Field to build NDEF record
        strNDEF_PayloadFormated = strNDEF_RecordFormated & strNDEF_PayloadFormated
        ' The record is completed back to front: type before payload, then the payload length,
        ' then the type length, and last the header byte.
        strNDEF_PayloadFormated = strPayloadLenght & strNDEF_PayloadFormated
        strNDEF_PayloadFormated = strPayloadTypeLenght & strNDEF_PayloadFormated

        ' The header follows the length field's digit count. D2 is FLAG_MB + FLAG_ME + FLAG_SR +
        ' TNF_MIME_MEDIA and D4 the same with TNF_EXTERNAL_TYPE, while C2 and C4 drop SR.
        If Len(strPayloadLenght) = 2 Then
            If (boolExternalType = False) Then
                strNDEF_PayloadFormated = "D2" & strNDEF_PayloadFormated
            Else
                strNDEF_PayloadFormated = "D4" & strNDEF_PayloadFormated
            End If
        Else
            If (boolExternalType = False) Then
                strNDEF_PayloadFormated = "C2" & strNDEF_PayloadFormated
            Else
                strNDEF_PayloadFormated = "C4" & strNDEF_PayloadFormated
            End If
        End If

        Return strNDEF_PayloadFormated

    End Function

    ''' <summary>
    ''' Builds a single MIME record of type text/x-vCard from contact fields. Each non-empty field
    ''' adds one vCard line ending in CR LF, using keys that the decoders label. The text is
    ''' converted to hex, one byte per character, and CR LF is added after END:VCARD. The record is
    ''' then framed with type length 0C and header D2 or C2.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_CUSTOM_Vcard(strVcardTitle As String, strVcardFirstName As String, strVcardName As String, strVcardOrganisation As String, strVcardJobTitle As String, strVcardPhoneNumber As String, strVcardFaxNumber As String, strVcardAddressStreet As String, strVcardAddressCity As String, strVcardAddressState As String, strVcardAddressZIP As String, strVcardAddressCountry As String, strVcardUrl As String, strVcardEmail As String) As String

        Dim strVcardContact As String
        Dim strNDEF_PayloadFormated, strPayloadLenght, strNDEF_RecordFormated As String
        Dim iLoop As Long
        Dim strMessageVCardConcat, strVcardFormatedName, strVcardNotifyUrl As String
        Dim strDateISO8601(0 To 3), strMessageTimezone(0 To 3) As String

        ' The payload must begin with exactly BEGIN:VCARD, because the decoders check its first 11
        ' bytes before parsing anything else.
        strVcardContact = "BEGIN:VCARD" & vbCrLf      'rfc6350
        strVcardContact = strVcardContact & "VERSION:" & "2.1" & vbCrLf

        'Insert FirstName LastName in vCardcontact
        If Len(strVcardFirstName) > 0 Or Len(strVcardName) > 0 Then
            ' The name line holds the last name, then the first name, separated by ';'. The
            ' decoders turn that ';' into a space, so first name B and last name A print as "A B".
            strVcardContact = strVcardContact & "N;LANGUAGE=en-us:" & strVcardName & ";" & strVcardFirstName & vbCrLf
        End If
        'Insert FormatedName(Title + FirstName + LastName)
        If Len(strVcardTitle) > 0 Or Len(strVcardFirstName) > 0 Or Len(strVcardName) > 0 Then
            ' FN is written when any of title, first name or last name is present. Each part is
            ' followed by a space, so empty parts leave extra spaces in the value.
            strVcardContact = strVcardContact & "FN:" & strVcardTitle & " " & strVcardFirstName & " " & strVcardName & " " & vbCrLf
        End If
        'Insert Organisation
        If Len(strVcardOrganisation) > 0 Then
            strVcardContact = strVcardContact & "ORG:" & strVcardOrganisation & vbCrLf
        End If
        'Insert JobTitle
        If Len(strVcardJobTitle) > 0 Then
            strVcardContact = strVcardContact & "TITLE:" & strVcardJobTitle & vbCrLf
        End If
        'Insert PhoneNumber
        If Len(strVcardPhoneNumber) > 0 Then
            ' Both phone lines begin with TEL, and the decoders label a TEL line FAX only when FAX
            ' appears in it, as it does on the fax line below.
            strVcardContact = strVcardContact & "TEL;WORK;VOICE:" & strVcardPhoneNumber & vbCrLf
        End If
        'Insert Fax
        If Len(strVcardFaxNumber) > 0 Then
            ' The fax number uses the same TEL key with FAX in its parameters, which is what the
            ' decoders test for.
            strVcardContact = strVcardContact & "TEL;WORK;FAX:" & strVcardFaxNumber & vbCrLf
        End If
        'Insert Address
        If Len(strVcardAddressStreet) > 0 Or Len(strVcardAddressCity) > 0 Or Len(strVcardAddressState) > 0 Or Len(strVcardAddressZIP) > 0 Or Len(strVcardAddressCountry) > 0 Then
            ' The ADR value starts with two empty components, written as the leading ";;", and the
            ' decoders print each ';' of it as a space.
            strVcardContact = strVcardContact & "ADR;WORK;PREF;ENCODING=QUOTED-PRINTABLE:;;" & strVcardAddressStreet & ";" & strVcardAddressCity & ";" & strVcardAddressState & ";" & strVcardAddressZIP & ";" & strVcardAddressCountry & vbCrLf

            'format for MIME extraction in Android
            If strVcardAddressStreet <> "" Then
                ' The street and the city each gain "=0D=0A=" and CR LF, but only for the LABEL
                ' line, since ADR above has already been written with the plain values. The
                ' decoders keep such lines joined, and print each marker followed by LF as a line
                ' break and a tab.
                strVcardAddressStreet = strVcardAddressStreet & "=0D=0A=" & vbCrLf
            End If
            If strVcardAddressCity <> "" Then
                strVcardAddressCity = strVcardAddressCity & "=0D=0A=" & vbCrLf
            End If
            ' LABEL order is street, ZIP, a space, city, then country. ZIP follows the street's
            ' line break directly, and country follows the city's.
            strVcardContact = strVcardContact & "LABEL;WORK;PREF;ENCODING=QUOTED-PRINTABLE:" & strVcardAddressStreet & strVcardAddressZIP & " " & strVcardAddressCity & strVcardAddressCountry & vbCrLf
        End If
        'Insert Website
        If Len(strVcardUrl) > 0 Then
            ' The URL line uses a ';' parameter, which the decoders accept after the URL key.
            strVcardContact = strVcardContact & "URL;WORK:" & strVcardUrl & vbCrLf
        End If
        'Insert EMail
        If Len(strVcardEmail) > 0 Then
            ' EMAIL with parameters still matches the decoders' EMAIL test, because the key is
            ' followed by ';'.
            strVcardContact = strVcardContact & "EMAIL;PREF;INTERNET:" & strVcardEmail & vbCrLf
        End If

        strMessageVCardConcat = strDateISO8601(2) & strDateISO8601(0) & strDateISO8601(1)
        strVcardNotifyUrl = strMessageTimezone(0) & strMessageTimezone(1) & strMessageTimezone(2)
        strVcardContact = strVcardContact & "REV:" & strMessageVCardConcat & "T" & strVcardNotifyUrl & "Z" & vbCrLf

        ' END:VCARD has no CR LF of its own here; the hex 0D0A appended after conversion ends that
        ' line.
        strVcardContact = strVcardContact & "END:VCARD"

        ''''''''''''''''''''
        ' put out field
        ''''''''''''''''''''
        strNDEF_PayloadFormated = ""
        ' The full vCard text, including its CR LF line ends, becomes one hex pair per character.
        For iLoop = 1 To Len(strVcardContact)
            strNDEF_PayloadFormated = strNDEF_PayloadFormated & i2hhh(Asc(Mid(strVcardContact, iLoop, 1)), 2)
        Next
        ' Adding 0D0A after conversion ends the final line, so the decoders' line-end handling
        ' sees a CR LF there too.
        strNDEF_PayloadFormated = strNDEF_PayloadFormated & "0D0A"
        ' compute the lenght of MIME Vcard message
        strNDEF_RecordFormated = ""
        strNDEF_RecordFormated = strNDEF_PayloadFormated & strNDEF_RecordFormated
        ' The payload length counts these pairs, CR LF included. Under 255 it is one byte with
        ' header D2; otherwise it is four bytes with header C2.
        If Len(strNDEF_PayloadFormated) \ 2 < 255 Then
            strPayloadLenght = i2hhh(Len(strNDEF_RecordFormated) \ 2, 2)
        Else
            strPayloadLenght = i2hhh(Len(strNDEF_RecordFormated) \ 2, 8)
        End If
        ' add MEDIA Vcard HEX = text/x-vCard  it's 12 char
        strNDEF_RecordFormated = "746578742F782D7643617264" & strNDEF_RecordFormated
        ' The payload length goes between the 12 type bytes and the type length 0C, following the
        ' record layout used by every builder.
        strNDEF_RecordFormated = strPayloadLenght & strNDEF_RecordFormated
        ' set the type length field
        strNDEF_RecordFormated = "0C" & strNDEF_RecordFormated
        ' set the TNF =2
        If Len(strPayloadLenght) = 2 Then
            strNDEF_RecordFormated = "D2" & strNDEF_RecordFormated          ' MB+ME+SR+TNF(&h2)
        Else
            strNDEF_RecordFormated = "C2" & strNDEF_RecordFormated          ' MB+ME+TNF(&h2)
        End If
        Return strNDEF_RecordFormated

    End Function

    ''' <summary>
    ''' Frames caller-supplied text as a text/x-vCard record without converting it.
    ''' strVcardMsgFromFile is expected to be hex digits already, since its length is taken as Len \
    ''' 2 bytes. For example, 600 digits give 300 bytes, a four-byte length and header C2.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_CUSTOM_Vcard_FromFile(strVcardMsgFromFile As String) As String

        Dim strNDEF_PayloadFormated, strPayloadLenght As String


        'Set the formatted data stream for NDEF
        strNDEF_PayloadFormated = ""
        ' The input is used as the payload unchanged, so any spaces or odd digits in it are
        ' carried into the result.
        strNDEF_PayloadFormated = strVcardMsgFromFile & strNDEF_PayloadFormated

        'set lenght format
        If Len(strVcardMsgFromFile) \ 2 < 255 Then
            ' Lengths under 255 bytes take one byte; the header choice below follows this field's
            ' digit count.
            strPayloadLenght = i2hhh(Len(strNDEF_PayloadFormated) \ 2, 2)
        Else
            strPayloadLenght = i2hhh(Len(strNDEF_PayloadFormated) \ 2, 8)
        End If

        ' add MEDIA Vcard HEX = text/x-vCard  it's 12 char
        strNDEF_PayloadFormated = "746578742F782D7643617264" & strNDEF_PayloadFormated

        strNDEF_PayloadFormated = strPayloadLenght & strNDEF_PayloadFormated

        ' set the type length field
        strNDEF_PayloadFormated = "0C" & strNDEF_PayloadFormated

        ' set the TNF values
        If Len(strPayloadLenght) = 2 Then
            ' D2 marks a short, single-record MIME message and C2 the long form, as in the other
            ' vCard builder.
            strNDEF_PayloadFormated = "D2" & strNDEF_PayloadFormated
        Else
            strNDEF_PayloadFormated = "C2" & strNDEF_PayloadFormated
        End If

        Return strNDEF_PayloadFormated

    End Function

    ''' <summary>
    ''' Builds a single MIME record of type MIME_APP_BLUETOOTH. The payload is a two-byte
    ''' little-endian total length, the six address bytes in reverse order, then optional blocks for
    ''' local name, class of device and 16-bit UUIDs. Each block is a length byte, a type byte and
    ''' data. The total length counts itself and equals the record's payload length.
    ''' </summary>
    Public Function NDEFMessageFormating_MAIN_BlueTooth(boolOpt16bitServiceClass As Boolean, strBTUUID_0 As String, strBTUUID_1 As String, boolOptClassOfDevice As Boolean, strBTClassDevice_0 As String, strBTClassDevice_1 As String, strBTClassDevice_2 As String, strBTdeviceAddress_0 As String, strBTdeviceAddress_1 As String, strBTdeviceAddress_2 As String, strBTdeviceAddress_3 As String, strBTdeviceAddress_4 As String, strBTdeviceAddress_5 As String, boolOptLocalName As Boolean, strBTLocalName As String) As String

        Dim strDeviceClass, strDeviceIdData, strUUIDLocalService, strLinearMsgBT() As String
        Dim lenHEX, lenDEC, lenPayload As Long
        Dim iLoop As Long
        Dim strLenHEX_package, strRecordTypeHeader, strPayload, strNDEF_PayloadFormated As String
        Dim strDeviceAddressName As String
        Dim boolRecordLongFormat As Boolean

        ' strDeviceAddressName starts empty, so an absent local name adds nothing when the blocks
        ' are joined.
        strDeviceAddressName = ""

        ' 16 bit Service Class UUID list
        If boolOpt16bitServiceClass Then
            ' Each UUID argument is four hex digits written most significant first. Swapping its
            ' halves stores it low byte first, so "1234" becomes "3412". UUID_0 is prepended last
            ' and so comes first.
            If Len(strBTUUID_0) > 0 Or Len(strBTUUID_1) > 0 Then
                strUUIDLocalService = ""

                If Len(strBTUUID_1) > 0 Then
                    strUUIDLocalService = Mid(strBTUUID_1, 3, 2) & Mid(strBTUUID_1, 1, 2) & strUUIDLocalService
                End If

                If Len(strBTUUID_0) > 0 Then
                    strUUIDLocalService = Mid(strBTUUID_0, 3, 2) & Mid(strBTUUID_0, 1, 2) & strUUIDLocalService
                End If

                'payload type lenght fields
                strUUIDLocalService = "03" & strUUIDLocalService
                'payload lenght field
                lenPayload = Len(strUUIDLocalService) \ 2
                ' The block length counts the type byte 03 plus the UUID bytes: two UUIDs give 1 +
                ' 4 = 5, written "05" before the type. The decoders then read (5 - 1) \ 2 = 2
                ' UUIDs.
                strDeviceIdData = i2hhh(lenPayload, 2) & strUUIDLocalService
            End If
        End If

        'Class Of Device
        If boolOptClassOfDevice Then
            ' The three class arguments are written in the order _2, _1, _0 after type 0D, giving
            ' a block length of 4. The decoders label the first byte read as minor, so _2 is shown
            ' as the minor class.
            strDeviceClass = strBTClassDevice_2 & strBTClassDevice_1 & strBTClassDevice_0
            strDeviceClass = "0D" & strDeviceClass
            'length of device class name
            lenPayload = Len(strDeviceClass) \ 2
            'add the lenght format of Device class
            strDeviceClass = i2hhh(lenPayload, 2) & strDeviceClass
        End If

        'LocalName
        If boolOptLocalName Then
            ' The local name becomes one byte per character after type 09. Its block length is the
            ' name length plus one, so a three-character name gives 4.
            strRecordTypeHeader = strBTLocalName
            strPayload = ""
            For iLoop = 1 To Len(strRecordTypeHeader)
                strPayload = strPayload & i2hhh(Asc(Mid(strRecordTypeHeader, iLoop, 1)), 2)
            Next
            ' Type 09 is what the decoders read as a local name; they then read the block length
            ' minus one characters.
            strPayload = "09" & strPayload
            'length of the local name
            lenPayload = Len(strPayload) \ 2
            'add the lenght format of LocalName
            strDeviceAddressName = i2hhh(lenPayload, 2) & strPayload

        End If

        'Bluetooth Device Address
        strDeviceIdData = strDeviceAddressName & strDeviceClass & strDeviceIdData
        ' The optional blocks are joined as name, class, then UUIDs, and an option left off
        ' contributes an empty string. The address arguments are placed with _5 first, so the
        ' decoders, which put each byte read in front, print them back as _0 : _1 : ... : _5.
        ReDim strLinearMsgBT(0 To 6)
        'the bytes are reverted
        strLinearMsgBT(0) = strBTdeviceAddress_5
        strLinearMsgBT(1) = strBTdeviceAddress_4
        strLinearMsgBT(2) = strBTdeviceAddress_3
        strLinearMsgBT(3) = strBTdeviceAddress_2
        strLinearMsgBT(4) = strBTdeviceAddress_1
        strLinearMsgBT(5) = strBTdeviceAddress_0
        strLinearMsgBT(6) = strDeviceIdData
        'concatenation and revert
        strDeviceIdData = strLinearMsgBT(0) & strLinearMsgBT(1) & strLinearMsgBT(2) & strLinearMsgBT(3) & strLinearMsgBT(4) & strLinearMsgBT(5) & strLinearMsgBT(6)

        'lenght of package
        lenHEX = Len(strDeviceIdData) \ 2 + 2
        ' lenHEX adds 2 for the length field itself, and its four digits are swapped to put the
        ' low byte first. A three-character name gives a 5-byte block, so lenHEX = 6 + 5 + 2 = 13,
        ' written 0D 00. The decoders' length check then matches a record payload length of 13.
        strLenHEX_package = i2hhh(lenHEX, 4)
        strDeviceIdData = Mid(strLenHEX_package, 3, 2) & Mid(strLenHEX_package, 1, 2) & strDeviceIdData

        'Media type
        strRecordTypeHeader = MIME_APP_BLUETOOTH
        ' The type string is converted to hex, one byte per character, the same way the other
        ' builders convert their type strings.
        strPayload = ""
        For iLoop = 1 To Len(strRecordTypeHeader)
            strPayload = strPayload & i2hhh(Asc(Mid(strRecordTypeHeader, iLoop, 1)), 2)
        Next
        ' lenDEC is the type length in bytes, 32 for MIME_APP_BLUETOOTH, and it is written below
        ' as the one-byte type length.
        lenDEC = Len(strPayload) \ 2
        'Payload
        strNDEF_PayloadFormated = ""
        ' The type bytes go directly before the payload, so the final layout is header, type
        ' length, payload length, type, payload.
        strNDEF_PayloadFormated = strPayload & strDeviceIdData & strNDEF_PayloadFormated

        ' The record's payload length is lenHEX, because the payload is exactly the length field
        ' plus the address and blocks. Under 255 it takes one byte and header D2; otherwise it
        ' takes four bytes and header C2.
        If lenHEX < 255 Then
            strLenHEX_package = i2hhh(lenHEX, 2)
            boolRecordLongFormat = True
        Else
            strLenHEX_package = i2hhh(lenHEX, 8)
            boolRecordLongFormat = False
        End If

        strNDEF_PayloadFormated = strLenHEX_package & strNDEF_PayloadFormated
        ' The type length is prepended after the payload length, keeping the field order the
        ' decoders read: type length first, then payload length.
        strNDEF_PayloadFormated = i2hhh(lenDEC, 2) & strNDEF_PayloadFormated

        ' boolRecordLongFormat is True on the one-byte path here, and it selects D2: FLAG_MB +
        ' FLAG_ME + FLAG_SR + TNF_MIME_MEDIA.
        If boolRecordLongFormat Then
            strNDEF_PayloadFormated = "D2" & strNDEF_PayloadFormated
        Else
            strNDEF_PayloadFormated = "C2" & strNDEF_PayloadFormated 'MB+ME+TNF
        End If

        Return strNDEF_PayloadFormated

    End Function

End Module
