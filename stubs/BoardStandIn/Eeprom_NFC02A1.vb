''' <summary>
''' Stand-in tag memory (see Program.vb): the dynamic NFC EEPROM on the B2 board, as the NFC02A1
''' window addresses it. Device select A6: user EEPROM 0000-1FFF, dynamic registers 2002-2007
''' (MB_CTRL 2006, MB_LEN 2007) and the mailbox 2008-2107. Device select AE: system configuration
''' 0000-0013, then memory size, block size, IC reference, UID, revision and three more bytes
''' (0014-0023). Command 10 reads devsel addr(2) count(2) and answers a 00 status byte and the
''' bytes; 11 writes devsel addr(2) count(2) bytes into A6.
''' </summary>
Public Class Eeprom_NFC02A1
    Implements IShield

    Private ReadOnly user(&H2107) As Byte
    Private ReadOnly system() As Byte = {&H88, &H3, &H1, &H0, &H3, &HFF, &H3, &HFF, &H3, &HFF, &H3, &H0, &H0, &H0, &H7, &H0,
        &H0, &H0, &HFF, &H0, &HFF, &H7, &H3, &H26, &H81, &H72, &H63, &H54, &H45, &H26, &H2, &HE0, &H12, &H1, &H2, &H3}

    Public Sub New()
        For i = 0 To &H1FFF
            user(i) = &HFF
        Next
    End Sub

    Public Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte() Implements IShield.Answer
        If (cmd <> &H10 AndAlso cmd <> &H11) OrElse data.Length < 5 Then
            status = StatusCmdError
            Return {}
        End If
        Dim area() As Byte = If(data(0) = &HA6, user, If(data(0) = &HAE AndAlso cmd = &H10, system, Nothing))
        Dim address As Integer = data(1) * 256 + data(2), count As Integer = data(3) * 256 + data(4)
        If area Is Nothing OrElse address + count > area.Length Then
            status = StatusCmdError
            Return {}
        End If
        If cmd = &H10 Then Return {CByte(0)}.Concat(area.Skip(address).Take(count)).ToArray()
        Array.Copy(data, 5, area, address, count)
        If address >= &H2008 Then
            ' A message put in the mailbox by the host: HOST_PUT_MSG set, MB_LEN = length - 1.
            user(&H2006) = user(&H2006) Or &H2
            user(&H2007) = CByte(count - 1)
        End If
        Return {}
    End Function
End Class
