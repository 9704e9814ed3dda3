Partial Class Oscilloscope
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Oscilloscope))
        Me.DataPlot1 = New ScottPlot.FormsPlot()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.RenderRate = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SampleRate = New System.Windows.Forms.TextBox()
        Me.LogVisibilityCheck = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RefreshAuto = New System.Windows.Forms.CheckBox()
        Me.ClearOsc = New System.Windows.Forms.Button()
        Me.AutoScale = New System.Windows.Forms.Button()
        Me.StartOsc = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.TrackerSel = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Chmin4 = New System.Windows.Forms.TextBox()
        Me.Chmax4 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.CustomInterval = New System.Windows.Forms.Panel()
        Me.MinX = New System.Windows.Forms.TextBox()
        Me.CustomXEnter = New System.Windows.Forms.Button()
        Me.MaxX = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Timeinterval = New System.Windows.Forms.ComboBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Chmin3 = New System.Windows.Forms.TextBox()
        Me.Chmax3 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Chmin2 = New System.Windows.Forms.TextBox()
        Me.Chmax2 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Chmin1 = New System.Windows.Forms.TextBox()
        Me.Chmax1 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bind43 = New System.Windows.Forms.Button()
        Me.bind42 = New System.Windows.Forms.Button()
        Me.bind41 = New System.Windows.Forms.Button()
        Me.ActCh4 = New System.Windows.Forms.CheckBox()
        Me.ChanSel4 = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bind34 = New System.Windows.Forms.Button()
        Me.bind32 = New System.Windows.Forms.Button()
        Me.bind31 = New System.Windows.Forms.Button()
        Me.ActCh3 = New System.Windows.Forms.CheckBox()
        Me.ChanSel3 = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bind24 = New System.Windows.Forms.Button()
        Me.bind23 = New System.Windows.Forms.Button()
        Me.bind21 = New System.Windows.Forms.Button()
        Me.ActCh2 = New System.Windows.Forms.CheckBox()
        Me.ChanSel2 = New System.Windows.Forms.ComboBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bind14 = New System.Windows.Forms.Button()
        Me.bind13 = New System.Windows.Forms.Button()
        Me.bind12 = New System.Windows.Forms.Button()
        Me.ActCh1 = New System.Windows.Forms.CheckBox()
        Me.ChanSel1 = New System.Windows.Forms.ComboBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.CustomInterval.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataPlot1
        '
        Me.DataPlot1.BackColor = System.Drawing.Color.Transparent
        Me.DataPlot1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPlot1.Location = New System.Drawing.Point(0, 0)
        Me.DataPlot1.Name = "DataPlot1"
        Me.DataPlot1.Size = New System.Drawing.Size(1404, 345)
        Me.DataPlot1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.RenderRate)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.SampleRate)
        Me.Panel1.Controls.Add(Me.LogVisibilityCheck)
        Me.Panel1.Controls.Add(Me.Panel15)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 345)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1404, 241)
        Me.Panel1.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(800, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Rendering rate:"
        '
        'RenderRate
        '
        Me.RenderRate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RenderRate.Location = New System.Drawing.Point(885, 4)
        Me.RenderRate.MaxLength = 5
        Me.RenderRate.Name = "RenderRate"
        Me.RenderRate.ReadOnly = True
        Me.RenderRate.Size = New System.Drawing.Size(136, 20)
        Me.RenderRate.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1048, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Sampling rate:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SampleRate
        '
        Me.SampleRate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SampleRate.Location = New System.Drawing.Point(1127, 4)
        Me.SampleRate.MaxLength = 5
        Me.SampleRate.Name = "SampleRate"
        Me.SampleRate.ReadOnly = True
        Me.SampleRate.Size = New System.Drawing.Size(136, 20)
        Me.SampleRate.TabIndex = 12
        '
        'LogVisibilityCheck
        '
        Me.LogVisibilityCheck.AutoSize = True
        Me.LogVisibilityCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogVisibilityCheck.Location = New System.Drawing.Point(11, 6)
        Me.LogVisibilityCheck.Name = "LogVisibilityCheck"
        Me.LogVisibilityCheck.Size = New System.Drawing.Size(94, 17)
        Me.LogVisibilityCheck.TabIndex = 11
        Me.LogVisibilityCheck.Text = "Log not visible"
        Me.LogVisibilityCheck.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.AutoScroll = True
        Me.Panel15.Controls.Add(Me.Panel3)
        Me.Panel15.Controls.Add(Me.Panel5)
        Me.Panel15.Controls.Add(Me.Panel4)
        Me.Panel15.Location = New System.Drawing.Point(0, 27)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1402, 209)
        Me.Panel15.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.RefreshAuto)
        Me.Panel3.Controls.Add(Me.ClearOsc)
        Me.Panel3.Controls.Add(Me.AutoScale)
        Me.Panel3.Controls.Add(Me.StartOsc)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.MaximumSize = New System.Drawing.Size(286, 195)
        Me.Panel3.MinimumSize = New System.Drawing.Size(286, 195)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(286, 195)
        Me.Panel3.TabIndex = 7
        '
        'RefreshAuto
        '
        Me.RefreshAuto.AutoSize = True
        Me.RefreshAuto.Checked = True
        Me.RefreshAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RefreshAuto.Location = New System.Drawing.Point(260, 91)
        Me.RefreshAuto.Name = "RefreshAuto"
        Me.RefreshAuto.Size = New System.Drawing.Size(15, 14)
        Me.RefreshAuto.TabIndex = 4
        Me.RefreshAuto.UseVisualStyleBackColor = True
        Me.RefreshAuto.Visible = False
        '
        'ClearOsc
        '
        Me.ClearOsc.Location = New System.Drawing.Point(-3, 130)
        Me.ClearOsc.Name = "ClearOsc"
        Me.ClearOsc.Size = New System.Drawing.Size(291, 65)
        Me.ClearOsc.TabIndex = 3
        Me.ClearOsc.Text = "Clear chart"
        Me.ClearOsc.UseVisualStyleBackColor = True
        '
        'AutoScale
        '
        Me.AutoScale.Location = New System.Drawing.Point(-4, 65)
        Me.AutoScale.Name = "AutoScale"
        Me.AutoScale.Size = New System.Drawing.Size(291, 65)
        Me.AutoScale.TabIndex = 1
        Me.AutoScale.Text = "Auto-scale"
        Me.AutoScale.UseVisualStyleBackColor = True
        '
        'StartOsc
        '
        Me.StartOsc.Location = New System.Drawing.Point(-3, 0)
        Me.StartOsc.Name = "StartOsc"
        Me.StartOsc.Size = New System.Drawing.Size(291, 65)
        Me.StartOsc.TabIndex = 0
        Me.StartOsc.Text = "Start"
        Me.StartOsc.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Panel16)
        Me.Panel5.Controls.Add(Me.Panel13)
        Me.Panel5.Controls.Add(Me.Panel12)
        Me.Panel5.Controls.Add(Me.Panel11)
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Location = New System.Drawing.Point(616, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(783, 195)
        Me.Panel5.TabIndex = 9
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.TrackerSel)
        Me.Panel16.Controls.Add(Me.Label19)
        Me.Panel16.Controls.Add(Me.Button1)
        Me.Panel16.Location = New System.Drawing.Point(650, 0)
        Me.Panel16.MaximumSize = New System.Drawing.Size(125, 193)
        Me.Panel16.MinimumSize = New System.Drawing.Size(125, 193)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(125, 193)
        Me.Panel16.TabIndex = 10
        Me.Panel16.Visible = False
        '
        'TrackerSel
        '
        Me.TrackerSel.FormattingEnabled = True
        Me.TrackerSel.Items.AddRange(New Object() {"Disabled", "1", "2", "3", "4"})
        Me.TrackerSel.Location = New System.Drawing.Point(5, 53)
        Me.TrackerSel.Name = "TrackerSel"
        Me.TrackerSel.Size = New System.Drawing.Size(113, 21)
        Me.TrackerSel.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Select channel:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(-1, -2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 36)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Tracker"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label11)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.Chmin4)
        Me.Panel13.Controls.Add(Me.Chmax4)
        Me.Panel13.Controls.Add(Me.Button8)
        Me.Panel13.Location = New System.Drawing.Point(371, 0)
        Me.Panel13.MaximumSize = New System.Drawing.Size(125, 193)
        Me.Panel13.MinimumSize = New System.Drawing.Size(125, 193)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(125, 193)
        Me.Panel13.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Min"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(47, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Max"
        '
        'Chmin4
        '
        Me.Chmin4.Location = New System.Drawing.Point(17, 113)
        Me.Chmin4.MaxLength = 10
        Me.Chmin4.Name = "Chmin4"
        Me.Chmin4.Size = New System.Drawing.Size(90, 20)
        Me.Chmin4.TabIndex = 5
        Me.Chmin4.Text = "0"
        '
        'Chmax4
        '
        Me.Chmax4.Location = New System.Drawing.Point(17, 62)
        Me.Chmax4.MaxLength = 10
        Me.Chmax4.Name = "Chmax4"
        Me.Chmax4.Size = New System.Drawing.Size(90, 20)
        Me.Chmax4.TabIndex = 4
        Me.Chmax4.Text = "0"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.ForestGreen
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button8.Location = New System.Drawing.Point(-1, -2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(125, 36)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Channel 4"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.CustomInterval)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Controls.Add(Me.Timeinterval)
        Me.Panel12.Controls.Add(Me.Button9)
        Me.Panel12.Location = New System.Drawing.Point(495, 0)
        Me.Panel12.MaximumSize = New System.Drawing.Size(200, 193)
        Me.Panel12.MinimumSize = New System.Drawing.Size(155, 193)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(156, 193)
        Me.Panel12.TabIndex = 7
        '
        'CustomInterval
        '
        Me.CustomInterval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomInterval.Controls.Add(Me.MinX)
        Me.CustomInterval.Controls.Add(Me.CustomXEnter)
        Me.CustomInterval.Controls.Add(Me.MaxX)
        Me.CustomInterval.Controls.Add(Me.Label14)
        Me.CustomInterval.Controls.Add(Me.Label13)
        Me.CustomInterval.Location = New System.Drawing.Point(9, 78)
        Me.CustomInterval.Name = "CustomInterval"
        Me.CustomInterval.Size = New System.Drawing.Size(141, 106)
        Me.CustomInterval.TabIndex = 15
        Me.CustomInterval.Visible = False
        '
        'MinX
        '
        Me.MinX.Location = New System.Drawing.Point(25, 54)
        Me.MinX.MaxLength = 10
        Me.MinX.Name = "MinX"
        Me.MinX.Size = New System.Drawing.Size(90, 20)
        Me.MinX.TabIndex = 5
        Me.MinX.Text = "0"
        '
        'CustomXEnter
        '
        Me.CustomXEnter.Location = New System.Drawing.Point(25, 79)
        Me.CustomXEnter.Name = "CustomXEnter"
        Me.CustomXEnter.Size = New System.Drawing.Size(92, 23)
        Me.CustomXEnter.TabIndex = 14
        Me.CustomXEnter.Text = "Confirm"
        Me.CustomXEnter.UseVisualStyleBackColor = True
        '
        'MaxX
        '
        Me.MaxX.Location = New System.Drawing.Point(25, 17)
        Me.MaxX.MaxLength = 10
        Me.MaxX.Name = "MaxX"
        Me.MaxX.Size = New System.Drawing.Size(90, 20)
        Me.MaxX.TabIndex = 4
        Me.MaxX.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(57, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Max"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(58, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Min"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Interval:"
        '
        'Timeinterval
        '
        Me.Timeinterval.FormattingEnabled = True
        Me.Timeinterval.Location = New System.Drawing.Point(9, 53)
        Me.Timeinterval.Name = "Timeinterval"
        Me.Timeinterval.Size = New System.Drawing.Size(140, 21)
        Me.Timeinterval.TabIndex = 6
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button9.Location = New System.Drawing.Point(-1, -2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(156, 36)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "X axis"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Chmin3)
        Me.Panel11.Controls.Add(Me.Chmax3)
        Me.Panel11.Controls.Add(Me.Button7)
        Me.Panel11.Location = New System.Drawing.Point(247, 0)
        Me.Panel11.MaximumSize = New System.Drawing.Size(125, 193)
        Me.Panel11.MinimumSize = New System.Drawing.Size(125, 193)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(125, 193)
        Me.Panel11.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Min"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(47, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Max"
        '
        'Chmin3
        '
        Me.Chmin3.Location = New System.Drawing.Point(17, 113)
        Me.Chmin3.MaxLength = 10
        Me.Chmin3.Name = "Chmin3"
        Me.Chmin3.Size = New System.Drawing.Size(90, 20)
        Me.Chmin3.TabIndex = 5
        Me.Chmin3.Text = "0"
        '
        'Chmax3
        '
        Me.Chmax3.Location = New System.Drawing.Point(17, 62)
        Me.Chmax3.MaxLength = 10
        Me.Chmax3.Name = "Chmax3"
        Me.Chmax3.Size = New System.Drawing.Size(90, 20)
        Me.Chmax3.TabIndex = 4
        Me.Chmax3.Text = "0"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Blue
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button7.Location = New System.Drawing.Point(-1, -2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(125, 36)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Channel 3"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.Controls.Add(Me.Chmin2)
        Me.Panel10.Controls.Add(Me.Chmax2)
        Me.Panel10.Controls.Add(Me.Button6)
        Me.Panel10.Location = New System.Drawing.Point(123, 0)
        Me.Panel10.MaximumSize = New System.Drawing.Size(125, 193)
        Me.Panel10.MinimumSize = New System.Drawing.Size(125, 193)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(125, 193)
        Me.Panel10.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(47, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Min"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(47, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Max"
        '
        'Chmin2
        '
        Me.Chmin2.Location = New System.Drawing.Point(17, 113)
        Me.Chmin2.MaxLength = 10
        Me.Chmin2.Name = "Chmin2"
        Me.Chmin2.Size = New System.Drawing.Size(90, 20)
        Me.Chmin2.TabIndex = 5
        Me.Chmin2.Text = "0"
        '
        'Chmax2
        '
        Me.Chmax2.Location = New System.Drawing.Point(17, 62)
        Me.Chmax2.MaxLength = 10
        Me.Chmax2.Name = "Chmax2"
        Me.Chmax2.Size = New System.Drawing.Size(90, 20)
        Me.Chmax2.TabIndex = 4
        Me.Chmax2.Text = "0"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DarkOrange
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button6.Location = New System.Drawing.Point(-1, -2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(125, 36)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Channel 2"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Chmin1)
        Me.Panel2.Controls.Add(Me.Chmax1)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Location = New System.Drawing.Point(-1, 0)
        Me.Panel2.MaximumSize = New System.Drawing.Size(125, 193)
        Me.Panel2.MinimumSize = New System.Drawing.Size(125, 193)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 193)
        Me.Panel2.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(47, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Min"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Max"
        '
        'Chmin1
        '
        Me.Chmin1.Location = New System.Drawing.Point(17, 113)
        Me.Chmin1.MaxLength = 10
        Me.Chmin1.Name = "Chmin1"
        Me.Chmin1.Size = New System.Drawing.Size(90, 20)
        Me.Chmin1.TabIndex = 3
        Me.Chmin1.Text = "0"
        '
        'Chmax1
        '
        Me.Chmax1.Location = New System.Drawing.Point(17, 62)
        Me.Chmax1.MaxLength = 10
        Me.Chmax1.Name = "Chmax1"
        Me.Chmax1.Size = New System.Drawing.Size(90, 20)
        Me.Chmax1.TabIndex = 2
        Me.Chmax1.Text = "0"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button5.Location = New System.Drawing.Point(-1, -2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(125, 36)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Channel 1"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Location = New System.Drawing.Point(290, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(322, 195)
        Me.Panel4.TabIndex = 8
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.bind43)
        Me.Panel9.Controls.Add(Me.bind42)
        Me.Panel9.Controls.Add(Me.bind41)
        Me.Panel9.Controls.Add(Me.ActCh4)
        Me.Panel9.Controls.Add(Me.ChanSel4)
        Me.Panel9.Location = New System.Drawing.Point(159, 97)
        Me.Panel9.MaximumSize = New System.Drawing.Size(160, 97)
        Me.Panel9.MinimumSize = New System.Drawing.Size(160, 97)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(160, 97)
        Me.Panel9.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Bind to CH:"
        '
        'bind43
        '
        Me.bind43.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind43.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind43.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind43.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind43.Location = New System.Drawing.Point(123, 64)
        Me.bind43.Name = "bind43"
        Me.bind43.Size = New System.Drawing.Size(28, 28)
        Me.bind43.TabIndex = 7
        Me.bind43.Text = "3"
        Me.bind43.UseVisualStyleBackColor = False
        '
        'bind42
        '
        Me.bind42.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind42.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind42.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind42.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind42.Location = New System.Drawing.Point(83, 64)
        Me.bind42.Name = "bind42"
        Me.bind42.Size = New System.Drawing.Size(28, 28)
        Me.bind42.TabIndex = 6
        Me.bind42.Text = "2"
        Me.bind42.UseVisualStyleBackColor = False
        '
        'bind41
        '
        Me.bind41.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind41.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind41.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind41.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind41.Location = New System.Drawing.Point(43, 64)
        Me.bind41.Name = "bind41"
        Me.bind41.Size = New System.Drawing.Size(28, 28)
        Me.bind41.TabIndex = 5
        Me.bind41.Text = "1"
        Me.bind41.UseVisualStyleBackColor = False
        '
        'ActCh4
        '
        Me.ActCh4.AutoSize = True
        Me.ActCh4.Location = New System.Drawing.Point(3, 3)
        Me.ActCh4.Name = "ActCh4"
        Me.ActCh4.Size = New System.Drawing.Size(74, 17)
        Me.ActCh4.TabIndex = 2
        Me.ActCh4.Text = "Channel 4"
        Me.ActCh4.UseVisualStyleBackColor = True
        '
        'ChanSel4
        '
        Me.ChanSel4.FormattingEnabled = True
        Me.ChanSel4.Location = New System.Drawing.Point(4, 20)
        Me.ChanSel4.Name = "ChanSel4"
        Me.ChanSel4.Size = New System.Drawing.Size(147, 21)
        Me.ChanSel4.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.bind34)
        Me.Panel8.Controls.Add(Me.bind32)
        Me.Panel8.Controls.Add(Me.bind31)
        Me.Panel8.Controls.Add(Me.ActCh3)
        Me.Panel8.Controls.Add(Me.ChanSel3)
        Me.Panel8.Location = New System.Drawing.Point(-2, 97)
        Me.Panel8.MaximumSize = New System.Drawing.Size(160, 97)
        Me.Panel8.MinimumSize = New System.Drawing.Size(160, 97)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(160, 97)
        Me.Panel8.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Bind to CH:"
        '
        'bind34
        '
        Me.bind34.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind34.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind34.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind34.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind34.Location = New System.Drawing.Point(123, 64)
        Me.bind34.Name = "bind34"
        Me.bind34.Size = New System.Drawing.Size(28, 28)
        Me.bind34.TabIndex = 7
        Me.bind34.Text = "4"
        Me.bind34.UseVisualStyleBackColor = False
        '
        'bind32
        '
        Me.bind32.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind32.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind32.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind32.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind32.Location = New System.Drawing.Point(83, 64)
        Me.bind32.Name = "bind32"
        Me.bind32.Size = New System.Drawing.Size(28, 28)
        Me.bind32.TabIndex = 6
        Me.bind32.Text = "2"
        Me.bind32.UseVisualStyleBackColor = False
        '
        'bind31
        '
        Me.bind31.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind31.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind31.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind31.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind31.Location = New System.Drawing.Point(43, 64)
        Me.bind31.Name = "bind31"
        Me.bind31.Size = New System.Drawing.Size(28, 28)
        Me.bind31.TabIndex = 5
        Me.bind31.Text = "1"
        Me.bind31.UseVisualStyleBackColor = False
        '
        'ActCh3
        '
        Me.ActCh3.AutoSize = True
        Me.ActCh3.Location = New System.Drawing.Point(3, 3)
        Me.ActCh3.Name = "ActCh3"
        Me.ActCh3.Size = New System.Drawing.Size(74, 17)
        Me.ActCh3.TabIndex = 2
        Me.ActCh3.Text = "Channel 3"
        Me.ActCh3.UseVisualStyleBackColor = True
        '
        'ChanSel3
        '
        Me.ChanSel3.FormattingEnabled = True
        Me.ChanSel3.Location = New System.Drawing.Point(4, 20)
        Me.ChanSel3.Name = "ChanSel3"
        Me.ChanSel3.Size = New System.Drawing.Size(147, 21)
        Me.ChanSel3.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.bind24)
        Me.Panel7.Controls.Add(Me.bind23)
        Me.Panel7.Controls.Add(Me.bind21)
        Me.Panel7.Controls.Add(Me.ActCh2)
        Me.Panel7.Controls.Add(Me.ChanSel2)
        Me.Panel7.Location = New System.Drawing.Point(159, -2)
        Me.Panel7.MaximumSize = New System.Drawing.Size(160, 98)
        Me.Panel7.MinimumSize = New System.Drawing.Size(160, 98)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(160, 98)
        Me.Panel7.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Bind to CH:"
        '
        'bind24
        '
        Me.bind24.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind24.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind24.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind24.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind24.Location = New System.Drawing.Point(123, 64)
        Me.bind24.Name = "bind24"
        Me.bind24.Size = New System.Drawing.Size(28, 28)
        Me.bind24.TabIndex = 7
        Me.bind24.Text = "4"
        Me.bind24.UseVisualStyleBackColor = False
        '
        'bind23
        '
        Me.bind23.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind23.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind23.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind23.Location = New System.Drawing.Point(83, 64)
        Me.bind23.Name = "bind23"
        Me.bind23.Size = New System.Drawing.Size(28, 28)
        Me.bind23.TabIndex = 6
        Me.bind23.Text = "3"
        Me.bind23.UseVisualStyleBackColor = False
        '
        'bind21
        '
        Me.bind21.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind21.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind21.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind21.Location = New System.Drawing.Point(43, 64)
        Me.bind21.Name = "bind21"
        Me.bind21.Size = New System.Drawing.Size(28, 28)
        Me.bind21.TabIndex = 5
        Me.bind21.Text = "1"
        Me.bind21.UseVisualStyleBackColor = False
        '
        'ActCh2
        '
        Me.ActCh2.AutoSize = True
        Me.ActCh2.Location = New System.Drawing.Point(3, 3)
        Me.ActCh2.Name = "ActCh2"
        Me.ActCh2.Size = New System.Drawing.Size(74, 17)
        Me.ActCh2.TabIndex = 2
        Me.ActCh2.Text = "Channel 2"
        Me.ActCh2.UseVisualStyleBackColor = True
        '
        'ChanSel2
        '
        Me.ChanSel2.FormattingEnabled = True
        Me.ChanSel2.Location = New System.Drawing.Point(4, 20)
        Me.ChanSel2.Name = "ChanSel2"
        Me.ChanSel2.Size = New System.Drawing.Size(147, 21)
        Me.ChanSel2.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.bind14)
        Me.Panel6.Controls.Add(Me.bind13)
        Me.Panel6.Controls.Add(Me.bind12)
        Me.Panel6.Controls.Add(Me.ActCh1)
        Me.Panel6.Controls.Add(Me.ChanSel1)
        Me.Panel6.Location = New System.Drawing.Point(-2, -2)
        Me.Panel6.MaximumSize = New System.Drawing.Size(160, 98)
        Me.Panel6.MinimumSize = New System.Drawing.Size(160, 98)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(160, 98)
        Me.Panel6.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Bind to CH:"
        '
        'bind14
        '
        Me.bind14.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind14.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind14.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind14.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind14.Location = New System.Drawing.Point(123, 64)
        Me.bind14.Name = "bind14"
        Me.bind14.Size = New System.Drawing.Size(28, 28)
        Me.bind14.TabIndex = 4
        Me.bind14.Text = "4"
        Me.bind14.UseVisualStyleBackColor = False
        '
        'bind13
        '
        Me.bind13.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind13.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind13.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind13.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind13.Location = New System.Drawing.Point(83, 64)
        Me.bind13.Name = "bind13"
        Me.bind13.Size = New System.Drawing.Size(28, 28)
        Me.bind13.TabIndex = 3
        Me.bind13.Text = "3"
        Me.bind13.UseVisualStyleBackColor = False
        '
        'bind12
        '
        Me.bind12.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bind12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bind12.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gainsboro
        Me.bind12.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.bind12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.bind12.Location = New System.Drawing.Point(43, 64)
        Me.bind12.Name = "bind12"
        Me.bind12.Size = New System.Drawing.Size(28, 28)
        Me.bind12.TabIndex = 2
        Me.bind12.Text = "2"
        Me.bind12.UseVisualStyleBackColor = False
        '
        'ActCh1
        '
        Me.ActCh1.AutoSize = True
        Me.ActCh1.Location = New System.Drawing.Point(3, 3)
        Me.ActCh1.Name = "ActCh1"
        Me.ActCh1.Size = New System.Drawing.Size(77, 17)
        Me.ActCh1.TabIndex = 1
        Me.ActCh1.Text = "Channel 1 "
        Me.ActCh1.UseVisualStyleBackColor = True
        '
        'ChanSel1
        '
        Me.ChanSel1.FormattingEnabled = True
        Me.ChanSel1.Location = New System.Drawing.Point(4, 20)
        Me.ChanSel1.Name = "ChanSel1"
        Me.ChanSel1.Size = New System.Drawing.Size(147, 21)
        Me.ChanSel1.TabIndex = 0
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.DataPlot1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1404, 345)
        Me.Panel14.TabIndex = 7
        '
        'Oscilloscope
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1404, 586)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Oscilloscope"
        Me.ShowIcon = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.CustomInterval.ResumeLayout(False)
        Me.CustomInterval.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
