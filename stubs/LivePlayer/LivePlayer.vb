''' <summary>
''' Stand-in for the music device's Live Player: it plays the device's side of Send to Live Player
''' on the device end of a serial line. A song arrives as a 4-byte length, least significant byte
''' first, and then that many bytes; '*' answers every 512 bytes received, the length included,
''' and the last byte of the song. Each song is written to the file given, and the console tells
''' how many bytes were taken of how many announced. Then the next song is awaited.
''' Usage: LivePlayer.exe DEVICE_END_OF_LINE SONG_FILE
''' </summary>
Module LivePlayer

    Const HANDSHAKE_CHUNK_SIZE As Integer = &H200
    Const MSG_HEADER_SIZE As Integer = &H4

    Sub Main(ByVal args() As String)
        ' Reading and answering use a stream each, so that no read-ahead is written back.
        Using line As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
              answer As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            Console.WriteLine("Live Player stand-in waiting on " & args(0))
            Do
                Dim header(MSG_HEADER_SIZE - 1) As Byte
                If Not Take(line, header, MSG_HEADER_SIZE) Then Exit Do
                Dim announced As Integer = header(0) Or (CInt(header(1)) << 8) Or (CInt(header(2)) << 16) Or (CInt(header(3)) << 24)
                Dim song(announced - 1) As Byte
                Dim received As Integer = MSG_HEADER_SIZE
                Dim taken As Integer = 0
                While taken < announced
                    ' Read no further than the next acknowledgement point.
                    Dim wanted As Integer = Math.Min(announced - taken, HANDSHAKE_CHUNK_SIZE - received Mod HANDSHAKE_CHUNK_SIZE)
                    Dim count As Integer = line.Read(song, taken, wanted)
                    If count = 0 Then Exit While
                    taken += count
                    received += count
                    If taken = announced Then
                        File.WriteAllBytes(args(1), song)
                        Console.WriteLine("Took " & taken & " of " & announced & " bytes announced; saved to " & args(1))
                    End If
                    If taken = announced Or received Mod HANDSHAKE_CHUNK_SIZE = 0 Then
                        answer.WriteByte(AscW("*"c))
                        answer.Flush()
                    End If
                End While
                If taken < announced Then
                    Console.WriteLine("Took " & taken & " of " & announced & " bytes announced; the line closed")
                    Exit Do
                End If
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Fills buffer with count bytes from the line; False when the line closes first.
    ''' </summary>
    Private Function Take(ByVal line As Stream, ByVal buffer() As Byte, ByVal count As Integer) As Boolean
        Dim taken As Integer = 0
        While taken < count
            Dim read As Integer = line.Read(buffer, taken, count - taken)
            If read = 0 Then Return False
            taken += read
        End While
        Return True
    End Function

End Module
