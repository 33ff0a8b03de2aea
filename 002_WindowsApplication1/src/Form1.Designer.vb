<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cbowma = New System.Windows.Forms.ComboBox
        Me.btnresume = New System.Windows.Forms.Button
        Me.cbobitpersample = New System.Windows.Forms.ComboBox
        Me.optwma = New System.Windows.Forms.RadioButton
        Me.cbofreq = New System.Windows.Forms.ComboBox
        Me.cboChannel = New System.Windows.Forms.ComboBox
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.optwave = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdpitchdefault = New System.Windows.Forms.Button
        Me.btnpause = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboplaybackdevice = New System.Windows.Forms.ComboBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.chkcaptureplaybackdevice = New System.Windows.Forms.CheckBox
        Me.btnStop = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chkusepitch = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtfilename = New System.Windows.Forms.TextBox
        Me.optMP3 = New System.Windows.Forms.RadioButton
        Me.FrameOutputType = New System.Windows.Forms.GroupBox
        Me.txtm4aquality = New System.Windows.Forms.TextBox
        Me.label27 = New System.Windows.Forms.Label
        Me.chkautobandwidth = New System.Windows.Forms.CheckBox
        Me.txtm4abandwidth = New System.Windows.Forms.TextBox
        Me.label26 = New System.Windows.Forms.Label
        Me.txtm4aaudiobitrate = New System.Windows.Forms.TextBox
        Me.label25 = New System.Windows.Forms.Label
        Me.optM4a = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbomp3freq = New System.Windows.Forms.ComboBox
        Me.cbomp3channel = New System.Windows.Forms.ComboBox
        Me.cbomp3bitrate = New System.Windows.Forms.ComboBox
        Me.btnrightchannel = New System.Windows.Forms.Button
        Me.btnleftchannel = New System.Windows.Forms.Button
        Me.btnbgcolor = New System.Windows.Forms.Button
        Me.NumericUpDownDivisor = New System.Windows.Forms.NumericUpDown
        Me.txtrightoffset = New System.Windows.Forms.TextBox
        Me.txtleftoffset = New System.Windows.Forms.TextBox
        Me.chkrightdown = New System.Windows.Forms.CheckBox
        Me.chkleftdown = New System.Windows.Forms.CheckBox
        Me.HScrollRight = New System.Windows.Forms.HScrollBar
        Me.Label23 = New System.Windows.Forms.Label
        Me.HScrollLeft = New System.Windows.Forms.HScrollBar
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtcaption = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkshowpopup = New System.Windows.Forms.CheckBox
        Me.txtheight = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtwidth = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txttop = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtleft = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkshowwaveform = New System.Windows.Forms.CheckBox
        Me.cboaudioinput = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.cboaudiodevice = New System.Windows.Forms.ComboBox
        Me.AxAudioCapture1 = New AxAUDIOCAPTURELib.AxAudioCapture
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrameOutputType.SuspendLayout()
        CType(Me.NumericUpDownDivisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxAudioCapture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbowma
        '
        Me.cbowma.BackColor = System.Drawing.SystemColors.Window
        Me.cbowma.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbowma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbowma.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbowma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbowma.Location = New System.Drawing.Point(64, 144)
        Me.cbowma.Name = "cbowma"
        Me.cbowma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbowma.Size = New System.Drawing.Size(337, 22)
        Me.cbowma.TabIndex = 16
        '
        'btnresume
        '
        Me.btnresume.Location = New System.Drawing.Point(382, 135)
        Me.btnresume.Name = "btnresume"
        Me.btnresume.Size = New System.Drawing.Size(108, 35)
        Me.btnresume.TabIndex = 65
        Me.btnresume.Text = "Resume"
        Me.btnresume.UseVisualStyleBackColor = True
        '
        'cbobitpersample
        '
        Me.cbobitpersample.BackColor = System.Drawing.SystemColors.Window
        Me.cbobitpersample.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbobitpersample.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobitpersample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobitpersample.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbobitpersample.Location = New System.Drawing.Point(159, 53)
        Me.cbobitpersample.Name = "cbobitpersample"
        Me.cbobitpersample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbobitpersample.Size = New System.Drawing.Size(81, 22)
        Me.cbobitpersample.TabIndex = 26
        '
        'optwma
        '
        Me.optwma.BackColor = System.Drawing.SystemColors.Control
        Me.optwma.Cursor = System.Windows.Forms.Cursors.Default
        Me.optwma.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optwma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optwma.Location = New System.Drawing.Point(16, 120)
        Me.optwma.Name = "optwma"
        Me.optwma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optwma.Size = New System.Drawing.Size(73, 17)
        Me.optwma.TabIndex = 14
        Me.optwma.TabStop = True
        Me.optwma.Text = "WMA"
        Me.optwma.UseVisualStyleBackColor = False
        '
        'cbofreq
        '
        Me.cbofreq.BackColor = System.Drawing.SystemColors.Window
        Me.cbofreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbofreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbofreq.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbofreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbofreq.Location = New System.Drawing.Point(160, 88)
        Me.cbofreq.Name = "cbofreq"
        Me.cbofreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbofreq.Size = New System.Drawing.Size(121, 22)
        Me.cbofreq.TabIndex = 13
        '
        'cboChannel
        '
        Me.cboChannel.BackColor = System.Drawing.SystemColors.Window
        Me.cboChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChannel.Location = New System.Drawing.Point(160, 24)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboChannel.Size = New System.Drawing.Size(81, 22)
        Me.cboChannel.TabIndex = 9
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(32, 56)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(232, 45)
        Me.TrackBar1.TabIndex = 32
        '
        'optwave
        '
        Me.optwave.BackColor = System.Drawing.SystemColors.Control
        Me.optwave.Checked = True
        Me.optwave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optwave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optwave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optwave.Location = New System.Drawing.Point(16, 24)
        Me.optwave.Name = "optwave"
        Me.optwave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optwave.Size = New System.Drawing.Size(57, 17)
        Me.optwave.TabIndex = 7
        Me.optwave.TabStop = True
        Me.optwave.Text = "Wave"
        Me.optwave.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(208, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 17)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Sample Per"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(376, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(25, 17)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "khz"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(24, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Channel"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Audio Bitrate"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(288, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(25, 17)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "khz"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(16, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(33, 17)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Profile"
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(56, 24)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(216, 45)
        Me.TrackBar2.TabIndex = 41
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(80, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(73, 17)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Sample Per"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(80, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(81, 17)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Bit Per Sample"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(80, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Channel"
        '
        'cmdpitchdefault
        '
        Me.cmdpitchdefault.BackColor = System.Drawing.SystemColors.Control
        Me.cmdpitchdefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdpitchdefault.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdpitchdefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdpitchdefault.Location = New System.Drawing.Point(288, 48)
        Me.cmdpitchdefault.Name = "cmdpitchdefault"
        Me.cmdpitchdefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdpitchdefault.Size = New System.Drawing.Size(89, 25)
        Me.cmdpitchdefault.TabIndex = 28
        Me.cmdpitchdefault.Text = "Restore Default"
        Me.cmdpitchdefault.UseVisualStyleBackColor = False
        '
        'btnpause
        '
        Me.btnpause.Location = New System.Drawing.Point(255, 135)
        Me.btnpause.Name = "btnpause"
        Me.btnpause.Size = New System.Drawing.Size(108, 35)
        Me.btnpause.TabIndex = 64
        Me.btnpause.Text = "Pause"
        Me.btnpause.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 12)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "Playback device"
        '
        'cboplaybackdevice
        '
        Me.cboplaybackdevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboplaybackdevice.Enabled = False
        Me.cboplaybackdevice.FormattingEnabled = True
        Me.cboplaybackdevice.Location = New System.Drawing.Point(118, 110)
        Me.cboplaybackdevice.Name = "cboplaybackdevice"
        Me.cboplaybackdevice.Size = New System.Drawing.Size(273, 20)
        Me.cboplaybackdevice.TabIndex = 62
        '
        'chkcaptureplaybackdevice
        '
        Me.chkcaptureplaybackdevice.AutoSize = True
        Me.chkcaptureplaybackdevice.Location = New System.Drawing.Point(8, 76)
        Me.chkcaptureplaybackdevice.Name = "chkcaptureplaybackdevice"
        Me.chkcaptureplaybackdevice.Size = New System.Drawing.Size(192, 16)
        Me.chkcaptureplaybackdevice.TabIndex = 61
        Me.chkcaptureplaybackdevice.Text = "Capture from Playback Device"
        Me.chkcaptureplaybackdevice.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(128, 136)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(108, 35)
        Me.btnStop.TabIndex = 60
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TrackBar2)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(21, 518)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(409, 57)
        Me.Frame2.TabIndex = 59
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Record Volume"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(33, 17)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Min"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(280, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(41, 17)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Max"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TrackBar1)
        Me.Frame1.Controls.Add(Me.cmdpitchdefault)
        Me.Frame1.Controls.Add(Me.chkusepitch)
        Me.Frame1.Controls.Add(Me.Label32)
        Me.Frame1.Controls.Add(Me.Label33)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(17, 421)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(409, 89)
        Me.Frame1.TabIndex = 58
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Pitch"
        '
        'chkusepitch
        '
        Me.chkusepitch.BackColor = System.Drawing.SystemColors.Control
        Me.chkusepitch.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkusepitch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkusepitch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkusepitch.Location = New System.Drawing.Point(8, 16)
        Me.chkusepitch.Name = "chkusepitch"
        Me.chkusepitch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkusepitch.Size = New System.Drawing.Size(73, 17)
        Me.chkusepitch.TabIndex = 27
        Me.chkusepitch.Text = "Use Pitch"
        Me.chkusepitch.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(16, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(89, 17)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "voice to man <-"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(176, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(89, 17)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "-> voice to child"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(502, 574)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(57, 17)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "Save to"
        '
        'txtfilename
        '
        Me.txtfilename.AcceptsReturn = True
        Me.txtfilename.BackColor = System.Drawing.SystemColors.Window
        Me.txtfilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfilename.Enabled = False
        Me.txtfilename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfilename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfilename.Location = New System.Drawing.Point(574, 574)
        Me.txtfilename.MaxLength = 0
        Me.txtfilename.Name = "txtfilename"
        Me.txtfilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfilename.Size = New System.Drawing.Size(361, 20)
        Me.txtfilename.TabIndex = 57
        '
        'optMP3
        '
        Me.optMP3.BackColor = System.Drawing.SystemColors.Control
        Me.optMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMP3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMP3.Location = New System.Drawing.Point(16, 176)
        Me.optMP3.Name = "optMP3"
        Me.optMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMP3.Size = New System.Drawing.Size(65, 17)
        Me.optMP3.TabIndex = 18
        Me.optMP3.TabStop = True
        Me.optMP3.Text = "MP3"
        Me.optMP3.UseVisualStyleBackColor = False
        '
        'FrameOutputType
        '
        Me.FrameOutputType.BackColor = System.Drawing.SystemColors.Control
        Me.FrameOutputType.Controls.Add(Me.txtm4aquality)
        Me.FrameOutputType.Controls.Add(Me.label27)
        Me.FrameOutputType.Controls.Add(Me.chkautobandwidth)
        Me.FrameOutputType.Controls.Add(Me.txtm4abandwidth)
        Me.FrameOutputType.Controls.Add(Me.label26)
        Me.FrameOutputType.Controls.Add(Me.txtm4aaudiobitrate)
        Me.FrameOutputType.Controls.Add(Me.label25)
        Me.FrameOutputType.Controls.Add(Me.optM4a)
        Me.FrameOutputType.Controls.Add(Me.Label15)
        Me.FrameOutputType.Controls.Add(Me.cbomp3freq)
        Me.FrameOutputType.Controls.Add(Me.cbomp3channel)
        Me.FrameOutputType.Controls.Add(Me.cbomp3bitrate)
        Me.FrameOutputType.Controls.Add(Me.optMP3)
        Me.FrameOutputType.Controls.Add(Me.cbowma)
        Me.FrameOutputType.Controls.Add(Me.cbobitpersample)
        Me.FrameOutputType.Controls.Add(Me.optwma)
        Me.FrameOutputType.Controls.Add(Me.cbofreq)
        Me.FrameOutputType.Controls.Add(Me.cboChannel)
        Me.FrameOutputType.Controls.Add(Me.optwave)
        Me.FrameOutputType.Controls.Add(Me.Label7)
        Me.FrameOutputType.Controls.Add(Me.Label8)
        Me.FrameOutputType.Controls.Add(Me.Label10)
        Me.FrameOutputType.Controls.Add(Me.Label9)
        Me.FrameOutputType.Controls.Add(Me.Label13)
        Me.FrameOutputType.Controls.Add(Me.Label14)
        Me.FrameOutputType.Controls.Add(Me.Label16)
        Me.FrameOutputType.Controls.Add(Me.Label17)
        Me.FrameOutputType.Controls.Add(Me.Label18)
        Me.FrameOutputType.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOutputType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameOutputType.Location = New System.Drawing.Point(494, 233)
        Me.FrameOutputType.Name = "FrameOutputType"
        Me.FrameOutputType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameOutputType.Size = New System.Drawing.Size(409, 331)
        Me.FrameOutputType.TabIndex = 55
        Me.FrameOutputType.TabStop = False
        Me.FrameOutputType.Text = "Output Type"
        '
        'txtm4aquality
        '
        Me.txtm4aquality.Location = New System.Drawing.Point(284, 282)
        Me.txtm4aquality.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtm4aquality.Name = "txtm4aquality"
        Me.txtm4aquality.Size = New System.Drawing.Size(80, 18)
        Me.txtm4aquality.TabIndex = 52
        Me.txtm4aquality.Text = "100"
        '
        'label27
        '
        Me.label27.BackColor = System.Drawing.SystemColors.Control
        Me.label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.label27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label27.Location = New System.Drawing.Point(198, 282)
        Me.label27.Name = "label27"
        Me.label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label27.Size = New System.Drawing.Size(80, 17)
        Me.label27.TabIndex = 51
        Me.label27.Text = "Quality (1-500)"
        '
        'chkautobandwidth
        '
        Me.chkautobandwidth.AutoSize = True
        Me.chkautobandwidth.Checked = True
        Me.chkautobandwidth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkautobandwidth.Location = New System.Drawing.Point(200, 310)
        Me.chkautobandwidth.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkautobandwidth.Name = "chkautobandwidth"
        Me.chkautobandwidth.Size = New System.Drawing.Size(32, 12)
        Me.chkautobandwidth.TabIndex = 50
        Me.chkautobandwidth.Text = "auto"
        Me.chkautobandwidth.UseVisualStyleBackColor = True
        '
        'txtm4abandwidth
        '
        Me.txtm4abandwidth.Location = New System.Drawing.Point(109, 309)
        Me.txtm4abandwidth.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtm4abandwidth.Name = "txtm4abandwidth"
        Me.txtm4abandwidth.Size = New System.Drawing.Size(80, 18)
        Me.txtm4abandwidth.TabIndex = 49
        Me.txtm4abandwidth.Text = "96000"
        '
        'label26
        '
        Me.label26.BackColor = System.Drawing.SystemColors.Control
        Me.label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.label26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label26.Location = New System.Drawing.Point(14, 310)
        Me.label26.Name = "label26"
        Me.label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label26.Size = New System.Drawing.Size(80, 17)
        Me.label26.TabIndex = 48
        Me.label26.Text = "BandWidth"
        '
        'txtm4aaudiobitrate
        '
        Me.txtm4aaudiobitrate.Location = New System.Drawing.Point(109, 284)
        Me.txtm4aaudiobitrate.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtm4aaudiobitrate.Name = "txtm4aaudiobitrate"
        Me.txtm4aaudiobitrate.Size = New System.Drawing.Size(80, 18)
        Me.txtm4aaudiobitrate.TabIndex = 47
        Me.txtm4aaudiobitrate.Text = "96000"
        '
        'label25
        '
        Me.label25.BackColor = System.Drawing.SystemColors.Control
        Me.label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label25.Location = New System.Drawing.Point(14, 287)
        Me.label25.Name = "label25"
        Me.label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label25.Size = New System.Drawing.Size(80, 17)
        Me.label25.TabIndex = 46
        Me.label25.Text = "Audio Bitrate"
        '
        'optM4a
        '
        Me.optM4a.AutoSize = True
        Me.optM4a.Location = New System.Drawing.Point(13, 266)
        Me.optM4a.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.optM4a.Name = "optM4a"
        Me.optM4a.Size = New System.Drawing.Size(30, 12)
        Me.optM4a.TabIndex = 38
        Me.optM4a.TabStop = True
        Me.optM4a.Text = "M4a"
        Me.optM4a.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(184, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 24)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "bps"
        '
        'cbomp3freq
        '
        Me.cbomp3freq.BackColor = System.Drawing.SystemColors.Window
        Me.cbomp3freq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbomp3freq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomp3freq.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomp3freq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbomp3freq.Location = New System.Drawing.Point(280, 200)
        Me.cbomp3freq.Name = "cbomp3freq"
        Me.cbomp3freq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbomp3freq.Size = New System.Drawing.Size(89, 22)
        Me.cbomp3freq.TabIndex = 34
        '
        'cbomp3channel
        '
        Me.cbomp3channel.BackColor = System.Drawing.SystemColors.Window
        Me.cbomp3channel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbomp3channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomp3channel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomp3channel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbomp3channel.Location = New System.Drawing.Point(104, 200)
        Me.cbomp3channel.Name = "cbomp3channel"
        Me.cbomp3channel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbomp3channel.Size = New System.Drawing.Size(81, 22)
        Me.cbomp3channel.TabIndex = 32
        '
        'cbomp3bitrate
        '
        Me.cbomp3bitrate.BackColor = System.Drawing.SystemColors.Window
        Me.cbomp3bitrate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbomp3bitrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomp3bitrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomp3bitrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbomp3bitrate.Location = New System.Drawing.Point(104, 232)
        Me.cbomp3bitrate.Name = "cbomp3bitrate"
        Me.cbomp3bitrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbomp3bitrate.Size = New System.Drawing.Size(80, 22)
        Me.cbomp3bitrate.TabIndex = 23
        '
        'btnrightchannel
        '
        Me.btnrightchannel.Location = New System.Drawing.Point(323, 118)
        Me.btnrightchannel.Name = "btnrightchannel"
        Me.btnrightchannel.Size = New System.Drawing.Size(135, 27)
        Me.btnrightchannel.TabIndex = 25
        Me.btnrightchannel.Text = "Right Channel Color"
        Me.btnrightchannel.UseVisualStyleBackColor = True
        '
        'btnleftchannel
        '
        Me.btnleftchannel.Location = New System.Drawing.Point(323, 84)
        Me.btnleftchannel.Name = "btnleftchannel"
        Me.btnleftchannel.Size = New System.Drawing.Size(135, 27)
        Me.btnleftchannel.TabIndex = 24
        Me.btnleftchannel.Text = "Left Channel Color"
        Me.btnleftchannel.UseVisualStyleBackColor = True
        '
        'btnbgcolor
        '
        Me.btnbgcolor.Location = New System.Drawing.Point(197, 84)
        Me.btnbgcolor.Name = "btnbgcolor"
        Me.btnbgcolor.Size = New System.Drawing.Size(120, 27)
        Me.btnbgcolor.TabIndex = 23
        Me.btnbgcolor.Text = "Background Color"
        Me.btnbgcolor.UseVisualStyleBackColor = True
        '
        'NumericUpDownDivisor
        '
        Me.NumericUpDownDivisor.Location = New System.Drawing.Point(145, 155)
        Me.NumericUpDownDivisor.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownDivisor.Name = "NumericUpDownDivisor"
        Me.NumericUpDownDivisor.Size = New System.Drawing.Size(52, 21)
        Me.NumericUpDownDivisor.TabIndex = 22
        '
        'txtrightoffset
        '
        Me.txtrightoffset.Location = New System.Drawing.Point(409, 214)
        Me.txtrightoffset.Name = "txtrightoffset"
        Me.txtrightoffset.Size = New System.Drawing.Size(64, 21)
        Me.txtrightoffset.TabIndex = 21
        Me.txtrightoffset.Text = "0"
        '
        'txtleftoffset
        '
        Me.txtleftoffset.Location = New System.Drawing.Point(409, 179)
        Me.txtleftoffset.Name = "txtleftoffset"
        Me.txtleftoffset.Size = New System.Drawing.Size(64, 21)
        Me.txtleftoffset.TabIndex = 20
        Me.txtleftoffset.Text = "0"
        '
        'chkrightdown
        '
        Me.chkrightdown.AutoSize = True
        Me.chkrightdown.Location = New System.Drawing.Point(279, 217)
        Me.chkrightdown.Name = "chkrightdown"
        Me.chkrightdown.Size = New System.Drawing.Size(108, 16)
        Me.chkrightdown.TabIndex = 19
        Me.chkrightdown.Text = "Down Direction"
        Me.chkrightdown.UseVisualStyleBackColor = True
        '
        'chkleftdown
        '
        Me.chkleftdown.AutoSize = True
        Me.chkleftdown.Location = New System.Drawing.Point(279, 184)
        Me.chkleftdown.Name = "chkleftdown"
        Me.chkleftdown.Size = New System.Drawing.Size(108, 16)
        Me.chkleftdown.TabIndex = 18
        Me.chkleftdown.Text = "Down Direction"
        Me.chkleftdown.UseVisualStyleBackColor = True
        '
        'HScrollRight
        '
        Me.HScrollRight.Location = New System.Drawing.Point(145, 218)
        Me.HScrollRight.Maximum = 1024
        Me.HScrollRight.Name = "HScrollRight"
        Me.HScrollRight.Size = New System.Drawing.Size(124, 17)
        Me.HScrollRight.TabIndex = 17
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 218)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 12)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Right Channel Offset"
        '
        'HScrollLeft
        '
        Me.HScrollLeft.Location = New System.Drawing.Point(145, 185)
        Me.HScrollLeft.Maximum = 1024
        Me.HScrollLeft.Name = "HScrollLeft"
        Me.HScrollLeft.Size = New System.Drawing.Size(124, 17)
        Me.HScrollLeft.TabIndex = 15
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 185)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(119, 12)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Left Channel Offset"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnrightchannel)
        Me.GroupBox1.Controls.Add(Me.btnleftchannel)
        Me.GroupBox1.Controls.Add(Me.btnbgcolor)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownDivisor)
        Me.GroupBox1.Controls.Add(Me.txtrightoffset)
        Me.GroupBox1.Controls.Add(Me.txtleftoffset)
        Me.GroupBox1.Controls.Add(Me.chkrightdown)
        Me.GroupBox1.Controls.Add(Me.chkleftdown)
        Me.GroupBox1.Controls.Add(Me.HScrollRight)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.HScrollLeft)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtcaption)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkshowpopup)
        Me.GroupBox1.Controls.Add(Me.txtheight)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtwidth)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txttop)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtleft)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkshowwaveform)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 177)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 238)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Wave Window"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Divisor"
        '
        'txtcaption
        '
        Me.txtcaption.Location = New System.Drawing.Point(64, 115)
        Me.txtcaption.Name = "txtcaption"
        Me.txtcaption.Size = New System.Drawing.Size(127, 21)
        Me.txtcaption.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Caption"
        '
        'chkshowpopup
        '
        Me.chkshowpopup.AutoSize = True
        Me.chkshowpopup.Location = New System.Drawing.Point(9, 84)
        Me.chkshowpopup.Name = "chkshowpopup"
        Me.chkshowpopup.Size = New System.Drawing.Size(84, 16)
        Me.chkshowpopup.TabIndex = 9
        Me.chkshowpopup.Text = "Show Popup"
        Me.chkshowpopup.UseVisualStyleBackColor = True
        '
        'txtheight
        '
        Me.txtheight.Location = New System.Drawing.Point(349, 45)
        Me.txtheight.Name = "txtheight"
        Me.txtheight.Size = New System.Drawing.Size(39, 21)
        Me.txtheight.TabIndex = 8
        Me.txtheight.Text = "240"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(305, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Height"
        '
        'txtwidth
        '
        Me.txtwidth.Location = New System.Drawing.Point(253, 45)
        Me.txtwidth.Name = "txtwidth"
        Me.txtwidth.Size = New System.Drawing.Size(39, 21)
        Me.txtwidth.TabIndex = 6
        Me.txtwidth.Text = "320"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(209, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Width"
        '
        'txttop
        '
        Me.txttop.Location = New System.Drawing.Point(152, 45)
        Me.txttop.Name = "txttop"
        Me.txttop.Size = New System.Drawing.Size(39, 21)
        Me.txttop.TabIndex = 4
        Me.txttop.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(108, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Top"
        '
        'txtleft
        '
        Me.txtleft.Location = New System.Drawing.Point(55, 45)
        Me.txtleft.Name = "txtleft"
        Me.txtleft.Size = New System.Drawing.Size(39, 21)
        Me.txtleft.TabIndex = 2
        Me.txtleft.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Left"
        '
        'chkshowwaveform
        '
        Me.chkshowwaveform.AutoSize = True
        Me.chkshowwaveform.Checked = True
        Me.chkshowwaveform.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkshowwaveform.Location = New System.Drawing.Point(9, 19)
        Me.chkshowwaveform.Name = "chkshowwaveform"
        Me.chkshowwaveform.Size = New System.Drawing.Size(108, 16)
        Me.chkshowwaveform.TabIndex = 0
        Me.chkshowwaveform.Text = "Show Wave Form"
        Me.chkshowwaveform.UseVisualStyleBackColor = True
        '
        'cboaudioinput
        '
        Me.cboaudioinput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaudioinput.FormattingEnabled = True
        Me.cboaudioinput.Location = New System.Drawing.Point(118, 41)
        Me.cboaudioinput.Name = "cboaudioinput"
        Me.cboaudioinput.Size = New System.Drawing.Size(227, 20)
        Me.cboaudioinput.TabIndex = 51
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(-2, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 12)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Audio Input pin"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(-2, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Audio Device"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(505, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(567, 206)
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(21, 135)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(92, 37)
        Me.btnStart.TabIndex = 53
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'cboaudiodevice
        '
        Me.cboaudiodevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaudiodevice.FormattingEnabled = True
        Me.cboaudiodevice.Location = New System.Drawing.Point(118, 5)
        Me.cboaudiodevice.Name = "cboaudiodevice"
        Me.cboaudiodevice.Size = New System.Drawing.Size(227, 20)
        Me.cboaudiodevice.TabIndex = 48
        '
        'AxAudioCapture1
        '
        Me.AxAudioCapture1.Enabled = True
        Me.AxAudioCapture1.Location = New System.Drawing.Point(362, 5)
        Me.AxAudioCapture1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.AxAudioCapture1.Name = "AxAudioCapture1"
        Me.AxAudioCapture1.OcxState = CType(resources.GetObject("AxAudioCapture1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAudioCapture1.Size = New System.Drawing.Size(128, 87)
        Me.AxAudioCapture1.TabIndex = 66
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1097, 634)
        Me.Controls.Add(Me.AxAudioCapture1)
        Me.Controls.Add(Me.btnresume)
        Me.Controls.Add(Me.btnpause)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cboplaybackdevice)
        Me.Controls.Add(Me.chkcaptureplaybackdevice)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtfilename)
        Me.Controls.Add(Me.FrameOutputType)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboaudioinput)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.cboaudiodevice)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrameOutputType.ResumeLayout(False)
        Me.FrameOutputType.PerformLayout()
        CType(Me.NumericUpDownDivisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxAudioCapture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cbowma As System.Windows.Forms.ComboBox
    Friend WithEvents btnresume As System.Windows.Forms.Button
    Public WithEvents cbobitpersample As System.Windows.Forms.ComboBox
    Public WithEvents optwma As System.Windows.Forms.RadioButton
    Public WithEvents cbofreq As System.Windows.Forms.ComboBox
    Public WithEvents cboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Public WithEvents optwave As System.Windows.Forms.RadioButton
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents cmdpitchdefault As System.Windows.Forms.Button
    Friend WithEvents btnpause As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboplaybackdevice As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents chkcaptureplaybackdevice As System.Windows.Forms.CheckBox
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkusepitch As System.Windows.Forms.CheckBox
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents txtfilename As System.Windows.Forms.TextBox
    Public WithEvents optMP3 As System.Windows.Forms.RadioButton
    Public WithEvents FrameOutputType As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents cbomp3freq As System.Windows.Forms.ComboBox
    Public WithEvents cbomp3channel As System.Windows.Forms.ComboBox
    Public WithEvents cbomp3bitrate As System.Windows.Forms.ComboBox
    Friend WithEvents btnrightchannel As System.Windows.Forms.Button
    Friend WithEvents btnleftchannel As System.Windows.Forms.Button
    Friend WithEvents btnbgcolor As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownDivisor As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtrightoffset As System.Windows.Forms.TextBox
    Friend WithEvents txtleftoffset As System.Windows.Forms.TextBox
    Friend WithEvents chkrightdown As System.Windows.Forms.CheckBox
    Friend WithEvents chkleftdown As System.Windows.Forms.CheckBox
    Friend WithEvents HScrollRight As System.Windows.Forms.HScrollBar
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents HScrollLeft As System.Windows.Forms.HScrollBar
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcaption As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkshowpopup As System.Windows.Forms.CheckBox
    Friend WithEvents txtheight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwidth As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttop As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtleft As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkshowwaveform As System.Windows.Forms.CheckBox
    Friend WithEvents cboaudioinput As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents cboaudiodevice As System.Windows.Forms.ComboBox
    Friend WithEvents AxAudioCapture1 As AxAUDIOCAPTURELib.AxAudioCapture
    Private WithEvents txtm4aquality As System.Windows.Forms.TextBox
    Public WithEvents label27 As System.Windows.Forms.Label
    Private WithEvents chkautobandwidth As System.Windows.Forms.CheckBox
    Private WithEvents txtm4abandwidth As System.Windows.Forms.TextBox
    Public WithEvents label26 As System.Windows.Forms.Label
    Private WithEvents txtm4aaudiobitrate As System.Windows.Forms.TextBox
    Public WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents optM4a As System.Windows.Forms.RadioButton


End Class
