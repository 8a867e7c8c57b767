<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ComboBox_Waveform1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_Waveform2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform7 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_InstrumentName7 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName6 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName5 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName4 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName3 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName2 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName0 = New System.Windows.Forms.TextBox()
        Me.TextBox_InstrumentName1 = New System.Windows.Forms.TextBox()
        Me.ComboBox_Envelope0 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Envelope1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Waveform0 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox_Envelope2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_Envelope3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Envelope7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Envelope4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Envelope6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Envelope5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument0 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Instrument1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox_Transpose5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose0 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Transpose1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_TrackEnable7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TrackEnable0 = New System.Windows.Forms.CheckBox()
        Me.Label_TrackInfo7 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo6 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo5 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo4 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo3 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo2 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo1 = New System.Windows.Forms.Label()
        Me.Label_TrackInfo0 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox_TempoScale = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox_GlobalAvailableChannels = New System.Windows.Forms.ComboBox()
        Me.ComboBox_GlobalTranspose = New System.Windows.Forms.ComboBox()
        Me.Button_LoadConfiguration = New System.Windows.Forms.Button()
        Me.Button_SaveConfiguration = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox_Waveform1
        '
        Me.ComboBox_Waveform1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform1.FormattingEnabled = True
        Me.ComboBox_Waveform1.Location = New System.Drawing.Point(31, 66)
        Me.ComboBox_Waveform1.Name = "ComboBox_Waveform1"
        Me.ComboBox_Waveform1.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Envelope"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Waveform"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "1:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "2:"
        '
        'ComboBox_Waveform2
        '
        Me.ComboBox_Waveform2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform2.FormattingEnabled = True
        Me.ComboBox_Waveform2.Location = New System.Drawing.Point(31, 92)
        Me.ComboBox_Waveform2.Name = "ComboBox_Waveform2"
        Me.ComboBox_Waveform2.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform2.TabIndex = 1
        '
        'ComboBox_Waveform3
        '
        Me.ComboBox_Waveform3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform3.FormattingEnabled = True
        Me.ComboBox_Waveform3.Location = New System.Drawing.Point(31, 119)
        Me.ComboBox_Waveform3.Name = "ComboBox_Waveform3"
        Me.ComboBox_Waveform3.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform3.TabIndex = 1
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(31, 119)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox5.TabIndex = 1
        '
        'ComboBox_Waveform4
        '
        Me.ComboBox_Waveform4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform4.FormattingEnabled = True
        Me.ComboBox_Waveform4.Location = New System.Drawing.Point(31, 144)
        Me.ComboBox_Waveform4.Name = "ComboBox_Waveform4"
        Me.ComboBox_Waveform4.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform4.TabIndex = 1
        '
        'ComboBox_Waveform5
        '
        Me.ComboBox_Waveform5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform5.FormattingEnabled = True
        Me.ComboBox_Waveform5.Location = New System.Drawing.Point(31, 170)
        Me.ComboBox_Waveform5.Name = "ComboBox_Waveform5"
        Me.ComboBox_Waveform5.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform5.TabIndex = 1
        '
        'ComboBox_Waveform6
        '
        Me.ComboBox_Waveform6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform6.FormattingEnabled = True
        Me.ComboBox_Waveform6.Location = New System.Drawing.Point(31, 196)
        Me.ComboBox_Waveform6.Name = "ComboBox_Waveform6"
        Me.ComboBox_Waveform6.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform6.TabIndex = 1
        '
        'ComboBox_Waveform7
        '
        Me.ComboBox_Waveform7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform7.FormattingEnabled = True
        Me.ComboBox_Waveform7.Location = New System.Drawing.Point(31, 222)
        Me.ComboBox_Waveform7.Name = "ComboBox_Waveform7"
        Me.ComboBox_Waveform7.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform7.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "3:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "4:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "5:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "6:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "7:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName7)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName6)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName5)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName4)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName3)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName2)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName0)
        Me.GroupBox1.Controls.Add(Me.TextBox_InstrumentName1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope0)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope1)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform0)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope2)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope3)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform3)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope7)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform7)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope6)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Envelope5)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform6)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Waveform5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 258)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Instrument Definitions"
        '
        'TextBox_InstrumentName7
        '
        Me.TextBox_InstrumentName7.Location = New System.Drawing.Point(303, 222)
        Me.TextBox_InstrumentName7.Name = "TextBox_InstrumentName7"
        Me.TextBox_InstrumentName7.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName7.TabIndex = 3
        Me.TextBox_InstrumentName7.Visible = False
        '
        'TextBox_InstrumentName6
        '
        Me.TextBox_InstrumentName6.Location = New System.Drawing.Point(303, 196)
        Me.TextBox_InstrumentName6.Name = "TextBox_InstrumentName6"
        Me.TextBox_InstrumentName6.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName6.TabIndex = 3
        Me.TextBox_InstrumentName6.Visible = False
        '
        'TextBox_InstrumentName5
        '
        Me.TextBox_InstrumentName5.Location = New System.Drawing.Point(303, 170)
        Me.TextBox_InstrumentName5.Name = "TextBox_InstrumentName5"
        Me.TextBox_InstrumentName5.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName5.TabIndex = 3
        Me.TextBox_InstrumentName5.Visible = False
        '
        'TextBox_InstrumentName4
        '
        Me.TextBox_InstrumentName4.Location = New System.Drawing.Point(303, 144)
        Me.TextBox_InstrumentName4.Name = "TextBox_InstrumentName4"
        Me.TextBox_InstrumentName4.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName4.TabIndex = 3
        Me.TextBox_InstrumentName4.Visible = False
        '
        'TextBox_InstrumentName3
        '
        Me.TextBox_InstrumentName3.Location = New System.Drawing.Point(303, 119)
        Me.TextBox_InstrumentName3.Name = "TextBox_InstrumentName3"
        Me.TextBox_InstrumentName3.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName3.TabIndex = 3
        Me.TextBox_InstrumentName3.Visible = False
        '
        'TextBox_InstrumentName2
        '
        Me.TextBox_InstrumentName2.Location = New System.Drawing.Point(303, 92)
        Me.TextBox_InstrumentName2.Name = "TextBox_InstrumentName2"
        Me.TextBox_InstrumentName2.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName2.TabIndex = 3
        Me.TextBox_InstrumentName2.Visible = False
        '
        'TextBox_InstrumentName0
        '
        Me.TextBox_InstrumentName0.Location = New System.Drawing.Point(303, 40)
        Me.TextBox_InstrumentName0.Name = "TextBox_InstrumentName0"
        Me.TextBox_InstrumentName0.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName0.TabIndex = 3
        Me.TextBox_InstrumentName0.Visible = False
        '
        'TextBox_InstrumentName1
        '
        Me.TextBox_InstrumentName1.Location = New System.Drawing.Point(303, 66)
        Me.TextBox_InstrumentName1.Name = "TextBox_InstrumentName1"
        Me.TextBox_InstrumentName1.Size = New System.Drawing.Size(271, 20)
        Me.TextBox_InstrumentName1.TabIndex = 3
        Me.TextBox_InstrumentName1.Visible = False
        '
        'ComboBox_Envelope0
        '
        Me.ComboBox_Envelope0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope0.FormattingEnabled = True
        Me.ComboBox_Envelope0.Location = New System.Drawing.Point(121, 40)
        Me.ComboBox_Envelope0.Name = "ComboBox_Envelope0"
        Me.ComboBox_Envelope0.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope0.TabIndex = 1
        '
        'ComboBox_Envelope1
        '
        Me.ComboBox_Envelope1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope1.FormattingEnabled = True
        Me.ComboBox_Envelope1.Location = New System.Drawing.Point(121, 66)
        Me.ComboBox_Envelope1.Name = "ComboBox_Envelope1"
        Me.ComboBox_Envelope1.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope1.TabIndex = 1
        '
        'ComboBox_Waveform0
        '
        Me.ComboBox_Waveform0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Waveform0.FormattingEnabled = True
        Me.ComboBox_Waveform0.Location = New System.Drawing.Point(31, 40)
        Me.ComboBox_Waveform0.Name = "ComboBox_Waveform0"
        Me.ComboBox_Waveform0.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Waveform0.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "0:"
        '
        'ComboBox_Envelope2
        '
        Me.ComboBox_Envelope2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope2.FormattingEnabled = True
        Me.ComboBox_Envelope2.Location = New System.Drawing.Point(121, 92)
        Me.ComboBox_Envelope2.Name = "ComboBox_Envelope2"
        Me.ComboBox_Envelope2.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope2.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(300, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Name"
        Me.Label11.Visible = False
        '
        'ComboBox_Envelope3
        '
        Me.ComboBox_Envelope3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope3.FormattingEnabled = True
        Me.ComboBox_Envelope3.Location = New System.Drawing.Point(121, 119)
        Me.ComboBox_Envelope3.Name = "ComboBox_Envelope3"
        Me.ComboBox_Envelope3.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope3.TabIndex = 1
        '
        'ComboBox_Envelope7
        '
        Me.ComboBox_Envelope7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope7.FormattingEnabled = True
        Me.ComboBox_Envelope7.Location = New System.Drawing.Point(121, 222)
        Me.ComboBox_Envelope7.Name = "ComboBox_Envelope7"
        Me.ComboBox_Envelope7.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope7.TabIndex = 1
        '
        'ComboBox_Envelope4
        '
        Me.ComboBox_Envelope4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope4.FormattingEnabled = True
        Me.ComboBox_Envelope4.Location = New System.Drawing.Point(121, 144)
        Me.ComboBox_Envelope4.Name = "ComboBox_Envelope4"
        Me.ComboBox_Envelope4.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope4.TabIndex = 1
        '
        'ComboBox_Envelope6
        '
        Me.ComboBox_Envelope6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope6.FormattingEnabled = True
        Me.ComboBox_Envelope6.Location = New System.Drawing.Point(121, 196)
        Me.ComboBox_Envelope6.Name = "ComboBox_Envelope6"
        Me.ComboBox_Envelope6.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope6.TabIndex = 1
        '
        'ComboBox_Envelope5
        '
        Me.ComboBox_Envelope5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Envelope5.FormattingEnabled = True
        Me.ComboBox_Envelope5.Location = New System.Drawing.Point(121, 170)
        Me.ComboBox_Envelope5.Name = "ComboBox_Envelope5"
        Me.ComboBox_Envelope5.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Envelope5.TabIndex = 1
        '
        'ComboBox_Instrument5
        '
        Me.ComboBox_Instrument5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument5.FormattingEnabled = True
        Me.ComboBox_Instrument5.Location = New System.Drawing.Point(57, 164)
        Me.ComboBox_Instrument5.Name = "ComboBox_Instrument5"
        Me.ComboBox_Instrument5.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument5.TabIndex = 1
        '
        'ComboBox_Instrument6
        '
        Me.ComboBox_Instrument6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument6.FormattingEnabled = True
        Me.ComboBox_Instrument6.Location = New System.Drawing.Point(57, 190)
        Me.ComboBox_Instrument6.Name = "ComboBox_Instrument6"
        Me.ComboBox_Instrument6.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument6.TabIndex = 1
        '
        'ComboBox_Instrument4
        '
        Me.ComboBox_Instrument4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument4.FormattingEnabled = True
        Me.ComboBox_Instrument4.Location = New System.Drawing.Point(57, 138)
        Me.ComboBox_Instrument4.Name = "ComboBox_Instrument4"
        Me.ComboBox_Instrument4.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument4.TabIndex = 1
        '
        'ComboBox_Instrument7
        '
        Me.ComboBox_Instrument7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument7.FormattingEnabled = True
        Me.ComboBox_Instrument7.Location = New System.Drawing.Point(57, 216)
        Me.ComboBox_Instrument7.Name = "ComboBox_Instrument7"
        Me.ComboBox_Instrument7.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument7.TabIndex = 1
        '
        'ComboBox_Instrument0
        '
        Me.ComboBox_Instrument0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument0.FormattingEnabled = True
        Me.ComboBox_Instrument0.Location = New System.Drawing.Point(57, 33)
        Me.ComboBox_Instrument0.Name = "ComboBox_Instrument0"
        Me.ComboBox_Instrument0.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument0.TabIndex = 1
        '
        'ComboBox_Instrument3
        '
        Me.ComboBox_Instrument3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument3.FormattingEnabled = True
        Me.ComboBox_Instrument3.Location = New System.Drawing.Point(57, 113)
        Me.ComboBox_Instrument3.Name = "ComboBox_Instrument3"
        Me.ComboBox_Instrument3.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument3.TabIndex = 1
        '
        'ComboBox_Instrument2
        '
        Me.ComboBox_Instrument2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument2.FormattingEnabled = True
        Me.ComboBox_Instrument2.Location = New System.Drawing.Point(57, 86)
        Me.ComboBox_Instrument2.Name = "ComboBox_Instrument2"
        Me.ComboBox_Instrument2.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument2.TabIndex = 1
        '
        'ComboBox_Instrument1
        '
        Me.ComboBox_Instrument1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Instrument1.FormattingEnabled = True
        Me.ComboBox_Instrument1.Location = New System.Drawing.Point(57, 60)
        Me.ComboBox_Instrument1.Name = "ComboBox_Instrument1"
        Me.ComboBox_Instrument1.Size = New System.Drawing.Size(53, 21)
        Me.ComboBox_Instrument1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "1:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "2:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "3:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 141)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "4:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "5:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 193)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "6:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 219)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "7:"
        '
        'ComboBox_Transpose5
        '
        Me.ComboBox_Transpose5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose5.FormattingEnabled = True
        Me.ComboBox_Transpose5.Location = New System.Drawing.Point(116, 164)
        Me.ComboBox_Transpose5.Name = "ComboBox_Transpose5"
        Me.ComboBox_Transpose5.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose5.TabIndex = 1
        '
        'ComboBox_Transpose6
        '
        Me.ComboBox_Transpose6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose6.FormattingEnabled = True
        Me.ComboBox_Transpose6.Location = New System.Drawing.Point(116, 190)
        Me.ComboBox_Transpose6.Name = "ComboBox_Transpose6"
        Me.ComboBox_Transpose6.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose6.TabIndex = 1
        '
        'ComboBox_Transpose4
        '
        Me.ComboBox_Transpose4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose4.FormattingEnabled = True
        Me.ComboBox_Transpose4.Location = New System.Drawing.Point(116, 138)
        Me.ComboBox_Transpose4.Name = "ComboBox_Transpose4"
        Me.ComboBox_Transpose4.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose4.TabIndex = 1
        '
        'ComboBox_Transpose7
        '
        Me.ComboBox_Transpose7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose7.FormattingEnabled = True
        Me.ComboBox_Transpose7.Location = New System.Drawing.Point(116, 216)
        Me.ComboBox_Transpose7.Name = "ComboBox_Transpose7"
        Me.ComboBox_Transpose7.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose7.TabIndex = 1
        '
        'ComboBox_Transpose0
        '
        Me.ComboBox_Transpose0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose0.FormattingEnabled = True
        Me.ComboBox_Transpose0.Location = New System.Drawing.Point(116, 33)
        Me.ComboBox_Transpose0.Name = "ComboBox_Transpose0"
        Me.ComboBox_Transpose0.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose0.TabIndex = 1
        '
        'ComboBox_Transpose3
        '
        Me.ComboBox_Transpose3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose3.FormattingEnabled = True
        Me.ComboBox_Transpose3.Location = New System.Drawing.Point(116, 113)
        Me.ComboBox_Transpose3.Name = "ComboBox_Transpose3"
        Me.ComboBox_Transpose3.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose3.TabIndex = 1
        '
        'ComboBox_Transpose2
        '
        Me.ComboBox_Transpose2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose2.FormattingEnabled = True
        Me.ComboBox_Transpose2.Location = New System.Drawing.Point(116, 86)
        Me.ComboBox_Transpose2.Name = "ComboBox_Transpose2"
        Me.ComboBox_Transpose2.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose2.TabIndex = 1
        '
        'ComboBox_Transpose1
        '
        Me.ComboBox_Transpose1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Transpose1.FormattingEnabled = True
        Me.ComboBox_Transpose1.Location = New System.Drawing.Point(116, 60)
        Me.ComboBox_Transpose1.Name = "ComboBox_Transpose1"
        Me.ComboBox_Transpose1.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_Transpose1.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(54, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Instrument"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(113, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Transpose"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable7)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable6)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable5)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable4)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable3)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable2)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable1)
        Me.GroupBox2.Controls.Add(Me.CheckBox_TrackEnable0)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose3)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument1)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose0)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument5)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose7)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument6)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose4)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument4)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo7)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo6)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo5)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo4)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo3)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo2)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo1)
        Me.GroupBox2.Controls.Add(Me.Label_TrackInfo0)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument7)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose2)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument0)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose6)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument3)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose5)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Instrument2)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Transpose1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 276)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 261)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tracks"
        '
        'CheckBox_TrackEnable7
        '
        Me.CheckBox_TrackEnable7.AutoSize = True
        Me.CheckBox_TrackEnable7.Checked = True
        Me.CheckBox_TrackEnable7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable7.Location = New System.Drawing.Point(28, 219)
        Me.CheckBox_TrackEnable7.Name = "CheckBox_TrackEnable7"
        Me.CheckBox_TrackEnable7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable7.TabIndex = 3
        Me.CheckBox_TrackEnable7.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable6
        '
        Me.CheckBox_TrackEnable6.AutoSize = True
        Me.CheckBox_TrackEnable6.Checked = True
        Me.CheckBox_TrackEnable6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable6.Location = New System.Drawing.Point(28, 193)
        Me.CheckBox_TrackEnable6.Name = "CheckBox_TrackEnable6"
        Me.CheckBox_TrackEnable6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable6.TabIndex = 3
        Me.CheckBox_TrackEnable6.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable5
        '
        Me.CheckBox_TrackEnable5.AutoSize = True
        Me.CheckBox_TrackEnable5.Checked = True
        Me.CheckBox_TrackEnable5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable5.Location = New System.Drawing.Point(28, 167)
        Me.CheckBox_TrackEnable5.Name = "CheckBox_TrackEnable5"
        Me.CheckBox_TrackEnable5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable5.TabIndex = 3
        Me.CheckBox_TrackEnable5.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable4
        '
        Me.CheckBox_TrackEnable4.AutoSize = True
        Me.CheckBox_TrackEnable4.Checked = True
        Me.CheckBox_TrackEnable4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable4.Location = New System.Drawing.Point(28, 141)
        Me.CheckBox_TrackEnable4.Name = "CheckBox_TrackEnable4"
        Me.CheckBox_TrackEnable4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable4.TabIndex = 3
        Me.CheckBox_TrackEnable4.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable3
        '
        Me.CheckBox_TrackEnable3.AutoSize = True
        Me.CheckBox_TrackEnable3.Checked = True
        Me.CheckBox_TrackEnable3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable3.Location = New System.Drawing.Point(28, 116)
        Me.CheckBox_TrackEnable3.Name = "CheckBox_TrackEnable3"
        Me.CheckBox_TrackEnable3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable3.TabIndex = 3
        Me.CheckBox_TrackEnable3.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable2
        '
        Me.CheckBox_TrackEnable2.AutoSize = True
        Me.CheckBox_TrackEnable2.Checked = True
        Me.CheckBox_TrackEnable2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable2.Location = New System.Drawing.Point(28, 89)
        Me.CheckBox_TrackEnable2.Name = "CheckBox_TrackEnable2"
        Me.CheckBox_TrackEnable2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable2.TabIndex = 3
        Me.CheckBox_TrackEnable2.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable1
        '
        Me.CheckBox_TrackEnable1.AutoSize = True
        Me.CheckBox_TrackEnable1.Checked = True
        Me.CheckBox_TrackEnable1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable1.Location = New System.Drawing.Point(28, 63)
        Me.CheckBox_TrackEnable1.Name = "CheckBox_TrackEnable1"
        Me.CheckBox_TrackEnable1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable1.TabIndex = 3
        Me.CheckBox_TrackEnable1.UseVisualStyleBackColor = True
        '
        'CheckBox_TrackEnable0
        '
        Me.CheckBox_TrackEnable0.AutoSize = True
        Me.CheckBox_TrackEnable0.Checked = True
        Me.CheckBox_TrackEnable0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TrackEnable0.Location = New System.Drawing.Point(28, 36)
        Me.CheckBox_TrackEnable0.Name = "CheckBox_TrackEnable0"
        Me.CheckBox_TrackEnable0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_TrackEnable0.TabIndex = 3
        Me.CheckBox_TrackEnable0.UseVisualStyleBackColor = True
        '
        'Label_TrackInfo7
        '
        Me.Label_TrackInfo7.AutoSize = True
        Me.Label_TrackInfo7.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo7.Location = New System.Drawing.Point(211, 219)
        Me.Label_TrackInfo7.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo7.Name = "Label_TrackInfo7"
        Me.Label_TrackInfo7.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo7.TabIndex = 2
        Me.Label_TrackInfo7.Text = "(Track Info)"
        '
        'Label_TrackInfo6
        '
        Me.Label_TrackInfo6.AutoSize = True
        Me.Label_TrackInfo6.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo6.Location = New System.Drawing.Point(211, 193)
        Me.Label_TrackInfo6.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo6.Name = "Label_TrackInfo6"
        Me.Label_TrackInfo6.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo6.TabIndex = 2
        Me.Label_TrackInfo6.Text = "(Track Info)"
        '
        'Label_TrackInfo5
        '
        Me.Label_TrackInfo5.AutoSize = True
        Me.Label_TrackInfo5.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo5.Location = New System.Drawing.Point(211, 167)
        Me.Label_TrackInfo5.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo5.Name = "Label_TrackInfo5"
        Me.Label_TrackInfo5.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo5.TabIndex = 2
        Me.Label_TrackInfo5.Text = "(Track Info)"
        '
        'Label_TrackInfo4
        '
        Me.Label_TrackInfo4.AutoSize = True
        Me.Label_TrackInfo4.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo4.Location = New System.Drawing.Point(211, 141)
        Me.Label_TrackInfo4.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo4.Name = "Label_TrackInfo4"
        Me.Label_TrackInfo4.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo4.TabIndex = 2
        Me.Label_TrackInfo4.Text = "(Track Info)"
        '
        'Label_TrackInfo3
        '
        Me.Label_TrackInfo3.AutoSize = True
        Me.Label_TrackInfo3.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo3.Location = New System.Drawing.Point(211, 116)
        Me.Label_TrackInfo3.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo3.Name = "Label_TrackInfo3"
        Me.Label_TrackInfo3.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo3.TabIndex = 2
        Me.Label_TrackInfo3.Text = "(Track Info)"
        '
        'Label_TrackInfo2
        '
        Me.Label_TrackInfo2.AutoSize = True
        Me.Label_TrackInfo2.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo2.Location = New System.Drawing.Point(211, 89)
        Me.Label_TrackInfo2.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo2.Name = "Label_TrackInfo2"
        Me.Label_TrackInfo2.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo2.TabIndex = 2
        Me.Label_TrackInfo2.Text = "(Track Info)"
        '
        'Label_TrackInfo1
        '
        Me.Label_TrackInfo1.AutoSize = True
        Me.Label_TrackInfo1.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo1.Location = New System.Drawing.Point(211, 63)
        Me.Label_TrackInfo1.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo1.Name = "Label_TrackInfo1"
        Me.Label_TrackInfo1.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo1.TabIndex = 2
        Me.Label_TrackInfo1.Text = "(Track Info)"
        '
        'Label_TrackInfo0
        '
        Me.Label_TrackInfo0.AutoSize = True
        Me.Label_TrackInfo0.ForeColor = System.Drawing.Color.Blue
        Me.Label_TrackInfo0.Location = New System.Drawing.Point(211, 37)
        Me.Label_TrackInfo0.MaximumSize = New System.Drawing.Size(340, 14)
        Me.Label_TrackInfo0.Name = "Label_TrackInfo0"
        Me.Label_TrackInfo0.Size = New System.Drawing.Size(62, 13)
        Me.Label_TrackInfo0.TabIndex = 2
        Me.Label_TrackInfo0.Text = "(Track Info)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Enable"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(211, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Track Info"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "0:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_TempoScale)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.ComboBox_GlobalAvailableChannels)
        Me.GroupBox3.Controls.Add(Me.ComboBox_GlobalTranspose)
        Me.GroupBox3.Location = New System.Drawing.Point(624, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(217, 257)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Global Song Settings"
        '
        'TextBox_TempoScale
        '
        Me.TextBox_TempoScale.Location = New System.Drawing.Point(122, 20)
        Me.TextBox_TempoScale.Name = "TextBox_TempoScale"
        Me.TextBox_TempoScale.Size = New System.Drawing.Size(74, 20)
        Me.TextBox_TempoScale.TabIndex = 20
        Me.TextBox_TempoScale.Text = "1.0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(43, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Tempo Scale:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Max Audio Channels:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(56, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Transpose:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox_GlobalAvailableChannels
        '
        Me.ComboBox_GlobalAvailableChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_GlobalAvailableChannels.FormattingEnabled = True
        Me.ComboBox_GlobalAvailableChannels.Location = New System.Drawing.Point(122, 65)
        Me.ComboBox_GlobalAvailableChannels.Name = "ComboBox_GlobalAvailableChannels"
        Me.ComboBox_GlobalAvailableChannels.Size = New System.Drawing.Size(74, 21)
        Me.ComboBox_GlobalAvailableChannels.TabIndex = 1
        '
        'ComboBox_GlobalTranspose
        '
        Me.ComboBox_GlobalTranspose.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_GlobalTranspose.FormattingEnabled = True
        Me.ComboBox_GlobalTranspose.Location = New System.Drawing.Point(122, 42)
        Me.ComboBox_GlobalTranspose.Name = "ComboBox_GlobalTranspose"
        Me.ComboBox_GlobalTranspose.Size = New System.Drawing.Size(74, 21)
        Me.ComboBox_GlobalTranspose.TabIndex = 1
        '
        'Button_LoadConfiguration
        '
        Me.Button_LoadConfiguration.Location = New System.Drawing.Point(624, 280)
        Me.Button_LoadConfiguration.Name = "Button_LoadConfiguration"
        Me.Button_LoadConfiguration.Size = New System.Drawing.Size(217, 25)
        Me.Button_LoadConfiguration.TabIndex = 6
        Me.Button_LoadConfiguration.Text = "Load Configuration"
        Me.Button_LoadConfiguration.UseVisualStyleBackColor = True
        Me.Button_LoadConfiguration.Visible = False
        '
        'Button_SaveConfiguration
        '
        Me.Button_SaveConfiguration.Location = New System.Drawing.Point(624, 311)
        Me.Button_SaveConfiguration.Name = "Button_SaveConfiguration"
        Me.Button_SaveConfiguration.Size = New System.Drawing.Size(217, 25)
        Me.Button_SaveConfiguration.TabIndex = 6
        Me.Button_SaveConfiguration.Text = "Save Configuration"
        Me.Button_SaveConfiguration.UseVisualStyleBackColor = True
        Me.Button_SaveConfiguration.Visible = False
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(624, 512)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(217, 25)
        Me.Button_Close.TabIndex = 6
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(853, 549)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Button_SaveConfiguration)
        Me.Controls.Add(Me.Button_LoadConfiguration)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.Text = "Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBox_Waveform1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Waveform2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Envelope1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Envelope5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_InstrumentName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox_InstrumentName7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_InstrumentName6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_InstrumentName5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_InstrumentName4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_InstrumentName3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_InstrumentName2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Instrument5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument0 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Instrument1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Transpose5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose0 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transpose1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_TempoScale As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_GlobalTranspose As System.Windows.Forms.ComboBox
    Friend WithEvents Button_LoadConfiguration As System.Windows.Forms.Button
    Friend WithEvents Button_SaveConfiguration As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents TextBox_InstrumentName0 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Envelope0 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Waveform0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo7 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo6 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo5 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo4 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo3 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo2 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo1 As System.Windows.Forms.Label
    Friend WithEvents Label_TrackInfo0 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_TrackEnable0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_TrackEnable7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TrackEnable1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_GlobalAvailableChannels As System.Windows.Forms.ComboBox
End Class
