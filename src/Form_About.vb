''' <summary>
''' Fills the about box when the form loads: a label gets the running assembly's major.minor.build
''' number, and a text box gets a fixed release history with the newest entry first.
''' </summary>
Public Class Form_About

    ''' <summary>
    ''' Runs on each load of the form; the label shows only three version parts, so the revision
    ''' number is never displayed.
    ''' </summary>
    Private Sub Form_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Extract the version number from the assembly
        Label_Version.Text = "Version " & _
        Format(My.Application.Info.Version.Major) & "." & _
        Format(My.Application.Info.Version.Minor) & "." & _
        Format(My.Application.Info.Version.Build)

        ' The history text is hard-coded, so it does not follow the assembly version in the label
        ' and must be edited by hand for each release.
        With TextBox_About

            ' Each entry is a heading line, indented detail lines, then a blank line from the bare
            ' NewLine append.
            .AppendText("Version 1.2.0" & ControlChars.NewLine)
            .AppendText("    Some MIDI files (in apparent violation of the spec) include an" & ControlChars.NewLine)
            .AppendText("  extra zero byte after the 'End of Track' event.  Ignore any data after" & ControlChars.NewLine)
            .AppendText("  the 'End of Track' event to correct this." & ControlChars.NewLine)
            .AppendText(ControlChars.NewLine)

            .AppendText("Version 1.1.0" & ControlChars.NewLine)
            .AppendText("  Dynamically allocate note space on the fly so that any size MIDI file may be loaded." & ControlChars.NewLine)
            .AppendText("  Correct COM control so that it moves properly when resizing the main form." & ControlChars.NewLine)
            .AppendText("  Add about box." & ControlChars.NewLine)
            .AppendText("  Fix Configuration window crash when MIDI's containing more than 8 tracks are loaded." & ControlChars.NewLine)
            .AppendText(ControlChars.NewLine)

            ' The oldest release comes last, so a new entry goes above the first heading to keep
            ' newest-first order.
            .AppendText("Version 1.0.0" & ControlChars.NewLine)
            .AppendText("  Initial Release" & ControlChars.NewLine)
            .AppendText(ControlChars.NewLine)
        End With
    End Sub
End Class
