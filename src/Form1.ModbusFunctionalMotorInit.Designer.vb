Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.COMportModbus.Name = "COMportModbus"
        Me.COMportModbus.Size = New System.Drawing.Size(71, 24)
        Me.COMportModbus.TabIndex = 72
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.SystemColors.Control
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel34.Controls.Add(Me.Label365)
        Me.Panel34.Controls.Add(Me.BitsBoxModbus)
        Me.Panel34.Location = New System.Drawing.Point(-3, 728)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(179, 40)
        Me.Panel34.TabIndex = 207
        Me.Panel34.Visible = False
        '
        'Label365
        '
        Me.Label365.AutoSize = True
        Me.Label365.BackColor = System.Drawing.Color.Transparent
        Me.Label365.Location = New System.Drawing.Point(0, 10)
        Me.Label365.Name = "Label365"
        Me.Label365.Size = New System.Drawing.Size(29, 16)
        Me.Label365.TabIndex = 256
        Me.Label365.Text = "Bits"
        '
        'BitsBoxModbus
        '
        Me.BitsBoxModbus.FormattingEnabled = True
        Me.BitsBoxModbus.Location = New System.Drawing.Point(88, 6)
        Me.BitsBoxModbus.Name = "BitsBoxModbus"
        Me.BitsBoxModbus.Size = New System.Drawing.Size(71, 24)
        Me.BitsBoxModbus.TabIndex = 254
        '
        'CModbusaddress
        '
        Me.CModbusaddress.BackColor = System.Drawing.SystemColors.Control
        Me.CModbusaddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CModbusaddress.Location = New System.Drawing.Point(-2, 372)
        Me.CModbusaddress.Name = "CModbusaddress"
        Me.CModbusaddress.Size = New System.Drawing.Size(179, 60)
        Me.CModbusaddress.TabIndex = 204
        '
        'DisconnectModbus
        '
        Me.DisconnectModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisconnectModbus.Location = New System.Drawing.Point(21, 249)
        Me.DisconnectModbus.Name = "DisconnectModbus"
        Me.DisconnectModbus.Size = New System.Drawing.Size(142, 30)
        Me.DisconnectModbus.TabIndex = 211
        Me.DisconnectModbus.Text = "Disconnect"
        Me.DisconnectModbus.UseVisualStyleBackColor = True
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.SystemColors.Control
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel40.Controls.Add(Me.ParityModbus)
        Me.Panel40.Controls.Add(Me.Label49)
        Me.Panel40.Location = New System.Drawing.Point(-3, 164)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(179, 40)
        Me.Panel40.TabIndex = 200
        '
        'ParityModbus
        '
        Me.ParityModbus.FormattingEnabled = True
        Me.ParityModbus.Location = New System.Drawing.Point(88, 6)
        Me.ParityModbus.Name = "ParityModbus"
        Me.ParityModbus.Size = New System.Drawing.Size(71, 24)
        Me.ParityModbus.TabIndex = 73
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(0, 10)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(41, 16)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "Parity"
        '
        'ClearModbus
        '
        Me.ClearModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearModbus.Location = New System.Drawing.Point(21, 332)
        Me.ClearModbus.Name = "ClearModbus"
        Me.ClearModbus.Size = New System.Drawing.Size(142, 30)
        Me.ClearModbus.TabIndex = 213
        Me.ClearModbus.Text = "Clear"
        Me.ClearModbus.UseVisualStyleBackColor = True
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.SystemColors.Control
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel41.Controls.Add(Me.StopControlBoxModbus)
        Me.Panel41.Controls.Add(Me.Label363)
        Me.Panel41.Location = New System.Drawing.Point(-3, 768)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(179, 40)
        Me.Panel41.TabIndex = 203
        Me.Panel41.Visible = False
        '
        'StopControlBoxModbus
        '
        Me.StopControlBoxModbus.FormattingEnabled = True
        Me.StopControlBoxModbus.Location = New System.Drawing.Point(88, 6)
        Me.StopControlBoxModbus.Name = "StopControlBoxModbus"
        Me.StopControlBoxModbus.Size = New System.Drawing.Size(71, 24)
        Me.StopControlBoxModbus.TabIndex = 255
        '
        'Label363
        '
        Me.Label363.AutoSize = True
        Me.Label363.BackColor = System.Drawing.Color.Transparent
        Me.Label363.Location = New System.Drawing.Point(0, 10)
        Me.Label363.Name = "Label363"
        Me.Label363.Size = New System.Drawing.Size(42, 16)
        Me.Label363.TabIndex = 257
        Me.Label363.Text = "Stops"
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.SystemColors.Control
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel38.Controls.Add(Me.Label48)
        Me.Panel38.Controls.Add(Me.BaudrateModbus)
        Me.Panel38.Location = New System.Drawing.Point(-3, 124)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(179, 40)
        Me.Panel38.TabIndex = 199
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(0, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 16)
        Me.Label48.TabIndex = 71
        Me.Label48.Text = "Baud rate"
        '
        'BaudrateModbus
        '
        Me.BaudrateModbus.ForeColor = System.Drawing.Color.Black
        Me.BaudrateModbus.FormattingEnabled = True
        Me.BaudrateModbus.Location = New System.Drawing.Point(88, 6)
        Me.BaudrateModbus.Name = "BaudrateModbus"
        Me.BaudrateModbus.Size = New System.Drawing.Size(71, 24)
        Me.BaudrateModbus.TabIndex = 69
        '
        'CModbusParity
        '
        Me.CModbusParity.BackColor = System.Drawing.SystemColors.Control
        Me.CModbusParity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CModbusParity.Location = New System.Drawing.Point(-2, 492)
        Me.CModbusParity.Name = "CModbusParity"
        Me.CModbusParity.Size = New System.Drawing.Size(179, 60)
        Me.CModbusParity.TabIndex = 206
        '
        'GridModbusPanel
        '
        Me.GridModbusPanel.AutoScroll = True
        Me.GridModbusPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GridModbusPanel.Controls.Add(Me.ModbusSender)
        Me.GridModbusPanel.Controls.Add(Me.DataGridModbus)
        Me.GridModbusPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridModbusPanel.Location = New System.Drawing.Point(3, 3)
        Me.GridModbusPanel.Name = "GridModbusPanel"
        Me.GridModbusPanel.Size = New System.Drawing.Size(527, 843)
        Me.GridModbusPanel.TabIndex = 200
        '
        'ModbusSender
        '
        Me.ModbusSender.AutoScroll = True
        Me.ModbusSender.BackColor = System.Drawing.SystemColors.Control
        Me.ModbusSender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModbusSender.Controls.Add(Me.Panel63)
        Me.ModbusSender.Controls.Add(Me.Label72)
        Me.ModbusSender.Controls.Add(Me.MessageCustom)
        Me.ModbusSender.Controls.Add(Me.Label71)
        Me.ModbusSender.Controls.Add(Me.TypeBox)
        Me.ModbusSender.Controls.Add(Me.FunctionBox)
        Me.ModbusSender.Controls.Add(Me.Label70)
        Me.ModbusSender.Controls.Add(Me.Label69)
        Me.ModbusSender.Controls.Add(Me.Label68)
        Me.ModbusSender.Controls.Add(Me.Label67)
        Me.ModbusSender.Controls.Add(Me.Panel12)
        Me.ModbusSender.Controls.Add(Me.FinalMessageBox1)
        Me.ModbusSender.Controls.Add(Me.ConvertObjectM)
        Me.ModbusSender.Controls.Add(Me.Label66)
        Me.ModbusSender.Controls.Add(Me.Label65)
        Me.ModbusSender.Controls.Add(Me.Label63)
        Me.ModbusSender.Controls.Add(Me.Label64)
        Me.ModbusSender.Controls.Add(Me.Label62)
        Me.ModbusSender.Controls.Add(Me.Label61)
        Me.ModbusSender.Controls.Add(Me.Label60)
        Me.ModbusSender.Controls.Add(Me.ConvertButtonM)
        Me.ModbusSender.Controls.Add(Me.NbyteBox)
        Me.ModbusSender.Controls.Add(Me.NregisterBox)
        Me.ModbusSender.Controls.Add(Me.DataBox)
        Me.ModbusSender.Controls.Add(Me.IndexBox)
        Me.ModbusSender.Controls.Add(Me.FinalMessageBox2)
        Me.ModbusSender.Controls.Add(Me.AddressBox)
        Me.ModbusSender.Controls.Add(Me.WriteMCheck)
        Me.ModbusSender.Controls.Add(Me.ReadMCheck)
        Me.ModbusSender.Controls.Add(Me.Panel10)
        Me.ModbusSender.Controls.Add(Me.Label59)
        Me.ModbusSender.Controls.Add(Me.ObjSenderModbus)
        Me.ModbusSender.Controls.Add(Me.ObjSender3Modbus)
        Me.ModbusSender.Controls.Add(Me.ObjSender2Modbus)
        Me.ModbusSender.Controls.Add(Me.ObjSender1Modbus)
        Me.ModbusSender.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ModbusSender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.4!)
        Me.ModbusSender.Location = New System.Drawing.Point(0, 560)
        Me.ModbusSender.Name = "ModbusSender"
        Me.ModbusSender.Size = New System.Drawing.Size(527, 283)
        Me.ModbusSender.TabIndex = 1
        Me.ModbusSender.Visible = False
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel63.Location = New System.Drawing.Point(0, 259)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(535, 1)
        Me.Panel63.TabIndex = 236
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(9, 227)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(128, 16)
        Me.Label72.TabIndex = 235
        Me.Label72.Text = "Complete message "
        '
        'MessageCustom
        '
        Me.MessageCustom.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.MessageCustom.Location = New System.Drawing.Point(154, 224)
        Me.MessageCustom.Name = "MessageCustom"
        Me.MessageCustom.Size = New System.Drawing.Size(229, 22)
        Me.MessageCustom.TabIndex = 234
        Me.MessageCustom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(340, 124)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(65, 16)
        Me.Label71.TabIndex = 233
        Me.Label71.Text = "Data type"
        '
        'TypeBox
        '
        Me.TypeBox.FormattingEnabled = True
        Me.TypeBox.Items.AddRange(New Object() {"Sbyte", "Byte", "Short", "Ushort", "Integer", "Uinteger", "Float"})
        Me.TypeBox.Location = New System.Drawing.Point(408, 121)
        Me.TypeBox.Name = "TypeBox"
        Me.TypeBox.Size = New System.Drawing.Size(72, 24)
        Me.TypeBox.TabIndex = 232
        '
        'FunctionBox
        '
        Me.FunctionBox.FormattingEnabled = True
        Me.FunctionBox.Items.AddRange(New Object() {"01", "03", "04"})
        Me.FunctionBox.Location = New System.Drawing.Point(79, 151)
        Me.FunctionBox.Name = "FunctionBox"
        Me.FunctionBox.Size = New System.Drawing.Size(65, 24)
        Me.FunctionBox.TabIndex = 231
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(194, 183)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(84, 16)
        Me.Label70.TabIndex = 230
        Me.Label70.Text = "Final request"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(194, 64)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(84, 16)
        Me.Label69.TabIndex = 229
        Me.Label69.Text = "Final request"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(9, 64)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(66, 16)
        Me.Label68.TabIndex = 228
        Me.Label68.Text = "COM type"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 33)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 16)
        Me.Label67.TabIndex = 227
        Me.Label67.Text = "Object"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel12.Location = New System.Drawing.Point(0, 213)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(535, 1)
        Me.Panel12.TabIndex = 226
        '
        'FinalMessageBox1
        '
        Me.FinalMessageBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.FinalMessageBox1.Location = New System.Drawing.Point(282, 61)
        Me.FinalMessageBox1.Name = "FinalMessageBox1"
        Me.FinalMessageBox1.ReadOnly = True
        Me.FinalMessageBox1.Size = New System.Drawing.Size(229, 22)
        Me.FinalMessageBox1.TabIndex = 225
        Me.FinalMessageBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ConvertObjectM
        '
        Me.ConvertObjectM.BackgroundImage = My.Resources.Resources.ConvertImage
        Me.ConvertObjectM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConvertObjectM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertObjectM.Location = New System.Drawing.Point(487, 30)
        Me.ConvertObjectM.Name = "ConvertObjectM"
        Me.ConvertObjectM.Size = New System.Drawing.Size(24, 24)
        Me.ConvertObjectM.TabIndex = 224
        Me.ConvertObjectM.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(340, 35)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(36, 16)
        Me.Label66.TabIndex = 223
        Me.Label66.Text = "Data"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(340, 154)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(36, 16)
        Me.Label65.TabIndex = 222
        Me.Label65.Text = "Data"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(151, 154)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(60, 16)
        Me.Label63.TabIndex = 221
        Me.Label63.Text = "N of byte"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(151, 126)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(79, 16)
        Me.Label64.TabIndex = 220
        Me.Label64.Text = "N of register"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(6, 182)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(67, 16)
        Me.Label62.TabIndex = 219
        Me.Label62.Text = "Index start"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 153)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(57, 16)
        Me.Label61.TabIndex = 218
        Me.Label61.Text = "Function"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 125)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(58, 16)
        Me.Label60.TabIndex = 217
        Me.Label60.Text = "Address"
        '
        'ConvertButtonM
        '
        Me.ConvertButtonM.BackgroundImage = My.Resources.Resources.ConvertImage
        Me.ConvertButtonM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConvertButtonM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertButtonM.Location = New System.Drawing.Point(487, 149)
        Me.ConvertButtonM.Name = "ConvertButtonM"
        Me.ConvertButtonM.Size = New System.Drawing.Size(24, 24)
        Me.ConvertButtonM.TabIndex = 216
        Me.ConvertButtonM.UseVisualStyleBackColor = True
        '
        'NbyteBox
        '
        Me.NbyteBox.FormattingEnabled = True
        Me.NbyteBox.Items.AddRange(New Object() {"02", "04"})
        Me.NbyteBox.Location = New System.Drawing.Point(232, 150)
        Me.NbyteBox.Name = "NbyteBox"
        Me.NbyteBox.Size = New System.Drawing.Size(72, 24)
        Me.NbyteBox.TabIndex = 151
        '
        'NregisterBox
        '
        Me.NregisterBox.FormattingEnabled = True
        Me.NregisterBox.Items.AddRange(New Object() {"0001", "0002"})
        Me.NregisterBox.Location = New System.Drawing.Point(232, 122)
        Me.NregisterBox.Name = "NregisterBox"
        Me.NregisterBox.Size = New System.Drawing.Size(72, 24)
        Me.NregisterBox.TabIndex = 150
        '
        'DataBox
        '
        Me.DataBox.Location = New System.Drawing.Point(408, 151)
        Me.DataBox.Name = "DataBox"
        Me.DataBox.Size = New System.Drawing.Size(73, 22)
        Me.DataBox.TabIndex = 149
        Me.DataBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndexBox
        '
        Me.IndexBox.Location = New System.Drawing.Point(80, 180)
        Me.IndexBox.Name = "IndexBox"
        Me.IndexBox.Size = New System.Drawing.Size(64, 22)
        Me.IndexBox.TabIndex = 148
        Me.IndexBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinalMessageBox2
        '
        Me.FinalMessageBox2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.FinalMessageBox2.Location = New System.Drawing.Point(282, 180)
        Me.FinalMessageBox2.Name = "FinalMessageBox2"
        Me.FinalMessageBox2.ReadOnly = True
        Me.FinalMessageBox2.Size = New System.Drawing.Size(229, 22)
        Me.FinalMessageBox2.TabIndex = 146
        Me.FinalMessageBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AddressBox
        '
        Me.AddressBox.Location = New System.Drawing.Point(80, 123)
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.Size = New System.Drawing.Size(64, 22)
        Me.AddressBox.TabIndex = 145
        Me.AddressBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WriteMCheck
        '
        Me.WriteMCheck.AutoSize = True
        Me.WriteMCheck.Location = New System.Drawing.Point(102, 98)
        Me.WriteMCheck.Name = "WriteMCheck"
        Me.WriteMCheck.Size = New System.Drawing.Size(57, 20)
        Me.WriteMCheck.TabIndex = 144
        Me.WriteMCheck.Text = "Write"
        Me.WriteMCheck.UseVisualStyleBackColor = True
        '
        'ReadMCheck
        '
        Me.ReadMCheck.AutoSize = True
        Me.ReadMCheck.Checked = True
        Me.ReadMCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReadMCheck.Location = New System.Drawing.Point(6, 98)
        Me.ReadMCheck.Name = "ReadMCheck"
        Me.ReadMCheck.Size = New System.Drawing.Size(60, 20)
        Me.ReadMCheck.TabIndex = 143
        Me.ReadMCheck.Text = "Read"
        Me.ReadMCheck.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel10.Location = New System.Drawing.Point(535, -30)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1, 290)
        Me.Panel10.TabIndex = 142
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 4)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(131, 16)
        Me.Label59.TabIndex = 141
        Me.Label59.Text = "Message assembler"
        '
        'ObjSenderModbus
        '
        Me.ObjSenderModbus.Location = New System.Drawing.Point(408, 222)
        Me.ObjSenderModbus.Name = "ObjSenderModbus"
        Me.ObjSenderModbus.Size = New System.Drawing.Size(103, 27)
        Me.ObjSenderModbus.TabIndex = 3
        Me.ObjSenderModbus.Text = "Send"
        Me.ObjSenderModbus.UseVisualStyleBackColor = True
        '
        'ObjSender3Modbus
        '
        Me.ObjSender3Modbus.Location = New System.Drawing.Point(408, 32)
        Me.ObjSender3Modbus.Name = "ObjSender3Modbus"
        Me.ObjSender3Modbus.Size = New System.Drawing.Size(73, 22)
        Me.ObjSender3Modbus.TabIndex = 2
        Me.ObjSender3Modbus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ObjSender2Modbus
        '
        Me.ObjSender2Modbus.FormattingEnabled = True
        Me.ObjSender2Modbus.Location = New System.Drawing.Point(80, 60)
        Me.ObjSender2Modbus.Name = "ObjSender2Modbus"
        Me.ObjSender2Modbus.Size = New System.Drawing.Size(71, 24)
        Me.ObjSender2Modbus.TabIndex = 1
        '
        'ObjSender1Modbus
        '
        Me.ObjSender1Modbus.DropDownWidth = 160
        Me.ObjSender1Modbus.FormattingEnabled = True
        Me.ObjSender1Modbus.Location = New System.Drawing.Point(80, 30)
        Me.ObjSender1Modbus.Name = "ObjSender1Modbus"
        Me.ObjSender1Modbus.Size = New System.Drawing.Size(206, 24)
        Me.ObjSender1Modbus.TabIndex = 0
        '
        'DataGridModbus
        '
        Me.DataGridModbus.AllowUserToAddRows = False
        Me.DataGridModbus.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridModbus.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridModbus.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridModbus.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridModbus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridModbus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridModbus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COMtype, Me.DataGridViewTextBoxColumn1, Me.FunctionColumn, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.CRC, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridModbus.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridModbus.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridModbus.Location = New System.Drawing.Point(0, 0)
        Me.DataGridModbus.Name = "DataGridModbus"
        Me.DataGridModbus.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridModbus.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridModbus.RowHeadersVisible = False
        Me.DataGridModbus.Size = New System.Drawing.Size(527, 415)
        Me.DataGridModbus.TabIndex = 0
        Me.DataGridModbus.Visible = False
        '
        'COMtype
        '
        Me.COMtype.FillWeight = 30.0!
        Me.COMtype.HeaderText = ""
        Me.COMtype.MinimumWidth = 20
        Me.COMtype.Name = "COMtype"
        Me.COMtype.ReadOnly = True
        Me.COMtype.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'FunctionColumn
        '
        Me.FunctionColumn.HeaderText = "Function"
        Me.FunctionColumn.MinimumWidth = 50
        Me.FunctionColumn.Name = "FunctionColumn"
        Me.FunctionColumn.ReadOnly = True
        Me.FunctionColumn.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 55
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 55
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Register"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 55
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 55
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 90
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'CRC
        '
        Me.CRC.HeaderText = "CRC"
        Me.CRC.MinimumWidth = 50
        Me.CRC.Name = "CRC"
        Me.CRC.ReadOnly = True
        Me.CRC.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Time"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 120
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'ObjSender3CAN
        '
        Me.ObjSender3CAN.Location = New System.Drawing.Point(1280, 999)
        Me.ObjSender3CAN.Name = "ObjSender3CAN"
        Me.ObjSender3CAN.Size = New System.Drawing.Size(121, 20)
        Me.ObjSender3CAN.TabIndex = 2
        Me.ObjSender3CAN.Visible = False
        '
        'ObjSender1CAN
        '
        Me.ObjSender1CAN.DropDownWidth = 160
        Me.ObjSender1CAN.FormattingEnabled = True
        Me.ObjSender1CAN.Location = New System.Drawing.Point(1280, 957)
        Me.ObjSender1CAN.Name = "ObjSender1CAN"
        Me.ObjSender1CAN.Size = New System.Drawing.Size(121, 21)
        Me.ObjSender1CAN.TabIndex = 0
        Me.ObjSender1CAN.Visible = False
        '
        'ObjSender2CAN
        '
        Me.ObjSender2CAN.FormattingEnabled = True
        Me.ObjSender2CAN.Location = New System.Drawing.Point(1280, 978)
        Me.ObjSender2CAN.Name = "ObjSender2CAN"
        Me.ObjSender2CAN.Size = New System.Drawing.Size(121, 21)
        Me.ObjSender2CAN.TabIndex = 1
        Me.ObjSender2CAN.Visible = False
        '
        'ParametrsPane
        '
        Me.ParametrsPane.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ParametrsPane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ParametrsPane.Controls.Add(Me.TabControl2)
        Me.ParametrsPane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParametrsPane.Location = New System.Drawing.Point(258, 25)
        Me.ParametrsPane.Name = "ParametrsPane"
        Me.ParametrsPane.Size = New System.Drawing.Size(837, 559)
        Me.ParametrsPane.TabIndex = 4
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.FunctionalParamPage)
        Me.TabControl2.Controls.Add(Me.MotorParamPage)
        Me.TabControl2.Controls.Add(Me.PIDParamPage)
        Me.TabControl2.Controls.Add(Me.PutParamPage)
        Me.TabControl2.Controls.Add(Me.EncoderParamPage)
        Me.TabControl2.Controls.Add(Me.PhasingParamPage)
        Me.TabControl2.Controls.Add(Me.ControlsParamPage)
        Me.TabControl2.Controls.Add(Me.AdvancedParamPage)
        Me.TabControl2.ItemSize = New System.Drawing.Size(80, 35)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(835, 557)
        Me.TabControl2.TabIndex = 0
        '
        'FunctionalParamPage
        '
        Me.FunctionalParamPage.AutoScroll = True
        Me.FunctionalParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.FunctionalParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FunctionalParamPage.Controls.Add(Me.No9)
        Me.FunctionalParamPage.Controls.Add(Me.No8)
        Me.FunctionalParamPage.Controls.Add(Me.No3)
        Me.FunctionalParamPage.Controls.Add(Me.No7)
        Me.FunctionalParamPage.Controls.Add(Me.No5)
        Me.FunctionalParamPage.Controls.Add(Me.No2)
        Me.FunctionalParamPage.Controls.Add(Me.No6)
        Me.FunctionalParamPage.Controls.Add(Me.No4)
        Me.FunctionalParamPage.Controls.Add(Me.No1)
        Me.FunctionalParamPage.Controls.Add(Me.Panel19)
        Me.FunctionalParamPage.Controls.Add(Me.Panel13)
        Me.FunctionalParamPage.Controls.Add(Me.LineInv11)
        Me.FunctionalParamPage.Controls.Add(Me.LineInv10)
        Me.FunctionalParamPage.Controls.Add(Me.P48)
        Me.FunctionalParamPage.Controls.Add(Me.LabInv12)
        Me.FunctionalParamPage.Controls.Add(Me.P63)
        Me.FunctionalParamPage.Controls.Add(Me.P27)
        Me.FunctionalParamPage.Controls.Add(Me.LabInv11)
        Me.FunctionalParamPage.Controls.Add(Me.P47)
        Me.FunctionalParamPage.Controls.Add(Me.P46)
        Me.FunctionalParamPage.Controls.Add(Me.P41)
        Me.FunctionalParamPage.Controls.Add(Me.P45)
        Me.FunctionalParamPage.Controls.Add(Me.P22)
        Me.FunctionalParamPage.Controls.Add(Me.P43)
        Me.FunctionalParamPage.Controls.Add(Me.P40)
        Me.FunctionalParamPage.Controls.Add(Me.P44)
        Me.FunctionalParamPage.Controls.Add(Me.P117)
        Me.FunctionalParamPage.Controls.Add(Me.P42)
        Me.FunctionalParamPage.Controls.Add(Me.P38)
        Me.FunctionalParamPage.Controls.Add(Me.P118)
        Me.FunctionalParamPage.Controls.Add(Me.P39)
        Me.FunctionalParamPage.Controls.Add(Me.P115)
        Me.FunctionalParamPage.Controls.Add(Me.P37)
        Me.FunctionalParamPage.Controls.Add(Me.P116)
        Me.FunctionalParamPage.Controls.Add(Me.Label410)
        Me.FunctionalParamPage.Controls.Add(Me.Label200)
        Me.FunctionalParamPage.Controls.Add(Me.LabInv13)
        Me.FunctionalParamPage.Controls.Add(Me.P114)
        Me.FunctionalParamPage.Controls.Add(Me.P49)
        Me.FunctionalParamPage.Controls.Add(Me.P172)
        Me.FunctionalParamPage.Location = New System.Drawing.Point(4, 39)
        Me.FunctionalParamPage.Name = "FunctionalParamPage"
        Me.FunctionalParamPage.Size = New System.Drawing.Size(827, 514)
        Me.FunctionalParamPage.TabIndex = 0
        Me.FunctionalParamPage.Text = "  Functional  "
        '
        'No9
        '
        Me.No9.BackColor = System.Drawing.SystemColors.Control
        Me.No9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No9.Location = New System.Drawing.Point(274, 425)
        Me.No9.Name = "No9"
        Me.No9.Size = New System.Drawing.Size(272, 40)
        Me.No9.TabIndex = 242
        '
        'No8
        '
        Me.No8.BackColor = System.Drawing.SystemColors.Control
        Me.No8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No8.Location = New System.Drawing.Point(274, 385)
        Me.No8.Name = "No8"
        Me.No8.Size = New System.Drawing.Size(272, 40)
        Me.No8.TabIndex = 241
        '
        'No3
        '
        Me.No3.BackColor = System.Drawing.SystemColors.Control
        Me.No3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No3.Location = New System.Drawing.Point(274, 185)
        Me.No3.Name = "No3"
        Me.No3.Size = New System.Drawing.Size(272, 40)
        Me.No3.TabIndex = 236
        '
        'No7
        '
        Me.No7.BackColor = System.Drawing.SystemColors.Control
        Me.No7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No7.Location = New System.Drawing.Point(274, 345)
        Me.No7.Name = "No7"
        Me.No7.Size = New System.Drawing.Size(272, 40)
        Me.No7.TabIndex = 240
        '
        'No5
        '
        Me.No5.BackColor = System.Drawing.SystemColors.Control
        Me.No5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No5.Location = New System.Drawing.Point(274, 265)
        Me.No5.Name = "No5"
        Me.No5.Size = New System.Drawing.Size(272, 40)
        Me.No5.TabIndex = 238
        '
        'No2
        '
        Me.No2.BackColor = System.Drawing.SystemColors.Control
        Me.No2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No2.Location = New System.Drawing.Point(274, 145)
        Me.No2.Name = "No2"
        Me.No2.Size = New System.Drawing.Size(272, 40)
        Me.No2.TabIndex = 235
        '
        'No6
        '
        Me.No6.BackColor = System.Drawing.SystemColors.Control
        Me.No6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No6.Location = New System.Drawing.Point(274, 305)
        Me.No6.Name = "No6"
        Me.No6.Size = New System.Drawing.Size(272, 40)
        Me.No6.TabIndex = 239
        '
        'No4
        '
        Me.No4.BackColor = System.Drawing.SystemColors.Control
        Me.No4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No4.Location = New System.Drawing.Point(274, 225)
        Me.No4.Name = "No4"
        Me.No4.Size = New System.Drawing.Size(272, 40)
        Me.No4.TabIndex = 237
        '
        'No1
        '
        Me.No1.BackColor = System.Drawing.SystemColors.Control
        Me.No1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No1.Location = New System.Drawing.Point(274, 105)
        Me.No1.Name = "No1"
        Me.No1.Size = New System.Drawing.Size(272, 40)
        Me.No1.TabIndex = 234
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel19.Location = New System.Drawing.Point(-2, 465)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(823, 2)
        Me.Panel19.TabIndex = 233
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel13.Location = New System.Drawing.Point(821, -51)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(2, 518)
        Me.Panel13.TabIndex = 232
        '
        'LineInv11
        '
        Me.LineInv11.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv11.Location = New System.Drawing.Point(545, -1)
        Me.LineInv11.Name = "LineInv11"
        Me.LineInv11.Size = New System.Drawing.Size(2, 465)
        Me.LineInv11.TabIndex = 231
        Me.LineInv11.Visible = False
        '
        'LineInv10
        '
        Me.LineInv10.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv10.Location = New System.Drawing.Point(274, -1)
        Me.LineInv10.Name = "LineInv10"
        Me.LineInv10.Size = New System.Drawing.Size(2, 465)
        Me.LineInv10.TabIndex = 230
        Me.LineInv10.Visible = False
        '
        'P48
        '
        Me.P48.BackColor = System.Drawing.SystemColors.Control
        Me.P48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P48.Location = New System.Drawing.Point(0, 25)
        Me.P48.Name = "P48"
        Me.P48.Size = New System.Drawing.Size(274, 40)
        Me.P48.TabIndex = 199
        '
        'LabInv12
        '
        Me.LabInv12.AutoSize = True
        Me.LabInv12.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv12.Location = New System.Drawing.Point(381, 4)
        Me.LabInv12.Name = "LabInv12"
        Me.LabInv12.Size = New System.Drawing.Size(59, 18)
        Me.LabInv12.TabIndex = 218
        Me.LabInv12.Text = "Others"
        Me.LabInv12.Visible = False
        '
        'P63
        '
        Me.P63.BackColor = System.Drawing.SystemColors.Control
        Me.P63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P63.Location = New System.Drawing.Point(274, 65)
        Me.P63.Name = "P63"
        Me.P63.Size = New System.Drawing.Size(272, 40)
        Me.P63.TabIndex = 217
        '
        'P27
        '
        Me.P27.BackColor = System.Drawing.SystemColors.Control
        Me.P27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P27.Location = New System.Drawing.Point(274, 25)
        Me.P27.Name = "P27"
        Me.P27.Size = New System.Drawing.Size(272, 40)
        Me.P27.TabIndex = 216
        '
        'LabInv11
        '
        Me.LabInv11.AutoSize = True
        Me.LabInv11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv11.Location = New System.Drawing.Point(637, 6)
        Me.LabInv11.Name = "LabInv11"
        Me.LabInv11.Size = New System.Drawing.Size(92, 18)
        Me.LabInv11.TabIndex = 215
        Me.LabInv11.Text = "Mechanical"
        Me.LabInv11.Visible = False
        '
        'P47
        '
        Me.P47.BackColor = System.Drawing.SystemColors.Control
        Me.P47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P47.Location = New System.Drawing.Point(546, 425)
        Me.P47.Name = "P47"
        Me.P47.Size = New System.Drawing.Size(274, 40)
        Me.P47.TabIndex = 214
        '
        'P46
        '
        Me.P46.BackColor = System.Drawing.SystemColors.Control
        Me.P46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P46.Location = New System.Drawing.Point(546, 385)
        Me.P46.Name = "P46"
        Me.P46.Size = New System.Drawing.Size(274, 40)
        Me.P46.TabIndex = 213
        '
        'P41
        '
        Me.P41.BackColor = System.Drawing.SystemColors.Control
        Me.P41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P41.Location = New System.Drawing.Point(546, 185)
        Me.P41.Name = "P41"
        Me.P41.Size = New System.Drawing.Size(274, 40)
        Me.P41.TabIndex = 208
        '
        'P45
        '
        Me.P45.BackColor = System.Drawing.SystemColors.Control
        Me.P45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P45.Location = New System.Drawing.Point(546, 345)
        Me.P45.Name = "P45"
        Me.P45.Size = New System.Drawing.Size(274, 40)
        Me.P45.TabIndex = 212
        '
        'P22
        '
        Me.P22.BackColor = System.Drawing.SystemColors.Control
        Me.P22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P22.Location = New System.Drawing.Point(0, 425)
        Me.P22.Name = "P22"
        Me.P22.Size = New System.Drawing.Size(274, 40)
        Me.P22.TabIndex = 207
        '
        'P43
        '
        Me.P43.BackColor = System.Drawing.SystemColors.Control
        Me.P43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P43.Location = New System.Drawing.Point(546, 265)
        Me.P43.Name = "P43"
        Me.P43.Size = New System.Drawing.Size(274, 40)
        Me.P43.TabIndex = 210
        '
        'P40
        '
        Me.P40.BackColor = System.Drawing.SystemColors.Control
        Me.P40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P40.Location = New System.Drawing.Point(546, 145)
        Me.P40.Name = "P40"
        Me.P40.Size = New System.Drawing.Size(274, 40)
        Me.P40.TabIndex = 207
        '
        'P44
        '
        Me.P44.BackColor = System.Drawing.SystemColors.Control
        Me.P44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P44.Location = New System.Drawing.Point(546, 305)
        Me.P44.Name = "P44"
        Me.P44.Size = New System.Drawing.Size(274, 40)
        Me.P44.TabIndex = 211
        '
        'P117
        '
        Me.P117.BackColor = System.Drawing.SystemColors.Control
        Me.P117.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P117.Location = New System.Drawing.Point(0, 305)
        Me.P117.Name = "P117"
        Me.P117.Size = New System.Drawing.Size(274, 40)
        Me.P117.TabIndex = 205
        '
        'P42
        '
        Me.P42.BackColor = System.Drawing.SystemColors.Control
        Me.P42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P42.Location = New System.Drawing.Point(546, 225)
        Me.P42.Name = "P42"
        Me.P42.Size = New System.Drawing.Size(274, 40)
        Me.P42.TabIndex = 209
        '
        'P38
        '
        Me.P38.BackColor = System.Drawing.SystemColors.Control
        Me.P38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P38.Location = New System.Drawing.Point(546, 65)
        Me.P38.Name = "P38"
        Me.P38.Size = New System.Drawing.Size(274, 40)
        Me.P38.TabIndex = 205
        '
        'P118
        '
        Me.P118.BackColor = System.Drawing.SystemColors.Control
        Me.P118.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P118.Location = New System.Drawing.Point(0, 385)
        Me.P118.Name = "P118"
        Me.P118.Size = New System.Drawing.Size(274, 40)
        Me.P118.TabIndex = 206
        '
        'P39
        '
        Me.P39.BackColor = System.Drawing.SystemColors.Control
        Me.P39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P39.Location = New System.Drawing.Point(546, 105)
        Me.P39.Name = "P39"
        Me.P39.Size = New System.Drawing.Size(274, 40)
        Me.P39.TabIndex = 206
        '
        'P115
        '
        Me.P115.BackColor = System.Drawing.SystemColors.Control
        Me.P115.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P115.Location = New System.Drawing.Point(0, 185)
        Me.P115.Name = "P115"
        Me.P115.Size = New System.Drawing.Size(274, 40)
        Me.P115.TabIndex = 203
        '
        'P37
        '
        Me.P37.BackColor = System.Drawing.SystemColors.Control
        Me.P37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P37.Location = New System.Drawing.Point(546, 25)
        Me.P37.Name = "P37"
        Me.P37.Size = New System.Drawing.Size(274, 40)
        Me.P37.TabIndex = 204
        '
        'P116
        '
        Me.P116.BackColor = System.Drawing.SystemColors.Control
        Me.P116.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P116.Location = New System.Drawing.Point(0, 265)
        Me.P116.Name = "P116"
        Me.P116.Size = New System.Drawing.Size(274, 40)
        Me.P116.TabIndex = 204
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label410.Location = New System.Drawing.Point(18, 245)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(239, 18)
        Me.Label410.TabIndex = 206
        Me.Label410.Text = "External dissipation resistance"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label200.Location = New System.Drawing.Point(108, 6)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(59, 18)
        Me.Label200.TabIndex = 204
        Me.Label200.Text = "DS402"
        '
        'LabInv13
        '
        Me.LabInv13.AutoSize = True
        Me.LabInv13.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv13.Location = New System.Drawing.Point(83, 365)
        Me.LabInv13.Name = "LabInv13"
        Me.LabInv13.Size = New System.Drawing.Size(109, 18)
        Me.LabInv13.TabIndex = 205
        Me.LabInv13.Text = "Power supply"
        Me.LabInv13.Visible = False
        '
        'P114
        '
        Me.P114.BackColor = System.Drawing.SystemColors.Control
        Me.P114.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P114.Location = New System.Drawing.Point(0, 145)
        Me.P114.Name = "P114"
        Me.P114.Size = New System.Drawing.Size(274, 40)
        Me.P114.TabIndex = 202
        '
        'P49
        '
        Me.P49.BackColor = System.Drawing.SystemColors.Control
        Me.P49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P49.Location = New System.Drawing.Point(0, 65)
        Me.P49.Name = "P49"
        Me.P49.Size = New System.Drawing.Size(274, 40)
        Me.P49.TabIndex = 200
        '
        'P172
        '
        Me.P172.BackColor = System.Drawing.SystemColors.Control
        Me.P172.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P172.Location = New System.Drawing.Point(0, 105)
        Me.P172.Name = "P172"
        Me.P172.Size = New System.Drawing.Size(274, 40)
        Me.P172.TabIndex = 201
        '
        'MotorParamPage
        '
        Me.MotorParamPage.AutoScroll = True
        Me.MotorParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MotorParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MotorParamPage.Controls.Add(Me.No13)
        Me.MotorParamPage.Controls.Add(Me.No11)
        Me.MotorParamPage.Controls.Add(Me.No10)
        Me.MotorParamPage.Controls.Add(Me.Panel25)
        Me.MotorParamPage.Controls.Add(Me.Panel26)
        Me.MotorParamPage.Controls.Add(Me.Panel9)
        Me.MotorParamPage.Controls.Add(Me.Panel7)
        Me.MotorParamPage.Controls.Add(Me.P113)
        Me.MotorParamPage.Controls.Add(Me.Panel6)
        Me.MotorParamPage.Controls.Add(Me.Label411)
        Me.MotorParamPage.Controls.Add(Me.P112)
        Me.MotorParamPage.Controls.Add(Me.P234)
        Me.MotorParamPage.Controls.Add(Me.P246)
        Me.MotorParamPage.Controls.Add(Me.P235)
        Me.MotorParamPage.Controls.Add(Me.P242)
        Me.MotorParamPage.Controls.Add(Me.P247)
        Me.MotorParamPage.Controls.Add(Me.P248)
        Me.MotorParamPage.Controls.Add(Me.P249)
        Me.MotorParamPage.Controls.Add(Me.P243)
        Me.MotorParamPage.Controls.Add(Me.P241)
        Me.MotorParamPage.Controls.Add(Me.P244)
        Me.MotorParamPage.Controls.Add(Me.P245)
        Me.MotorParamPage.Controls.Add(Me.TabControl3)
        Me.MotorParamPage.Controls.Add(Me.Label220)
        Me.MotorParamPage.Controls.Add(Me.P231)
        Me.MotorParamPage.Controls.Add(Me.P98)
        Me.MotorParamPage.Controls.Add(Me.P233)
        Me.MotorParamPage.Controls.Add(Me.P139)
        Me.MotorParamPage.Controls.Add(Me.P25)
        Me.MotorParamPage.Controls.Add(Me.P140)
        Me.MotorParamPage.Controls.Add(Me.P138)
        Me.MotorParamPage.Controls.Add(Me.P35)
        Me.MotorParamPage.Controls.Add(Me.P97)
        Me.MotorParamPage.Controls.Add(Me.P55)
        Me.MotorParamPage.Controls.Add(Me.No12)
        Me.MotorParamPage.Location = New System.Drawing.Point(4, 39)
        Me.MotorParamPage.Name = "MotorParamPage"
        Me.MotorParamPage.Size = New System.Drawing.Size(827, 514)
        Me.MotorParamPage.TabIndex = 1
        Me.MotorParamPage.Text = "        Motor        "
        '
        'No13
        '
        Me.No13.BackColor = System.Drawing.SystemColors.Control
        Me.No13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No13.Location = New System.Drawing.Point(547, 423)
        Me.No13.Name = "No13"
        Me.No13.Size = New System.Drawing.Size(277, 40)
        Me.No13.TabIndex = 247
        '
        'No11
        '
        Me.No11.BackColor = System.Drawing.SystemColors.Control
        Me.No11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No11.Location = New System.Drawing.Point(0, 423)
        Me.No11.Name = "No11"
        Me.No11.Size = New System.Drawing.Size(274, 40)
        Me.No11.TabIndex = 245
        '
        'No10
        '
        Me.No10.BackColor = System.Drawing.SystemColors.Control
        Me.No10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No10.Location = New System.Drawing.Point(0, 383)
        Me.No10.Name = "No10"
        Me.No10.Size = New System.Drawing.Size(274, 40)
        Me.No10.TabIndex = 244
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel25.Location = New System.Drawing.Point(0, 463)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(823, 2)
        Me.Panel25.TabIndex = 243
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel26.Location = New System.Drawing.Point(823, -53)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(2, 518)
        Me.Panel26.TabIndex = 242
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel9.Location = New System.Drawing.Point(276, 153)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(548, 2)
        Me.Panel9.TabIndex = 241
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel7.Location = New System.Drawing.Point(547, 263)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(2, 200)
        Me.Panel7.TabIndex = 241
        '
        'P113
        '
        Me.P113.BackColor = System.Drawing.SystemColors.Control
        Me.P113.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P113.Location = New System.Drawing.Point(547, 68)
        Me.P113.Name = "P113"
        Me.P113.Size = New System.Drawing.Size(277, 40)
        Me.P113.TabIndex = 227
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel6.Location = New System.Drawing.Point(274, -2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(2, 464)
        Me.Panel6.TabIndex = 240
        '
        'Label411
        '
        Me.Label411.AutoSize = True
        Me.Label411.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label411.Location = New System.Drawing.Point(366, 240)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(368, 18)
        Me.Label411.TabIndex = 239
        Me.Label411.Text = "Release the brake in the following states DS402"
        '
        'P112
        '
        Me.P112.BackColor = System.Drawing.SystemColors.Control
        Me.P112.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P112.Location = New System.Drawing.Point(280, 68)
        Me.P112.Name = "P112"
        Me.P112.Size = New System.Drawing.Size(269, 40)
        Me.P112.TabIndex = 225
        '
        'P234
        '
        Me.P234.BackColor = System.Drawing.SystemColors.Control
        Me.P234.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P234.Location = New System.Drawing.Point(547, 154)
        Me.P234.Name = "P234"
        Me.P234.Size = New System.Drawing.Size(277, 40)
        Me.P234.TabIndex = 235
        '
        'P246
        '
        Me.P246.BackColor = System.Drawing.SystemColors.Control
        Me.P246.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P246.Location = New System.Drawing.Point(547, 343)
        Me.P246.Name = "P246"
        Me.P246.Size = New System.Drawing.Size(277, 40)
        Me.P246.TabIndex = 237
        '
        'P235
        '
        Me.P235.BackColor = System.Drawing.SystemColors.Control
        Me.P235.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P235.Location = New System.Drawing.Point(547, 194)
        Me.P235.Name = "P235"
        Me.P235.Size = New System.Drawing.Size(277, 40)
        Me.P235.TabIndex = 234
        '
        'P242
        '
        Me.P242.BackColor = System.Drawing.SystemColors.Control
        Me.P242.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P242.Location = New System.Drawing.Point(547, 383)
        Me.P242.Name = "P242"
        Me.P242.Size = New System.Drawing.Size(277, 40)
        Me.P242.TabIndex = 238
        '
        'P247
        '
        Me.P247.BackColor = System.Drawing.SystemColors.Control
        Me.P247.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P247.Location = New System.Drawing.Point(547, 303)
        Me.P247.Name = "P247"
        Me.P247.Size = New System.Drawing.Size(277, 40)
        Me.P247.TabIndex = 236
        '
        'P248
        '
        Me.P248.BackColor = System.Drawing.SystemColors.Control
        Me.P248.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P248.Location = New System.Drawing.Point(547, 263)
        Me.P248.Name = "P248"
        Me.P248.Size = New System.Drawing.Size(277, 40)
        Me.P248.TabIndex = 229
        '
        'P249
        '
        Me.P249.BackColor = System.Drawing.SystemColors.Control
        Me.P249.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P249.Location = New System.Drawing.Point(275, 423)
        Me.P249.Name = "P249"
        Me.P249.Size = New System.Drawing.Size(274, 40)
        Me.P249.TabIndex = 233
        '
        'P243
        '
        Me.P243.BackColor = System.Drawing.SystemColors.Control
        Me.P243.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P243.Location = New System.Drawing.Point(275, 343)
        Me.P243.Name = "P243"
        Me.P243.Size = New System.Drawing.Size(274, 40)
        Me.P243.TabIndex = 231
        '
        'P241
        '
        Me.P241.BackColor = System.Drawing.SystemColors.Control
        Me.P241.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P241.Location = New System.Drawing.Point(275, 263)
        Me.P241.Name = "P241"
        Me.P241.Size = New System.Drawing.Size(274, 40)
        Me.P241.TabIndex = 228
        '
        'P244
        '
        Me.P244.BackColor = System.Drawing.SystemColors.Control
        Me.P244.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P244.Location = New System.Drawing.Point(275, 383)
        Me.P244.Name = "P244"
        Me.P244.Size = New System.Drawing.Size(274, 40)
        Me.P244.TabIndex = 232
        '
        'P245
        '
        Me.P245.BackColor = System.Drawing.SystemColors.Control
        Me.P245.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P245.Location = New System.Drawing.Point(275, 303)
        Me.P245.Name = "P245"
        Me.P245.Size = New System.Drawing.Size(274, 40)
        Me.P245.TabIndex = 230
        '
        'TabControl3
        '
        Me.TabControl3.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl3.Controls.Add(Me.Brake1ParamPage)
        Me.TabControl3.Controls.Add(Me.Brake2ParamPage)
        Me.TabControl3.Location = New System.Drawing.Point(276, 1)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(548, 151)
        Me.TabControl3.TabIndex = 227
        '
        'Brake1ParamPage
        '
        Me.Brake1ParamPage.Controls.Add(Me.Panel75)
        Me.Brake1ParamPage.Controls.Add(Me.P133)
        Me.Brake1ParamPage.Controls.Add(Me.P90)
        Me.Brake1ParamPage.Location = New System.Drawing.Point(4, 28)
        Me.Brake1ParamPage.Name = "Brake1ParamPage"
        Me.Brake1ParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.Brake1ParamPage.Size = New System.Drawing.Size(540, 119)
        Me.Brake1ParamPage.TabIndex = 0
        Me.Brake1ParamPage.Text = "                  Brake 1                  "
        Me.Brake1ParamPage.UseVisualStyleBackColor = True
        '
        'Panel75
        '
        Me.Panel75.BackColor = System.Drawing.SystemColors.Control
        Me.Panel75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel75.Location = New System.Drawing.Point(267, 79)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(277, 40)
        Me.Panel75.TabIndex = 228
        '
        'P133
        '
        Me.P133.BackColor = System.Drawing.SystemColors.Control
        Me.P133.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P133.Location = New System.Drawing.Point(0, 79)
        Me.P133.Name = "P133"
        Me.P133.Size = New System.Drawing.Size(269, 40)
        Me.P133.TabIndex = 226
        '
        'P90
        '
        Me.P90.BackColor = System.Drawing.SystemColors.Control
        Me.P90.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P90.Location = New System.Drawing.Point(0, 0)
        Me.P90.Name = "P90"
        Me.P90.Size = New System.Drawing.Size(545, 40)
        Me.P90.TabIndex = 224
        '
        'Brake2ParamPage
        '
        Me.Brake2ParamPage.Controls.Add(Me.Panel229)
        Me.Brake2ParamPage.Controls.Add(Me.P134)
        Me.Brake2ParamPage.Controls.Add(Me.Panel231)
        Me.Brake2ParamPage.Controls.Add(Me.P92)
        Me.Brake2ParamPage.Controls.Add(Me.Panel237)
        Me.Brake2ParamPage.Location = New System.Drawing.Point(4, 28)
        Me.Brake2ParamPage.Name = "Brake2ParamPage"
        Me.Brake2ParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.Brake2ParamPage.Size = New System.Drawing.Size(540, 119)
        Me.Brake2ParamPage.TabIndex = 1
        Me.Brake2ParamPage.Text = "                  Brake 2                  "
        Me.Brake2ParamPage.UseVisualStyleBackColor = True
        '
        'Panel229
        '
        Me.Panel229.BackColor = System.Drawing.SystemColors.Control
        Me.Panel229.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel229.Location = New System.Drawing.Point(267, 79)
        Me.Panel229.Name = "Panel229"
        Me.Panel229.Size = New System.Drawing.Size(278, 40)
        Me.Panel229.TabIndex = 233
        '
        'P134
        '
        Me.P134.BackColor = System.Drawing.SystemColors.Control
        Me.P134.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P134.Location = New System.Drawing.Point(0, 79)
        Me.P134.Name = "P134"
        Me.P134.Size = New System.Drawing.Size(269, 40)
        Me.P134.TabIndex = 231
        '
        'Panel231
        '
        Me.Panel231.BackColor = System.Drawing.SystemColors.Control
        Me.Panel231.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel231.Location = New System.Drawing.Point(255, 40)
        Me.Panel231.Name = "Panel231"
        Me.Panel231.Size = New System.Drawing.Size(255, 40)
        Me.Panel231.TabIndex = 232
        '
        'P92
        '
        Me.P92.BackColor = System.Drawing.SystemColors.Control
        Me.P92.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P92.Location = New System.Drawing.Point(0, 0)
        Me.P92.Name = "P92"
        Me.P92.Size = New System.Drawing.Size(545, 40)
        Me.P92.TabIndex = 229
        '
        'Panel237
        '
        Me.Panel237.BackColor = System.Drawing.SystemColors.Control
        Me.Panel237.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel237.Location = New System.Drawing.Point(0, 40)
        Me.Panel237.Name = "Panel237"
        Me.Panel237.Size = New System.Drawing.Size(255, 40)
        Me.Panel237.TabIndex = 230
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label220.Location = New System.Drawing.Point(111, 4)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(52, 18)
        Me.Label220.TabIndex = 226
        Me.Label220.Text = "Motor"
        '
        'P231
        '
        Me.P231.BackColor = System.Drawing.SystemColors.Control
        Me.P231.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P231.Location = New System.Drawing.Point(275, 154)
        Me.P231.Name = "P231"
        Me.P231.Size = New System.Drawing.Size(279, 40)
        Me.P231.TabIndex = 224
        '
        'P98
        '
        Me.P98.BackColor = System.Drawing.SystemColors.Control
        Me.P98.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P98.Location = New System.Drawing.Point(0, 183)
        Me.P98.Name = "P98"
        Me.P98.Size = New System.Drawing.Size(274, 40)
        Me.P98.TabIndex = 219
        '
        'P233
        '
        Me.P233.BackColor = System.Drawing.SystemColors.Control
        Me.P233.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P233.Location = New System.Drawing.Point(0, 343)
        Me.P233.Name = "P233"
        Me.P233.Size = New System.Drawing.Size(274, 40)
        Me.P233.TabIndex = 223
        '
        'P139
        '
        Me.P139.BackColor = System.Drawing.SystemColors.Control
        Me.P139.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P139.Location = New System.Drawing.Point(0, 263)
        Me.P139.Name = "P139"
        Me.P139.Size = New System.Drawing.Size(274, 40)
        Me.P139.TabIndex = 221
        '
        'P25
        '
        Me.P25.BackColor = System.Drawing.SystemColors.Control
        Me.P25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P25.Location = New System.Drawing.Point(0, 143)
        Me.P25.Name = "P25"
        Me.P25.Size = New System.Drawing.Size(274, 40)
        Me.P25.TabIndex = 218
        '
        'P140
        '
        Me.P140.BackColor = System.Drawing.SystemColors.Control
        Me.P140.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P140.Location = New System.Drawing.Point(0, 303)
        Me.P140.Name = "P140"
        Me.P140.Size = New System.Drawing.Size(274, 40)
        Me.P140.TabIndex = 222
        '
        'P138
        '
        Me.P138.BackColor = System.Drawing.SystemColors.Control
        Me.P138.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P138.Location = New System.Drawing.Point(0, 223)
        Me.P138.Name = "P138"
        Me.P138.Size = New System.Drawing.Size(274, 40)
        Me.P138.TabIndex = 220
        '
        'P35
        '
        Me.P35.BackColor = System.Drawing.SystemColors.Control
    End Sub

End Class
