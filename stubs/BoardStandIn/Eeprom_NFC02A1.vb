''' <summary>
''' Stand-in tag memory (see Program.vb).
''' </summary>
Public Class Eeprom_NFC02A1
    Implements IShield
    Public Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte() Implements IShield.Answer
        status = StatusCmdError
        Return {}
    End Function
End Class
