''' <summary>
''' Appends numbered, timestamped lines or indented unnumbered lines to the connection form's log
''' box, sharing the LineLog counter that ClearLog resets.
''' </summary>
Module LogModule
    Sub addLineLog(str As String)
        Dim formatage As String = "HH:MM:SS"
        Dim dateEtoile As DateTime = Now
        ' The counter is bumped before the line is written, so the first entry after ClearLog
        ' shows (1).
        LineLog += 1
        frm_X_NUCLEO_CONNECTION.txtLogDisplay.AppendText(System.Environment.NewLine & dateEtoile.ToLongTimeString & ":" & vbTab & "(" & LineLog.ToString & ") " & str)
    End Sub
    Sub addLineLogWithoutNumber(str As String)
        frm_X_NUCLEO_CONNECTION.txtLogDisplay.AppendText(System.Environment.NewLine & Chr(9) & Chr(9) & str)
    End Sub
    Sub ClearLog()
        LineLog = 0
        frm_X_NUCLEO_CONNECTION.txtLogDisplay.Clear()
    End Sub
End Module
