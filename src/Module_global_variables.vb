''' <summary>
''' Holds the program's shared constants and state: numeric codes for commands sent to the Nucleo
''' board and for the status it replies with, the block buffers and paging cursor used by the
''' ListView display routines, and assorted tag and form data. Other modules and forms read and
''' write these public fields directly, so the display fields carry state from one call of
''' displayResult or displayResults to the next. Memoire wraps a VB Collection that holds an ordered
''' list of items.
''' </summary>
Module Global_variables

    Public Ctr1 As Long, Ctr2 As Long, Freq As Long ' for timer counter query

    ' Declare errors information
    Public Const StringErrorReadComPort As String = "USB communication error"

    ''' <summary>
    ''' These are command codes for the board. Some of them share values with codes in other groups:
    ''' cCMD_ST25DV_Read and CMD_ST25DV_INIT_DRIVER are both &amp;H10, and cCMD_ST25DV_Write and
    ''' CMD_ST25DV_DEINIT_DRIVER are both &amp;H11.
    ''' </summary>
    Public Const cCMD_Ping As Integer = &H1
    Public Const cCMD_Check_FirmwareVersion As Integer = &H2
    Public Const cCMD_Get_STM32_FW_Address As Integer = &H3

    Public Const cCMD_I2C_Frequeny As Integer = &H13
    ''' <summary>
    ''' The frequency choices are two-character strings, not Integers like the command codes.
    ''' </summary>
    Public Const cCMD_I2C_Frequeny_10KHz = "00"
    Public Const cCMD_I2C_Frequeny_100KHz = "01"
    Public Const cCMD_I2C_Frequeny_200KHz = "02"
    Public Const cCMD_I2C_Frequeny_400KHz = "03"
    Public Const cCMD_I2C_Frequeny_800KHz = "04"
    Public Const cCMD_I2C_Frequeny_1MHz = "05"

    Public Const cCMD_M24SR_I2C_ReInit As Integer = &H39

    Public Const cCMD_M24SR_GetSession As Integer = &H40
    Public Const cCMD_M24SR_KillSession As Integer = &H41
    Public Const cCMD_M24SR_Deselect As Integer = &H42
    Public Const cCMD_M24SR_Select_Appli As Integer = &H43
    Public Const cCMD_M24SR_Select_CCFile As Integer = &H44
    Public Const cCMD_M24SR_Select_SystemFile As Integer = &H45
    Public Const cCMD_M24SR_Select_NDEFfile As Integer = &H46
    Public Const cCMD_M24SR_ReadBinary As Integer = &H47
    Public Const cCMD_M24SR_ExtendedReadBinary As Integer = &H48
    Public Const cCMD_M24SR_UpdateBinary As Integer = &H49
    Public Const cCMD_M24SR_Verify As Integer = &H4A
    Public Const cCMD_M24SR_ChangeReferenceData As Integer = &H4B
    Public Const cCMD_M24SR_EnableVerificationRequirement As Integer = &H4C
    Public Const cCMD_M24SR_DisableVerificationRequirement As Integer = &H4D
    Public Const cCMD_M24SR_EnablePermanentState As Integer = &H4E
    Public Const cCMD_M24SR_DisablePermanentState As Integer = &H4F
    Public Const cCMD_M24SR_SendInterrupt As Integer = &H50
    Public Const cCMD_M24SR_StateControl As Integer = &H51
    Public Const cCMD_M24SR_ReadGPOpinValue As Integer = &H52

    Public gProduct_NbAdressByte As UInteger
    Public gProduct_Ram_Density As UInteger

    Public Const cCMD_ST25DV_Read As Integer = &H10
    Public Const cCMD_ST25DV_Write As Integer = &H11

    Public Const CMD_ST25DV_INIT_DRIVER As Integer = &H10
    Public Const CMD_ST25DV_DEINIT_DRIVER As Integer = &H11
    Public Const CMD_ST25DV_IS_INIT As Integer = &H12
    Public Const CMD_ST25DV_READ As Integer = &H30
    Public Const CMD_ST25DV_WRITE As Integer = &H31
    Public Const CMD_ST25DV_READ_CONFIG As Integer = &H32
    Public Const CMD_ST25DV_WRITE_CONFIG As Integer = &H33
    Public Const CMD_ST25DV_PRESENT_PASSWORD As Integer = &H34
    Public Const CMD_ST25DV_WRITE_PASSWORD As Integer = &H35
    Public Const CMD_ST25DV_READ_GPO_PIN As Integer = &H36
    Public Const CMD_ST25DV_RESET_SET_LPD_PIN As Integer = &H37




    ''' <summary>
    ''' These are reply status codes. CMD_Reply_OK, &amp;H80, is the value the form tests as the
    ''' text "80" in txtFrameResponseStatus.
    ''' </summary>
    Public Const CMD_Reply_PCAddrError As Integer = &H60
    Public Const CMD_Reply_STM32AddrError As Integer = &H61
    Public Const CMD_Reply_LengthError As Integer = &H62
    Public Const CMD_Reply_DeviceBusy As Integer = &H63
    Public Const CMD_Reply_WriteTimeout As Integer = &H64
    Public Const CMD_Reply_WriteNack As Integer = &H65
    Public Const CMD_Reply_CmdError As Integer = &H66
    Public Const CMD_Reply_OK As Integer = &H80

    ''' <summary>
    ''' Holds one display block. Initialize sizes bufferlistview to indexes 0 to 256, which is 257
    ''' bytes and enough for one BULKDATASIZE block.
    ''' </summary>
    <Serializable()>
    Public Structure Structlistview
        Public bufferlistview() As Byte
        Public Sub Initialize()
            ReDim Preserve bufferlistview(256)
        End Sub
    End Structure

    Public LineLog As UInteger = 0

    Public Memoire As New Memoire

    Public _NucleoBoard As Boolean = False
    Public sportconnected As String = "STM32 Nucleo Board is connected"
    Public sreeadernotconnected As String = "STM32 Nucleo Board not connected"
    Public sreeaderconnected As String = "STM32 Nucleo board detected"

    Public tick1 As UInt32 = 0
    Public GetKillSession As UInteger = 1 ' variable used to store the Kill session

    Public DeselectAtEnd As UInteger = 0
    Public PresentI2CPasswordRequested As UInteger = 0


    Public gastrNDEFrecords(0 To 100) As String
    Public Const BULKDATASIZE As Integer = 256
    ''' <summary>
    ''' Indexes run from 0 to 5000. Block n holds the bytes at firstadress + n * 256, because the
    ''' display routines advance indexDisplay by one for each block.
    ''' </summary>
    Public tabbufferListView(0 To 5000) As Structlistview

    ''' <summary>
    ''' Declared without a type, so it is an Object, and the display routines compare and decrement
    ''' it late-bound.
    ''' </summary>
    Public LIMITBULKDISPLAY = 4 ' limit the amount of data by page for the ByteLevelBulkWriteRequest ( to avoid buffer overflow )
    ''' <summary>
    ''' Number of bytes per ListView row, used as the divisor in DisplayReading. The default of 0
    ''' must be replaced before anything is displayed.
    ''' </summary>
    Public pageSizeDisplay As UInteger = 0
    Public ListviewPosition = 0
    Public adressValueListView = 0
    Public bytevalueListView = 0
    Public firstadress As UInteger = 0
    ''' <summary>
    ''' Cursor of the paged display: the bytes still to show, the next block index and the next
    ''' address. When finishDisplay is True, the next display call restarts from firstadress with a
    ''' new total.
    ''' </summary>
    Public buffDisplay As UInteger = 0
    Public indexDisplay As UInteger = 0
    Public adrDisplay As UInteger = 0
    Public finishDisplay As Boolean = True

    Public glngMNRnumber As Long ' MRN serial number extracted from ST25 tag in RFID mode
    Public glngEEPROMaddMax As Long
    Public glngRAMaddMax As Long
    Public gbytAddressDigitSize As Byte
    Public gORG As UInteger
    Public byteamount As UInteger
    ''' <summary>
    ''' Total byte count that displayResult starts from when a new pass begins.
    ''' </summary>
    Public globalbyteamount As UInteger

    Public strVcardSavingVariable As String
    Public txtVcfTextMsg As String
    Public txtNdefMessageMsg As String
    Public txtMultiNdefRecords As String
    Public objRtfType4AMultiNdefRecordsEdit As System.Windows.Forms.RichTextBox

End Module

Public Class Memoire
    Private mvarContenu As New Collection
    Private _contenu
    ''' <summary>
    ''' Get returns item i of the collection, whose indexes start at 1.
    ''' </summary>
    Public Property Contenu(i As Long)
        Get
            Contenu = mvarContenu(i)
        End Get
        Set(value)
            _contenu = value
        End Set
    End Property

    Public Sub AddItem(ByVal Item As Object)
        mvarContenu.Add(Item)
    End Sub

    Public Function Size() As Long
        Size = mvarContenu.Count
    End Function

    Public Sub Clear()
        Dim i As Long
        ' The upper bound is evaluated once, and removing item 1 each time shifts the rest down,
        ' so the loop empties the collection.
        For i = 1 To mvarContenu.Count
            mvarContenu.Remove(1)
        Next
    End Sub
    ''' <summary>
    ''' Exposes the whole collection. Setting it replaces the list that AddItem, Size and Clear work
    ''' on.
    ''' </summary>
    Public Property Contenu() As Collection
        Get
            Contenu = mvarContenu
        End Get
        Set(ByVal vData As Collection)
            mvarContenu = vData
        End Set
    End Property

End Class
