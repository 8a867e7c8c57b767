''' <summary>
''' Main window that loads a MIDI file, pairs note on/off events into timed notes and builds the
''' HDMF byte stream for saving or for sending over a serial port.
''' </summary>
Public Class Form_Main

    'Array sizes
    Const MAX_NOTES As Integer = 1000
    Const MAX_HDMF_BINARY_SIZE As Integer = 6000

    'Live player serial Port
    Const DEBUG__SERIAL_DEBUG_ENABLE As Boolean = False
    ''' <summary>
    ''' 0x1C00 = 7168 bytes. Songs longer than this are cut to whole notes before sending to the
    ''' live player.
    ''' </summary>
    Const LIVE_PLAYER_BUFFER_SIZE As Integer = &H1C00
    Const VERBOSE = True
    ''' <summary>
    ''' Each acknowledged transfer to the live player carries at most 0x200 = 512 bytes.
    ''' </summary>
    Const HANDSHAKE_CHUNK_SIZE = &H200
    ''' <summary>
    ''' The four-byte length header counts against the first 512-byte transfer.
    ''' </summary>
    Const MSG_HEADER_SIZE = &H4

    'Boolean

    'Strings
    Dim GLB_working_directory As String

    'Bytes and arrays
    Dim SourceData() As Byte
    Dim HDMFBinaryData() As Byte

    'Longs
    Dim HDMFBinarySize As UInt64

    'Integers
    Dim GLB_instrument_list_size As UInt32
    ''' <summary>
    ''' One parsed MIDI note event. After Do_ProcessNotes, note-on entries carry note_duration in
    ''' MIDI ticks up to their matching note off.
    ''' </summary>
    Public Structure NOTE_INFO_T
        Dim midi_note_value As Byte
        Dim midi_note_on As Boolean
        Dim midi_note_velocity As Byte
        Dim midi_timestamp As UInt32
        Dim midi_track As Byte
        Dim matching_on_found As Boolean
        Dim note_name As String
        Dim note_freq As Double
        Dim note_duration As UInt32
    End Structure

    ''' <summary>
    ''' midi_ppqn comes from the MThd division field. The tempo is the first Set Tempo meta event
    ''' found in any track.
    ''' </summary>
    Public Structure SONG_INFO_T
        Dim midi_tempo_found As Boolean
        Dim midi_tempo_microsec_per_quarternote As UInt32
        Dim midi_ppqn As UInt32
    End Structure

    ''' <summary>
    ''' Progress of a chunked serial transfer. tx_size excludes any separately sent stop byte.
    ''' </summary>
    Public Structure SERIAL_INFO_T
        Dim tx_index As UInt32
        Dim tx_size As UInt32
        Dim send_extra_stop As Boolean
    End Structure


    ''' <summary>
    ''' VB array bounds are inclusive, so this holds MAX_NOTES + 1 entries.
    ''' </summary>
    Dim GLB_notes(MAX_NOTES) As NOTE_INFO_T
    Dim GLB_song As SONG_INFO_T
    Dim GLB_num_notes As Long
    Dim GLB_max_music_channels As Integer
    Dim GLB_serial_info As SERIAL_INFO_T

    ''' <summary>
    ''' Indexed by MIDI note value Mod 12, so index 0 is C.
    ''' </summary>
    Dim GLB_note_names() As String = {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}
    '*************************************************************************************************
    'Event: Form_Main_Load
    '
    'Purpose:

    '
    'Notes:
    '
    'Param Changes:  
    '*************************************************************************************************
    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Populate title bar with additional version inforamtion
        Label_Version.Text = "Version " & Format(My.Application.Info.Version.Major, "") & "." & Format(My.Application.Info.Version.Minor, "") & "." & Format(My.Application.Info.Version.Build, "")

        Dim first_avaialable_serial_port As Boolean


        'Pre-load the instrument configuration form
        Form2.Show()
        ' Show raises the configuration form's Load before any of its controls are read or written
        ' during parsing. Hide then removes it from view.
        Form2.Hide()

        first_avaialable_serial_port = True
        ' The first port found is preselected. If the flag is still True after the loop, no port
        ' exists.
        For Each sp As String In My.Computer.Ports.SerialPortNames
            'Add available serial ports to list of options on the live player tab, guessing the first one found
            ComboBox_ComPort.Items.Add(New Form2.ComboItem_S(0, sp, False))
            If first_avaialable_serial_port = True Then
                ComboBox_ComPort.SelectedItem = New Form2.ComboItem_S(0, sp, False)
                first_avaialable_serial_port = False
            End If
        Next
        'Warn the user if no comm Port is found
        If first_avaialable_serial_port = True Then
            ConsolePrint("No COM ports were found.  The Hydra serial port will not appear as a COM port to Windows unless the Hydra is connected.  If you intend to use the LivePlayer please close this application, connect the Hydra, and then restart the application.")
            ConsolePrint(" ")
        End If


        'Grab the application working directory path for future file saving and loading
        GLB_working_directory = My.Application.Info.DirectoryPath
    End Sub


    '*************************************************************************************************
    'Method: ConsolePrint()
    '
    'Purpose: Appends a line of text to the on-screen console
    '   printstring: String to print
    'Notes:
    '   
    'Param Changes:  
    '*************************************************************************************************
    Public Sub ConsolePrint(ByVal printString As String, Optional ByVal is_verbose As Boolean = False)
        ' Lines marked verbose are dropped unless Verbose Logging is checked. All other lines are
        ' always shown.
        If ((is_verbose = True) And (CheckBox_VerboseLogging.Checked = False)) Then

        Else
            TextConsole.AppendText(printString & vbCrLf)
        End If
    End Sub

    '*************************************************************************************************
    'Event: Button_LoadFile_Click
    '
    'Purpose: Initial routine to load a MIDI file and parse it into a note array 
    '
    'Notes
    '   
    'Param Changes: 
    '   GLB_working_directory: Set to last loaded file directory
	'   SourceData: Set local byte array to bytes read
    '*************************************************************************************************
    Private Sub Button_LoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_LoadFile.Click

        OpenFileDialog1.InitialDirectory = GLB_working_directory
        OpenFileDialog1.FileName = "sample.mid"
        OpenFileDialog1.Filter = "MIDI file (*.mid)|*.mid|All Files (*.*)|*.*"

        On Error GoTo cancel



        ' A cancelled dialog raises no error of its own, so one is raised for the handler above.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Err.Raise(32755)
        On Error GoTo 0

        ' This loop runs once. Each path leaves with Exit Do, so a successful load never falls
        ' through into the handler labels below it.
        Do
            On Error GoTo error_reading
            SourceData = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog1.FileName)
            On Error GoTo 0
            GLB_working_directory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            ConsolePrint("Loaded " & OpenFileDialog1.FileName)
            EnableMIDIFileControls()
            ' The order matters. Parsing fills GLB_notes, processing pairs and sorts them, and
            ' only then can the HDMF data be built from the sorted note-ons.
            Do_ParseFile()
            Do_ProcessNotes()
            Do_MakeSpinData(False)
            Exit Do

cancel:
            ConsolePrint("File load cancelled.")
            Exit Do

error_reading:
            ConsolePrint("File open error encountered.")
            Exit Do
        Loop

    End Sub


    '*************************************************************************************************
    'Event: Button_DumpFile_Click
    '
    'Purpose: Prints a go screen console dump of the source file data
    '
    '
    'Notes:
    '   
    'Param Changes:   
    '*************************************************************************************************
    Private Sub Button_DumpFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DumpFile.Click
        Const NUM_BYTES_PER_LINE As Integer = 8
        Dim line_string As String
        Dim byte_string As String
        Dim chunk_string As String
        Dim print_string As String
        Dim line_byte_num As Long

        Dim dump_cntr As UInt32

        ConsolePrint(" ")
        ConsolePrint("Source data dump:")

        chunk_string = HexLong(dump_cntr) & ": "
        print_string = ""
        line_string = ""
        line_byte_num = 0
        dump_cntr = 0

        ' Eight bytes per line, each shown as hex and as a printable character, with '.' for bytes
        ' outside 32..126.
        For Each source_byte As Byte In SourceData
            byte_string = HexByte(source_byte)
            chunk_string = chunk_string & byte_string & " "
            'Check for printable character
            If ((source_byte < 32) Or (source_byte > 126)) Then
                print_string = print_string & "."
            Else
                print_string = print_string & Chr(source_byte)
            End If
            line_byte_num = line_byte_num + 1
            dump_cntr = dump_cntr + 1
            If (line_byte_num = NUM_BYTES_PER_LINE) Then
                ConsolePrint(chunk_string & "|" & print_string)
                chunk_string = HexLong(dump_cntr) & ": "
                print_string = ""
                line_byte_num = 0
            End If

        Next

        ' Each missing byte takes three characters ("XX "). For example, a final line of 5 bytes
        ' is padded with 9 spaces so the '|' column lines up.
        If (line_byte_num <> 0) Then
            'Pad out the bytes to a fixed width
            chunk_string = chunk_string & line_string.PadRight((NUM_BYTES_PER_LINE - line_byte_num) * 3, " ")
            ConsolePrint(chunk_string & "|" & print_string)
        End If

    End Sub

    '*************************************************************************************************
    'Event: Button_ParseFile_Click
    '
    'Purpose: Initial routine to load a MIDI file and parse it into a note array 
    '
    'Notes
    '   No error checking
    '   
    'Param Changes: 
    '        
    '*************************************************************************************************
    Private Sub Button_ParseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ParseFile.Click
        Do_ParseFile()
    End Sub

    '*************************************************************************************************
    'Method: Do_ParseFile()
    '
    'Purpose: Initial routine to load a MIDI file and parse it into a note array 
    '
    'Notes
    '   No error checking
    '   
    'Param Changes: 
    '   GLB_song: Set with read song tempo data
    '   GLB_notes: Set to note array
    '   GLB_num_notes: Set to number of notes in array
    '*************************************************************************************************
    Private Function Do_ParseFile() As Integer
        Dim cntr_long As Long

        Dim meta_string As String
        Dim bytesRead As Long
        Dim chunkHeader As String
        Dim midi_format As UInt16
        Dim numTracks As UInt16
        Dim division As UInt16
        Dim chunk_id As UInt32
        Dim chunk_size As UInt64
        Dim delta_time As UInt32
        Dim is_error As Boolean
        Dim midi_command As Byte

        Dim current_track As Byte
        Dim event_time As UInt32
        Dim remaining_chunk_bytes As Long
        Dim current_offset As Long
        Dim track_offset As UInt64


        ConsolePrint(" ")
        ConsolePrint("Parsing File...")

        'Clear the track labels
        For cntr_long = 0 To Form2.NUM_TRACKS - 1
            ' Only eight track labels exist on the configuration form, so only tracks 0..7 get
            ' one.
            Form2.CA_Label_TrackInfo(cntr_long).Text = "<No Track Data>"
        Next

        GLB_song.midi_tempo_found = False
        'Default to 120 BPM music
        GLB_song.midi_tempo_microsec_per_quarternote = 500000


        current_track = 0

        GLB_num_notes = 0

        'Read each chunk in MIDI file
        bytesRead = UBound(SourceData) + 1
        current_offset = 0

        is_error = False
        remaining_chunk_bytes = bytesRead - current_offset

        event_time = 0
        ' The array is rebuilt on every parse because SortNotes shrinks it to the note-on count.
        GLB_notes = New NOTE_INFO_T(MAX_NOTES) {}


        ' Each chunk has an 8-byte header: a 4-character ID, then a big-endian 32-bit body length.
        While ((current_offset < bytesRead) And (is_error = False))
            'Check for at least one meta block start left in file
            remaining_chunk_bytes = bytesRead - current_offset
            If (remaining_chunk_bytes < 8) Then
                ConsolePrint("PARSE ERROR: Incomplete chunk header found at offset " & Format(current_offset, ""))
                is_error = True
            Else
                'Get chunk ID
                chunkHeader = Chr(SourceData(current_offset)) & Chr(SourceData(current_offset + 1)) & Chr(SourceData(current_offset + 2)) & Chr(SourceData(current_offset + 3))
                ' chunk_id is the ID read as a number and is used only for the log line.
                chunk_id = GetUInteger(SourceData, current_offset)
                chunk_size = GetUInteger(SourceData, current_offset + 4)
                ConsolePrint("  Chunk: '" & chunkHeader & "' (0x" & HexLong(chunk_id) & ")  Legth:" & Format(chunk_size, ""))

                current_offset = current_offset + 8

                Select Case chunkHeader
                    Case "MThd"
                        'Main MIDI header
                        ConsolePrint("  (MIDI Header)")
                        midi_format = GetUShort(SourceData, current_offset)
                        numTracks = GetUShort(SourceData, current_offset + 2)
                        division = GetUShort(SourceData, current_offset + 4)
                        GLB_song.midi_ppqn = division
                        ConsolePrint("    Format:" & Format(midi_format, ""))
                        ConsolePrint("    NumTracks:" & Format(numTracks, ""))
                        ConsolePrint("    Division:" & Format(division, "") & "(PPQN)")
                        ' Skipping by the stated length, not by 6, allows MThd bodies longer than
                        ' the three fields read here.
                        current_offset = current_offset + chunk_size


                    Case "MTrk"
                        'Everything is a series of <event>, typically spaced with variable length dt 
                        'values that typically are zero.  MIDI timestamps are just raw timing, which is
                        'summing of all dt between the events
                        'There may be up to 16 tracks (or more in MIDI format 2)
                        ConsolePrint("  (MIDI Track #" & Format(current_track, "") & ")")

                        ' track_offset marks the first byte after this track's body. The event
                        ' loop stops there.
                        track_offset = current_offset + chunk_size

                        'Track-specific variables
                        event_time = 0
                        ' Tracks above 7 are still parsed and their notes recorded. Later stages
                        ' skip them because only eight tracks are configurable.
                        If (current_track >= Form2.NUM_TRACKS) Then
                            'Don't want to mess with loading instruments from large number of tracks
                            'Will have to figure out how to set up HDMF enable masks and fix Form_Main and the
                            'instrument editor to do this.

                        Else
                            Form2.CA_Label_TrackInfo(current_track).Text = ""
                        End If


                        While (current_offset < track_offset)
                            Dim byte_offset As UInt32

                            meta_string = ""
                            byte_offset = current_offset
                            'Time difference can be variable length, so must load a time difference value first
                            delta_time = GetVarLength(SourceData, current_offset)
                            event_time = event_time + delta_time

                            Dim last_midi_command As Byte
                            'Save last command
                            last_midi_command = midi_command

                            midi_command = SourceData(current_offset)
                            current_offset = current_offset + 1

                            'Check for status byte
                            If ((midi_command And &H80) <> &H80) Then
                                midi_command = last_midi_command
                                current_offset = current_offset - 1
                            End If

                            meta_string = "    [DT:0x" & HexLong(delta_time) & ", T:0x" & HexLong(event_time) & "] "
                            ' A SysEx event is a variable-length count followed by that many
                            ' bytes, all skipped.
                            If ((midi_command And &HFF) = &HF0) Then
                                Dim event_length As UInt32
                                event_length = GetVarLength(SourceData, current_offset)

                                meta_string = meta_string & "SYSEX: Length:0x" & Hex(event_length)
                                current_offset = current_offset + event_length

                            ElseIf ((midi_command And &HFF) = &HFF) Then
                                Dim metatype As Byte
                                Dim event_length As UInt32
                                Dim metadata_string As String

                                ' A meta event is the type byte, a variable-length count, then the
                                ' data. Every branch below reads from current_offset, and the
                                ' count is skipped after the Select.
                                metatype = SourceData(current_offset)
                                current_offset = current_offset + 1
                                event_length = GetVarLength(SourceData, current_offset)

                                meta_string = meta_string & "Length:0x" & Hex(event_length) & " Status:0x" & HexByte(metatype) & " META EVENT:"
                                Select Case metatype
                                    Case &H1
                                        'Not MIDI standard. Text comment.
                                        metadata_string = ""
                                        ' With a zero length, the Long loop from 0 to -1 runs no
                                        ' times and the text stays empty.
                                        For cntr_long = 0 To event_length - 1
                                            metadata_string = metadata_string & Chr(SourceData(current_offset + cntr_long))
                                        Next
                                        meta_string = meta_string & "Text: " & metadata_string
                                        'Concatenate the text data onto the track info box
                                        If current_track < Form2.NUM_TRACKS Then

                                            If Form2.CA_Label_TrackInfo(current_track).Text <> "" Then
                                                Form2.CA_Label_TrackInfo(current_track).Text = Form2.CA_Label_TrackInfo(current_track).Text & " / "
                                            End If
                                            Form2.CA_Label_TrackInfo(current_track).Text = Form2.CA_Label_TrackInfo(current_track).Text & metadata_string
                                        End If

                                    Case &H2
                                        'MIDI Standard. Copyright
                                        metadata_string = ""
                                        For cntr_long = 0 To event_length - 1
                                            metadata_string = metadata_string & Chr(SourceData(current_offset + cntr_long))
                                        Next
                                        meta_string = meta_string & "Copyright: " & metadata_string

                                    Case &H3
                                        'MIDI Standard. Sequence/Track Name
                                        metadata_string = ""
                                        For cntr_long = 0 To event_length - 1
                                            metadata_string = metadata_string & Chr(SourceData(current_offset + cntr_long))
                                        Next
                                        meta_string = meta_string & "Sequence/Track Name: " & metadata_string
                                        'Concatenate the text data onto the track info box
                                        If current_track < Form2.NUM_TRACKS Then

                                            If Form2.CA_Label_TrackInfo(current_track).Text <> "" Then
                                                Form2.CA_Label_TrackInfo(current_track).Text = Form2.CA_Label_TrackInfo(current_track).Text & " / "
                                            End If
                                            Form2.CA_Label_TrackInfo(current_track).Text = Form2.CA_Label_TrackInfo(current_track).Text & metadata_string
                                        End If


                                    Case &H51
                                        'Tempo
                                        Dim tempo_microseconds_per_quarter_note As UInt32

                                        tempo_microseconds_per_quarter_note = 0
                                        For cntr_long = 0 To event_length - 1
                                            ' The tempo is a big-endian 24-bit value. For example,
                                            ' bytes 07 A1 20 give 0x07A120 = 500000 microseconds
                                            ' per quarter note (120 BPM).
                                            tempo_microseconds_per_quarter_note = tempo_microseconds_per_quarter_note + (CLng(SourceData(current_offset + cntr_long)) << (8 * (2 - cntr_long)))
                                        Next
                                        meta_string = meta_string & "Tempo: " & Format(tempo_microseconds_per_quarter_note, "") & " microsec/quarter note (" & Format(60000000 / (tempo_microseconds_per_quarter_note), "") & " BPM)"
                                        'Adopt first tempo in list
                                        'if no tempo is specified, the default MIDI tempo is 500000 microsec/quarter note (120 bpm)

                                        If GLB_song.midi_tempo_found = True Then
                                            meta_string = meta_string & " [Ignored]"
                                        Else
                                            GLB_song.midi_tempo_microsec_per_quarternote = tempo_microseconds_per_quarter_note
                                            GLB_song.midi_tempo_found = True
                                            meta_string = meta_string & " [Adopted as tempo for whole song]"
                                        End If
                                    Case &H58
                                        meta_string = meta_string & "Time Signature: <Ignored>"
                                    Case &H59
                                        meta_string = meta_string & "Key Signature: <Ignored>"
                                    Case &H2F
                                        'End of track
                                        meta_string = meta_string & "End of Meta Event Values"
                                        'Set to end of track to get out of the loop
                                        current_offset = track_offset

                                    Case Else
                                        meta_string = meta_string & "Unknown NONMIDI type: 0x" & HexByte(metatype)

                                End Select
                                current_offset = current_offset + event_length

                            ElseIf ((midi_command And &HF0) = &H80) Then
                                'MIDI Standard. Velocity=0 same as note off
                                Dim note As Byte
                                Dim vel As Byte
                                ' The velocity of a note off is stored but never used when
                                ' pairing.
                                note = SourceData(current_offset)
                                vel = SourceData(current_offset + 1)
                                current_offset = current_offset + 2

                                'This is a note off event. Add the event to the note array
                                GLB_notes(GLB_num_notes).midi_note_value = note
                                GLB_notes(GLB_num_notes).midi_track = current_track
                                GLB_notes(GLB_num_notes).midi_note_velocity = vel
                                GLB_notes(GLB_num_notes).midi_note_on = False
                                GLB_notes(GLB_num_notes).midi_timestamp = event_time
                                GLB_notes(GLB_num_notes).note_name = NoteToName(note)

                                meta_string = meta_string & "Note Off (" & GLB_notes(GLB_num_notes).note_name & " Vel:" & Format(vel, "") & ")"
                                GLB_num_notes = GLB_num_notes + 1


                            ElseIf ((midi_command And &HF0) = &H90) Then
                                'MIDI Standard. Note on
                                Dim note As Byte
                                Dim vel As Byte
                                note = SourceData(current_offset)
                                vel = SourceData(current_offset + 1)

                                current_offset = current_offset + 2

                                GLB_notes(GLB_num_notes).midi_note_value = note
                                GLB_notes(GLB_num_notes).midi_track = current_track
                                GLB_notes(GLB_num_notes).midi_note_velocity = vel
                                ' A note on with velocity 0 is recorded as a note off, so pairing
                                ' treats both forms the same.
                                If (vel <> 0) Then
                                    GLB_notes(GLB_num_notes).midi_note_on = True
                                Else
                                    GLB_notes(GLB_num_notes).midi_note_on = False
                                End If
                                GLB_notes(GLB_num_notes).midi_timestamp = event_time
                                GLB_notes(GLB_num_notes).note_name = NoteToName(note)

                                meta_string = meta_string & "Note On  (" & GLB_notes(GLB_num_notes).note_name & " Vel:" & Format(vel, "") & ")"
                                GLB_num_notes = GLB_num_notes + 1

                            ElseIf ((midi_command And &HF0) = &HA0) Then
                                'MIDI Standard.  After touch
                                meta_string = meta_string & "After Touch"
                                ' Aftertouch, control change and pitch wheel carry two data bytes.
                                ' Program change and channel pressure carry one.
                                current_offset = current_offset + 2

                            ElseIf ((midi_command And &HF0) = &HB0) Then
                                'MIDI standard
                                meta_string = meta_string & "Control Change (Controller:" & Format(SourceData(current_offset), "") & ", Value:" & Format(SourceData(current_offset + 1), "") & ")"

                                current_offset = current_offset + 2

                            ElseIf ((midi_command And &HF0) = &HC0) Then
                                'MIDI standard
                                meta_string = meta_string & "Program (Patch) Change"
                                current_offset = current_offset + 1

                            ElseIf ((midi_command And &HF0) = &HD0) Then
                                'MIDI standard
                                meta_string = meta_string & "Channel Pressure"
                                current_offset = current_offset + 1

                            ElseIf ((midi_command And &HF0) = &HE0) Then
                                'MIDI standard
                                meta_string = meta_string & "Pitch Wheel"
                                current_offset = current_offset + 2

                            Else

                                ' An unrecognised status consumes only the status byte.
                                meta_string = meta_string & "Unexpected MTrk status: 0x" & HexByte(midi_command)

                            End If

                            ConsolePrint(meta_string, True)
                            'Dump all the source data bytes if specified
                            If (CheckBox_LogSourceData.Checked = True) Then
                                ' byte_offset was taken before the delta, so the dump shows the
                                ' delta bytes too.
                                meta_string = "                                  " & HexLong(byte_offset) & ":"
                                For cntr_long = byte_offset To current_offset - 1
                                    meta_string = meta_string & HexByte(SourceData(cntr_long)) & " "
                                Next
                                ConsolePrint(meta_string, True)
                            End If
                            'Increase note array size if necessary
                            If GLB_num_notes > (UBound(GLB_notes) - 10) Then
                                'Increase note array size
                                ReDim Preserve GLB_notes(UBound(GLB_notes) + 512)
                            End If
                        End While
                        ' Track numbers count MTrk chunks in file order, starting at 0.
                        current_track = current_track + 1

                    Case Else

                End Select
            End If
        End While

        If (is_error = True) Then
            ConsolePrint("Parsing aborted due to error.")
        End If
        ConsolePrint("Parsing complete.")


    End Function

    ''' <summary>
    ''' Big-endian 32-bit read. For example, 00 00 01 E0 gives 480.
    ''' </summary>
    Private Function GetUInteger(ByVal my_array() As Byte, ByVal index As Long) As UInt32

        Dim answer As UInt32

        answer = (CUInt(my_array(index)) << 24) + (CUInt(my_array(index + 1)) << 16) + (CUInt(my_array(index + 2)) << 8) + my_array(index + 3)

        Return answer
    End Function


    ''' <summary>
    ''' Big-endian 16-bit read. For example, 01 E0 gives 480.
    ''' </summary>
    Private Function GetUShort(ByVal my_array() As Byte, ByVal index As Long) As UShort

        Dim answer As UInt16

        answer = (CUShort(my_array(index)) << 8) + my_array(index + 1)

        Return answer
    End Function


    ''' <summary>
    ''' Reads a MIDI variable-length number and moves index past it. For example, 81 00 gives (1
    ''' &lt;&lt; 7) | 0 = 128, and 7F gives 127.
    ''' </summary>
    Private Function GetVarLength(ByVal my_array() As Byte, ByRef index As Long) As UInt32

        'Length represented in 7 bit chunks, most significant bit first, MSB indicates if byte following it is part of sequence, except for last byte
        Dim current_byte As Byte
        Dim varLength As UInt32
        Dim is_last_byte As Boolean

        varLength = 0
        is_last_byte = False
        While (is_last_byte = False)
            current_byte = my_array(index)
            varLength = varLength << 7
            varLength = varLength Or (current_byte And &H7F)
            index = index + 1
            If ((current_byte And &H80) <> &H80) Then is_last_byte = True
        End While
        Return varLength

    End Function


    ''' <summary>
    ''' Pads the hex output to 2 digits. HexShort pads to 4 digits and HexLong to 8.
    ''' </summary>
    Private Function HexByte(ByVal value As Byte) As String
        Dim Answer As String

        Answer = Hex(value)
        If (Len(Answer) = 1) Then
            Answer = "0" & Answer
        End If
        Return Answer
    End Function


    Private Function HexShort(ByVal value As UInt16) As String
        Dim Answer As String
        Dim cntr As Integer

        Answer = Hex(value)

        For cntr = 1 To 4 - Len(Answer)
            Answer = "0" & Answer
        Next

        Return Answer
    End Function

    Private Function HexLong(ByVal value As UInt32) As String
        Dim Answer As String
        Dim cntr As Integer

        Answer = Hex(value)

        For cntr = 1 To 8 - Len(Answer)
            Answer = "0" & Answer
        Next

        Return Answer
    End Function

    '*************************************************************************************************
    'Method: NoteToFrequency()
    '
    'Purpose: Calculates the frequency of a note from the midi note value 
    '   MIDI_note_value: MIDI note value to convert to freq. These are 0..12 for multiple octaves.  0 = C-1, 1 = C#-1, 2 = D-1 ... 12 = C-0
    'Notes
    '   The GBO (generated B1 out) of the system is generated by sinusoidal sweep with 128 entry wave table that is amplitude modulated.
    '   The high part of the sweep can reach 8kHz.
    '   
    'Param Changes:
    '   
    '*************************************************************************************************
    Private Function NoteToFrequency(ByVal MIDI_note_value As Byte) As Double
        'reference A4
        Dim Answer As Double

        ' Equal temperament about A at note 69: note 69 gives 440 Hz, and note 60 gives about
        ' 261.63 Hz.
        Answer = 440.0 * 2 ^ ((MIDI_note_value - 69) / 12)


        Return Answer
    End Function

    '*************************************************************************************************
    'Method: NoteToName()
    '
    'Purpose: Converts a MIDI note value to a note name with its octave number
    '   MIDI_note_value: MIDI note value to convert to a name. These are 0..12 for multiple octaves.  0 = C-1, 1 = C#-1, 2 = D-1 ... 12 = C-0
    'Notes
    '   
    'Param Changes: None
    '*************************************************************************************************
    Private Function NoteToName(ByVal MIDI_note_value As Byte) As String

        Dim Answer As String

        ' The octave is note \ 12, so note 0 is "C0" and note 60 is "C5".
        Answer = GLB_note_names(MIDI_note_value Mod 12) & Format(MIDI_note_value \ 12, "")


        Return Answer
    End Function


    Private Sub Button_ClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearLog.Click
        TextConsole.Text = ""
    End Sub

    '*************************************************************************************************
    'Event: Button_TestNotes_Click
    '
    'Purpose: Dumps note conversions
    '   
    'Notes
    '    
    'Param Changes: None
    '      
    '*************************************************************************************************
    Private Sub Button_TestNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TestNotes.Click

        ConsolePrint("Note translation test:")
        For note As Byte = 0 To 127
            ConsolePrint("  Note:" & Format(note, "") & " = " & NoteToName(note) & ", Freq:" & Format(NoteToFrequency(note), ""))
        Next
    End Sub

    Private Sub Button_ProcessNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ProcessNotes.Click
        Do_ProcessNotes()
    End Sub
    '*************************************************************************************************
    'Method: Do_ProcessNotes()
    '
    'Purpose: Configures durations and sorts note time order
    '   
    'Notes
    '    
    'Param Changes: 
    '   GLB_notes: Updated with note durations
    '   GLB_notes: Sorted into correct order
    '      
    '*************************************************************************************************
    Private Function Do_ProcessNotes() As Integer
        'Determine length of note array

        Dim cntr_long_1 As Long
        Dim cntr_long_2 As Long
        Dim print_string As String
        Dim is_found As Boolean
        Dim note_value As Byte
        Dim note_track As Byte

        ConsolePrint(" ")
        ConsolePrint("Processing " & Format(GLB_num_notes, "") & " note events...")

        'Clear durations
        For cntr_long_1 = 0 To GLB_num_notes - 1
            GLB_notes(cntr_long_1).matching_on_found = False
            GLB_notes(cntr_long_1).note_duration = 0
        Next

        ' Each note on takes the first later note off with the same note value and track. Its
        ' duration is the timestamp difference in ticks.
        For cntr_long_1 = 0 To GLB_num_notes - 1
            If (GLB_notes(cntr_long_1).midi_note_on = True) Then
                'Look for matching note in each track on
                note_value = GLB_notes(cntr_long_1).midi_note_value
                note_track = GLB_notes(cntr_long_1).midi_track
                ' Only tracks 0..7 are paired. Notes on other tracks keep a duration of 0.
                If (note_track < Form2.NUM_TRACKS) Then
                    cntr_long_2 = cntr_long_1 + 1
                    is_found = False
                    While ((cntr_long_2 < GLB_num_notes) And (is_found = False))
                        'Check For a note off match
                        'Notes need to match to cancel a note off.  The track byte is also the instrument ID which spans channels.
                        'This ensures that the note off event will cancels that particular instrument channel (track)

                        If ((GLB_notes(cntr_long_2).midi_note_on = False) And (GLB_notes(cntr_long_2).midi_note_value = note_value) And (GLB_notes(cntr_long_2).midi_track = note_track)) Then
                            GLB_notes(cntr_long_2).matching_on_found = True
                            'Calculate duration
                            GLB_notes(cntr_long_1).note_duration = GLB_notes(cntr_long_2).midi_timestamp - GLB_notes(cntr_long_1).midi_timestamp
                            is_found = True
                        End If
                        cntr_long_2 = cntr_long_2 + 1
                    End While
                    If (is_found = False) Then
                        ConsolePrint("Warning: No matching 'Note off' found for note " & Format(cntr_long_1, ""))
                    End If
                End If
            End If
        Next

        ' After this call GLB_notes holds only note-on entries in time order, and GLB_num_notes
        ' counts them.
        SortNotes()

        ConsolePrint("Finalized Note List:", True)

        For cntr_long_1 = 0 To GetUpper(GLB_notes) - 1
            If (GLB_notes(cntr_long_1).midi_note_on = True) Then

                print_string = "  <" & HexShort(cntr_long_1) & "> "

                print_string = print_string & "  Duration:0x" & HexLong(GLB_notes(cntr_long_1).note_duration) & ", Time:0x" & HexLong(GLB_notes(cntr_long_1).midi_timestamp) & ", Vel:" & Format(GLB_notes(cntr_long_1).midi_note_velocity, "").PadRight(3, " ") & ", " & GLB_notes(cntr_long_1).note_name.PadRight(3, " ")
                ' A duration of 0 here means no note off was found for this note.
                If (GLB_notes(cntr_long_1).note_duration = 0) Then
                    'Give warning if a note On has no matching note off 
                    print_string = print_string & "WNG: No matching off found"
                End If

                ConsolePrint(print_string, True)
            End If

        Next

        ConsolePrint("Note processing complete.")

    End Function

    ' Create the predicate and name it.
    Public Class NoteTimeComparer : Implements System.Collections.IComparer

        ''' <summary>
        ''' Orders notes by midi_timestamp only. Notes with equal times compare as equal.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) _
            As Integer Implements IComparer.Compare

            ' Allow the objects to be compared to return their relation.
            If DirectCast(x, NOTE_INFO_T).midi_timestamp < DirectCast(y, NOTE_INFO_T).midi_timestamp Then
                Return -1
            End If
            If DirectCast(x, NOTE_INFO_T).midi_timestamp > DirectCast(y, NOTE_INFO_T).midi_timestamp Then
                Return 1
            End If
            Return 0
        End Function

    End Class
    '*************************************************************************************************
    'Method: SortNotes()
    '
    'Purpose: Sorts note array in ascending time order
    '   
    'Notes
    '    
    'Param Changes: 
    '   GLB_notes: Sorted into correct order
    '   GLB_num_notes: Set to number of notes in array
    '      
    '*************************************************************************************************
    Public Sub SortNotes()
        'sort array
        Dim time_comparer As NoteTimeComparer = New NoteTimeComparer()
        ' Compacts note-on entries to the front in their original order, then cuts the array to
        ' that count.
        Dim num_valid_notes As Long = 0
        Dim src_cntr As Long
        'Eliminate null entries from array
        For src_cntr = 0 To GLB_num_notes - 1
            If (GLB_notes(src_cntr).midi_note_on = True) Then
                If (src_cntr <> num_valid_notes) Then
                    GLB_notes(num_valid_notes) = GLB_notes(src_cntr)
                End If
                num_valid_notes = num_valid_notes + 1
            End If
        Next

        'Resize the array to exclude the removed entries
        Array.Resize(GLB_notes, num_valid_notes)
        GLB_num_notes = num_valid_notes

        'Sort array
        Array.Sort(GLB_notes, time_comparer)

    End Sub

    ''' <summary>
    ''' Returns the element count (UBound + 1), or 0 for an array that was never dimensioned (error
    ''' 9). On any other error it shows a message and returns 0.
    ''' </summary>
    Private Function GetUpper(ByVal varArray As Object) As Integer
        Dim lngResult As Integer
        On Error Resume Next

        lngResult = UBound(varArray) + 1

        If (Err.Number <> 0) Then

            If (Err.Number = 9) Then
                'Array not dimmed
                lngResult = 0
            Else
                MsgBox("Error:" & Err.Number & "-" & Err.Description)
                Exit Function
            End If

        End If

        On Error GoTo 0
        GetUpper = lngResult
    End Function

    Private Sub Button_MakeSpin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MakeSpin.Click
        Do_MakeSpinData(True)
    End Sub
    '*************************************************************************************************
    'Method: Do_MakeSpinData()
    '
    'Purpose: Makes HDMF binary data set
    '   
    'Notes
    '    
    'Param Changes: 
    '   HDMFBinaryData: Set to newly constructed HDMF data set
    '   HDMFBinarySize: Set to length of data set
    '      
    '*************************************************************************************************
    Private Function Do_MakeSpinData(ByVal log_spin_data As Boolean) As Integer

        Dim note_cntr As Integer
        'Channel on times for the maximum number of chanels on the hydra are 
        Dim channel_on_time(15) As UInt32
        Dim normalized_timestamp As UInt32
        Dim available_channels As Integer

        Dim instrument_mask As Byte
        Dim chan As Integer
        Dim channel_time_remaining As UInt32
        Dim current_instrument_track As Long
        'Size that largest MIDI file was and 3* that to be safe
        ReDim HDMFBinaryData(MAX_HDMF_BINARY_SIZE - 1)
        HDMFBinarySize = 0

        ConsolePrint(" ")
        ConsolePrint("Making HDMF data set...")

        'Constrain the maximum number of available channels
        available_channels = Val(Form2.ComboBox_GlobalAvailableChannels.Text)
        ConsolePrint("  Song will be constrained to use no more than " & Format(available_channels, "") & " channels.")

        If (log_spin_data = True) Then
            ConsolePrint("_song_data")
        End If

        'After instrument list, each song is preceded by a list of channel codes
        'This is how many music generating channels there are on the chip
        'Add this to the instrument ID list or determine this from the song and
        'Add it to the beginning of song data in the burning phase


        'Write all the used instrument data using a list of instrument ID codes.  These must be filled in by
        'checking the table for the waveform and envelope data in this program's memory
        Dim accent_byte As Byte
        Dim meta_string As String
        Dim instrument_cntr As Long
        Dim highest_instrument As Integer
        Dim note_word As UInt16
        Dim delta_time As UInt32
        Dim frequency As UInt32
        Dim duration As UInt32
        Dim current_note_transposed As Integer
        Dim volume_5_bit As Byte
        Dim combo_item As Form2.ComboItem_S
        Dim waveform_id As Byte
        Dim envelope_data As UInt32
        Dim envelope_byte As Byte
        Dim byte_cntr As Long
        'Instrument list
        'Music data and channel assignment list
        Dim is_first_note As Boolean
        is_first_note = True

        'Determine which is the highest instrument number passed in the channel assignment parameters
        highest_instrument = 0
        ' The instrument list covers every index from 0 to the highest instrument assigned to an
        ' enabled track, including indexes no track uses.
        For instrument_cntr = 0 To Form2.NUM_TRACKS - 1
            If Form2.CA_CheckBox_TrackEnable(instrument_cntr).Checked Then
                current_instrument_track = Val(Form2.CA_ComboBox_Instrument(instrument_cntr).Text)
                If current_instrument_track > highest_instrument Then
                    highest_instrument = current_instrument_track
                End If
            End If
        Next

        'Write the instrument list: a waveform ID followed by four envelope bytes for each instrument
        For instrument_cntr = 0 To highest_instrument
            meta_string = "        byte    "
            combo_item = CType(Form2.CA_ComboBox_Waveform(instrument_cntr).SelectedItem, Form2.ComboItem_S)
            waveform_id = CByte(combo_item.ComboItemID)
            meta_string = meta_string & "$" & HexByte(waveform_id) & ", "
            HDMFBinaryData(HDMFBinarySize) = waveform_id
            HDMFBinarySize = HDMFBinarySize + 1

            combo_item = CType(Form2.CA_ComboBox_Envelope(instrument_cntr).SelectedItem, Form2.ComboItem_S)
            envelope_data = combo_item.ComboItemEnvelope
            'Envelope data, least significant byte first
            For byte_cntr = 0 To 3
                ' For example, envelope 0x11223344 is written as $44, $33, $22, $11.
                envelope_byte = CByte((envelope_data And (&HFF << (byte_cntr * 8))) >> (byte_cntr * 8))
                meta_string = meta_string & "$" & HexByte(envelope_byte)
                If byte_cntr <> 3 Then
                    meta_string = meta_string & ", "
                End If
                HDMFBinaryData(HDMFBinarySize) = envelope_byte
                HDMFBinarySize = HDMFBinarySize + 1
            Next
            meta_string = meta_string & "          'Instrument " & Format(instrument_cntr, "")
            If (log_spin_data = True) Then
                ConsolePrint(meta_string)
            End If
        Next

        meta_string = "        byte    $FF                              'End of Instrument list"
        HDMFBinaryData(HDMFBinarySize) = &HFF
        HDMFBinarySize = HDMFBinarySize + 1
        If (log_spin_data = True) Then
            ConsolePrint(meta_string)
        End If

        GLB_instrument_list_size = 41
        normalized_timestamp = 0
        GLB_max_music_channels = Form2.MAX_CHANNELS


        'Loop for each music data entry
        'Each note and the next note, start time = number of ticks since last
        'must be at least 1

        'Determine which channels are to be used and how long
        'each channel is enable


        'Set all channels to remaining time = 0 (off)
        For chan = 0 To GLB_max_music_channels - 1
            channel_on_time(chan) = 0
        Next

        'Make an array with a list of all the notes to play
        For note_cntr = 0 To GetUpper(GLB_notes) - 1
            meta_string = ""

            Dim current_instrument As Byte
            Dim skip_note As Boolean

            current_instrument = GLB_notes(note_cntr).midi_track

            ' Skipped notes do not advance normalized_timestamp, so the next included note's delta
            ' also covers the gap they leave.
            If current_instrument >= Form2.NUM_TRACKS Then
                skip_note = True
            ElseIf (Form2.CA_CheckBox_TrackEnable(current_instrument).Checked = False) Then
                skip_note = True
            Else
                skip_note = False
            End If

            If skip_note = True Then
                'Don't include the note

            Else
                'Include the note
                'Get duration
                'Assumes one tempo for the whole song and TMR1 setting 16 gives 0.476ms per clock
                'or 20.79% of the MIDI time
                'Get current event time
                'TMR1 ticks = microseconds of music / 476.0
                'TMR1 ticks = (PPQN * (tempo in microseconds per quarter note / microseconds per tmr1 tick))
                'TMR1 ticks = (PPQN * ((tempo in microseconds per quarter note / 1000 microseconds per tmr1 tick) / 476)
                'TMR1 ticks = (PPQN * tempo in microseconds per quarter note) / (476000)
                'TMR1 clocks = PPQN * tempo / 476000 = MIDI clocks * 1 / 64

                'Get duration first.  If the duration is artificially increased, add the correct time to the next note. This is likely because
                'of loss of durational accuracy caused by a compression edit
                delta_time = MidiTimeToHydraTime(GLB_notes(note_cntr).midi_timestamp) - normalized_timestamp

                ' Deltas must fit in one byte. Time cut off here is not lost, because
                ' normalized_timestamp only advances by the value written and the next note's
                ' delta includes the rest.
                If delta_time > 255 Then
                    delta_time = 254
                End If

                normalized_timestamp = normalized_timestamp + delta_time
                'Ensure the first note starts on the downbeat for all channels
                If (is_first_note = True) Then
                    delta_time = 0
                    'Ensure the first note happens at time = 0
                    is_first_note = False
                End If

                'Tell hydra to play the next note
                'Select the first available channel, constraining the maximum available to the value set by the user
                chan = 0
                channel_time_remaining = &HFFFFFFFFUI
                ' The scan runs from the top channel down. The channel that frees soonest wins,
                ' with ties going to the lower channel. Any channel already free at the current
                ' time overrides that, and the lowest free channel wins because it is checked
                ' last.
                For channel_cntr = available_channels - 1 To 0 Step -1
                    If (channel_on_time(channel_cntr) <= channel_time_remaining) Then
                        channel_time_remaining = channel_on_time(channel_cntr)
                        chan = channel_cntr
                    End If
                    'Reassign this note to a channel that's done if possible
                    If (channel_on_time(channel_cntr) <= normalized_timestamp) Then
                        channel_time_remaining = channel_on_time(channel_cntr)
                        chan = channel_cntr
                    End If

                Next

                current_note_transposed = GLB_notes(note_cntr).midi_note_value

                ' The track transpose is applied first, then the global transpose. Both are
                ' semitone offsets parsed with Val.
                If GLB_notes(note_cntr).midi_track < Form2.NUM_TRACKS Then
                    combo_item = CType(Form2.CA_ComboBox_Transpose(GLB_notes(note_cntr).midi_track).SelectedItem, Form2.ComboItem_S)
                    current_note_transposed = current_note_transposed + CInt(Val(combo_item.ComboItemName))
                End If

                current_note_transposed = current_note_transposed + CInt(Val(Form2.ComboBox_GlobalTranspose.Text))


                ' Out-of-range notes are moved by whole octaves into 0..127. For example, -3
                ' becomes 9 and 130 becomes 118.
                While current_note_transposed < 0
                    current_note_transposed = current_note_transposed + 12
                End While

                While current_note_transposed > 127
                    current_note_transposed = current_note_transposed - 12
                End While

                GLB_notes(note_cntr).note_freq = NoteToFrequency(current_note_transposed)
                ' The frequency occupies the low 13 bits of the note word, so it is capped at 8191
                ' Hz. CUInt rounds to the nearest whole hertz.
                If GLB_notes(note_cntr).note_freq > 8191 Then
                    frequency = 8191
                Else
                    frequency = CUInt(GLB_notes(note_cntr).note_freq)
                End If

                duration = MidiTimeToHydraTime(GLB_notes(note_cntr).note_duration)

                ' A two-byte duration has 15 bits, because bit 15 is the length flag.
                If (duration > &H7FFFUL) Then
                    duration = &H7FFFUL
                End If

                If (GLB_notes(note_cntr).midi_track < Form2.NUM_TRACKS) Then
                    combo_item = CType(Form2.CA_ComboBox_Instrument(GLB_notes(note_cntr).midi_track).SelectedItem, Form2.ComboItem_S)
                    instrument_mask = CByte(combo_item.ComboItemID)
                Else
                    instrument_mask = 0
                End If

                'Assign the note
                channel_on_time(chan) = normalized_timestamp + duration
                'Add the current note to the song list

                'Add a command for the note to be played
                meta_string = "        byte    "
                'Add delta time byte

                meta_string = meta_string & "$" & HexByte(CByte(delta_time)) & ", "
                HDMFBinaryData(HDMFBinarySize) = CByte(delta_time)
                HDMFBinarySize = HDMFBinarySize + 1


                ' The channel goes in bits 13..15 and the frequency in bits 0..12, written high
                ' byte first. For example, channel 2 at 440 Hz gives 0x4000 | 0x1B8 = 0x41B8,
                ' written as $41, $B8. Only channels below 8 fit in three bits.
                note_word = CUShort(chan * 8192UI) Or CUShort(frequency And &H1FFFUL)
                meta_string = meta_string & "$" & HexByte((note_word And &HFF00US) / 256) & ", "
                meta_string = meta_string & "$" & HexByte(note_word And &HFF) & ", "
                HDMFBinaryData(HDMFBinarySize) = (note_word And &HFF00US) / 256
                HDMFBinarySize = HDMFBinarySize + 1
                HDMFBinaryData(HDMFBinarySize) = note_word And &HFF
                HDMFBinarySize = HDMFBinarySize + 1

                'Create accent byte: 2 bits instrument, binary 1 bit splitter (0xX), 5 bits volume
                'instrument 0, volume 0xD = 00001101 = 0x0D
                volume_5_bit = GLB_notes(note_cntr).midi_note_velocity >> 3
                accent_byte = CByte((volume_5_bit And &HFF) Or (instrument_mask << 5))
                meta_string = meta_string & "$" & HexByte(accent_byte) & ", "
                HDMFBinaryData(HDMFBinarySize) = accent_byte
                HDMFBinarySize = HDMFBinarySize + 1

                ' A duration above 0x7F, or Force 6 Byte Notes, makes the record 6 bytes instead
                ' of 5. The high byte comes first with bit 7 set. For example, 0x0123 is written
                ' as $81, $23. A single byte always has bit 7 clear, which is how the two forms
                ' are told apart.
                If (duration > &H7F) Or (CheckBox_Force6Byte.Checked = True) Then
                    'Send a little-endian two byte duration, if the high bit is set
                    meta_string = meta_string & "$" & HexByte((duration And &H7F00UL Or &H8000) >> 8) & ", $" & HexByte(duration And &HFF)
                    HDMFBinaryData(HDMFBinarySize) = (duration And &H7F00UL Or &H8000) >> 8
                    HDMFBinarySize = HDMFBinarySize + 1
                    HDMFBinaryData(HDMFBinarySize) = (duration And &HFF)
                    HDMFBinarySize = HDMFBinarySize + 1
                Else
                    meta_string = meta_string & "$" & HexByte(duration And &H7F)
                    HDMFBinaryData(HDMFBinarySize) = duration And &H7F
                    HDMFBinarySize = HDMFBinarySize + 1
                End If

                If log_spin_data = True Then ConsolePrint(meta_string)

                'Increase note array size if necessary

                Dim array_size As UInt32

                ' Each note writes at most 6 bytes, so growing by 512 when within 10 bytes of the
                ' end leaves room for the next note and the final $FF.
                array_size = UBound(HDMFBinaryData)
                If HDMFBinarySize > (array_size - 10) Then
                    'Increase note array size
                    ReDim Preserve HDMFBinaryData(array_size + 512)
                End If

            End If

        Next

        If (log_spin_data = True) Then
            ConsolePrint("        byte    $ff")
            ConsolePrint(" ")
        End If
        HDMFBinaryData(HDMFBinarySize) = &HFF
        HDMFBinarySize = HDMFBinarySize + 1

        'Trim the array to the proper size
        ReDim Preserve HDMFBinaryData(HDMFBinarySize - 1)

        ConsolePrint("  Total HDMF song size: " & Format(HDMFBinarySize, "") & " bytes.")

        ConsolePrint("HDMF Data set complete.")


    End Function

    ''' <summary>
    ''' Converts MIDI ticks to output ticks as ticks / PPQN * microseconds per quarter / 10000 /
    ''' tempo scale. For example, 480 ticks at PPQN 480 and 500000 microseconds give 50, or 25 with
    ''' a tempo scale of 2. A scale that parses to 0 is treated as 1. The Single result is rounded
    ''' when assigned to UInt32. midi_ppqn must be nonzero, so an MThd chunk must have been parsed.
    ''' </summary>
    Private Function MidiTimeToHydraTime(ByVal midi_time As UInt32) As UInt32

        Dim final_val As UInt32
        Dim current_val As Single
        Dim tempo_scale As Single
        tempo_scale = Val(Form2.TextBox_TempoScale.Text)
        If (tempo_scale = 0) Then tempo_scale = 1


        current_val = midi_time
        current_val = current_val / GLB_song.midi_ppqn
        current_val = current_val * GLB_song.midi_tempo_microsec_per_quarternote
        current_val = current_val / 10000
        current_val = current_val / tempo_scale

        final_val = current_val

        Return final_val
    End Function
    '*************************************************************************************************
    'Event: Button_SaveHDMFBinary_Click
    '
    'Purpose: Save HDMF source data
    '   
    'Notes
    '    
    'Param Changes:  
    '      
    '*************************************************************************************************
    Private Sub Button_SaveHDMFBinary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SaveHDMFBinary.Click

        SaveFileDialog1.InitialDirectory = GLB_working_directory
        SaveFileDialog1.FileName = "HDMF_song.bin"
        SaveFileDialog1.Filter = "HDMF Binart (*.bin)|*.bin|All Files (*.*)|*.*"

        If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            GLB_working_directory = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            On Error GoTo error_saving
            ' False replaces any existing file rather than appending to it.
            My.Computer.FileSystem.WriteAllBytes(SaveFileDialog1.FileName, HDMFBinaryData, False)
            On Error GoTo 0
            ConsolePrint("Saved " & SaveFileDialog1.FileName)
        Else
            ConsolePrint("File save cancelled.")
        End If
        Exit Sub

error_saving:
        ConsolePrint("File error encountered.")

    End Sub

    Private Sub Button_EditInstruments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_EditInstruments.Click
        Form2.Show()
        Form2.BringToFront()
    End Sub

    Private Sub Button_SendToLivePlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SendToLivePlayer.Click
        Dim xmit_array_5(4) As Byte

        Dim packet_size_excceeded As Boolean
        Dim send_force6Byte_state As Boolean
        Dim bytes_to_go As UInt32
        Dim serial_string As String

        Dim complete_flag As Boolean

        Dim esc_out(1) As Byte
        If ComboBox_ComPort.Text = "" Then
            ConsolePrint(" ")
            ConsolePrint("Cannot download to Live Player.  No COM port selected.")
            Exit Sub
        End If


        SerialPort1.PortName = ComboBox_ComPort.Text

        send_force6Byte_state = CheckBox_Force6Byte.Checked
        ' Sending forces every note record to 6 bytes, so trimming from the end in steps of 6
        ' removes whole notes. The user's setting is restored at the end.
        CheckBox_Force6Byte.Checked = True

        ' The data is rebuilt here so the forced 6-byte format applies whatever was built before.
        Do_MakeSpinData(False)

        ConsolePrint(" ")
        ConsolePrint("Transmitting song data to HDMF Live Player...")
        'Determine if the number of bytes (plus ESC bytes) is >= LIVE_PLAYER_BUFFER_SIZE 
        bytes_to_go = HDMFBinarySize
        packet_size_excceeded = False
        esc_out(0) = &HFF
        ' The size minus its closing $FF has whole 6-byte notes removed until it fits under the
        ' buffer, and then 1 is added back for the stop byte. For example, 7200 becomes 7199, then
        ' 7163 after six steps, then 7164.
        If (bytes_to_go > LIVE_PLAYER_BUFFER_SIZE) Then
            bytes_to_go = bytes_to_go - 1
            While bytes_to_go > (LIVE_PLAYER_BUFFER_SIZE - 1)
                bytes_to_go = bytes_to_go - 6
            End While
            bytes_to_go = bytes_to_go + 1
            ConsolePrint("  Note: LivePlayer has a " & Format(LIVE_PLAYER_BUFFER_SIZE, "") & " byte song data buffer.")
            ConsolePrint("        Sending " & Format(bytes_to_go, "") & " of " & Format(HDMFBinarySize, "") & " bytes...")
            packet_size_excceeded = True
        Else
            ConsolePrint("  Sending " & Format(bytes_to_go, "") & " bytes...")
        End If
        'Prepare 4 byte length header, least significant byte first
        xmit_array_5(0) = CByte(bytes_to_go And &HFF)
        xmit_array_5(1) = CByte((bytes_to_go And &HFF00) >> 8)
        xmit_array_5(2) = CByte((bytes_to_go And &HFF0000) >> 16)
        xmit_array_5(3) = CByte((bytes_to_go And &HFF000000) >> 24)
        GLB_serial_info.tx_index = 0

        If (packet_size_excceeded = True) Then
            ' The byte at this position in HDMFBinaryData is note data, not $FF. So the count
            ' excludes it and the stop byte is sent on its own after the last chunk.
            GLB_serial_info.tx_size = bytes_to_go - 1
            GLB_serial_info.send_extra_stop = True
            'Setting transmitted_extra_stop ensures that there is an extra stop byte loaded when packets are sent
        Else
            GLB_serial_info.tx_size = bytes_to_go
            GLB_serial_info.send_extra_stop = False
        End If

        Try
            SerialPort1.Open()

            SerialPort1.Write(xmit_array_5, 0, MSG_HEADER_SIZE)
            '512 bytes available
            If ((MSG_HEADER_SIZE + bytes_to_go) <= HANDSHAKE_CHUNK_SIZE) Then
                GLB_serial_info.tx_index = bytes_to_go
                SerialPort1.Write(HDMFBinaryData, 0, bytes_to_go)
            Else
                ' With the header, the first chunk totals 512 bytes.
                GLB_serial_info.tx_index = HANDSHAKE_CHUNK_SIZE - MSG_HEADER_SIZE
                SerialPort1.Write(HDMFBinaryData, 0, HANDSHAKE_CHUNK_SIZE - MSG_HEADER_SIZE)
            End If

            ' ReadTimeout is in milliseconds, so each acknowledgement is awaited for 1000 ms.
            SerialPort1.ReadTimeout = 1000
            complete_flag = False
            While (complete_flag = False)

                Try
                    ' Each '*' from the player requests the next chunk. Any other character ends the
                    ' transfer.
                    serial_string = Chr(SerialPort1.ReadChar())
                    If (serial_string Is Nothing) = False Then
                        If ((Mid(serial_string, 1, 1)) = "*") Then
                            bytes_to_go = GLB_serial_info.tx_size - GLB_serial_info.tx_index
                            If bytes_to_go = 0 Then
                                ConsolePrint("Send complete.")
                                complete_flag = True

                            ElseIf bytes_to_go <= HANDSHAKE_CHUNK_SIZE Then
                                SerialPort1.Write(HDMFBinaryData, GLB_serial_info.tx_index, bytes_to_go)
                                GLB_serial_info.tx_index = GLB_serial_info.tx_index + bytes_to_go
                                'Determines if the extra stop byte is unsent and transmits it if so
                                If (GLB_serial_info.send_extra_stop = True) Then
                                    esc_out(0) = &HFF
                                    SerialPort1.Write(esc_out, 0, 1)
                                End If
                            Else
                                SerialPort1.Write(HDMFBinaryData, GLB_serial_info.tx_index, HANDSHAKE_CHUNK_SIZE)
                                GLB_serial_info.tx_index = GLB_serial_info.tx_index + HANDSHAKE_CHUNK_SIZE
                            End If
                        Else
                            ConsolePrint("  Err: Unexpected data receieved from live player.")
                            ConsolePrint("       Transmission aborted.")
                            complete_flag = True
                        End If
                    End If


                Catch ex As TimeoutException
                    ConsolePrint("  Err: Timed out (no ack received).")
                    complete_flag = True

                End Try


            End While
        Finally
            ' A read or write that fails other than by timing out still closes the port and
            ' restores the user's setting before its error goes on.
            SerialPort1.Close()

            CheckBox_Force6Byte.Checked = send_force6Byte_state
        End Try
    End Sub

    Private Sub CheckBox_VerboseLogging_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_VerboseLogging.CheckedChanged
        ' Source byte dumps are printed as verbose lines, so they can only appear while verbose
        ' logging is on.
        If (CheckBox_VerboseLogging.Checked = True) Then
            CheckBox_LogSourceData.Enabled = True
        Else
            CheckBox_LogSourceData.Enabled = False
        End If
    End Sub

    Private Sub EnableMIDIFileControls()
        Button_DumpFile.Enabled = True
        Button_MakeSpin.Enabled = True
        Button_SendToLivePlayer.Enabled = True
        Button_SaveHDMFBinary.Enabled = True
    End Sub

    Private Sub Button_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_About.Click
        Form_About.Show()
    End Sub

End Class
