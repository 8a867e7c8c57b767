Imports System.Text

''' <summary>The rules, branches and error paths that loading and Make Spin Data rest on.</summary>
Public Class RuleTests
    Inherits ProgramTest

    Private Shared ReadOnly INSTRUMENT_0 As Byte() = {&H2, &HEF, &HAD, &H79, &H35, &HFF}

    Private Shared Function Ascii(ByVal text As String) As IEnumerable(Of Integer)
        Return Encoding.ASCII.GetBytes(text).Select(Function(value) CInt(value))
    End Function

    <Fact>
    Public Sub ParsingRules()
        ' Track 0: name and text, a note on, then its note off as a running-status note on with
        ' velocity 0, and a stray byte after End of Track. Track 1: a later tempo and a note.
        Dim track0 = TEMPO.Concat({0, &HFF, 3, 4}).Concat(Ascii("Lead")).Concat({0, &HFF, 1, 4}).Concat(Ascii("solo")).
            Concat({0, &H90, 60, 100, 96, 60, 0, 0, &HFF, &H2F, 0, 0})
        Dim track1 = {0, &HFF, &H51, 3, &H3, &HD0, &H90}.Concat(Note(96, 96, 69))
        Main.CheckBox_VerboseLogging.Checked = True
        LoadFile(Chunk("MThd", {0, 1, 0, 2, 0, 96}).Concat(Chunk("MTrk", track0)).Concat(Midi(track1.ToArray()).Skip(14)).ToArray())
        Assert.Equal("Lead / solo", Config.CA_Label_TrackInfo(0).Text)
        Assert.Equal("", Config.CA_Label_TrackInfo(1).Text)
        Assert.Equal("<No Track Data>", Config.CA_Label_TrackInfo(2).Text)
        Assert.Contains("500000 microsec/quarter note (120 BPM) [Adopted as tempo for whole song]", Log)
        Assert.Contains("250000 microsec/quarter note (240 BPM) [Ignored]", Log)
        Assert.DoesNotContain("Unexpected", Log)
        Assert.DoesNotContain("Warning", Log)
        Assert.Equal(SONG_BYTES, MakeSpin())
    End Sub

    <Fact>
    Public Sub LoadErrorPaths()
        Answer(Main.OpenFileDialog1, Nothing)
        Press(Main.Button_LoadFile)
        Assert.Equal("File load cancelled." & vbCrLf, Log)
        Assert.False(Main.Button_DumpFile.Enabled)

        Dim fileName = Path.Combine(Folder, "busy.mid")
        Using busy As New FileStream(fileName, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Answer(Main.OpenFileDialog1, fileName)
            Press(Main.Button_LoadFile)
        End Using
        Assert.EndsWith("File open error encountered." & vbCrLf, Log)

        LoadFile(Midi().Concat({0, 0, 0}).ToArray())
        Assert.Contains("PARSE ERROR: Incomplete chunk header found at offset 14" & vbCrLf & "Parsing aborted due to error.", Log)

        Main.CheckBox_VerboseLogging.Checked = True
        LoadFile(Midi(TEMPO.Concat({0, &H90, 60, 100}).ToArray()))
        Assert.Contains("Warning: No matching 'Note off' found for note 0", Log)
        Assert.Contains("C5 WNG: No matching off found", Log)
    End Sub

    <Fact>
    Public Sub LargeFiles()
        LoadFile(Midi(Tune(600)))
        Assert.Contains("Processing 1200 note events...", Log)
        Assert.Contains("  Total HDMF song size: 3007 bytes.", Log)

        ' Tracks past the eighth are parsed but have no Configuration row, so their notes are left out.
        LoadFile(Midi(Enumerable.Range(0, 9).Select(Function(track) Note(0, 96, 60 + track)).ToArray()))
        Assert.Contains("  (MIDI Track #8)", Log)
        Assert.Contains("Processing 18 note events...", Log)
        Assert.Contains("  Total HDMF song size: 47 bytes.", Log)
    End Sub

    <Fact>
    Public Sub SpinTiming()
        ' Notes at 0, 650, 700 and 750 HDMF ticks; the first lasts 150 ticks, the last is too long for two bytes.
        LoadFile(Midi(TEMPO.Concat(Note(0, 288)).ToArray(), Note(1248, 96), Note(1344, 96), Note(1440, 70000)))
        Assert.Equal(INSTRUMENT_0.Concat({0, &H1, &H6, &HC, &H80, &H96,
                                          &HFE, &H1, &H6, &HC, &H32,
                                          &HFE, &H1, &H6, &HC, &H32,
                                          &HF2, &H1, &H6, &HC, &HFF, &HFF, &HFF}), MakeSpin())

        Config.TextBox_TempoScale.Text = "2"
        Assert.Equal(INSTRUMENT_0.Concat({0, &H1, &H6, &HC, &H4B,
                                          &HFE, &H1, &H6, &HC, &H19,
                                          &H60, &H1, &H6, &HC, &H19,
                                          &H19, &H1, &H6, &HC, &HC7, &H35, &HFF}), MakeSpin())
        Config.TextBox_TempoScale.Text = "0"
        Assert.Equal(&H96, MakeSpin()(11))
    End Sub

    <Fact>
    Public Sub SpinDefaultTempo()
        ' With no Set Tempo event the song plays at the MIDI default, 500000 microseconds a quarter
        ' note: the same bytes as the job tests' song, which sets that tempo.
        LoadFile(Midi(Note(0, 96).Concat(Note(0, 96, 69)).ToArray()))
        Assert.Equal(SONG_BYTES, MakeSpin())
    End Sub

    <Fact>
    Public Sub SpinChannels()
        ' Three notes at once, then one 25 ticks later while the first three still sound.
        LoadFile(Midi(TEMPO.Concat(Note(0, 96)).ToArray(), Note(0, 96), Note(0, 96), Note(48, 96)))
        Dim channels = Function() MakeSpin().Skip(7).Where(Function(value, index) index Mod 5 = 0)
        Assert.Equal(New Byte() {&H1, &H21, &H41, &H61}, channels())

        Config.ComboBox_GlobalAvailableChannels.Text = "2"
        Assert.Equal(New Byte() {&H1, &H21, &H1, &H1}, channels())
    End Sub

    <Fact>
    Public Sub SpinPitch()
        LoadFile(Midi(TEMPO.Concat(Note(0, 96, 127)).ToArray(), Note(96, 96, 10), Note(192, 96, 69)))
        Dim frequencies = Function() MakeSpin().Skip(6).Where(Function(value, index) index Mod 5 = 1 Or index Mod 5 = 2)
        ' Note 127 is 12544 Hz, above the 13-bit cap.
        Assert.Equal(New Byte() {&H1F, &HFF, &H0, &HF, &H1, &HB8}, frequencies())

        ' Track 1 down two octaves and all up one: 10 - 24 + 12 = -2 is raised an octave to 10;
        ' 127 + 12 is lowered an octave to 127.
        Config.CA_ComboBox_Transpose(1).Text = "-24"
        Config.ComboBox_GlobalTranspose.Text = "12"
        Assert.Equal(New Byte() {&H1F, &HFF, &H0, &HF, &H3, &H70}, frequencies())
    End Sub

    <Fact>
    Public Sub SpinTrackChoices()
        LoadFile(Midi(TEMPO.Concat(Note(0, 96)).ToArray(), Note(96, 96)))
        ' Track 1 plays instrument 3, so the list runs to instrument 3, and its accent byte carries 3 in its top bits.
        Config.CA_ComboBox_Instrument(1).Text = "3"
        Config.CA_ComboBox_Waveform(3).Text = "Noise"
        Assert.Equal(INSTRUMENT_0.Take(5).Concat(INSTRUMENT_0.Take(5)).Concat(INSTRUMENT_0.Take(5)).Concat({&H6, &HEF, &HAD, &H79, &H35, &HFF,
                                          0, &H1, &H6, &HC, &H32,
                                          &H32, &H1, &H6, &H6C, &H32, &HFF}), MakeSpin())

        Config.CA_CheckBox_TrackEnable(1).Checked = False
        Assert.Equal(INSTRUMENT_0.Concat({0, &H1, &H6, &HC, &H32, &HFF}), MakeSpin())
    End Sub

End Class
