''' <summary>
''' Stand-in tag memory (see Program.vb).
''' </summary>
Public Class M24SR
    Implements IShield
    Public Function Answer(cmd As Byte, data() As Byte, ByRef status As Byte) As Byte() Implements IShield.Answer
        status = StatusCmdError
        Return {}
    End Function
End Class
