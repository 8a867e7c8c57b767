<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.TextConsole = New System.Windows.Forms.TextBox()
        Me.Button_LoadFile = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button_DumpFile = New System.Windows.Forms.Button()
        Me.Button_ParseFile = New System.Windows.Forms.Button()
        Me.Button_ClearLog = New System.Windows.Forms.Button()
        Me.CheckBox_LogSourceData = New System.Windows.Forms.CheckBox()
        Me.Button_TestNotes = New System.Windows.Forms.Button()
        Me.Button_ProcessNotes = New System.Windows.Forms.Button()
        Me.Button_MakeSpin = New System.Windows.Forms.Button()
        Me.Button_SaveHDMFBinary = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Button_EditInstruments = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Button_SendToLivePlayer = New System.Windows.Forms.Button()
        Me.CheckBox_Force6Byte = New System.Windows.Forms.CheckBox()
        Me.CheckBox_VerboseLogging = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_ComPort = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button_About = New System.Windows.Forms.Button()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Logo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_Logo.Image = CType(resources.GetObject("PictureBox_Logo.Image"), System.Drawing.Image)
        Me.PictureBox_Logo.Location = New System.Drawing.Point(827, 12)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.PictureBox_Logo.Size = New System.Drawing.Size(177, 110)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Logo.TabIndex = 0
        Me.PictureBox_Logo.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(439, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Hydra Dense Music Format (HDMF) Converter"
        '
        'Label_Version
        '
        Me.Label_Version.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Version.AutoSize = True
        Me.Label_Version.Location = New System.Drawing.Point(824, 125)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.Size = New System.Drawing.Size(72, 13)
        Me.Label_Version.TabIndex = 2
        Me.Label_Version.Text = "Version X.X.X"
        '
        'TextConsole
        '
        Me.TextConsole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextConsole.BackColor = System.Drawing.Color.White
        Me.TextConsole.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextConsole.Location = New System.Drawing.Point(22, 61)
        Me.TextConsole.MaxLength = 60000
        Me.TextConsole.Multiline = True
        Me.TextConsole.Name = "TextConsole"
        Me.TextConsole.ReadOnly = True
        Me.TextConsole.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextConsole.Size = New System.Drawing.Size(796, 424)
        Me.TextConsole.TabIndex = 3
        '
        'Button_LoadFile
        '
        Me.Button_LoadFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_LoadFile.BackColor = System.Drawing.SystemColors.Control
        Me.Button_LoadFile.Location = New System.Drawing.Point(827, 176)
        Me.Button_LoadFile.Name = "Button_LoadFile"
        Me.Button_LoadFile.Size = New System.Drawing.Size(153, 21)
        Me.Button_LoadFile.TabIndex = 5
        Me.Button_LoadFile.Text = "Load MIDI File"
        Me.Button_LoadFile.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button_DumpFile
        '
        Me.Button_DumpFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DumpFile.BackColor = System.Drawing.SystemColors.Control
        Me.Button_DumpFile.Enabled = False
        Me.Button_DumpFile.Location = New System.Drawing.Point(827, 196)
        Me.Button_DumpFile.Name = "Button_DumpFile"
        Me.Button_DumpFile.Size = New System.Drawing.Size(153, 21)
        Me.Button_DumpFile.TabIndex = 6
        Me.Button_DumpFile.Text = "Dump File"
        Me.Button_DumpFile.UseVisualStyleBackColor = True
        '
        'Button_ParseFile
        '
        Me.Button_ParseFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ParseFile.Location = New System.Drawing.Point(457, 8)
        Me.Button_ParseFile.Name = "Button_ParseFile"
        Me.Button_ParseFile.Size = New System.Drawing.Size(78, 22)
        Me.Button_ParseFile.TabIndex = 7
        Me.Button_ParseFile.Text = "Parse File"
        Me.Button_ParseFile.UseVisualStyleBackColor = True
        Me.Button_ParseFile.Visible = False
        '
        'Button_ClearLog
        '
        Me.Button_ClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_ClearLog.Location = New System.Drawing.Point(22, 491)
        Me.Button_ClearLog.Name = "Button_ClearLog"
        Me.Button_ClearLog.Size = New System.Drawing.Size(153, 21)
        Me.Button_ClearLog.TabIndex = 8
        Me.Button_ClearLog.Text = "Clear Log"
        Me.Button_ClearLog.UseVisualStyleBackColor = True
        '
        'CheckBox_LogSourceData
        '
        Me.CheckBox_LogSourceData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_LogSourceData.AutoSize = True
        Me.CheckBox_LogSourceData.Enabled = False
        Me.CheckBox_LogSourceData.Location = New System.Drawing.Point(25, 48)
        Me.CheckBox_LogSourceData.Name = "CheckBox_LogSourceData"
        Me.CheckBox_LogSourceData.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox_LogSourceData.TabIndex = 9
        Me.CheckBox_LogSourceData.Text = "Log Source Data"
        Me.CheckBox_LogSourceData.UseVisualStyleBackColor = True
        '
        'Button_TestNotes
        '
        Me.Button_TestNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_TestNotes.Location = New System.Drawing.Point(541, 8)
        Me.Button_TestNotes.Name = "Button_TestNotes"
        Me.Button_TestNotes.Size = New System.Drawing.Size(81, 22)
        Me.Button_TestNotes.TabIndex = 10
        Me.Button_TestNotes.Text = "Test Notes"
        Me.Button_TestNotes.UseVisualStyleBackColor = True
        Me.Button_TestNotes.Visible = False
        '
        'Button_ProcessNotes
        '
        Me.Button_ProcessNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ProcessNotes.Location = New System.Drawing.Point(457, 33)
        Me.Button_ProcessNotes.Name = "Button_ProcessNotes"
        Me.Button_ProcessNotes.Size = New System.Drawing.Size(78, 22)
        Me.Button_ProcessNotes.TabIndex = 11
        Me.Button_ProcessNotes.Text = "Process Notes"
        Me.Button_ProcessNotes.UseVisualStyleBackColor = True
        Me.Button_ProcessNotes.Visible = False
        '
        'Button_MakeSpin
        '
        Me.Button_MakeSpin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_MakeSpin.BackColor = System.Drawing.SystemColors.Control
        Me.Button_MakeSpin.Enabled = False
        Me.Button_MakeSpin.Location = New System.Drawing.Point(827, 226)
        Me.Button_MakeSpin.Name = "Button_MakeSpin"
        Me.Button_MakeSpin.Size = New System.Drawing.Size(153, 21)
        Me.Button_MakeSpin.TabIndex = 12
        Me.Button_MakeSpin.Text = "Make Spin Data"
        Me.Button_MakeSpin.UseVisualStyleBackColor = True
        '
        'Button_SaveHDMFBinary
        '
        Me.Button_SaveHDMFBinary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_SaveHDMFBinary.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SaveHDMFBinary.Enabled = False
        Me.Button_SaveHDMFBinary.Location = New System.Drawing.Point(827, 266)
        Me.Button_SaveHDMFBinary.Name = "Button_SaveHDMFBinary"
        Me.Button_SaveHDMFBinary.Size = New System.Drawing.Size(153, 21)
        Me.Button_SaveHDMFBinary.TabIndex = 13
        Me.Button_SaveHDMFBinary.Text = "Save HDMF Binary"
        Me.Button_SaveHDMFBinary.UseVisualStyleBackColor = True
        '
        'Button_EditInstruments
        '
        Me.Button_EditInstruments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_EditInstruments.BackColor = System.Drawing.SystemColors.Control
        Me.Button_EditInstruments.Location = New System.Drawing.Point(827, 145)
        Me.Button_EditInstruments.Name = "Button_EditInstruments"
        Me.Button_EditInstruments.Size = New System.Drawing.Size(153, 22)
        Me.Button_EditInstruments.TabIndex = 14
        Me.Button_EditInstruments.Text = "Configuration"
        Me.Button_EditInstruments.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.PortName = "COM3"
        '
        'Button_SendToLivePlayer
        '
        Me.Button_SendToLivePlayer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_SendToLivePlayer.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SendToLivePlayer.Enabled = False
        Me.Button_SendToLivePlayer.Location = New System.Drawing.Point(827, 246)
        Me.Button_SendToLivePlayer.Name = "Button_SendToLivePlayer"
        Me.Button_SendToLivePlayer.Size = New System.Drawing.Size(153, 21)
        Me.Button_SendToLivePlayer.TabIndex = 15
        Me.Button_SendToLivePlayer.Text = "Send to Live Player"
        Me.Button_SendToLivePlayer.UseVisualStyleBackColor = True
        '
        'CheckBox_Force6Byte
        '
        Me.CheckBox_Force6Byte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Force6Byte.AutoSize = True
        Me.CheckBox_Force6Byte.Location = New System.Drawing.Point(15, 16)
        Me.CheckBox_Force6Byte.Name = "CheckBox_Force6Byte"
        Me.CheckBox_Force6Byte.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox_Force6Byte.TabIndex = 16
        Me.CheckBox_Force6Byte.Text = "Force 6 Byte Notes"
        Me.CheckBox_Force6Byte.UseVisualStyleBackColor = True
        '
        'CheckBox_VerboseLogging
        '
        Me.CheckBox_VerboseLogging.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_VerboseLogging.AutoSize = True
        Me.CheckBox_VerboseLogging.Location = New System.Drawing.Point(15, 32)
        Me.CheckBox_VerboseLogging.Name = "CheckBox_VerboseLogging"
        Me.CheckBox_VerboseLogging.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox_VerboseLogging.TabIndex = 19
        Me.CheckBox_VerboseLogging.Text = "Verbose Logging"
        Me.CheckBox_VerboseLogging.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckBox_VerboseLogging)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Force6Byte)
        Me.GroupBox1.Controls.Add(Me.CheckBox_LogSourceData)
        Me.GroupBox1.Location = New System.Drawing.Point(827, 295)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(153, 70)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'ComboBox_ComPort
        '
        Me.ComboBox_ComPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_ComPort.FormattingEnabled = True
        Me.ComboBox_ComPort.Location = New System.Drawing.Point(886, 371)
        Me.ComboBox_ComPort.Name = "ComboBox_ComPort"
        Me.ComboBox_ComPort.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_ComPort.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(824, 374)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "COM Port:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_About
        '
        Me.Button_About.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_About.Location = New System.Drawing.Point(738, 12)
        Me.Button_About.Name = "Button_About"
        Me.Button_About.Size = New System.Drawing.Size(80, 21)
        Me.Button_About.TabIndex = 23
        Me.Button_About.Text = "About"
        Me.Button_About.UseVisualStyleBackColor = True
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 518)
        Me.Controls.Add(Me.Button_About)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ComboBox_ComPort)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_SendToLivePlayer)
        Me.Controls.Add(Me.Button_EditInstruments)
        Me.Controls.Add(Me.Button_TestNotes)
        Me.Controls.Add(Me.Button_SaveHDMFBinary)
        Me.Controls.Add(Me.Button_MakeSpin)
        Me.Controls.Add(Me.Button_ProcessNotes)
        Me.Controls.Add(Me.Button_ClearLog)
        Me.Controls.Add(Me.Button_ParseFile)
        Me.Controls.Add(Me.Button_DumpFile)
        Me.Controls.Add(Me.Button_LoadFile)
        Me.Controls.Add(Me.TextConsole)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox_Logo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(900, 552)
        Me.Name = "Form_Main"
        Me.Text = "HDMF Converter"
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Version As System.Windows.Forms.Label
    Friend WithEvents TextConsole As System.Windows.Forms.TextBox
    Friend WithEvents Button_LoadFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_DumpFile As System.Windows.Forms.Button
    Friend WithEvents Button_ParseFile As System.Windows.Forms.Button
    Friend WithEvents Button_ClearLog As System.Windows.Forms.Button
    Friend WithEvents CheckBox_LogSourceData As System.Windows.Forms.CheckBox
    Friend WithEvents Button_TestNotes As System.Windows.Forms.Button
    Friend WithEvents Button_ProcessNotes As System.Windows.Forms.Button
    Friend WithEvents Button_MakeSpin As System.Windows.Forms.Button
    Friend WithEvents Button_SaveHDMFBinary As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button_EditInstruments As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Button_SendToLivePlayer As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Force6Byte As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_VerboseLogging As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_ComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button_About As System.Windows.Forms.Button

End Class
