<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlPanel))
        Me.PHASINGTYPEPANEL = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.HALLSET = New System.Windows.Forms.Button()
        Me.INCRMNTSET = New System.Windows.Forms.Button()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StopCommand = New System.Windows.Forms.Button()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.StartCommand = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SPEEDSET = New System.Windows.Forms.Button()
        Me.OPENLOOPSET = New System.Windows.Forms.Button()
        Me.POSITIONSET = New System.Windows.Forms.Button()
        Me.TORQUESET = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Controlword_copy = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.SpeedActualValue = New System.Windows.Forms.TextBox()
        Me.TargetSpeed = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.CurrentRMS_copy = New System.Windows.Forms.TextBox()
        Me.Refreshfeedback = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.TargetVoltage = New System.Windows.Forms.TextBox()
        Me.DClink_copy = New System.Windows.Forms.TextBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TorqueActualValue = New System.Windows.Forms.TextBox()
        Me.TargetTorque = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TargetPosition = New System.Windows.Forms.TextBox()
        Me.PositionActualValue = New System.Windows.Forms.TextBox()
        Me.ABSOLUTESET = New System.Windows.Forms.Button()
        Me.PHASINGTYPEPANEL.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PHASINGTYPEPANEL
        '
        Me.PHASINGTYPEPANEL.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PHASINGTYPEPANEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PHASINGTYPEPANEL.Controls.Add(Me.ABSOLUTESET)
        Me.PHASINGTYPEPANEL.Controls.Add(Me.Label5)
        Me.PHASINGTYPEPANEL.Controls.Add(Me.HALLSET)
        Me.PHASINGTYPEPANEL.Controls.Add(Me.INCRMNTSET)
        Me.PHASINGTYPEPANEL.Location = New System.Drawing.Point(2, 502)
        Me.PHASINGTYPEPANEL.Name = "PHASINGTYPEPANEL"
        Me.PHASINGTYPEPANEL.Size = New System.Drawing.Size(364, 115)
        Me.PHASINGTYPEPANEL.TabIndex = 146
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(130, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Phasing type"
        '
        'HALLSET
        '
        Me.HALLSET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.HALLSET.FlatAppearance.BorderColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.HALLSET.FlatAppearance.BorderSize = 2
        Me.HALLSET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HALLSET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.HALLSET.Location = New System.Drawing.Point(3, 29)
        Me.HALLSET.Name = "HALLSET"
        Me.HALLSET.Size = New System.Drawing.Size(168, 35)
        Me.HALLSET.TabIndex = 138
        Me.HALLSET.Text = "HALL"
        Me.HALLSET.UseVisualStyleBackColor = False
        '
        'INCRMNTSET
        '
        Me.INCRMNTSET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.INCRMNTSET.FlatAppearance.BorderColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.INCRMNTSET.FlatAppearance.BorderSize = 2
        Me.INCRMNTSET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.INCRMNTSET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.INCRMNTSET.Location = New System.Drawing.Point(189, 29)
        Me.INCRMNTSET.Name = "INCRMNTSET"
        Me.INCRMNTSET.Size = New System.Drawing.Size(168, 35)
        Me.INCRMNTSET.TabIndex = 141
        Me.INCRMNTSET.Text = "INCREMENTAL"
        Me.INCRMNTSET.UseVisualStyleBackColor = False
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel27.Controls.Add(Me.Panel1)
        Me.Panel27.Controls.Add(Me.StopCommand)
        Me.Panel27.Controls.Add(Me.Label149)
        Me.Panel27.Controls.Add(Me.StartCommand)
        Me.Panel27.Location = New System.Drawing.Point(2, 3)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(364, 147)
        Me.Panel27.TabIndex = 145
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(175, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 112)
        Me.Panel1.TabIndex = 138
        '
        'StopCommand
        '
        Me.StopCommand.BackColor = System.Drawing.Color.Red
        Me.StopCommand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StopCommand.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopCommand.Location = New System.Drawing.Point(189, 24)
        Me.StopCommand.Name = "StopCommand"
        Me.StopCommand.Size = New System.Drawing.Size(168, 113)
        Me.StopCommand.TabIndex = 13
        Me.StopCommand.Text = "STOP"
        Me.StopCommand.UseVisualStyleBackColor = False
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(144, 4)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(87, 17)
        Me.Label149.TabIndex = 27
        Me.Label149.Text = "Dashboard"
        '
        'StartCommand
        '
        Me.StartCommand.BackColor = System.Drawing.SystemColors.ControlLight
        Me.StartCommand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartCommand.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartCommand.Location = New System.Drawing.Point(3, 24)
        Me.StartCommand.Name = "StartCommand"
        Me.StartCommand.Size = New System.Drawing.Size(168, 113)
        Me.StartCommand.TabIndex = 12
        Me.StartCommand.Text = "START"
        Me.StartCommand.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.SPEEDSET)
        Me.Panel4.Controls.Add(Me.OPENLOOPSET)
        Me.Panel4.Controls.Add(Me.POSITIONSET)
        Me.Panel4.Controls.Add(Me.TORQUESET)
        Me.Panel4.Location = New System.Drawing.Point(2, 397)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(364, 108)
        Me.Panel4.TabIndex = 143
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(130, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Control type"
        '
        'SPEEDSET
        '
        Me.SPEEDSET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SPEEDSET.FlatAppearance.BorderColor = System.Drawing.Color.ForestGreen
        Me.SPEEDSET.FlatAppearance.BorderSize = 2
        Me.SPEEDSET.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.SPEEDSET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SPEEDSET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.SPEEDSET.Location = New System.Drawing.Point(3, 29)
        Me.SPEEDSET.Name = "SPEEDSET"
        Me.SPEEDSET.Size = New System.Drawing.Size(168, 35)
        Me.SPEEDSET.TabIndex = 138
        Me.SPEEDSET.Text = "SPEED"
        Me.SPEEDSET.UseVisualStyleBackColor = False
        '
        'OPENLOOPSET
        '
        Me.OPENLOOPSET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.OPENLOOPSET.FlatAppearance.BorderColor = System.Drawing.Color.Chocolate
        Me.OPENLOOPSET.FlatAppearance.BorderSize = 2
        Me.OPENLOOPSET.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkOrange
        Me.OPENLOOPSET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OPENLOOPSET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.OPENLOOPSET.Location = New System.Drawing.Point(189, 29)
        Me.OPENLOOPSET.Name = "OPENLOOPSET"
        Me.OPENLOOPSET.Size = New System.Drawing.Size(168, 35)
        Me.OPENLOOPSET.TabIndex = 141
        Me.OPENLOOPSET.Text = "OPENLOOP"
        Me.OPENLOOPSET.UseVisualStyleBackColor = False
        '
        'POSITIONSET
        '
        Me.POSITIONSET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.POSITIONSET.FlatAppearance.BorderColor = System.Drawing.Color.DarkRed
        Me.POSITIONSET.FlatAppearance.BorderSize = 2
        Me.POSITIONSET.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.POSITIONSET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.POSITIONSET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.POSITIONSET.Location = New System.Drawing.Point(3, 68)
        Me.POSITIONSET.Name = "POSITIONSET"
        Me.POSITIONSET.Size = New System.Drawing.Size(168, 35)
        Me.POSITIONSET.TabIndex = 139
        Me.POSITIONSET.Text = "POSITION"
        Me.POSITIONSET.UseVisualStyleBackColor = False
        '
        'TORQUESET
        '
        Me.TORQUESET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TORQUESET.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.TORQUESET.FlatAppearance.BorderSize = 2
        Me.TORQUESET.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.TORQUESET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TORQUESET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TORQUESET.Location = New System.Drawing.Point(189, 68)
        Me.TORQUESET.Name = "TORQUESET"
        Me.TORQUESET.Size = New System.Drawing.Size(168, 35)
        Me.TORQUESET.TabIndex = 140
        Me.TORQUESET.Text = "TORQUE"
        Me.TORQUESET.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Panel10)
        Me.Panel7.Controls.Add(Me.Panel2)
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Controls.Add(Me.Refreshfeedback)
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Controls.Add(Me.Label150)
        Me.Panel7.Controls.Add(Me.Panel5)
        Me.Panel7.Controls.Add(Me.Label148)
        Me.Panel7.Controls.Add(Me.Panel3)
        Me.Panel7.Location = New System.Drawing.Point(2, 150)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(364, 247)
        Me.Panel7.TabIndex = 144
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Controls.Add(Me.Controlword_copy)
        Me.Panel10.Location = New System.Drawing.Point(-1, 210)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(362, 34)
        Me.Panel10.TabIndex = 145
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "ControlWord"
        '
        'Controlword_copy
        '
        Me.Controlword_copy.Location = New System.Drawing.Point(228, 6)
        Me.Controlword_copy.Name = "Controlword_copy"
        Me.Controlword_copy.ReadOnly = True
        Me.Controlword_copy.Size = New System.Drawing.Size(72, 20)
        Me.Controlword_copy.TabIndex = 49
        Me.Controlword_copy.Text = "0"
        Me.Controlword_copy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label77)
        Me.Panel2.Controls.Add(Me.SpeedActualValue)
        Me.Panel2.Controls.Add(Me.TargetSpeed)
        Me.Panel2.Location = New System.Drawing.Point(-1, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(362, 34)
        Me.Panel2.TabIndex = 143
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label7.Location = New System.Drawing.Point(304, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "[user unit]"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(3, 6)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(56, 20)
        Me.Label77.TabIndex = 19
        Me.Label77.Text = "Speed"
        '
        'SpeedActualValue
        '
        Me.SpeedActualValue.Location = New System.Drawing.Point(228, 6)
        Me.SpeedActualValue.Name = "SpeedActualValue"
        Me.SpeedActualValue.ReadOnly = True
        Me.SpeedActualValue.Size = New System.Drawing.Size(72, 20)
        Me.SpeedActualValue.TabIndex = 16
        Me.SpeedActualValue.Text = "0"
        Me.SpeedActualValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TargetSpeed
        '
        Me.TargetSpeed.Location = New System.Drawing.Point(143, 6)
        Me.TargetSpeed.Name = "TargetSpeed"
        Me.TargetSpeed.Size = New System.Drawing.Size(72, 20)
        Me.TargetSpeed.TabIndex = 16
        Me.TargetSpeed.Text = "0"
        Me.TargetSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.Label83)
        Me.Panel9.Controls.Add(Me.CurrentRMS_copy)
        Me.Panel9.Location = New System.Drawing.Point(-1, 177)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(362, 34)
        Me.Panel9.TabIndex = 145
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label8.Location = New System.Drawing.Point(337, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "[A]"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(3, 6)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(92, 20)
        Me.Label83.TabIndex = 25
        Me.Label83.Text = "Current rms"
        '
        'CurrentRMS_copy
        '
        Me.CurrentRMS_copy.Location = New System.Drawing.Point(228, 6)
        Me.CurrentRMS_copy.MaxLength = 6
        Me.CurrentRMS_copy.Name = "CurrentRMS_copy"
        Me.CurrentRMS_copy.ReadOnly = True
        Me.CurrentRMS_copy.Size = New System.Drawing.Size(72, 20)
        Me.CurrentRMS_copy.TabIndex = 27
        Me.CurrentRMS_copy.Text = "0"
        Me.CurrentRMS_copy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Refreshfeedback
        '
        Me.Refreshfeedback.BackColor = System.Drawing.Color.White
        Me.Refreshfeedback.BackgroundImage = My.Resources.Resources.ConvertImage
        Me.Refreshfeedback.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Refreshfeedback.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Refreshfeedback.FlatAppearance.BorderSize = 2
        Me.Refreshfeedback.Location = New System.Drawing.Point(325, 9)
        Me.Refreshfeedback.Name = "Refreshfeedback"
        Me.Refreshfeedback.Size = New System.Drawing.Size(30, 30)
        Me.Refreshfeedback.TabIndex = 263
        Me.Refreshfeedback.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label222)
        Me.Panel6.Controls.Add(Me.TargetVoltage)
        Me.Panel6.Controls.Add(Me.DClink_copy)
        Me.Panel6.Location = New System.Drawing.Point(-1, 144)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(362, 34)
        Me.Panel6.TabIndex = 145
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label6.Location = New System.Drawing.Point(329, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "[mV]"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.Location = New System.Drawing.Point(3, 6)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(68, 20)
        Me.Label222.TabIndex = 23
        Me.Label222.Text = "Voltage "
        '
        'TargetVoltage
        '
        Me.TargetVoltage.Location = New System.Drawing.Point(143, 6)
        Me.TargetVoltage.Name = "TargetVoltage"
        Me.TargetVoltage.Size = New System.Drawing.Size(72, 20)
        Me.TargetVoltage.TabIndex = 131
        Me.TargetVoltage.Text = "0"
        Me.TargetVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DClink_copy
        '
        Me.DClink_copy.Location = New System.Drawing.Point(228, 6)
        Me.DClink_copy.Name = "DClink_copy"
        Me.DClink_copy.ReadOnly = True
        Me.DClink_copy.Size = New System.Drawing.Size(72, 20)
        Me.DClink_copy.TabIndex = 132
        Me.DClink_copy.Text = "0"
        Me.DClink_copy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(227, 14)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(78, 17)
        Me.Label150.TabIndex = 26
        Me.Label150.Text = "Feedback"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label78)
        Me.Panel5.Controls.Add(Me.TorqueActualValue)
        Me.Panel5.Controls.Add(Me.TargetTorque)
        Me.Panel5.Location = New System.Drawing.Point(-1, 111)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(362, 34)
        Me.Panel5.TabIndex = 145
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(304, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "[user unit]"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(3, 6)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(59, 20)
        Me.Label78.TabIndex = 20
        Me.Label78.Text = "Torque"
        '
        'TorqueActualValue
        '
        Me.TorqueActualValue.Location = New System.Drawing.Point(228, 6)
        Me.TorqueActualValue.Name = "TorqueActualValue"
        Me.TorqueActualValue.ReadOnly = True
        Me.TorqueActualValue.Size = New System.Drawing.Size(72, 20)
        Me.TorqueActualValue.TabIndex = 18
        Me.TorqueActualValue.Text = "0"
        Me.TorqueActualValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TargetTorque
        '
        Me.TargetTorque.Location = New System.Drawing.Point(143, 6)
        Me.TargetTorque.Name = "TargetTorque"
        Me.TargetTorque.Size = New System.Drawing.Size(72, 20)
        Me.TargetTorque.TabIndex = 17
        Me.TargetTorque.Text = "0"
        Me.TargetTorque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(145, 14)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(68, 17)
        Me.Label148.TabIndex = 12
        Me.Label148.Text = "Setpoint"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.TargetPosition)
        Me.Panel3.Controls.Add(Me.PositionActualValue)
        Me.Panel3.Location = New System.Drawing.Point(-1, 78)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(362, 34)
        Me.Panel3.TabIndex = 144
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label9.Location = New System.Drawing.Point(304, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "[user unit]"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(3, 6)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(65, 20)
        Me.Label79.TabIndex = 21
        Me.Label79.Text = "Position"
        '
        'TargetPosition
        '
        Me.TargetPosition.Location = New System.Drawing.Point(143, 6)
        Me.TargetPosition.Name = "TargetPosition"
        Me.TargetPosition.Size = New System.Drawing.Size(72, 20)
        Me.TargetPosition.TabIndex = 18
        Me.TargetPosition.Text = "0"
        Me.TargetPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PositionActualValue
        '
        Me.PositionActualValue.Location = New System.Drawing.Point(228, 6)
        Me.PositionActualValue.Name = "PositionActualValue"
        Me.PositionActualValue.ReadOnly = True
        Me.PositionActualValue.Size = New System.Drawing.Size(72, 20)
        Me.PositionActualValue.TabIndex = 19
        Me.PositionActualValue.Text = "0"
        Me.PositionActualValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ABSOLUTESET
        '
        Me.ABSOLUTESET.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ABSOLUTESET.FlatAppearance.BorderColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ABSOLUTESET.FlatAppearance.BorderSize = 2
        Me.ABSOLUTESET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ABSOLUTESET.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ABSOLUTESET.Location = New System.Drawing.Point(96, 70)
        Me.ABSOLUTESET.Name = "ABSOLUTESET"
        Me.ABSOLUTESET.Size = New System.Drawing.Size(168, 35)
        Me.ABSOLUTESET.TabIndex = 142
        Me.ABSOLUTESET.Text = "ABSOLUTE"
        Me.ABSOLUTESET.UseVisualStyleBackColor = False
        '
        'ControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(369, 620)
        Me.Controls.Add(Me.PHASINGTYPEPANEL)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel7)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(200, 300)
        Me.Name = "ControlPanel"
        Me.ShowIcon = False
        Me.PHASINGTYPEPANEL.ResumeLayout(False)
        Me.PHASINGTYPEPANEL.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PHASINGTYPEPANEL As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents HALLSET As Button
    Friend WithEvents INCRMNTSET As Button
    Friend WithEvents Panel27 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents StopCommand As Button
    Friend WithEvents Label149 As Label
    Friend WithEvents StartCommand As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents SPEEDSET As Button
    Friend WithEvents OPENLOOPSET As Button
    Friend WithEvents POSITIONSET As Button
    Friend WithEvents TORQUESET As Button
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Controlword_copy As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents SpeedActualValue As TextBox
    Friend WithEvents TargetSpeed As TextBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents CurrentRMS_copy As TextBox
    Friend WithEvents Refreshfeedback As Button
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label222 As Label
    Friend WithEvents TargetVoltage As TextBox
    Friend WithEvents DClink_copy As TextBox
    Friend WithEvents Label150 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents TorqueActualValue As TextBox
    Friend WithEvents TargetTorque As TextBox
    Friend WithEvents Label148 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents TargetPosition As TextBox
    Friend WithEvents PositionActualValue As TextBox
    Friend WithEvents ABSOLUTESET As Button
End Class
