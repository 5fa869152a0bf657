''' <summary>
''' Stand-in tag memory (see Program.vb): an M24SR behind the Nucleo firmware (address B1), not the
''' real device. It keeps the NDEF application with its CC file (E103), system file (E101) and NDEF
''' file (0001, the message length in its first two bytes), the I2C session, the selected file, the
''' three 16-byte passwords (0001 read, 0002 write, 0003 I2C) and the GPO pin. Each reply ends with
''' the status word 9000 or an error word; without an open session the firmware answers 0011.
''' Access to the NDEF file comes from the CC file's read (0Dh) and write (0Eh) bytes: 00 free, 80
''' password needed, FE/FF permanent state (no access). The I2C host is super user when the system
''' file's I2C protect byte is 00 or once it has presented the I2C password: it then passes 80 and
''' may change access rights, passwords and the system file. Presented passwords last until the next
''' select or the end of the session.
''' </summary>
Public Class M24SR
    Implements IShield

    Private ReadOnly cc() As Byte = {&H0, &HF, &H20, &H0, &HF6, &H0, &HF6, &H4, &H6, &H0, &H1, &H20, &H0, &H0, &H0}
    Private ReadOnly sys() As Byte = {&H0, &H12, &H1, &H0, &H11, &H0, &H1, &H0, &H2, &H84, &H0, &H1, &H2, &H3, &H4, &H1F, &HFF, &H84}
    Private ReadOnly ndef(&H1FFF) As Byte
    Private ReadOnly passwords()() As Byte = {New Byte(15) {}, New Byte(15) {}, New Byte(15) {}}
    Private ReadOnly tries() As Integer = {3, 3, 3}
    Private ReadOnly granted(2) As Boolean
    Private session, appSelected, gpoSet As Boolean
    Private file() As Byte

    Public Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte() Implements IShield.Answer
        If cmd = &H52 Then Return {CByte(If(GpoLow(), 0, 1))}
        If cmd < &H40 OrElse cmd > &H51 Then status = StatusCmdError : Return {}
        If cmd <= &H41 Then ' Get Session / Kill RF Session: no RF session is ever held here
            session = True : appSelected = False : Forget()
            Return SW(&H9000)
        End If
        If Not session Then Return SW(&H11)
        Select Case cmd
            Case &H42 : session = False : Return {&H0, &HC2}
            Case &H43 : appSelected = True : Forget() : Return SW(&H9000)
            Case &H44, &H45, &H46 : Return SelectFile(If(cmd = &H44, &HE103, If(cmd = &H45, &HE101, If(data.Length = 2, Word(data, 0), -1))))
            Case &H47, &H48 : Return ReadBinary(cmd = &H48, data)
            Case &H49 : Return UpdateBinary(data)
            Case &H4A : Return Verify(data)
            Case &H4B : Return ChangeReferenceData(data)
            Case &H50, &H51 : Return GpoCommand(cmd, data)
            Case Else : Return AccessRight(cmd, data)
        End Select
    End Function

    Private Sub Forget()
        file = Nothing
        Array.Clear(granted, 0, 3)
    End Sub

    Private Function SelectFile(id As Integer) As Byte()
        If Not appSelected Then Return SW(&H6A82)
        Forget()
        If id = &HE103 Then file = cc
        If id = &HE101 Then file = sys
        If id = Word(cc, 9) Then file = ndef
        Return SW(If(file Is Nothing, &H6A82, &H9000))
    End Function

    ''' <summary>Read Binary stops at the end of the NDEF message; Extended Read Binary reads the whole file.</summary>
    Private Function ReadBinary(extended As Boolean, data() As Byte) As Byte()
        If data.Length <> 3 Then Return SW(&H6700)
        If file Is Nothing Then Return SW(&H6A82)
        If file Is ndef AndAlso Not Allowed(cc(&HD), 0) Then Return SW(&H6982)
        Dim offset As Integer = Word(data, 0), size As Integer = data(2)
        Dim limit As Integer = If(file Is ndef AndAlso Not extended, Math.Min(Word(ndef, 0) + 2, file.Length), file.Length)
        If offset + size > limit Then Return SW(&H6282)
        Return file.Skip(offset).Take(size).Concat(SW(&H9000)).ToArray()
    End Function

    ''' <summary>The CC file cannot be written; in the system file only the settings 0002-0006.</summary>
    Private Function UpdateBinary(data() As Byte) As Byte()
        If data.Length < 3 OrElse data.Length - 3 <> data(2) Then Return SW(&H6700)
        If file Is Nothing Then Return SW(&H6A82)
        Dim offset As Integer = Word(data, 0), size As Integer = data(2)
        If file Is cc OrElse (file Is sys AndAlso (Not SuperUser() OrElse offset < 2 OrElse offset + size > 7)) Then Return SW(&H6982)
        If file Is ndef AndAlso Not Allowed(cc(&HE), 1) Then Return SW(&H6982)
        If offset + size > file.Length Then Return SW(&H6A84)
        Array.Copy(data, 3, file, offset, size)
        Return SW(&H9000)
    End Function

    ''' <summary>
    ''' Lc 0 asks whether the password has been presented (6300 if not). A wrong password costs one
    ''' of three tries (63Cx, x tries left) and none left blocks it; the right one restores them.
    ''' </summary>
    Private Function Verify(data() As Byte) As Byte()
        If data.Length < 3 OrElse data.Length - 3 <> data(2) Then Return SW(&H6700)
        Dim id As Integer = Word(data, 0) - 1
        If id < 0 OrElse id > 2 Then Return SW(&H6A86)
        If data(2) = 0 Then Return SW(If(granted(id), &H9000, &H6300))
        If data(2) <> 16 Then Return SW(&H6700)
        If tries(id) > 0 AndAlso data.Skip(3).SequenceEqual(passwords(id)) Then
            tries(id) = 3
            granted(id) = True
            Return SW(&H9000)
        End If
        tries(id) = Math.Max(tries(id) - 1, 0)
        granted(id) = False
        Return SW(&H63C0 + tries(id))
    End Function

    ''' <summary>A password is changed by the super user or once it has itself been presented.</summary>
    Private Function ChangeReferenceData(data() As Byte) As Byte()
        If data.Length <> 18 Then Return SW(&H6700)
        Dim id As Integer = Word(data, 0) - 1
        If id < 0 OrElse id > 2 Then Return SW(&H6A86)
        If Not (SuperUser() OrElse granted(id)) Then Return SW(&H6982)
        passwords(id) = data.Skip(2).ToArray()
        Return SW(&H9000)
    End Function

    ''' <summary>
    ''' Enable/disable verification requirement (4C/4D) and permanent state (4E/4F) on the selected
    ''' NDEF file's read (0001) or write (0002) access byte in the CC file; only the super user may.
    ''' A permanent state is left only by disabling it.
    ''' </summary>
    Private Function AccessRight(cmd As Byte, data() As Byte) As Byte()
        If data.Length <> 2 Then Return SW(&H6700)
        Dim attribute As Integer = Word(data, 0)
        If attribute < 1 OrElse attribute > 2 Then Return SW(&H6A86)
        If file IsNot ndef Then Return SW(&H6A82)
        If Not SuperUser() Then Return SW(&H6982)
        Dim index As Integer = &HC + attribute
        Select Case cmd
            Case &H4C, &H4D
                If cc(index) >= &HFE Then Return SW(&H6982)
                cc(index) = If(cmd = &H4C, &H80, 0)
            Case &H4E : cc(index) = If(attribute = 1, &HFE, &HFF)
            Case &H4F : cc(index) = 0
        End Select
        Return SW(&H9000)
    End Function

    ''' <summary>
    ''' Send Interrupt (50) and State Control (51) act on the system file and need the GPO's I2C
    ''' setting (bits 2-0 of the GPO byte) to be Interrupt (100) or State Control (101).
    ''' </summary>
    Private Function GpoCommand(cmd As Byte, data() As Byte) As Byte()
        If data.Length <> If(cmd = &H50, 0, 1) Then Return SW(&H6700)
        If file IsNot sys Then Return SW(&H6A82)
        If cmd = &H51 AndAlso data(0) > 1 Then Return SW(&H6A80)
        If (sys(4) And 7) <> If(cmd = &H50, 4, 5) Then Return SW(&H6982)
        If cmd = &H51 Then gpoSet = data(0) = 1
        Return SW(&H9000)
    End Function

    ''' <summary>The GPO is driven low while the I2C session is open (setting 001) or when set by State Control (101).</summary>
    Private Function GpoLow() As Boolean
        Return ((sys(4) And 7) = 1 AndAlso session) OrElse ((sys(4) And 7) = 5 AndAlso gpoSet)
    End Function

    Private Function Allowed(access As Byte, password As Integer) As Boolean
        Return access = 0 OrElse (access = &H80 AndAlso (granted(password) OrElse SuperUser()))
    End Function

    Private Function SuperUser() As Boolean
        Return sys(2) = 0 OrElse granted(2)
    End Function

    Private Shared Function Word(bytes() As Byte, index As Integer) As Integer
        Return bytes(index) * 256 + bytes(index + 1)
    End Function

    Private Shared Function SW(word As Integer) As Byte()
        Return {CByte(word \ 256), CByte(word And &HFF)}
    End Function
End Class
