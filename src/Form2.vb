''' <summary>
''' Builds a settings form with eight instrument rows and eight track rows, plus a global transpose
''' picker and a channel-count picker. Each instrument row has waveform, envelope and transpose
''' choices. Each track row has an instrument choice, an info label and an enable box. On first load
''' it copies the designer's numbered controls into the public CA_ arrays, then fills every combo
''' with ComboItem_S entries. Defaults are chosen by building a struct equal to the wanted item. The
''' arrays stay Nothing until Load has run, and closing only hides the form.
''' </summary>
Public Class Form2

    ' ---------------------------------------------------------------------------------------------
    Public Const NUM_INSTRUMENTS As Integer = 8
    Public Const NUM_TRACKS As Integer = 8
    Public Const MAX_CHANNELS As Integer = 6

    ''' <summary>
    ''' VB array bounds are inclusive, so each array holds exactly NUM_INSTRUMENTS or NUM_TRACKS
    ''' slots, indexed 0 to 7, and every slot is Nothing until SetControlArrays fills it.
    ''' </summary>
    Public CA_ComboBox_Waveform(NUM_INSTRUMENTS - 1) As ComboBox
    Public CA_ComboBox_Envelope(NUM_INSTRUMENTS - 1) As ComboBox
    Public CA_ComboBox_Transpose(NUM_INSTRUMENTS - 1) As ComboBox
    Public CA_ComboBox_Instrument(NUM_TRACKS - 1) As ComboBox
    Public CA_Label_TrackInfo(NUM_TRACKS - 1) As Label
    Public CA_CheckBox_TrackEnable(NUM_TRACKS - 1) As CheckBox

    ' ---------------------------------------------------------------------------------------------
    ' combobox data structure definition and methods
    Public Structure ComboItem_S
        ''' <summary>
        ''' ComboItemID is the value read back from a selection, while ComboItemName is only the
        ''' text the box displays.
        ''' </summary>
        Public ComboItemID As Integer
        Public ComboItemName As String
        ''' <summary>
        ''' Raw 32-bit envelope word; it stays 0 for every item built without the optional
        ''' constructor argument.
        ''' </summary>
        Public ComboItemEnvelope As UInteger

        Public Sub New(ByVal _ID As Integer, ByVal _ItemName As String, Optional ByVal _Envelope As UInteger = 0)
            ComboItemID = _ID
            ComboItemName = _ItemName
            ComboItemEnvelope = _Envelope
        End Sub

        ' override that allows name to show up in combobox
        Public Overrides Function ToString() As String
            ' A ComboBox with no DisplayMember shows each item's ToString, so the list shows just
            ' the name.
            Return ComboItemName
        End Function
    End Structure

    ' ---------------------------------------------------------------------------------------------
    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click
        ' Hide rather than Close keeps the form and its controls alive, so the selections made
        ' here stay readable and Load does not run again on the next Show.
        Hide()
    End Sub

    ' ---------------------------------------------------------------------------------------------
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' populate UI control arrays
        SetControlArrays()

        ' populate instrument definitions
        Dim CurCombo, CurTrack As Integer
        ' SetControlArrays must run before this loop, or every CA_ lookup would hit Nothing and
        ' throw. The track instrument boxes are also filled here, indexed by CurCombo, which stays
        ' in range only while NUM_TRACKS is at least NUM_INSTRUMENTS (both 8).
        For CurCombo = 0 To NUM_INSTRUMENTS - 1
            ' Set the waveform items and default item
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(1, "Silent"))
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(2, "Sine"))
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(3, "Sawtooth"))
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(4, "Square"))
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(5, "Triangle"))
            CA_ComboBox_Waveform(CurCombo).Items.Add(New ComboItem_S(6, "Noise"))
            ' Selection works by value: structure equality compares every field, so this new
            ' struct finds the Sine item only because ID, name and envelope (0) all match. If any
            ' field differs, the wanted item is not selected.
            CA_ComboBox_Waveform(CurCombo).SelectedItem = New ComboItem_S(2, "Sine")

            ' Set the envelope items and default item
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(2, "0x3579ADEF (Bell Fade)", &H3579ADEFUI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(1, "0x112248F8 (Pluck 1)", &H112248F8UI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(1, "0x0001238F (Pluck 2)", &H1238FUI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(2, "0x00000000F (Pizzicato)", &HFUI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(2, "0xFFFFFFFF (Full On)", &HFFFFFFFFUI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(1, "0xFDB97531 (Reverse)", &HFDB97531UI))
            CA_ComboBox_Envelope(CurCombo).Items.Add(New ComboItem_S(1, "0x148FF841 (Swell)", &H148FF841UI))
            ' The default must repeat the envelope word as well as the ID and name, because
            ' ComboItemEnvelope takes part in the equality check too.
            CA_ComboBox_Envelope(CurCombo).SelectedItem = New ComboItem_S(2, "0x3579ADEF (Bell Fade)", &H3579ADEFUI)

            ' Set the transpose items and default item
            CA_ComboBox_Transpose(CurCombo).Items.Add(New ComboItem_S(0, "+24"))
            CA_ComboBox_Transpose(CurCombo).Items.Add(New ComboItem_S(1, "+12"))
            CA_ComboBox_Transpose(CurCombo).Items.Add(New ComboItem_S(2, "+0"))
            CA_ComboBox_Transpose(CurCombo).Items.Add(New ComboItem_S(3, "-12"))
            CA_ComboBox_Transpose(CurCombo).Items.Add(New ComboItem_S(4, "-24"))
            ' Transpose IDs are list positions 0 to 4, not amounts: ID 0 is +24, ID 4 is -24, and
            ' ID 2 is the +0 entry chosen here.
            CA_ComboBox_Transpose(CurCombo).SelectedItem = New ComboItem_S(2, "+0")

            ' Set the instrument items and default item
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(0, "0"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(1, "1"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(2, "2"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(3, "3"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(4, "4"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(5, "5"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(6, "6"))
            CA_ComboBox_Instrument(CurCombo).Items.Add(New ComboItem_S(7, "7"))
            ' Both the ID and the text equal an index 0 to 7, one per instrument row, so ID 0
            ' points at the first instrument row.
            CA_ComboBox_Instrument(CurCombo).SelectedItem = New ComboItem_S(0, "0")
        Next

        ' populate track information
        For CurTrack = 0 To NUM_TRACKS - 1
            ' Set the info label to indicate no track info, default to track enable
            CA_Label_TrackInfo(CurTrack).Text = "<No track data>"
            ' Every track starts enabled, with placeholder text in its info label.
            CA_CheckBox_TrackEnable(CurTrack).Checked = True
        Next

        ' set global channel transpose
        For Index = 12 To -12 Step -1
            ' The loop counts down, so +12 is listed first, giving 25 items whose ID equals the
            ' offset. Format with an empty pattern yields plain text such as "12" or "-3". The
            ' default below is rebuilt the same way, so its name compares equal.
            ComboBox_GlobalTranspose.Items.Add(New ComboItem_S(Index, Format(Index, "")))
        Next
        ComboBox_GlobalTranspose.SelectedItem = New ComboItem_S(0, Format(0, ""))

        ' set global available channels
        For Index = 1 To MAX_CHANNELS
            ' Adds choices 1 through MAX_CHANNELS, each ID equal to the channel count it shows.
            ComboBox_GlobalAvailableChannels.Items.Add(New ComboItem_S(Index, Format(Index, "")))
        Next Index
        ' The literal 6 matches the last entry only while MAX_CHANNELS is 6; with any other value,
        ' no item equals this struct.
        ComboBox_GlobalAvailableChannels.SelectedItem = New ComboItem_S(6, Format(6, ""))

    End Sub

    ' ---------------------------------------------------------------------------------------------
    ' This turns the individual controls into an array of items that can be referenced
    Private Sub SetControlArrays()

        ' Index n takes the designer control with suffix n, so row n of every array refers to the
        ' same instrument or track.
        CA_ComboBox_Waveform(0) = ComboBox_Waveform0
        CA_ComboBox_Waveform(1) = ComboBox_Waveform1
        CA_ComboBox_Waveform(2) = ComboBox_Waveform2
        CA_ComboBox_Waveform(3) = ComboBox_Waveform3
        CA_ComboBox_Waveform(4) = ComboBox_Waveform4
        CA_ComboBox_Waveform(5) = ComboBox_Waveform5
        CA_ComboBox_Waveform(6) = ComboBox_Waveform6
        CA_ComboBox_Waveform(7) = ComboBox_Waveform7

        CA_ComboBox_Envelope(0) = ComboBox_Envelope0
        CA_ComboBox_Envelope(1) = ComboBox_Envelope1
        CA_ComboBox_Envelope(2) = ComboBox_Envelope2
        CA_ComboBox_Envelope(3) = ComboBox_Envelope3
        CA_ComboBox_Envelope(4) = ComboBox_Envelope4
        CA_ComboBox_Envelope(5) = ComboBox_Envelope5
        CA_ComboBox_Envelope(6) = ComboBox_Envelope6
        CA_ComboBox_Envelope(7) = ComboBox_Envelope7

        CA_ComboBox_Transpose(0) = ComboBox_Transpose0
        CA_ComboBox_Transpose(1) = ComboBox_Transpose1
        CA_ComboBox_Transpose(2) = ComboBox_Transpose2
        CA_ComboBox_Transpose(3) = ComboBox_Transpose3
        CA_ComboBox_Transpose(4) = ComboBox_Transpose4
        CA_ComboBox_Transpose(5) = ComboBox_Transpose5
        CA_ComboBox_Transpose(6) = ComboBox_Transpose6
        CA_ComboBox_Transpose(7) = ComboBox_Transpose7

        CA_ComboBox_Instrument(0) = ComboBox_Instrument0
        CA_ComboBox_Instrument(1) = ComboBox_Instrument1
        CA_ComboBox_Instrument(2) = ComboBox_Instrument2
        CA_ComboBox_Instrument(3) = ComboBox_Instrument3
        CA_ComboBox_Instrument(4) = ComboBox_Instrument4
        CA_ComboBox_Instrument(5) = ComboBox_Instrument5
        CA_ComboBox_Instrument(6) = ComboBox_Instrument6
        CA_ComboBox_Instrument(7) = ComboBox_Instrument7

        CA_Label_TrackInfo(0) = Label_TrackInfo0
        CA_Label_TrackInfo(1) = Label_TrackInfo1
        CA_Label_TrackInfo(2) = Label_TrackInfo2
        CA_Label_TrackInfo(3) = Label_TrackInfo3
        CA_Label_TrackInfo(4) = Label_TrackInfo4
        CA_Label_TrackInfo(5) = Label_TrackInfo5
        CA_Label_TrackInfo(6) = Label_TrackInfo6
        CA_Label_TrackInfo(7) = Label_TrackInfo7

        CA_CheckBox_TrackEnable(0) = CheckBox_TrackEnable0
        CA_CheckBox_TrackEnable(1) = CheckBox_TrackEnable1
        CA_CheckBox_TrackEnable(2) = CheckBox_TrackEnable2
        CA_CheckBox_TrackEnable(3) = CheckBox_TrackEnable3
        CA_CheckBox_TrackEnable(4) = CheckBox_TrackEnable4
        CA_CheckBox_TrackEnable(5) = CheckBox_TrackEnable5
        CA_CheckBox_TrackEnable(6) = CheckBox_TrackEnable6
        CA_CheckBox_TrackEnable(7) = CheckBox_TrackEnable7
    End Sub


End Class
