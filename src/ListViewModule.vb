' Copies captured bytes from the block buffers in tabbufferListView into the hex cells of a
' ListView, showing a limited number of 256-byte blocks per call. displayResult and displayResults
' share the cursor fields buffDisplay, indexDisplay, adrDisplay and finishDisplay, so repeated
' calls resume where the last one stopped until finishDisplay turns True again. The two routines
' differ only in whether the byte total comes from globalbyteamount or from their argument.
' DisplayReading maps each byte address to a row and a column of the ListView and writes the byte
' there.
Imports System.Windows.Forms
Module ListViewModule
    Public Sub displayResult(ByVal ListView As ListView)
        'This procedure displays information in the ByteErase ListView for numbers of bytes defined by global_variable.limitbulkdisplay

        Dim blocksLeft As Object = LIMITBULKDISPLAY

        ' A new pass starts only when the previous one has finished; otherwise the cursor left by
        ' the last call is kept and the display continues from it.
        If finishDisplay = True Then
            buffDisplay = globalbyteamount
            indexDisplay = 0
            adrDisplay = firstadress
            finishDisplay = False
        End If

        ' With 1000 bytes and LIMITBULKDISPLAY at 4, one call shows blocks of 256, 256, 256 and
        ' 232 bytes and sets finishDisplay. With 2000 bytes the first call stops after 1024 bytes,
        ' and the next call starts at block 4, address firstadress + 1024.
        While (buffDisplay <> 0)
            If buffDisplay >= BULKDATASIZE Then
                DisplayReading(tabbufferListView(indexDisplay).bufferlistview, adrDisplay, BULKDATASIZE, ListView)
                buffDisplay = buffDisplay - BULKDATASIZE
                adrDisplay = adrDisplay + BULKDATASIZE
                If buffDisplay = 0 Then finishDisplay = True
            Else
                DisplayReading(tabbufferListView(indexDisplay).bufferlistview, adrDisplay, buffDisplay, ListView)
                buffDisplay = 0
                finishDisplay = True

            End If
            indexDisplay = indexDisplay + 1
            ' blocksLeft counts down from LIMITBULKDISPLAY, so the loop stops after that many
            ' blocks even when bytes remain.
            If blocksLeft <= 1 Then
                Exit While
            Else
                blocksLeft = blocksLeft - 1
            End If

        End While

    End Sub

    Public Sub displayResults(ByVal ListView As ListView, ByVal ByteNumber As UInteger)
        'This procedure displays information in the "Read" ListView for numbers of bytes defined by global_variable.limitbulkdisplay

        Dim blocksLeft As Object = LIMITBULKDISPLAY

        ' Same paging as displayResult, but the total comes from ByteNumber instead of
        ' globalbyteamount.
        If finishDisplay = True Then
            buffDisplay = ByteNumber
            indexDisplay = 0
            adrDisplay = firstadress
            finishDisplay = False
        End If

        While (buffDisplay <> 0)
            If buffDisplay >= BULKDATASIZE Then
                DisplayReading(tabbufferListView(indexDisplay).bufferlistview, adrDisplay, BULKDATASIZE, ListView)
                buffDisplay = buffDisplay - BULKDATASIZE
                adrDisplay = adrDisplay + BULKDATASIZE
                If buffDisplay = 0 Then finishDisplay = True
            Else
                DisplayReading(tabbufferListView(indexDisplay).bufferlistview, adrDisplay, buffDisplay, ListView)
                buffDisplay = 0
                finishDisplay = True

            End If
            indexDisplay = indexDisplay + 1
            If blocksLeft <= 1 Then
                Exit While
            Else
                blocksLeft = blocksLeft - 1
            End If

        End While

    End Sub

    Private Sub DisplayReading(ByVal frametodisplay() As Byte, ByVal offset As UInteger, ByVal byteamount As UInteger, ByVal ListView As ListView)
        'This procedure displays reading and write data in the given Listview depending on the input ListView 
        ' parameter.

        Dim pageindex As Integer = 0
        Dim dataindex As Integer = 0
        Dim index As Integer = 0
        Dim endindex As Integer = byteamount - 1
        Dim ex As Exception

        ' Each byte goes to row offset / pageSizeDisplay and to subitem (offset Mod
        ' pageSizeDisplay) + 1, which leaves subitem 0 untouched. With 16 bytes per row, offset 37
        ' lands in row 2, subitem 6. pageSizeDisplay must be nonzero, because both of these steps
        ' run outside the Try.
        While (index <= endindex)
            If offset <> 0 Then
                pageindex = Math.Floor(offset / pageSizeDisplay)
            Else : pageindex = 0
            End If
            dataindex = (offset Mod pageSizeDisplay) + 1

            Try
                ' Hex adds no leading zero, so 0x0A shows as A. Any failure, such as a row or
                ' subitem that does not exist, jumps to the label below and skips the rest of this
                ' frame.
                ListView.Items.Item(pageindex).SubItems(dataindex).Text = Hex(frametodisplay(index)).ToString
            Catch ex
                GoTo problem
            End Try

            offset = offset + 1
            index = index + 1
        End While
problem:
    End Sub

End Module
