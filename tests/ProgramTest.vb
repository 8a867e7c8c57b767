Imports System.Reflection
Imports System.Text
Imports Hydra_DMF_Translator

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main window as the program does, through its default instance, which preloads the
''' Configuration window; answers the file dialogs as a user would; builds MIDI files and reads
''' back the bytes that Make Spin Data logs. Every window is closed after each test.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    ''' <summary>Set Tempo to 500000 microseconds per quarter note; at PPQN 96 a quarter note (96 ticks) is 50 HDMF ticks.</summary>
    Protected Shared ReadOnly TEMPO As Integer() = {0, &HFF, &H51, 3, &H7, &HA1, &H20}

    ''' <summary>The HDMF bytes of C5 then A5, each a quarter note at velocity 100, with the default configuration.</summary>
    Protected Shared ReadOnly SONG_BYTES As Byte() = {&H2, &HEF, &HAD, &H79, &H35, &HFF, 0, &H1, &H6, &HC, &H32, &H32, &H1, &HB8, &HC, &H32, &HFF}

    Protected ReadOnly Main As Form_Main
    Protected ReadOnly Config As Form2
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Main = Global.Hydra_DMF_Translator.My.MyProject.Forms.Form_Main
        Main.Show()
        Config = Global.Hydra_DMF_Translator.My.MyProject.Forms.Form2
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window In Application.OpenForms.Cast(Of Form)().ToArray()
            window.Dispose()
        Next
        Directory.Delete(Folder, True)
    End Sub

    Protected ReadOnly Property Log As String
        Get
            Return Main.TextConsole.Text
        End Get
    End Property

    ''' <summary>Clicks a button; one the program hides gets its Click raised directly.</summary>
    Protected Shared Sub Press(ByVal button As Button)
        If button.Visible Then
            button.PerformClick()
        Else
            GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>
    ''' Answers the next file dialog as a user would: types fileName into its name box and presses
    ''' its accept button, or presses Cancel when fileName is Nothing.
    ''' </summary>
    Protected Shared Sub Answer(ByVal dialog As FileDialog, ByVal fileName As String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(window) window.Modal)
                If shown Is Nothing Then Return
                timer.Dispose()
                If fileName Is Nothing Then
                    shown.CancelButton.PerformClick()
                Else
                    shown.Controls.OfType(Of ComboBox)().First(Function(box) box.Text = dialog.FileName).Text = fileName
                    shown.AcceptButton.PerformClick()
                End If
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Loads the bytes as a MIDI file through Load MIDI File.</summary>
    Protected Sub LoadFile(ByVal midiFile As Byte())
        Dim fileName = Path.Combine(Folder, "song.mid")
        File.WriteAllBytes(fileName, midiFile)
        Answer(Main.OpenFileDialog1, fileName)
        Press(Main.Button_LoadFile)
    End Sub

    ''' <summary>Clears the log, presses Make Spin Data and returns the bytes of its byte lines.</summary>
    Protected Function MakeSpin() As Byte()
        Press(Main.Button_ClearLog)
        Press(Main.Button_MakeSpin)
        Return (From line In Log.Split({vbCrLf}, StringSplitOptions.None)
                Where line.StartsWith("        byte    ")
                From value In line.Substring(16).Split("'"c)(0).Split(","c)
                Select Convert.ToByte(value.Trim().Substring(1), 16)).ToArray()
    End Function

    ''' <summary>A format 1 MIDI file at PPQN 96 with one MTrk chunk per track; End of Track is added.</summary>
    Protected Shared Function Midi(ParamArray tracks As Integer()()) As Byte()
        Dim midiFile As New List(Of Byte)(Chunk("MThd", {0, 1, 0, tracks.Length, 0, 96}))
        For Each track In tracks
            midiFile.AddRange(Chunk("MTrk", track.Concat({0, &HFF, &H2F, 0})))
        Next
        Return midiFile.ToArray()
    End Function

    Protected Shared Function Chunk(ByVal id As String, ByVal body As IEnumerable(Of Integer)) As Byte()
        Dim data = body.Select(Function(value) CByte(value)).ToArray()
        Return Encoding.ASCII.GetBytes(id).Concat(BitConverter.GetBytes(data.Length).Reverse()).Concat(data).ToArray()
    End Function

    ''' <summary>The tempo, then count notes one after another, each a quarter note long.</summary>
    Protected Shared Function Tune(ByVal count As Integer, Optional ByVal value As Integer = 60) As Integer()
        Dim track As New List(Of Integer)(TEMPO)
        For index = 1 To count
            track.AddRange(Note(0, 96, value))
        Next
        Return track.ToArray()
    End Function

    ''' <summary>A note at velocity 100, start ticks after the event before it and length ticks long.</summary>
    Protected Shared Function Note(ByVal start As Integer, ByVal length As Integer, Optional ByVal value As Integer = 60) As Integer()
        Return VarLength(start).Concat({&H90, value, 100}).Concat(VarLength(length)).Concat({&H80, value, 0}).ToArray()
    End Function

    Private Shared Function VarLength(ByVal value As Integer) As Integer()
        Dim groups As New List(Of Integer) From {value And &H7F}
        value >>= 7
        While value > 0
            groups.Insert(0, (value And &H7F) Or &H80)
            value >>= 7
        End While
        Return groups.ToArray()
    End Function

End Class
