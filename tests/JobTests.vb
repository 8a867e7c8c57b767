Imports Hydra_DMF_Translator

''' <summary>One test for each job a user does in the program.</summary>
Public Class JobTests
    Inherits ProgramTest

    ''' <summary>Track "Lead": C5 then A5, each a quarter note at velocity 100.</summary>
    Private Shared ReadOnly SONG As Byte() = Midi(TEMPO.Concat({0, &HFF, 3, 4, 76, 101, 97, 100, 0, &H90, 60, 100, 96, &H80, 60, 0, 0, &H90, 69, 100, 96, &H80, 69, 0}).ToArray())

    ''' <summary>
    ''' Checks the windows as ProgramTest's constructor leaves them: the main window shown, and the
    ''' Configuration window loaded but hidden with its defaults.
    ''' </summary>
    <Fact>
    Public Sub Start()
        Assert.Equal("Version 1.2.0", Main.Label_Version.Text)
        Dim ports = My.Computer.Ports.SerialPortNames
        ' The port list must hold the machine's serial port names in the same order; with none,
        ' the log carries the notice instead of a selection.
        Assert.Equal(ports, Main.ComboBox_ComPort.Items.Cast(Of Object)().Select(Function(item) item.ToString()))
        If ports.Count > 0 Then
            Assert.Equal(ports(0), Main.ComboBox_ComPort.Text)
        Else
            Assert.Contains("No COM ports were found.", Log)
        End If
        Assert.False(Config.Visible)
        Assert.Equal("Sine", Config.CA_ComboBox_Waveform(0).Text)
        Assert.Equal("0x3579ADEF (Bell Fade)", Config.CA_ComboBox_Envelope(7).Text)
        Assert.Equal("0", Config.ComboBox_GlobalTranspose.Text)
        Assert.Equal("6", Config.ComboBox_GlobalAvailableChannels.Text)
        Assert.Equal("<No track data>", Config.CA_Label_TrackInfo(0).Text)
    End Sub

    <Fact>
    Public Sub LoadMidiFile()
        ' SONG has two notes, so four note events; its HDMF size is 6 instrument-list bytes, 5 for
        ' each of the 2 notes and the stop byte: 6 + 10 + 1 = 17.
        LoadFile(SONG)
        Assert.Contains("Loaded " & Path.Combine(Folder, "song.mid"), Log)
        Assert.Contains("  Chunk: 'MThd' (0x4D546864)  Legth:6", Log)
        Assert.Contains("  (MIDI Track #0)", Log)
        Assert.Contains("Processing 4 note events...", Log)
        Assert.Contains("  Total HDMF song size: 17 bytes.", Log)
        Assert.Equal("Lead", Config.CA_Label_TrackInfo(0).Text)
        ' Every export button must be enabled once a song is loaded.
        Assert.True(Main.Button_DumpFile.Enabled And Main.Button_MakeSpin.Enabled And Main.Button_SendToLivePlayer.Enabled And Main.Button_SaveHDMFBinary.Enabled)
    End Sub

    <Fact>
    Public Sub DumpFile()
        ' Midi() with no tracks is only the 14-byte header chunk; clearing the log first leaves
        ' the dump alone in it, 8 bytes a row with the printable characters, 0x60 showing as a
        ' backquote.
        LoadFile(Midi())
        Press(Main.Button_ClearLog)
        Press(Main.Button_DumpFile)
        Assert.Equal(" " & vbCrLf & "Source data dump:" & vbCrLf &
                     "00000000: 4D 54 68 64 00 00 00 06 |MThd...." & vbCrLf &
                     "00000008: 00 01 00 00 00 60       |.....`" & vbCrLf, Log)
    End Sub

    <Fact>
    Public Sub MakeSpinData()
        LoadFile(SONG)
        Assert.Equal(SONG_BYTES, MakeSpin())
        ' The byte lines hold SONG_BYTES: the instrument with 0x3579ADEF least significant byte
        ' first, then one 5-byte line per note, where $01, $B8 carry 0x1B8 = 440, A5's frequency.
        Assert.Equal(String.Join(vbCrLf, {" ", "Making HDMF data set...",
                     "  Song will be constrained to use no more than 6 channels.",
                     "_song_data",
                     "        byte    $02, $EF, $AD, $79, $35          'Instrument 0",
                     "        byte    $FF                              'End of Instrument list",
                     "        byte    $00, $01, $06, $0C, $32",
                     "        byte    $32, $01, $B8, $0C, $32",
                     "        byte    $ff", " ",
                     "  Total HDMF song size: 17 bytes.",
                     "HDMF Data set complete.", ""}), Log)
    End Sub

    <Fact>
    Public Sub SaveHdmfBinary()
        LoadFile(SONG)
        Dim fileName = Path.Combine(Folder, "song.bin")
        Answer(Main.SaveFileDialog1, fileName)
        Press(Main.Button_SaveHDMFBinary)
        ' Saving must start in the loaded MIDI file's folder and write exactly the bytes that Make
        ' Spin Data logs.
        Assert.Equal(Folder, Main.SaveFileDialog1.InitialDirectory)
        Assert.Contains("Saved " & fileName, Log)
        Assert.Equal(MakeSpin(), File.ReadAllBytes(fileName))

        ' Nothing makes Answer press Cancel, which must end the log with the cancel notice.
        Answer(Main.SaveFileDialog1, Nothing)
        Press(Main.Button_SaveHDMFBinary)
        Assert.EndsWith("File save cancelled." & vbCrLf, Log)
    End Sub

    <Fact>
    Public Sub Configuration()
        LoadFile(SONG)
        Press(Main.Button_EditInstruments)
        Assert.True(Config.Visible)
        Config.CA_ComboBox_Waveform(0).SelectedIndex = 3
        Config.CA_ComboBox_Envelope(0).SelectedIndex = 2
        ' Close must hide the window without losing the choices, which the reopened window and the
        ' bytes confirm.
        Press(Config.Button_Close)
        Assert.False(Config.Visible)
        Press(Main.Button_EditInstruments)
        Assert.Equal("Square", Config.CA_ComboBox_Waveform(0).Text)
        ' Pluck 2 is 0x0001238F, written least significant byte first.
        Assert.Equal(New Byte() {&H4, &H8F, &H23, &H1, &H0, &HFF}, MakeSpin().Take(6))
    End Sub

    <Fact>
    Public Sub About()
        Press(Main.Button_About)
        ' The About window is reached through the program's default instance, the one the button
        ' shows.
        Dim box = Global.Hydra_DMF_Translator.My.MyProject.Forms.Form_About
        Assert.True(box.Visible)
        Assert.Equal("Version 1.2.0", box.Label_Version.Text)
        Assert.Equal("Version 1.2.0", box.TextBox_About.Lines(0))
        Assert.StartsWith("    Some MIDI files", box.TextBox_About.Lines(1))
        Assert.Contains("Version 1.0.0", box.TextBox_About.Text)
    End Sub

    <Fact>
    Public Sub ConsoleAndOptions()
        LoadFile(SONG)
        ' Loading has processed the notes once already; a second pass counts the two note-ons left.
        Press(Main.Button_ProcessNotes)
        Assert.Contains("Processing 2 note events...", Log)
        Press(Main.Button_ClearLog)
        Assert.Equal("", Log)
        ' Log Source Data is enabled only while Verbose Logging is checked.
        Assert.False(Main.CheckBox_LogSourceData.Enabled)
        Main.CheckBox_VerboseLogging.Checked = True
        Assert.True(Main.CheckBox_LogSourceData.Enabled)
        Main.CheckBox_LogSourceData.Checked = True
        Press(Main.Button_ParseFile)
        Assert.Contains("    [DT:0x00000060, T:0x00000060] Note Off (C5 Vel:0)", Log)
        ' Offset 0x29 = 41 is the first note's note-off in SONG: 14 header bytes, 8 for the MTrk
        ' header, 7 for the tempo, 8 for the track name and 4 for the note on.
        Assert.Contains("                                  00000029:60 80 3C 00 ", Log)
        Press(Main.Button_ProcessNotes)
        Assert.Contains("Finalized Note List:" & vbCrLf & "  <0000>   Duration:0x00000060, Time:0x00000000, Vel:100, C5 ", Log)
        ' Forcing six bytes writes each duration as two bytes, 0x80 then 0x32, so each note grows
        ' by one byte; Skip(6) passes over the instrument list.
        Main.CheckBox_Force6Byte.Checked = True
        Assert.Equal(New Byte() {0, &H1, &H6, &HC, &H80, &H32, &H32, &H1, &HB8, &HC, &H80, &H32, &HFF}, MakeSpin().Skip(6))
    End Sub

    <Fact>
    Public Sub HiddenTestNotes()
        ' Test Notes is hidden, so Press raises its Click directly; clearing first keeps the line
        ' count exact.
        Press(Main.Button_ClearLog)
        Press(Main.Button_TestNotes)
        Dim lines = Log.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' The heading plus one line for each note 0 to 127 gives 129, so note n is at index n + 1,
        ' and A5, note 69, is at 70.
        Assert.Equal(129, lines.Length)
        Assert.Equal("Note translation test:", lines(0))
        Assert.Equal("  Note:69 = A5, Freq:440", lines(70))
        Assert.StartsWith("  Note:127 = G10, Freq:12543", lines(128))
    End Sub

End Class
