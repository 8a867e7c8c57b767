Imports Hydra_DMF_Translator

''' <summary>
''' Send to Live Player through the device's stand-in, which the README's test command starts
''' (stubs/LivePlayer/start.sh) on the serial line LIVEPLAYER_PORT, writing what it takes to
''' LIVEPLAYER_FILE.
''' </summary>
Public Class LivePlayerTests
    Inherits ProgramTest

    <Theory>
    <InlineData(2, 19)>
    <InlineData(200, 1207)>
    <InlineData(1300, 7165)>
    Public Sub SendToLivePlayer(ByVal notes As Integer, ByVal sent As Integer)
        ' 19 bytes go with the header in one transfer; 1207 take three acknowledged transfers;
        ' 7807 are cut to whole notes under the 7168-byte buffer, with the stop byte sent alone.
        Dim port = Environment.GetEnvironmentVariable("LIVEPLAYER_PORT")
        Dim taken = Environment.GetEnvironmentVariable("LIVEPLAYER_FILE")
        Main.ComboBox_ComPort.SelectedItem = New Form2.ComboItem_S(0, port)
        Assert.Equal(port, Main.ComboBox_ComPort.Text)
        LoadFile(Midi(Tune(notes)))
        File.Delete(taken)
        Press(Main.Button_SendToLivePlayer)
        Assert.Contains("Sending " & sent & " ", Log)
        Assert.EndsWith("Send complete." & vbCrLf, Log)
        Assert.False(Main.CheckBox_Force6Byte.Checked)
        Main.CheckBox_Force6Byte.Checked = True
        Assert.Equal(MakeSpin().Take(sent - 1).Concat({&HFF}), File.ReadAllBytes(taken))
    End Sub

    <Fact>
    Public Sub SendErrorPaths()
        LoadFile(Midi(Tune(2)))
        Main.ComboBox_ComPort.Text = ""
        Press(Main.Button_SendToLivePlayer)
        Assert.EndsWith("Cannot download to Live Player.  No COM port selected." & vbCrLf, Log)

        ' A line whose far end takes everything and answers nothing.
        Dim silent = Path.Combine(Folder, "silent")
        Using line = Process.Start("socat", "pty,raw,echo=0,link=" & silent & " SYSTEM:'cat >/dev/null'")
            While Not File.Exists(silent)
                Threading.Thread.Sleep(50)
            End While
            Main.ComboBox_ComPort.Text = silent
            Press(Main.Button_SendToLivePlayer)
            line.Kill()
        End Using
        Assert.EndsWith("  Err: Timed out (no ack received)." & vbCrLf, Log)
    End Sub

End Class
