' Builds the start-up state of the NFC board window: at load it fills three register grids with
' names, addresses and placeholder values, fills the write-size combo boxes, and builds two
' hex-dump list views. One list view covers 8192 EEPROM bytes from address 0 and the other 256 RAM
' bytes from address 8200. Scrolling down or pressing Down in the EEPROM view, or a MyScroll event
' from the listener wrapped around it, calls displayResult on that view. Choosing a row in the
' system grid copies that register's address into the three configuration address boxes. The RAM
' write button locks the form's top-level controls and opens the page-write panel.
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on sl_MyScroll binds to whichever MyListener
    ''' instance is stored here; until InitializeUserListView assigns one, no MyScroll events are
    ''' handled.
    ''' </summary>
    Private WithEvents scrollbarlistview As MyListener

    ' Standard initialization for a form object: 
    Private Sub frm_ST25DV_UI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' -------------------------------------------------------------------------
        ' Display the complete board and the I2C hardware module (within the GUI)
        ' -------------------------------------------------------------------------

        ' 1.1 Enable I2C hardware module
        GroupBoxI2C.Visible = True

        ' 2 - Initialize the DataGridView
        ' Adding rows
        ' The top left corner gets an asterisk as it's the row selection handle, not sure if this is behavior is correct.

        ' Populate grid 'gridStaticSYSTEM'
        ' --------------------------------
        With gridStaticSYSTEM.Rows
            ' Each system row holds name, four-digit address and an empty value cell; the
            ' addresses run 0000 to 0013 in row order, so row index equals address, which
            ' ADDRESS_MANAGEMENT_ON_SYSTEM relies on for its cases 0 to 19.
            .Add("GPO", "0000", "")
            .Add("ITTIME", "0001", "")
            .Add("EH_MODE", "0002", "")
            .Add("RFMNGT", "0003", "")
            .Add("RF1ZSS", "0004", "")
            .Add("EndZ1", "0005", "")
            .Add("RF2ZSS", "0006", "")
            .Add("EndZ2", "0007", "")
            .Add("RF3ZSS", "0008", "")
            .Add("EndZ3", "0009", "")
            .Add("RF4ZSS", "000A", "")
            .Add("I2CZSS", "000B", "")
            .Add("LckCCFile", "000C", "")
            .Add("MB_MODE", "000D", "")
            .Add("MBWDG", "000E", "")
            .Add("LCKCFG", "000F", "")
            .Add("Lock DSFID", "0010", "")
            .Add("Lock AFI", "0011", "")
            .Add("DSFID", "0012", "")
            .Add("AFI", "0013", "")

        End With


        ' Populate grid 'gridStaticOTP'
        ' -----------------------------
        With gridStaticOTP.Rows
            ' OTP rows continue the address space after the system block; multi-byte fields show a
            ' range, so MemSize spans two bytes (0014-0015) and UID spans eight (0018-001F).
            .Add("MemSize", "0014-0015", "")
            .Add("Bck size", "0016", "")
            .Add("ICRef", "0017", "")
            .Add("UID", "0018-001F", "")
            .Add("REV", "0020", "")
            .Add("STR0", "0021", "")
            .Add("STR1", "0022", "")
            .Add("STR2", "0023", "")

        End With

        ' Populate grid 'gridStaticREGISTERS'
        ' -----------------------------------
        With gridStaticREGISTERS.Rows
            ' Dynamic registers sit at 0x2002 to 0x2007 and start with "N" as their value, the
            ' same placeholder the list-view cells use before any data is shown.
            .Add("EH_CTRL", "0x2002", "N")
            .Add("RFMNGTDYN", "0x2003", "N")
            .Add("I2C_SSO", "0x2004", "N")
            .Add("ITSTS", "0x2005", "N")
            .Add("MB_CTRL", "0x2006", "N")
            .Add("MBLEN", "0x2007", "N")

        End With

        ' 4 -- Fill write number of bytes 
        ' ------------------------------
        cboEEPROMwriteBytesNumber.Items.Clear()              ' Erase list
        ' Offers EEPROM write lengths 1 to 4 bytes, with 4 preselected.
        For Index = 1 To 4 Step 1                           ' Adding part by part in the List window
            cboEEPROMwriteBytesNumber.Items.Add(Index.ToString())
        Next Index
        cboEEPROMwriteBytesNumber.Text = "4"                 ' Default value in Combo window

        ' 4 -- Fill write number of bytes 
        ' ------------------------------
        cboWriteEEPROMStepping.Items.Clear()              ' Erase list
        ' Offers a stepping of 1 to 256, with 256 preselected.
        For Index = 1 To 256 Step 1                           ' Adding part by part in the List window
            cboWriteEEPROMStepping.Items.Add(Index.ToString())
        Next Index
        cboWriteEEPROMStepping.Text = "256"                 ' Default value in Combo window


        ' Offers RAM write lengths 1 to 256 bytes; butRAMwrite_Click converts this combo's text to
        ' an integer, so the default "256" makes that conversion succeed even if the user never
        ' touches it.
        cboRAMwriteBytesNumber.Items.Clear()              ' Erase list
        For Index = 1 To 256 Step 1                           ' Adding part by part in the List window
            cboRAMwriteBytesNumber.Items.Add(Index.ToString())
        Next Index
        cboRAMwriteBytesNumber.Text = "256"                 ' Default value in Combo window


        ' Runs last in Load, after the grids and combos are filled, so the list views and the
        ' scroll listener exist before the user can interact.
        InitializeUserListView()
    End Sub


    ''' <summary>
    ''' BeginUpdate and EndUpdate around each init suppress repainting while hundreds of rows and
    ''' cells are added; the EEPROM view alone gets 512 rows of 16 cells.
    ''' </summary>
    Private Sub InitializeUserListView()
        ' Pattern declaration
        ' ----------------------
        ListViewEEPROM.BeginUpdate()

        ListViewInitEEPROM()
        ListViewEEPROM.EndUpdate()

        ListViewRAM.BeginUpdate()
        ListViewInitRAM()
        ListViewRAM.EndUpdate()

        ' Wraps the EEPROM view only, after its rows exist; storing the listener in the WithEvents
        ' field connects its MyScroll event to sl_MyScroll, so the RAM view gets no scroll-driven
        ' refresh.
        scrollbarlistview = New MyListener(ListViewEEPROM)

    End Sub

    Public Sub New()

        ' gORG is set before InitializeComponent, so it already holds 16 while the designer code
        ' creates the controls and before any Load handler runs.
        gORG = 16           ' By default need to be 16

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub Form1_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListViewEEPROM.MouseWheel
        ' A positive Delta (wheel rolled up) does nothing; zero or negative Delta (rolled down)
        ' refreshes through displayResult.
        If e.Delta > 0 Then
        Else
            ' Refreshes the EEPROM view after a downward wheel move, matching what the Down key
            ' and MyScroll do.
            displayResult(ListViewEEPROM)
        End If
    End Sub

    Private Sub sl_MyScroll(sender As Object, e As EventArgs) Handles scrollbarlistview.MyScroll
        ' Raised by the MyListener built around ListViewEEPROM, so scrolling by scroll bar also
        ' triggers a refresh, not only wheel and keyboard.
        displayResult(ListViewEEPROM)
    End Sub

    Private Sub ListView_KeyPress(sender As Object, e As KeyEventArgs) Handles ListViewEEPROM.KeyDown
        ' Only the Down key triggers a refresh; Up, PageDown and other keys pass through without
        ' calling displayResult.
        Select Case e.KeyCode
            Case Keys.Down
                displayResult(ListViewEEPROM)
        End Select
    End Sub

    '*******************************************************************************
    ' Function: ListViewInitRAM() 
    '   Add automatically line and column in the ListView object
    '*******************************************************************************
    '+-------+------------------------------------------------------------+
    '|Address|0 1 2 3 4 5 6 7 8 9 A B C D E F                            |
    '+-------+------------------------------------------------------------+
    '|   0x00| . . . . . . . . . . . . . . . .                            |
    '|   0x01| . . . . . . . . . . . . . . . .                           |
    '|   0x02| . . . . . . . . . . . . . . . .                           |
    '|   0x03| . . . . . . . . . . . . . . . .                           |
    '|   0x...| . . . . . . . . . . . . . . . .                           |
    '+-------+------------------------------------------------------------+
    '********************************************************************************
    Public Sub ListViewInitRAM()
        ' 8200 is 8192 + 8, i.e. 0x2008, so every RAM row begins 8 past a multiple of 16; this
        ' matches the header loops below, which generate labels from 8 to 15 first and then from 0
        ' to 7.
        Dim iAddressToStart As Integer = 8200                          ' Starting Address
        Dim iCptLine As Integer
        Dim jCol As Integer
        Dim jDispSize As Integer 'in byte
        Dim jColWidth As Integer
        Dim iNbLine As Integer

        ' Define and display Page Dimension
        ' -------------------------------      
        pageSizeDisplay = 16
        jColWidth = 30              ' Column Width

        ListViewRAM.Clear()
        ListViewRAM.View = View.Details

        jDispSize = 256
        ' gProduct_Ram_Density fixes the RAM view size: 256 \ 16 gives 16 rows.
        gProduct_Ram_Density = 256

        ' First column
        ListViewRAM.Columns.Add("Address", 50, HorizontalAlignment.Center)

        ' The header is built in two loops, 8 to 15 and then 0 to 7, so the 16 data columns follow
        ' the byte order of a row that starts at an address ending in 8.
        For jCol = 8 To 15 Step 1
            ListViewRAM.Columns.Add(i2hhh(jCol, 1), jColWidth, HorizontalAlignment.Center)
        Next jCol
        For jCol = 0 To 7 Step 1
            ListViewRAM.Columns.Add(i2hhh(jCol, 1), jColWidth, HorizontalAlignment.Center)
        Next jCol

        ' Add lines and address
        For iNbLine = 1 To gProduct_Ram_Density \ 16 Step 1

            ' The row label is the row's start address: 8200, 8216, 8232 and so on up to 8440 for
            ' the sixteenth row.
            ListViewRAM.Items.Add(i2hhh(iAddressToStart, 2))
            iAddressToStart = iAddressToStart + pageSizeDisplay

        Next iNbLine

        ' Add data column in cells (Nb Colonne is not yet used)
        For iCptLine = 0 To ListViewRAM.Items.Count - 1
            For jCol = 1 To ListViewRAM.Columns.Count - 1
                ' Each row gets one "N" cell per data column, 16 in all, since Columns.Count is 17
                ' including Address. The Tag is the row and column indexes joined as text, so row
                ' 0, column 3 gives "03".
                ListViewRAM.Items(iCptLine).SubItems.Add("N").Tag = CStr(iCptLine) & CStr(jCol)
            Next jCol
        Next iCptLine
        ' ~End of row and column adding

    End Sub

    '*******************************************************************************
    ' Function: ListViewInitEEPROM() 
    '   Add automatically line and column in the ListView object
    '
    '+-------+------------------------------------------------------------+
    '|Address|0 1 2 3 4 5 6 7 8 9 A B C D E F                            |
    '+-------+------------------------------------------------------------+
    '|   0x00| . . . . . . . . . . . . . . . .                            |
    '|   0x01| . . . . . . . . . . . . . . . .                           |
    '|   0x02| . . . . . . . . . . . . . . . .                           |
    '|   0x03| . . . . . . . . . . . . . . . .                           |
    '|   0x...| . . . . . . . . . . . . . . . .                           |
    '+-------+------------------------------------------------------------+
    '******************************************************************************** 
    Public Sub ListViewInitEEPROM()
        ' The EEPROM view is always 8192 bytes shown 16 per row from address 0; unlike the RAM
        ' view, its header runs 0 to 15 in order.
        Dim iAddr As Integer
        Dim iCptLine As Integer
        Dim jCol As Integer
        Dim jDispSize As Integer 'in byte
        Dim jColWidth As Integer
        Dim iNbLine As UInteger

        '------- Execution -------

        ' Initialize
        ' ---------
        jDispSize = 8192
        pageSizeDisplay = 16
        iAddr = 0
        jColWidth = 30              ' Column Width
        ' gProduct_NbAdressByte is shared state; here it also sets the second argument of the
        ' row-label call below, which is 16 * 2 = 32.
        gProduct_NbAdressByte = 16   ' Defaut page size is 16 byte

        ListViewEEPROM.Clear()                                           ' first, empty the ListView object
        ListViewEEPROM.View = View.Details                               ' set the View as Detail to show headers

        ' First column: address Column
        ListViewEEPROM.Columns.Add("Address", 50, HorizontalAlignment.Center)

        ' Add the column size of data according to the page size
        For jCol = 1 To pageSizeDisplay Step 1
            ' Column headers are generated from 0 to 15, offset by one from the loop counter,
            ' which starts at 1.
            ListViewEEPROM.Columns.Add(i2hhh(jCol - 1, 1), jColWidth, HorizontalAlignment.Center)
        Next jCol


        ' Add lines and address
        ' **********************
        If (jDispSize Mod pageSizeDisplay) = 0 Then                                 ' then exact number of lines & page size
            ' Rows are added only when the memory size divides evenly by the row width. For 8192 /
            ' 16 there is no remainder, so 512 rows are built; otherwise the user sees a message
            ' and the view keeps only its headers.
            Try
                ' The / operator divides as floating point (8192 / 16 = 512.0), and CUInt converts
                ' the result back to a whole count, which is exact because the Mod check above has
                ' already passed.
                iNbLine = CUInt(jDispSize / pageSizeDisplay)

                For iCptLine = 1 To iNbLine Step 1
                    ' Row labels step by 16: 0, 16, 32 … up to 8176 for row 512. iAddr goes
                    ' through ToString and CLng, which round-trips it back to a number.
                    ListViewEEPROM.Items.Add(i2hhh(CLng(iAddr.ToString), CByte(gProduct_NbAdressByte * 2)))
                    iAddr = iAddr + pageSizeDisplay
                Next iCptLine
            Catch ex As Exception
                ' Any exception while adding rows lands here; rows added before the failure stay
                ' in the view, and the cell loop below still fills them.
                MsgBox("Impossible (ListView): Check size of memory and page size")
            End Try
        Else
            MsgBox("Impossible (ListView): Check size of memory and page size")
        End If

        ' Add data column in cells (Nb Colonne is not yet used)
        For iCptLine = 0 To ListViewEEPROM.Items.Count - 1
            ' Same cell fill as the RAM view: 16 "N" cells per row with row-and-column Tags. It
            ' runs over whatever rows exist, so no cells are added if the size check failed.
            For jCol = 1 To ListViewEEPROM.Columns.Count - 1
                ListViewEEPROM.Items(iCptLine).SubItems.Add("N").Tag = CStr(iCptLine) & CStr(jCol)
            Next jCol
        Next iCptLine
        ' ~End of row and column adding

    End Sub

    Private Sub butTargetedDeviceAddE2_Click(sender As Object, e As EventArgs) Handles butTargetedDeviceAddE2.Click
        ' Each of the three device-address buttons flips its caption between "0" and "1"; any
        ' other caption, including an empty one, becomes "0".
        If butTargetedDeviceAddE2.Text = "0" Then
            butTargetedDeviceAddE2.Text = "1"
        Else
            butTargetedDeviceAddE2.Text = "0"
        End If
    End Sub

    Private Sub butTargetedDeviceAddE1_Click(sender As Object, e As EventArgs) Handles butTargetedDeviceAddE1.Click
        If butTargetedDeviceAddE1.Text = "0" Then
            butTargetedDeviceAddE1.Text = "1"
        Else
            butTargetedDeviceAddE1.Text = "0"
        End If
    End Sub

    Private Sub butTargetedDeviceAddE0_Click(sender As Object, e As EventArgs) Handles butTargetedDeviceAddE0.Click
        If butTargetedDeviceAddE0.Text = "0" Then
            butTargetedDeviceAddE0.Text = "1"
        Else
            butTargetedDeviceAddE0.Text = "0"
        End If
    End Sub

    '-------------------                  handles   -------------------
    Private Sub gridStaticSYSTEMaa(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridStaticSYSTEM.CellClick
        ' The +1 here is undone by the -1 in ADDRESS_MANAGEMENT_ON_SYSTEM. A header click has
        ' RowIndex -1, so the argument becomes 0, the case value becomes -1, and Case Else sets
        ' all three boxes to address 0.
        ADDRESS_MANAGEMENT_ON_SYSTEM(e.RowIndex + 1)
    End Sub

    Private Sub gridStaticSYSTEMab(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridStaticSYSTEM.CellEnter
        ' CellEnter also fires when the current cell moves by keyboard or code, not only by click,
        ' so the address boxes follow the selected row both ways; a click can run the update
        ' twice, which repeats the same result.
        ADDRESS_MANAGEMENT_ON_SYSTEM(e.RowIndex + 1)
    End Sub

    ''' <summary>
    ''' Converts a 1-based row number into Low, High and write addresses. For cases 0 to 19 all
    ''' three equal the case value, so row 5 (case 4, RF1ZSS) gives address 4 in every box.
    ''' </summary>
    Private Sub ADDRESS_MANAGEMENT_ON_SYSTEM(ByVal iSelectedRow As Integer)
        Select Case (iSelectedRow - 1)

            Case 0      ' GPO
                txtCONFIGaddressLow.Text = i2hhh(0, 4)
                txtCONFIGaddressHigh.Text = i2hhh(0, 4)
                txtCONFIGwriteAddress.Text = i2hhh(0, 4)

            Case 1  ' ITTIME
                txtCONFIGaddressLow.Text = i2hhh(1, 4)
                txtCONFIGaddressHigh.Text = i2hhh(1, 4)
                txtCONFIGwriteAddress.Text = i2hhh(1, 4)

            Case 2 ' EH_MODE
                txtCONFIGaddressLow.Text = i2hhh(2, 4)
                txtCONFIGaddressHigh.Text = i2hhh(2, 4)
                txtCONFIGwriteAddress.Text = i2hhh(2, 4)

            Case 3 ' RFMNGT
                txtCONFIGaddressLow.Text = i2hhh(3, 4)
                txtCONFIGaddressHigh.Text = i2hhh(3, 4)
                txtCONFIGwriteAddress.Text = i2hhh(3, 4)

            Case 4 ' RF1ZSS
                txtCONFIGaddressLow.Text = i2hhh(4, 4)
                txtCONFIGaddressHigh.Text = i2hhh(4, 4)
                txtCONFIGwriteAddress.Text = i2hhh(4, 4)

            Case 5 ' EndZ1
                txtCONFIGaddressLow.Text = i2hhh(5, 4)
                txtCONFIGaddressHigh.Text = i2hhh(5, 4)
                txtCONFIGwriteAddress.Text = i2hhh(5, 4)

            Case 6 ' RF2ZSS
                txtCONFIGaddressLow.Text = i2hhh(6, 4)
                txtCONFIGaddressHigh.Text = i2hhh(6, 4)
                txtCONFIGwriteAddress.Text = i2hhh(6, 4)

            Case 7 ' EndZ2
                txtCONFIGaddressLow.Text = i2hhh(7, 4)
                txtCONFIGaddressHigh.Text = i2hhh(7, 4)
                txtCONFIGwriteAddress.Text = i2hhh(7, 4)

            Case 8 ' RF3ZSS
                txtCONFIGaddressLow.Text = i2hhh(8, 4)
                txtCONFIGaddressHigh.Text = i2hhh(8, 4)
                txtCONFIGwriteAddress.Text = i2hhh(8, 4)

            Case 9  ' EndZ3
                txtCONFIGaddressLow.Text = i2hhh(9, 4)
                txtCONFIGaddressHigh.Text = i2hhh(9, 4)
                txtCONFIGwriteAddress.Text = i2hhh(9, 4)

            Case 10 ' RF4ZSS
                txtCONFIGaddressLow.Text = i2hhh(10, 4)
                txtCONFIGaddressHigh.Text = i2hhh(10, 4)
                txtCONFIGwriteAddress.Text = i2hhh(10, 4)

            Case 11 ' I2CZSS
                txtCONFIGaddressLow.Text = i2hhh(11, 4)
                txtCONFIGaddressHigh.Text = i2hhh(11, 4)
                txtCONFIGwriteAddress.Text = i2hhh(11, 4)

            Case 12 ' LckCCFile
                txtCONFIGaddressLow.Text = i2hhh(12, 4)
                txtCONFIGaddressHigh.Text = i2hhh(12, 4)
                txtCONFIGwriteAddress.Text = i2hhh(12, 4)

            Case 13 ' MB_MODE
                txtCONFIGaddressLow.Text = i2hhh(13, 4)
                txtCONFIGaddressHigh.Text = i2hhh(13, 4)
                txtCONFIGwriteAddress.Text = i2hhh(13, 4)

            Case 14 ' MBWDG
                txtCONFIGaddressLow.Text = i2hhh(14, 4)
                txtCONFIGaddressHigh.Text = i2hhh(14, 4)
                txtCONFIGwriteAddress.Text = i2hhh(14, 4)

            Case 15 ' LCKCFG
                txtCONFIGaddressLow.Text = i2hhh(15, 4)
                txtCONFIGaddressHigh.Text = i2hhh(15, 4)
                txtCONFIGwriteAddress.Text = i2hhh(15, 4)

            Case 16 ' Lock DSFID
                txtCONFIGaddressLow.Text = i2hhh(16, 4)
                txtCONFIGaddressHigh.Text = i2hhh(16, 4)
                txtCONFIGwriteAddress.Text = i2hhh(16, 4)

            Case 17 ' Lock AFI 
                txtCONFIGaddressLow.Text = i2hhh(17, 4)
                txtCONFIGaddressHigh.Text = i2hhh(17, 4)
                txtCONFIGwriteAddress.Text = i2hhh(17, 4)

            Case 18 ' DSFID
                txtCONFIGaddressLow.Text = i2hhh(18, 4)
                txtCONFIGaddressHigh.Text = i2hhh(18, 4)
                txtCONFIGwriteAddress.Text = i2hhh(18, 4)

            Case 19 ' AFI
                txtCONFIGaddressLow.Text = i2hhh(19, 4)
                txtCONFIGaddressHigh.Text = i2hhh(19, 4)
                txtCONFIGwriteAddress.Text = i2hhh(19, 4)

            ' Now OTP section
            ' ----------------------
            Case 20 ' MemSize
                ' From case 20 onward the address is no longer the case value: MemSize spans bytes
                ' 20 to 21, so Low and High differ while the write address takes the first byte.
                txtCONFIGaddressLow.Text = i2hhh(20, 4)
                txtCONFIGaddressHigh.Text = i2hhh(21, 4)
                txtCONFIGwriteAddress.Text = i2hhh(20, 4)

            Case 21 ' Bck size
                ' Bck size is one past MemSize's second byte, so case 21 maps to address 22; each
                ' later OTP case stays shifted, e.g. case 22 gives 23.
                txtCONFIGaddressLow.Text = i2hhh(22, 4)
                txtCONFIGaddressHigh.Text = i2hhh(22, 4)
                txtCONFIGwriteAddress.Text = i2hhh(22, 4)

            Case 22 ' ICRef
                txtCONFIGaddressLow.Text = i2hhh(23, 4)
                txtCONFIGaddressHigh.Text = i2hhh(23, 4)
                txtCONFIGwriteAddress.Text = i2hhh(23, 4)

            Case 23 ' UID
                ' UID is eight bytes: Low 24 (0x18) and High 31 (0x1F), matching the "0018-001F"
                ' range in the OTP grid.
                txtCONFIGaddressLow.Text = i2hhh(24, 4)
                txtCONFIGaddressHigh.Text = i2hhh(31, 4)
                txtCONFIGwriteAddress.Text = i2hhh(24, 4)

            Case 24 ' REV
                ' After UID's eight bytes, each later OTP case maps to its case value plus 8: REV
                ' case 24 gives 32 (0x20), STR2 case 27 gives 35 (0x23).
                txtCONFIGaddressLow.Text = i2hhh(32, 4)
                txtCONFIGaddressHigh.Text = i2hhh(32, 4)
                txtCONFIGwriteAddress.Text = i2hhh(32, 4)

            Case 25 ' STR0
                txtCONFIGaddressLow.Text = i2hhh(33, 4)
                txtCONFIGaddressHigh.Text = i2hhh(33, 4)
                txtCONFIGwriteAddress.Text = i2hhh(33, 4)

            Case 26 ' STR1
                txtCONFIGaddressLow.Text = i2hhh(34, 4)
                txtCONFIGaddressHigh.Text = i2hhh(34, 4)
                txtCONFIGwriteAddress.Text = i2hhh(34, 4)

            Case 27 ' STR2
                txtCONFIGaddressLow.Text = i2hhh(35, 4)
                txtCONFIGaddressHigh.Text = i2hhh(35, 4)
                txtCONFIGwriteAddress.Text = i2hhh(35, 4)

            Case Else
                ' Any row index outside 0 to 27 falls back to address 0 in all three boxes.
                txtCONFIGaddressLow.Text = i2hhh(0, 4)
                txtCONFIGaddressHigh.Text = i2hhh(0, 4)
                txtCONFIGwriteAddress.Text = i2hhh(0, 4)
        End Select


    End Sub

    Private Sub butRAMwrite_Click(sender As Object, e As EventArgs) Handles butDisplayWriteRAM.Click

        ' Disable all others operation
        ' ------------------
        For Each c As Object In Me.Controls
            ' Only the form's direct child controls are disabled; nested controls become unusable
            ' through their disabled parent rather than being changed one by one.
            c.Enabled = False
        Next

        ' Enable the function only this sub has access
        ' ------------------
        panWriteData.Enabled = True
        ' The write panel and its helper controls are re-enabled one by one after the blanket
        ' disable, so only the page-write UI stays usable until the write is launched or
        ' cancelled.
        lblAutoFill.Enabled = True
        mskFillPage.Enabled = True
        butLaunchWrite.Enabled = True
        butCancelWrite.Enabled = True

        ' 1 - Configuring all writting box
        ' 1.1 - We activate the 16 writing box
        PWData_0.Enabled = True
        ' All sixteen data boxes are enabled, one per byte of a 16-byte row; PageWriteMask below
        ' receives the selected byte count.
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


        ' 1.2 - Staring button function
        ' ------------------------------
        butLaunchWrite.Visible = True
        ' Launch and Cancel are the only exits from this locked state that this routine provides.
        butCancelWrite.Visible = True

        ' 2 - Initialise the mask
        mskFillPage.Text = "__"
        ' The fill mask is reset to "__" before PageWriteMask runs. The byte count comes from the
        ' RAM write combo, whose text must convert to an integer or CInt throws.
        PageWriteMask(CInt(cboRAMwriteBytesNumber.Text))

        ' Set first relevant input box
        PWData_0.Focus()
    End Sub
End Class
