''' <summary>
''' Stand-in tag memory (see Program.vb): the ST25DV of the NFC04A1 board as its I2C side shows it.
''' Memory as the window addresses it: user EEPROM 0000-1FFF, dynamic registers 2000-2007 (I2C_SSO
''' 2004, MB_CTRL 2006, MB_LEN 2007), mailbox 2008-2107; configuration registers 0000-0023 for
''' READ_CONFIG / WRITE_CONFIG; the 8-byte I2C password and its security session; the GPO and LPD
''' pins. A failed tag access answers 65 (NACK). Frames: addr(2) count(1 or 2) [bytes].
''' </summary>
Public Class ST25DV
    Implements IShield
    Private Const StatusNack As Byte = &H65
    Private Const StatusLength As Byte = &H62
    Private Const I2C_SSO As Integer = &H2004, MB_CTRL As Integer = &H2006, MB_LEN As Integer = &H2007
    Private Const Mailbox As Integer = &H2008, MailboxEnd As Integer = &H2107
    Private ReadOnly memory(MailboxEnd) As Byte
    Private ReadOnly config(&H23) As Byte
    Private ReadOnly password(7) As Byte
    Private lpd As Byte
    ' GPO is an open-drain output, pulled up; only RF events drive it low, and there is no RF side here.
    Private ReadOnly gpoPin As Byte = 1

    Public Sub New()
        ' Factory configuration of an ST25DV64K: GPO, IT_TIME, EH_MODE, RF_MNGT, RFA1SS, ENDA1..ENDA3,
        ' MB_MODE set (the mailbox may be enabled), MB_WDG, DSFID; MEM_SIZE 07FF blocks of 4 bytes,
        ' IC_REF 26, UID (least significant byte first), IC_REV.
        Dim factory() As Byte = {&H88, &H3, &H1, &H0, &H0, &HFF, &H0, &HFF, &H0, &HFF, &H0, &H0, &H0, &H1, &H7, &H0,
                                 &H0, &H0, &HFF, &H0, &HFF, &H7, &H3, &H26, &H78, &H56, &H34, &H12, &H0, &H26, &H2, &HE0, &H11}
        factory.CopyTo(config, 0)
        memory(&H2000) = config(0)
        memory(&H2002) = &H8 ' VCC_ON: powered through I2C
    End Sub

    Public Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte() Implements IShield.Answer
        If lpd = 1 AndAlso cmd >= &H30 AndAlso cmd <= &H35 Then
            ' Low power down: the tag is off and answers nothing on I2C.
            status = StatusNack
            Return {}
        End If
        Select Case cmd
            Case &H30, &H32
                Dim address As Integer, count As Integer
                If Not Split(data, False, address, count) Then status = StatusLength : Return {}
                Dim area() As Byte = If(cmd = &H30, memory, config)
                If address + count > area.Length Then status = StatusNack : Return {}
                Return area.Skip(address).Take(count).ToArray()
            Case &H31
                Dim address As Integer, count As Integer
                If Not Split(data, True, address, count) Then status = StatusLength : Return {}
                If Not Write(address, data.Skip(data.Length - count).ToArray()) Then status = StatusNack
            Case &H33
                Dim address As Integer, count As Integer
                If Not Split(data, True, address, count) Then status = StatusLength : Return {}
                ' Only the registers 00-0F are written, and only in an open I2C security session.
                If memory(I2C_SSO) = 0 OrElse address + count > &H10 Then status = StatusNack : Return {}
                Array.Copy(data, data.Length - count, config, address, count)
            Case &H34
                If data.Length <> 8 Then status = StatusLength : Return {}
                memory(I2C_SSO) = CByte(If(data.SequenceEqual(password), 1, 0))
                Return {memory(I2C_SSO)}
            Case &H35
                If data.Length <> 8 Then status = StatusLength : Return {}
                If memory(I2C_SSO) = 0 Then status = StatusNack : Return {}
                data.CopyTo(password, 0)
            Case &H36
                Return {gpoPin}
            Case &H37
                If data.Length <> 1 OrElse data(0) > 1 Then status = StatusLength : Return {}
                If data(0) = 1 Then
                    ' Power down: the security session closes and the mailbox is lost.
                    memory(I2C_SSO) = 0
                    memory(MB_CTRL) = 0
                    memory(MB_LEN) = 0
                End If
                lpd = data(0)
            Case Else
                status = StatusCmdError
        End Select
        Return {}
    End Function

    ''' <summary>
    ''' Reads address and count from a frame's data; the window sends the count on one or two bytes.
    ''' A write's count must match the bytes that follow it.
    ''' </summary>
    Private Function Split(data() As Byte, write As Boolean, ByRef address As Integer, ByRef count As Integer) As Boolean
        If data.Length < 3 Then Return False
        address = data(0) * 256 + data(1)
        If Not write Then
            If data.Length > 4 Then Return False
            count = If(data.Length = 3, data(2), data(2) * 256 + data(3))
            Return True
        End If
        If data.Length >= 4 AndAlso data.Length = 4 + data(2) * 256 + data(3) Then
            count = data(2) * 256 + data(3)
        Else
            count = data(2)
            If data.Length <> 3 + count Then Return False
        End If
        Return count > 0
    End Function

    Private Function Write(address As Integer, bytes() As Byte) As Boolean
        Dim last As Integer = address + bytes.Length - 1
        If last < &H2000 Then
            bytes.CopyTo(memory, address)
        ElseIf address >= Mailbox AndAlso last <= MailboxEnd Then
            ' The host puts a message in the enabled mailbox; it always starts at the mailbox's start.
            If (memory(MB_CTRL) And 1) = 0 OrElse address <> Mailbox Then Return False
            bytes.CopyTo(memory, address)
            memory(MB_LEN) = CByte(bytes.Length - 1)
            memory(MB_CTRL) = memory(MB_CTRL) Or &H2 ' HOST_PUT_MSG
        ElseIf address >= &H2000 AndAlso last < Mailbox Then
            For i As Integer = 0 To bytes.Length - 1
                WriteRegister(address + i, bytes(i))
            Next
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Dynamic registers: only some bits can be written; MB_EN is only set while MB_MODE allows it,
    ''' and clearing it empties the mailbox.
    ''' </summary>
    Private Sub WriteRegister(address As Integer, value As Byte)
        Select Case address
            Case &H2000, &H2003
                memory(address) = value
            Case &H2002
                memory(address) = CByte((memory(address) And &HFE) Or (value And 1))
            Case MB_CTRL
                If (value And 1) = 0 Then
                    memory(MB_CTRL) = 0
                    memory(MB_LEN) = 0
                ElseIf (config(&HD) And 1) = 1 Then
                    memory(MB_CTRL) = memory(MB_CTRL) Or CByte(1)
                End If
        End Select
    End Sub
End Class
