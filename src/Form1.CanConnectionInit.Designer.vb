Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Statebutton.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Statebutton.Location = New System.Drawing.Point(4, 256)
        Me.Statebutton.Name = "Statebutton"
        Me.Statebutton.Size = New System.Drawing.Size(223, 50)
        Me.Statebutton.TabIndex = 273
        Me.Statebutton.Text = "State"
        Me.Statebutton.UseVisualStyleBackColor = False
        '
        'ConnectionPanel
        '
        Me.ConnectionPanel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ConnectionPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ConnectionPanel.Controls.Add(Me.TabControl1)
        Me.ConnectionPanel.Location = New System.Drawing.Point(1101, 25)
        Me.ConnectionPanel.Name = "ConnectionPanel"
        Me.ConnectionPanel.Size = New System.Drawing.Size(737, 884)
        Me.ConnectionPanel.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.CANConn)
        Me.TabControl1.Controls.Add(Me.ModbusConn)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(80, 25)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(735, 882)
        Me.TabControl1.TabIndex = 0
        '
        'CANConn
        '
        Me.CANConn.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CANConn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CANConn.Controls.Add(Me.ConnectionParamCanPanel)
        Me.CANConn.Controls.Add(Me.GridCanPanel)
        Me.CANConn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CANConn.Location = New System.Drawing.Point(4, 29)
        Me.CANConn.Name = "CANConn"
        Me.CANConn.Padding = New System.Windows.Forms.Padding(3)
        Me.CANConn.Size = New System.Drawing.Size(727, 849)
        Me.CANConn.TabIndex = 0
        Me.CANConn.Text = "              CANOpen                "
        '
        'ConnectionParamCanPanel
        '
        Me.ConnectionParamCanPanel.AutoScroll = True
        Me.ConnectionParamCanPanel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ConnectionParamCanPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ConnectionParamCanPanel.Controls.Add(Me.Panel5)
        Me.ConnectionParamCanPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ConnectionParamCanPanel.Location = New System.Drawing.Point(534, 3)
        Me.ConnectionParamCanPanel.Name = "ConnectionParamCanPanel"
        Me.ConnectionParamCanPanel.Size = New System.Drawing.Size(190, 843)
        Me.ConnectionParamCanPanel.TabIndex = 199
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GridVisible)
        Me.Panel5.Controls.Add(Me.CBootCANnode)
        Me.Panel5.Controls.Add(Me.CCANbitrate)
        Me.Panel5.Controls.Add(Me.SearchAllCheck)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel22)
        Me.Panel5.Controls.Add(Me.ConnectCAN)
        Me.Panel5.Controls.Add(Me.CConsumerHeartbeat1)
        Me.Panel5.Controls.Add(Me.Panel24)
        Me.Panel5.Controls.Add(Me.Panel30)
        Me.Panel5.Controls.Add(Me.CConsumerHeartbeat2)
        Me.Panel5.Controls.Add(Me.Panel23)
        Me.Panel5.Controls.Add(Me.ClearCAN)
        Me.Panel5.Controls.Add(Me.DisconnectCAN)
        Me.Panel5.Controls.Add(Me.SearchCAN)
        Me.Panel5.Controls.Add(Me.PEMCY)
        Me.Panel5.Controls.Add(Me.CHeartbeattime)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(186, 839)
        Me.Panel5.TabIndex = 216
        '
        'GridVisible
        '
        Me.GridVisible.AutoSize = True
        Me.GridVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVisible.Location = New System.Drawing.Point(4, 4)
        Me.GridVisible.Name = "GridVisible"
        Me.GridVisible.Size = New System.Drawing.Size(104, 19)
        Me.GridVisible.TabIndex = 200
        Me.GridVisible.Text = "Log not visible"
        Me.GridVisible.UseVisualStyleBackColor = True
        '
        'CBootCANnode
        '
        Me.CBootCANnode.BackColor = System.Drawing.SystemColors.Control
        Me.CBootCANnode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBootCANnode.Location = New System.Drawing.Point(-3, 367)
        Me.CBootCANnode.Name = "CBootCANnode"
        Me.CBootCANnode.Size = New System.Drawing.Size(179, 55)
        Me.CBootCANnode.TabIndex = 207
        '
        'CCANbitrate
        '
        Me.CCANbitrate.BackColor = System.Drawing.SystemColors.Control
        Me.CCANbitrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CCANbitrate.Controls.Add(Me.SendNewBaud)
        Me.CCANbitrate.Location = New System.Drawing.Point(-3, 587)
        Me.CCANbitrate.Name = "CCANbitrate"
        Me.CCANbitrate.Size = New System.Drawing.Size(179, 55)
        Me.CCANbitrate.TabIndex = 206
        '
        'SendNewBaud
        '
        Me.SendNewBaud.BackgroundImage = Global.PrileNo.My.Resources.Resources.Scambiofrecce
        Me.SendNewBaud.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SendNewBaud.Location = New System.Drawing.Point(124, 20)
        Me.SendNewBaud.Name = "SendNewBaud"
        Me.SendNewBaud.Size = New System.Drawing.Size(25, 25)
        Me.SendNewBaud.TabIndex = 249
        Me.SendNewBaud.UseVisualStyleBackColor = True
        '
        'SearchAllCheck
        '
        Me.SearchAllCheck.AutoSize = True
        Me.SearchAllCheck.Location = New System.Drawing.Point(35, 262)
        Me.SearchAllCheck.Name = "SearchAllCheck"
        Me.SearchAllCheck.Size = New System.Drawing.Size(15, 14)
        Me.SearchAllCheck.TabIndex = 216
        Me.SearchAllCheck.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.NodeIDCAN)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Location = New System.Drawing.Point(-3, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(179, 40)
        Me.Panel3.TabIndex = 215
        '
        'NodeIDCAN
        '
        Me.NodeIDCAN.Location = New System.Drawing.Point(88, 6)
        Me.NodeIDCAN.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NodeIDCAN.Name = "NodeIDCAN"
        Me.NodeIDCAN.Size = New System.Drawing.Size(71, 22)
        Me.NodeIDCAN.TabIndex = 139
        Me.NodeIDCAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NodeIDCAN.ThousandsSeparator = True
        Me.NodeIDCAN.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(0, 10)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(58, 16)
        Me.Label51.TabIndex = 70
        Me.Label51.Text = "Node-ID"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.SystemColors.Control
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Controls.Add(Me.Label40)
        Me.Panel22.Controls.Add(Me.BaudRateBox)
        Me.Panel22.Location = New System.Drawing.Point(-3, 124)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(179, 40)
        Me.Panel22.TabIndex = 199
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(0, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 16)
        Me.Label40.TabIndex = 69
        Me.Label40.Text = "Baud rate"
        '
        'BaudRateBox
        '
        Me.BaudRateBox.ForeColor = System.Drawing.Color.Black
        Me.BaudRateBox.FormattingEnabled = True
        Me.BaudRateBox.Location = New System.Drawing.Point(88, 6)
        Me.BaudRateBox.Name = "BaudRateBox"
        Me.BaudRateBox.Size = New System.Drawing.Size(71, 24)
        Me.BaudRateBox.TabIndex = 70
        '
        'ConnectCAN
        '
        Me.ConnectCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectCAN.Location = New System.Drawing.Point(21, 171)
        Me.ConnectCAN.Name = "ConnectCAN"
        Me.ConnectCAN.Size = New System.Drawing.Size(142, 30)
        Me.ConnectCAN.TabIndex = 201
        Me.ConnectCAN.Text = "Connect"
        Me.ConnectCAN.UseVisualStyleBackColor = True
        '
        'CConsumerHeartbeat1
        '
        Me.CConsumerHeartbeat1.BackColor = System.Drawing.SystemColors.Control
        Me.CConsumerHeartbeat1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CConsumerHeartbeat1.Location = New System.Drawing.Point(-3, 477)
        Me.CConsumerHeartbeat1.Name = "CConsumerHeartbeat1"
        Me.CConsumerHeartbeat1.Size = New System.Drawing.Size(179, 55)
        Me.CConsumerHeartbeat1.TabIndex = 204
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.SystemColors.Control
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel24.Controls.Add(Me.Label53)
        Me.Panel24.Controls.Add(Me.RefreshPortCAN)
        Me.Panel24.Controls.Add(Me.COMPortCAN)
        Me.Panel24.Controls.Add(Me.Label41)
        Me.Panel24.Location = New System.Drawing.Point(-3, 66)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(179, 58)
        Me.Panel24.TabIndex = 198
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(0, 36)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 216
        Me.Label53.Text = "Refresh port"
        '
        'RefreshPortCAN
        '
        Me.RefreshPortCAN.BackgroundImage = Global.PrileNo.My.Resources.Resources.ConvertImage
        Me.RefreshPortCAN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RefreshPortCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshPortCAN.Location = New System.Drawing.Point(135, 31)
        Me.RefreshPortCAN.Name = "RefreshPortCAN"
        Me.RefreshPortCAN.Size = New System.Drawing.Size(24, 24)
        Me.RefreshPortCAN.TabIndex = 217
        Me.RefreshPortCAN.UseVisualStyleBackColor = True
        '
        'COMPortCAN
        '
        Me.COMPortCAN.ForeColor = System.Drawing.Color.Black
        Me.COMPortCAN.FormattingEnabled = True
        Me.COMPortCAN.Location = New System.Drawing.Point(88, 6)
        Me.COMPortCAN.Name = "COMPortCAN"
        Me.COMPortCAN.Size = New System.Drawing.Size(71, 24)
        Me.COMPortCAN.TabIndex = 67
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(0, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(75, 16)
        Me.Label41.TabIndex = 68
        Me.Label41.Text = "Comm. port"
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.SystemColors.Control
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel30.Controls.Add(Me.SendNewAddr)
        Me.Panel30.Controls.Add(Me.NewAddressValue)
        Me.Panel30.Controls.Add(Me.Label354)
        Me.Panel30.Location = New System.Drawing.Point(-3, 642)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(179, 55)
        Me.Panel30.TabIndex = 207
        '
        'SendNewAddr
        '
        Me.SendNewAddr.BackgroundImage = Global.PrileNo.My.Resources.Resources.Scambiofrecce
        Me.SendNewAddr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SendNewAddr.Location = New System.Drawing.Point(124, 20)
        Me.SendNewAddr.Name = "SendNewAddr"
        Me.SendNewAddr.Size = New System.Drawing.Size(25, 25)
        Me.SendNewAddr.TabIndex = 248
        Me.SendNewAddr.UseVisualStyleBackColor = True
        '
        'NewAddressValue
        '
        Me.NewAddressValue.Location = New System.Drawing.Point(6, 22)
        Me.NewAddressValue.Name = "NewAddressValue"
        Me.NewAddressValue.Size = New System.Drawing.Size(85, 22)
        Me.NewAddressValue.TabIndex = 247
        Me.NewAddressValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.BackColor = System.Drawing.Color.Transparent
        Me.Label354.Location = New System.Drawing.Point(2, 3)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(87, 16)
        Me.Label354.TabIndex = 246
        Me.Label354.Text = "New address"
        '
        'CConsumerHeartbeat2
        '
        Me.CConsumerHeartbeat2.BackColor = System.Drawing.SystemColors.Control
        Me.CConsumerHeartbeat2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CConsumerHeartbeat2.Location = New System.Drawing.Point(-3, 532)
        Me.CConsumerHeartbeat2.Name = "CConsumerHeartbeat2"
        Me.CConsumerHeartbeat2.Size = New System.Drawing.Size(179, 55)
        Me.CConsumerHeartbeat2.TabIndex = 205
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.SystemColors.Control
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.ParityBox)
        Me.Panel23.Controls.Add(Me.Label351)
        Me.Panel23.Location = New System.Drawing.Point(-3, 697)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(179, 40)
        Me.Panel23.TabIndex = 200
        Me.Panel23.Visible = False
        '
        'ParityBox
        '
        Me.ParityBox.FormattingEnabled = True
        Me.ParityBox.Location = New System.Drawing.Point(88, 6)
        Me.ParityBox.Name = "ParityBox"
        Me.ParityBox.Size = New System.Drawing.Size(71, 24)
        Me.ParityBox.TabIndex = 66
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.BackColor = System.Drawing.Color.Transparent
        Me.Label351.Location = New System.Drawing.Point(0, 10)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(41, 16)
        Me.Label351.TabIndex = 71
        Me.Label351.Text = "Parity"
        '
        'ClearCAN
        '
        Me.ClearCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearCAN.Location = New System.Drawing.Point(21, 287)
        Me.ClearCAN.Name = "ClearCAN"
        Me.ClearCAN.Size = New System.Drawing.Size(142, 30)
        Me.ClearCAN.TabIndex = 209
        Me.ClearCAN.Text = "Clear"
        Me.ClearCAN.UseVisualStyleBackColor = True
        '
        'DisconnectCAN
        '
        Me.DisconnectCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisconnectCAN.Location = New System.Drawing.Point(21, 204)
        Me.DisconnectCAN.Name = "DisconnectCAN"
        Me.DisconnectCAN.Size = New System.Drawing.Size(142, 30)
        Me.DisconnectCAN.TabIndex = 202
        Me.DisconnectCAN.Text = "Disconnect"
        Me.DisconnectCAN.UseVisualStyleBackColor = True
        '
        'SearchCAN
        '
        Me.SearchCAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchCAN.Location = New System.Drawing.Point(21, 254)
        Me.SearchCAN.Name = "SearchCAN"
        Me.SearchCAN.Size = New System.Drawing.Size(142, 30)
        Me.SearchCAN.TabIndex = 208
        Me.SearchCAN.Text = "Search"
        Me.SearchCAN.UseVisualStyleBackColor = True
        '
        'PEMCY
        '
        Me.PEMCY.BackColor = System.Drawing.SystemColors.Control
        Me.PEMCY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PEMCY.Location = New System.Drawing.Point(-3, 327)
        Me.PEMCY.Name = "PEMCY"
        Me.PEMCY.Size = New System.Drawing.Size(179, 40)
        Me.PEMCY.TabIndex = 207
        '
        'CHeartbeattime
        '
        Me.CHeartbeattime.BackColor = System.Drawing.SystemColors.Control
        Me.CHeartbeattime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CHeartbeattime.Location = New System.Drawing.Point(-3, 422)
        Me.CHeartbeattime.Name = "CHeartbeattime"
        Me.CHeartbeattime.Size = New System.Drawing.Size(179, 55)
        Me.CHeartbeattime.TabIndex = 203
        '
        'GridCanPanel
        '
        Me.GridCanPanel.AutoScroll = True
        Me.GridCanPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GridCanPanel.Controls.Add(Me.NMTPanel)
        Me.GridCanPanel.Controls.Add(Me.DataGridCAN)
        Me.GridCanPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCanPanel.Location = New System.Drawing.Point(3, 3)
        Me.GridCanPanel.Name = "GridCanPanel"
        Me.GridCanPanel.Size = New System.Drawing.Size(529, 826)
        Me.GridCanPanel.TabIndex = 1
        '
        'NMTPanel
        '
        Me.NMTPanel.AutoScroll = True
        Me.NMTPanel.BackColor = System.Drawing.SystemColors.Control
        Me.NMTPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NMTPanel.Controls.Add(Me.MessageAssemblerTabCAN)
        Me.NMTPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NMTPanel.Location = New System.Drawing.Point(0, 560)
        Me.NMTPanel.Name = "NMTPanel"
        Me.NMTPanel.Size = New System.Drawing.Size(529, 266)
        Me.NMTPanel.TabIndex = 2
        Me.NMTPanel.Visible = False
        '
        'MessageAssemblerTabCAN
        '
        Me.MessageAssemblerTabCAN.Controls.Add(Me.TabPage3)
        Me.MessageAssemblerTabCAN.Controls.Add(Me.TabPage4)
        Me.MessageAssemblerTabCAN.Controls.Add(Me.TabPage22)
        Me.MessageAssemblerTabCAN.Controls.Add(Me.TabPage23)
        Me.MessageAssemblerTabCAN.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.MessageAssemblerTabCAN.ItemSize = New System.Drawing.Size(220, 25)
        Me.MessageAssemblerTabCAN.Location = New System.Drawing.Point(-1, 7)
        Me.MessageAssemblerTabCAN.Multiline = True
        Me.MessageAssemblerTabCAN.Name = "MessageAssemblerTabCAN"
        Me.MessageAssemblerTabCAN.SelectedIndex = 0
        Me.MessageAssemblerTabCAN.Size = New System.Drawing.Size(523, 253)
        Me.MessageAssemblerTabCAN.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(515, 220)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "    Messages assembler     "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.AutoScroll = True
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Panel68)
        Me.Panel11.Controls.Add(Me.Panel37)
        Me.Panel11.Controls.Add(Me.Panel35)
        Me.Panel11.Controls.Add(Me.Label74)
        Me.Panel11.Controls.Add(Me.CustomMess)
        Me.Panel11.Controls.Add(Me.Label54)
        Me.Panel11.Controls.Add(Me.PDOlength)
        Me.Panel11.Controls.Add(Me.Label150)
        Me.Panel11.Controls.Add(Me.Label149)
        Me.Panel11.Controls.Add(Me.Label83)
        Me.Panel11.Controls.Add(Me.Label82)
        Me.Panel11.Controls.Add(Me.PDOdata)
        Me.Panel11.Controls.Add(Me.PDOAddr)
        Me.Panel11.Controls.Add(Me.Label349)
        Me.Panel11.Controls.Add(Me.Label348)
        Me.Panel11.Controls.Add(Me.Label347)
        Me.Panel11.Controls.Add(Me.Label335)
        Me.Panel11.Controls.Add(Me.Sender)
        Me.Panel11.Controls.Add(Me.Label55)
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.Label57)
        Me.Panel11.Controls.Add(Me.TotMex)
        Me.Panel11.Controls.Add(Me.DataB4)
        Me.Panel11.Controls.Add(Me.DataB2)
        Me.Panel11.Controls.Add(Me.DataB3)
        Me.Panel11.Controls.Add(Me.DataB1)
        Me.Panel11.Controls.Add(Me.LengthW)
        Me.Panel11.Controls.Add(Me.AddressW)
        Me.Panel11.Location = New System.Drawing.Point(-1, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(521, 224)
        Me.Panel11.TabIndex = 36
        '
        'Panel68
        '
        Me.Panel68.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel68.Location = New System.Drawing.Point(-1, 164)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(520, 2)
        Me.Panel68.TabIndex = 235
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel37.Location = New System.Drawing.Point(-1, 62)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(520, 2)
        Me.Panel37.TabIndex = 235
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel35.Location = New System.Drawing.Point(-4, 115)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(520, 2)
        Me.Panel35.TabIndex = 234
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(55, 121)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(87, 13)
        Me.Label74.TabIndex = 64
        Me.Label74.Text = "Custom message"
        '
        'CustomMess
        '
        Me.CustomMess.Location = New System.Drawing.Point(58, 138)
        Me.CustomMess.Name = "CustomMess"
        Me.CustomMess.Size = New System.Drawing.Size(448, 20)
        Me.CustomMess.TabIndex = 63
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(140, 71)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 13)
        Me.Label54.TabIndex = 62
        Me.Label54.Text = "Length"
        '
        'PDOlength
        '
        Me.PDOlength.Location = New System.Drawing.Point(143, 87)
        Me.PDOlength.Name = "PDOlength"
        Me.PDOlength.Size = New System.Drawing.Size(29, 20)
        Me.PDOlength.TabIndex = 61
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(23, 90)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(30, 13)
        Me.Label150.TabIndex = 60
        Me.Label150.Text = "PDO"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(23, 33)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(30, 13)
        Me.Label149.TabIndex = 59
        Me.Label149.Text = "SDO"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(182, 71)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(30, 13)
        Me.Label83.TabIndex = 50
        Me.Label83.Text = "Data"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(55, 71)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(45, 13)
        Me.Label82.TabIndex = 44
        Me.Label82.Text = "Address"
        '
        'PDOdata
        '
        Me.PDOdata.Location = New System.Drawing.Point(182, 88)
        Me.PDOdata.Name = "PDOdata"
        Me.PDOdata.Size = New System.Drawing.Size(324, 20)
        Me.PDOdata.TabIndex = 43
        '
        'PDOAddr
        '
        Me.PDOAddr.Location = New System.Drawing.Point(58, 87)
        Me.PDOAddr.MaxLength = 3
        Me.PDOAddr.Name = "PDOAddr"
        Me.PDOAddr.Size = New System.Drawing.Size(80, 20)
        Me.PDOAddr.TabIndex = 42
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(339, 14)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(30, 13)
        Me.Label349.TabIndex = 23
        Me.Label349.Text = "Data"
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.Location = New System.Drawing.Point(277, 14)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(54, 13)
        Me.Label348.TabIndex = 22
        Me.Label348.Text = "Sub-index"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(216, 14)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(33, 13)
        Me.Label347.TabIndex = 21
        Me.Label347.Text = "Index"
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(182, 14)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(28, 13)
        Me.Label335.TabIndex = 20
        Me.Label335.Text = "CCS"
        '
        'Sender
        '
        Me.Sender.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Sender.Location = New System.Drawing.Point(358, 186)
        Me.Sender.Name = "Sender"
        Me.Sender.Size = New System.Drawing.Size(103, 33)
        Me.Sender.TabIndex = 19
        Me.Sender.Text = "Send"
        Me.Sender.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(58, 172)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(50, 13)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "Message"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(140, 14)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 13)
        Me.Label56.TabIndex = 15
        Me.Label56.Text = "Length"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(55, 14)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(45, 13)
        Me.Label57.TabIndex = 14
        Me.Label57.Text = "Address"
        '
        'TotMex
        '
        Me.TotMex.Location = New System.Drawing.Point(58, 193)
        Me.TotMex.Name = "TotMex"
        Me.TotMex.ReadOnly = True
        Me.TotMex.Size = New System.Drawing.Size(263, 20)
        Me.TotMex.TabIndex = 12
        '
        'DataB4
        '
        Me.DataB4.Location = New System.Drawing.Point(342, 30)
        Me.DataB4.MaxLength = 8
        Me.DataB4.Name = "DataB4"
        Me.DataB4.Size = New System.Drawing.Size(164, 20)
        Me.DataB4.TabIndex = 5
        '
        'DataB2
        '
        Me.DataB2.Location = New System.Drawing.Point(216, 30)
        Me.DataB2.MaxLength = 4
        Me.DataB2.Name = "DataB2"
        Me.DataB2.Size = New System.Drawing.Size(59, 20)
        Me.DataB2.TabIndex = 3
        '
        'DataB3
        '
        Me.DataB3.Location = New System.Drawing.Point(280, 30)
        Me.DataB3.MaxLength = 2
        Me.DataB3.Name = "DataB3"
        Me.DataB3.Size = New System.Drawing.Size(29, 20)
        Me.DataB3.TabIndex = 4
        '
        'DataB1
        '
        Me.DataB1.Location = New System.Drawing.Point(182, 30)
        Me.DataB1.MaxLength = 2
        Me.DataB1.Name = "DataB1"
        Me.DataB1.Size = New System.Drawing.Size(29, 20)
        Me.DataB1.TabIndex = 2
        '
        'LengthW
        '
        Me.LengthW.Location = New System.Drawing.Point(143, 30)
        Me.LengthW.MaxLength = 1
        Me.LengthW.Name = "LengthW"
        Me.LengthW.Size = New System.Drawing.Size(29, 20)
        Me.LengthW.TabIndex = 1
        '
        'AddressW
        '
        Me.AddressW.Location = New System.Drawing.Point(58, 30)
        Me.AddressW.MaxLength = 3
        Me.AddressW.Name = "AddressW"
        Me.AddressW.Size = New System.Drawing.Size(80, 20)
        Me.AddressW.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel413)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(515, 220)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "         NMT          "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel413
        '
        Me.Panel413.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel413.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel413.Controls.Add(Me.Panel4)
        Me.Panel413.Controls.Add(Me.NodeNMT)
        Me.Panel413.Controls.Add(Me.BroadcastNMT)
        Me.Panel413.Controls.Add(Me.Label957)
        Me.Panel413.Location = New System.Drawing.Point(-1, 0)
        Me.Panel413.Name = "Panel413"
        Me.Panel413.Size = New System.Drawing.Size(513, 231)
        Me.Panel413.TabIndex = 271
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Menu
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.EOperatNMT)
        Me.Panel4.Controls.Add(Me.ResetCommNMT)
        Me.Panel4.Controls.Add(Me.EStopNMT)
        Me.Panel4.Controls.Add(Me.EPreOperatNMT)
        Me.Panel4.Controls.Add(Me.ResetNodeNMT)
        Me.Panel4.Location = New System.Drawing.Point(-1, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(514, 185)
        Me.Panel4.TabIndex = 278
        '
        'EOperatNMT
        '
        Me.EOperatNMT.Location = New System.Drawing.Point(0, 4)
        Me.EOperatNMT.Name = "EOperatNMT"
        Me.EOperatNMT.Size = New System.Drawing.Size(510, 33)
        Me.EOperatNMT.TabIndex = 265
        Me.EOperatNMT.Text = "ENTER OPERATIONAL"
        Me.EOperatNMT.UseVisualStyleBackColor = True
        '
        'ResetCommNMT
        '
        Me.ResetCommNMT.Location = New System.Drawing.Point(0, 136)
        Me.ResetCommNMT.Name = "ResetCommNMT"
        Me.ResetCommNMT.Size = New System.Drawing.Size(510, 33)
        Me.ResetCommNMT.TabIndex = 276
        Me.ResetCommNMT.Text = "RESET COMMUNICATION"
        Me.ResetCommNMT.UseVisualStyleBackColor = True
        '
        'EStopNMT
        '
        Me.EStopNMT.Location = New System.Drawing.Point(0, 37)
        Me.EStopNMT.Name = "EStopNMT"
        Me.EStopNMT.Size = New System.Drawing.Size(510, 33)
        Me.EStopNMT.TabIndex = 266
        Me.EStopNMT.Text = "ENTER STOP"
        Me.EStopNMT.UseVisualStyleBackColor = True
        '
        'EPreOperatNMT
        '
        Me.EPreOperatNMT.Location = New System.Drawing.Point(0, 70)
        Me.EPreOperatNMT.Name = "EPreOperatNMT"
        Me.EPreOperatNMT.Size = New System.Drawing.Size(510, 33)
        Me.EPreOperatNMT.TabIndex = 267
        Me.EPreOperatNMT.Text = "ENTER PRE-OPERATIONAL"
        Me.EPreOperatNMT.UseVisualStyleBackColor = True
        '
        'ResetNodeNMT
        '
        Me.ResetNodeNMT.Location = New System.Drawing.Point(0, 103)
        Me.ResetNodeNMT.Name = "ResetNodeNMT"
        Me.ResetNodeNMT.Size = New System.Drawing.Size(510, 33)
        Me.ResetNodeNMT.TabIndex = 268
        Me.ResetNodeNMT.Text = "RESET NODE"
        Me.ResetNodeNMT.UseVisualStyleBackColor = True
        '
        'NodeNMT
        '
        Me.NodeNMT.Location = New System.Drawing.Point(213, 14)
        Me.NodeNMT.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NodeNMT.Name = "NodeNMT"
        Me.NodeNMT.Size = New System.Drawing.Size(43, 20)
        Me.NodeNMT.TabIndex = 275
        Me.NodeNMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NodeNMT.ThousandsSeparator = True
        Me.NodeNMT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BroadcastNMT
        '
        Me.BroadcastNMT.AutoSize = True
        Me.BroadcastNMT.Location = New System.Drawing.Point(34, 16)
        Me.BroadcastNMT.Name = "BroadcastNMT"
        Me.BroadcastNMT.Size = New System.Drawing.Size(74, 17)
        Me.BroadcastNMT.TabIndex = 274
        Me.BroadcastNMT.Text = "Broadcast"
        Me.BroadcastNMT.UseVisualStyleBackColor = True
        '
        'Label957
        '
        Me.Label957.AutoSize = True
        Me.Label957.Location = New System.Drawing.Point(146, 18)
        Me.Label957.Name = "Label957"
        Me.Label957.Size = New System.Drawing.Size(47, 13)
        Me.Label957.TabIndex = 272
        Me.Label957.Text = "Node ID"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Panel383)
        Me.TabPage22.Location = New System.Drawing.Point(4, 29)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(515, 220)
        Me.TabPage22.TabIndex = 2
        Me.TabPage22.Text = "       Expedited SDO        "
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'Panel383
        '
        Me.Panel383.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel383.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel383.Controls.Add(Me.Label962)
        Me.Panel383.Controls.Add(Me.Label961)
        Me.Panel383.Controls.Add(Me.NodeidExpedited)
        Me.Panel383.Controls.Add(Me.Mexdatatype)
        Me.Panel383.Controls.Add(Me.Label955)
        Me.Panel383.Controls.Add(Me.TextBox12)
        Me.Panel383.Controls.Add(Me.WriteExped)
        Me.Panel383.Controls.Add(Me.ReadExped)
        Me.Panel383.Controls.Add(Me.Button1)
        Me.Panel383.Controls.Add(Me.TextBox11)
        Me.Panel383.Controls.Add(Me.ValueExp)
        Me.Panel383.Controls.Add(Me.Label954)
        Me.Panel383.Controls.Add(Me.SubindexExp)
        Me.Panel383.Controls.Add(Me.IndexExp)
        Me.Panel383.Controls.Add(Me.Label953)
        Me.Panel383.Controls.Add(Me.Label952)
        Me.Panel383.Controls.Add(Me.RXaddr)
        Me.Panel383.Controls.Add(Me.TXaddr)
        Me.Panel383.Controls.Add(Me.TXLabel)
        Me.Panel383.Controls.Add(Me.RXLabel)
        Me.Panel383.Controls.Add(Me.Label921)
        Me.Panel383.Controls.Add(Me.Label920)
        Me.Panel383.Controls.Add(Me.Label919)
        Me.Panel383.Controls.Add(Me.Label918)
        Me.Panel383.Controls.Add(Me.Label917)
        Me.Panel383.Location = New System.Drawing.Point(-2, 0)
        Me.Panel383.Name = "Panel383"
        Me.Panel383.Size = New System.Drawing.Size(522, 228)
        Me.Panel383.TabIndex = 270
        '
        'Label962
        '
        Me.Label962.AutoSize = True
        Me.Label962.Location = New System.Drawing.Point(398, 81)
        Me.Label962.Name = "Label962"
        Me.Label962.Size = New System.Drawing.Size(18, 13)
        Me.Label962.TabIndex = 278
        Me.Label962.Text = "0x"
        '
        'Label961
        '
        Me.Label961.AutoSize = True
        Me.Label961.Location = New System.Drawing.Point(398, 41)
        Me.Label961.Name = "Label961"
        Me.Label961.Size = New System.Drawing.Size(18, 13)
        Me.Label961.TabIndex = 277
        Me.Label961.Text = "0x"
        '
        'NodeidExpedited
        '
        Me.NodeidExpedited.Location = New System.Drawing.Point(128, 36)
        Me.NodeidExpedited.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NodeidExpedited.Name = "NodeidExpedited"
        Me.NodeidExpedited.Size = New System.Drawing.Size(70, 20)
        Me.NodeidExpedited.TabIndex = 276
        Me.NodeidExpedited.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NodeidExpedited.ThousandsSeparator = True
        Me.NodeidExpedited.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Mexdatatype
        '
        Me.Mexdatatype.FormattingEnabled = True
        Me.Mexdatatype.Items.AddRange(New Object() {"INT8", "UINT8", "INT16", "UINT16", "INT32", "UINT32", "FLOAT"})
        Me.Mexdatatype.Location = New System.Drawing.Point(48, 146)
        Me.Mexdatatype.Name = "Mexdatatype"
        Me.Mexdatatype.Size = New System.Drawing.Size(150, 21)
        Me.Mexdatatype.TabIndex = 268
        '
        'Label955
        '
        Me.Label955.AutoSize = True
        Me.Label955.Location = New System.Drawing.Point(27, 184)
        Me.Label955.Name = "Label955"
        Me.Label955.Size = New System.Drawing.Size(74, 13)
        Me.Label955.TabIndex = 267
        Me.Label955.Text = "Final message"
        Me.Label955.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(153, 180)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(289, 20)
        Me.TextBox12.TabIndex = 266
        Me.TextBox12.Visible = False
        '
        'WriteExped
        '
        Me.WriteExped.Location = New System.Drawing.Point(231, 142)
        Me.WriteExped.Name = "WriteExped"
        Me.WriteExped.Size = New System.Drawing.Size(103, 33)
        Me.WriteExped.TabIndex = 265
        Me.WriteExped.Text = "Write"
        Me.WriteExped.UseVisualStyleBackColor = True
        '
        'ReadExped
        '
        Me.ReadExped.Location = New System.Drawing.Point(339, 142)
        Me.ReadExped.Name = "ReadExped"
        Me.ReadExped.Size = New System.Drawing.Size(103, 33)
        Me.ReadExped.TabIndex = 264
        Me.ReadExped.Text = "Read"
        Me.ReadExped.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 2
        Me.Button1.Location = New System.Drawing.Point(456, 143)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 30)
        Me.Button1.TabIndex = 263
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(522, 153)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(118, 20)
        Me.TextBox11.TabIndex = 17
        Me.TextBox11.Visible = False
        '
        'ValueExp
        '
        Me.ValueExp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ValueExp.Location = New System.Drawing.Point(352, 112)
        Me.ValueExp.Name = "ValueExp"
        Me.ValueExp.Size = New System.Drawing.Size(133, 20)
        Me.ValueExp.TabIndex = 16
        Me.ValueExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label954
        '
        Me.Label954.AutoSize = True
        Me.Label954.Location = New System.Drawing.Point(231, 116)
        Me.Label954.Name = "Label954"
        Me.Label954.Size = New System.Drawing.Size(34, 13)
        Me.Label954.TabIndex = 15
        Me.Label954.Text = "Value"
        '
        'SubindexExp
        '
        Me.SubindexExp.Location = New System.Drawing.Point(415, 77)
        Me.SubindexExp.MaxLength = 2
        Me.SubindexExp.Name = "SubindexExp"
        Me.SubindexExp.Size = New System.Drawing.Size(70, 20)
        Me.SubindexExp.TabIndex = 14
        Me.SubindexExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndexExp
        '
        Me.IndexExp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.IndexExp.Location = New System.Drawing.Point(415, 37)
        Me.IndexExp.MaxLength = 4
        Me.IndexExp.Name = "IndexExp"
        Me.IndexExp.Size = New System.Drawing.Size(70, 20)
        Me.IndexExp.TabIndex = 13
        Me.IndexExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label953
        '
        Me.Label953.AutoSize = True
        Me.Label953.Location = New System.Drawing.Point(231, 81)
        Me.Label953.Name = "Label953"
        Me.Label953.Size = New System.Drawing.Size(51, 13)
        Me.Label953.TabIndex = 12
        Me.Label953.Text = "Subindex"
        '
        'Label952
        '
        Me.Label952.AutoSize = True
        Me.Label952.Location = New System.Drawing.Point(231, 41)
        Me.Label952.Name = "Label952"
        Me.Label952.Size = New System.Drawing.Size(33, 13)
        Me.Label952.TabIndex = 11
        Me.Label952.Text = "Index"
        '
        'RXaddr
        '
        Me.RXaddr.Location = New System.Drawing.Point(48, 111)
        Me.RXaddr.MaxLength = 3
        Me.RXaddr.Name = "RXaddr"
        Me.RXaddr.Size = New System.Drawing.Size(70, 20)
        Me.RXaddr.TabIndex = 9
        Me.RXaddr.Text = "580"
        Me.RXaddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXaddr
        '
        Me.TXaddr.Location = New System.Drawing.Point(48, 71)
        Me.TXaddr.MaxLength = 3
        Me.TXaddr.Name = "TXaddr"
        Me.TXaddr.Size = New System.Drawing.Size(70, 20)
        Me.TXaddr.TabIndex = 8
        Me.TXaddr.Text = "600"
        Me.TXaddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXLabel
        '
        Me.TXLabel.AutoSize = True
        Me.TXLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXLabel.Location = New System.Drawing.Point(163, 74)
        Me.TXLabel.Name = "TXLabel"
        Me.TXLabel.Size = New System.Drawing.Size(27, 15)
        Me.TXLabel.TabIndex = 7
        Me.TXLabel.Text = "600"
        '
        'RXLabel
        '
        Me.RXLabel.AutoSize = True
        Me.RXLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RXLabel.Location = New System.Drawing.Point(163, 114)
        Me.RXLabel.Name = "RXLabel"
        Me.RXLabel.Size = New System.Drawing.Size(27, 15)
        Me.RXLabel.TabIndex = 6
        Me.RXLabel.Text = "580"
        '
        'Label921
        '
        Me.Label921.AutoSize = True
        Me.Label921.Location = New System.Drawing.Point(139, 115)
        Me.Label921.Name = "Label921"
        Me.Label921.Size = New System.Drawing.Size(18, 13)
        Me.Label921.TabIndex = 5
        Me.Label921.Text = "0x"
        '
        'Label920
        '
        Me.Label920.AutoSize = True
        Me.Label920.Location = New System.Drawing.Point(139, 75)
        Me.Label920.Name = "Label920"
        Me.Label920.Size = New System.Drawing.Size(18, 13)
        Me.Label920.TabIndex = 4
        Me.Label920.Text = "0x"
        '
        'Label919
        '
        Me.Label919.AutoSize = True
        Me.Label919.Location = New System.Drawing.Point(16, 115)
        Me.Label919.Name = "Label919"
        Me.Label919.Size = New System.Drawing.Size(22, 13)
        Me.Label919.TabIndex = 3
        Me.Label919.Text = "RX"
        '
        'Label918
        '
        Me.Label918.AutoSize = True
        Me.Label918.Location = New System.Drawing.Point(16, 75)
        Me.Label918.Name = "Label918"
        Me.Label918.Size = New System.Drawing.Size(21, 13)
        Me.Label918.TabIndex = 2
        Me.Label918.Text = "TX"
        '
        'Label917
        '
        Me.Label917.AutoSize = True
        Me.Label917.Location = New System.Drawing.Point(16, 40)
        Me.Label917.Name = "Label917"
        Me.Label917.Size = New System.Drawing.Size(47, 13)
        Me.Label917.TabIndex = 1
        Me.Label917.Text = "Node ID"
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Panel415)
        Me.TabPage23.Controls.Add(Me.Panel414)
        Me.TabPage23.Location = New System.Drawing.Point(4, 29)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(515, 220)
        Me.TabPage23.TabIndex = 3
        Me.TabPage23.Text = "   Sync - Heartbeat producer   "
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Panel415
        '
        Me.Panel415.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel415.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel415.Controls.Add(Me.Label963)
        Me.Panel415.Controls.Add(Me.Label960)
        Me.Panel415.Controls.Add(Me.Label959)
        Me.Panel415.Controls.Add(Me.Label958)
        Me.Panel415.Controls.Add(Me.Label956)
        Me.Panel415.Controls.Add(Me.HeartbitprdChckbx)
        Me.Panel415.Controls.Add(Me.HeartbitProducer)
        Me.Panel415.Controls.Add(Me.HeartbitProdInterval)
        Me.Panel415.Location = New System.Drawing.Point(202, -1)
        Me.Panel415.Name = "Panel415"
        Me.Panel415.Size = New System.Drawing.Size(317, 228)
        Me.Panel415.TabIndex = 234
        '
        'Label963
        '
        Me.Label963.AutoSize = True
        Me.Label963.BackColor = System.Drawing.Color.Transparent
        Me.Label963.Location = New System.Drawing.Point(3, 4)
        Me.Label963.Name = "Label963"
        Me.Label963.Size = New System.Drawing.Size(89, 13)
        Me.Label963.TabIndex = 248
        Me.Label963.Text = "Heartbit producer"
        '
        'Label960
        '
        Me.Label960.AutoSize = True
        Me.Label960.BackColor = System.Drawing.Color.Transparent
        Me.Label960.Location = New System.Drawing.Point(288, 81)
        Me.Label960.Name = "Label960"
        Me.Label960.Size = New System.Drawing.Size(20, 13)
        Me.Label960.TabIndex = 247
        Me.Label960.Text = "ms"
        '
        'Label959
        '
        Me.Label959.AutoSize = True
        Me.Label959.BackColor = System.Drawing.Color.Transparent
        Me.Label959.Location = New System.Drawing.Point(44, 79)
        Me.Label959.Name = "Label959"
        Me.Label959.Size = New System.Drawing.Size(69, 13)
        Me.Label959.TabIndex = 246
        Me.Label959.Text = "Send interval"
        '
        'Label958
        '
        Me.Label958.AutoSize = True
        Me.Label958.BackColor = System.Drawing.Color.Transparent
        Me.Label958.Location = New System.Drawing.Point(44, 47)
        Me.Label958.Name = "Label958"
        Me.Label958.Size = New System.Drawing.Size(18, 13)
        Me.Label958.TabIndex = 245
        Me.Label958.Text = "ID"
        '
        'Label956
        '
        Me.Label956.AutoSize = True
        Me.Label956.BackColor = System.Drawing.Color.Transparent
        Me.Label956.Location = New System.Drawing.Point(111, 47)
        Me.Label956.Name = "Label956"
        Me.Label956.Size = New System.Drawing.Size(18, 13)
        Me.Label956.TabIndex = 244
        Me.Label956.Text = "0x"
        '
        'HeartbitprdChckbx
        '
        Me.HeartbitprdChckbx.AutoSize = True
        Me.HeartbitprdChckbx.Location = New System.Drawing.Point(47, 110)
        Me.HeartbitprdChckbx.Name = "HeartbitprdChckbx"
        Me.HeartbitprdChckbx.Size = New System.Drawing.Size(99, 17)
        Me.HeartbitprdChckbx.TabIndex = 243
        Me.HeartbitprdChckbx.Text = "Send heartbeat"
        Me.HeartbitprdChckbx.UseVisualStyleBackColor = True
        '
        'HeartbitProducer
        '
        Me.HeartbitProducer.Location = New System.Drawing.Point(141, 44)
        Me.HeartbitProducer.Name = "HeartbitProducer"
        Me.HeartbitProducer.Size = New System.Drawing.Size(141, 20)
        Me.HeartbitProducer.TabIndex = 95
        Me.HeartbitProducer.Text = "40"
        Me.HeartbitProducer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HeartbitProdInterval
        '
        Me.HeartbitProdInterval.Location = New System.Drawing.Point(141, 76)
        Me.HeartbitProdInterval.Name = "HeartbitProdInterval"
        Me.HeartbitProdInterval.Size = New System.Drawing.Size(141, 20)
        Me.HeartbitProdInterval.TabIndex = 96
        Me.HeartbitProdInterval.Text = "1000"
        Me.HeartbitProdInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel414
        '
        Me.Panel414.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel414.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel414.Controls.Add(Me.Label964)
        Me.Panel414.Controls.Add(Me.Cyclicsync)
        Me.Panel414.Controls.Add(Me.Label297)
        Me.Panel414.Controls.Add(Me.IntervalSync)
        Me.Panel414.Controls.Add(Me.SyncButt)
        Me.Panel414.Location = New System.Drawing.Point(-1, -1)
        Me.Panel414.Name = "Panel414"
        Me.Panel414.Size = New System.Drawing.Size(204, 227)
        Me.Panel414.TabIndex = 233
        '
        'Label964
        '
        Me.Label964.AutoSize = True
        Me.Label964.BackColor = System.Drawing.Color.Transparent
        Me.Label964.Location = New System.Drawing.Point(1, 4)
        Me.Label964.Name = "Label964"
        Me.Label964.Size = New System.Drawing.Size(36, 13)
        Me.Label964.TabIndex = 249
        Me.Label964.Text = "SYNC"
        '
        'Cyclicsync
        '
        Me.Cyclicsync.AutoSize = True
        Me.Cyclicsync.Location = New System.Drawing.Point(21, 76)
        Me.Cyclicsync.Name = "Cyclicsync"
        Me.Cyclicsync.Size = New System.Drawing.Size(54, 17)
        Me.Cyclicsync.TabIndex = 242
        Me.Cyclicsync.Text = "Cyclic"
        Me.Cyclicsync.UseVisualStyleBackColor = True
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.BackColor = System.Drawing.Color.Transparent
        Me.Label297.Location = New System.Drawing.Point(141, 115)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(20, 13)
        Me.Label297.TabIndex = 241
        Me.Label297.Text = "ms"
        '
        'IntervalSync
        '
        Me.IntervalSync.Location = New System.Drawing.Point(11, 110)
        Me.IntervalSync.Name = "IntervalSync"
        Me.IntervalSync.Size = New System.Drawing.Size(125, 20)
        Me.IntervalSync.TabIndex = 97
        Me.IntervalSync.Text = "1000"
        Me.IntervalSync.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SyncButt
        '
        Me.SyncButt.Location = New System.Drawing.Point(21, 31)
        Me.SyncButt.Name = "SyncButt"
        Me.SyncButt.Size = New System.Drawing.Size(81, 33)
        Me.SyncButt.TabIndex = 0
        Me.SyncButt.Text = "SYNC"
        Me.SyncButt.UseVisualStyleBackColor = True
        '
        'DataGridCAN
        '
        Me.DataGridCAN.AllowUserToAddRows = False
        Me.DataGridCAN.AllowUserToDeleteRows = False
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCAN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridCAN.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCAN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridCAN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCAN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.Address, Me.Length, Me.Ccs, Me.Index, Me.Data, Me.Time})
        Me.DataGridCAN.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridCAN.Location = New System.Drawing.Point(0, 0)
        Me.DataGridCAN.Name = "DataGridCAN"
        Me.DataGridCAN.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCAN.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridCAN.RowHeadersVisible = False
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCAN.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridCAN.Size = New System.Drawing.Size(529, 291)
        Me.DataGridCAN.TabIndex = 0
        Me.DataGridCAN.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = ""
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 20
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 52
        '
        'Address
        '
        Me.Address.HeaderText = "Address"
        Me.Address.MinimumWidth = 55
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.Width = 55
        '
        'Length
        '
        Me.Length.HeaderText = "Length"
        Me.Length.MinimumWidth = 50
        Me.Length.Name = "Length"
        Me.Length.ReadOnly = True
        Me.Length.Width = 50
        '
        'Ccs
        '
        Me.Ccs.HeaderText = "Ccs"
        Me.Ccs.MinimumWidth = 50
        Me.Ccs.Name = "Ccs"
        Me.Ccs.ReadOnly = True
        Me.Ccs.Width = 50
        '
        'Index
        '
        Me.Index.HeaderText = "Index"
        Me.Index.MinimumWidth = 120
        Me.Index.Name = "Index"
        Me.Index.ReadOnly = True
        Me.Index.Width = 120
        '
        'Data
        '
        Me.Data.HeaderText = "Data"
        Me.Data.MinimumWidth = 100
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        '
        'Time
        '
        Me.Time.HeaderText = "Time"
        Me.Time.MinimumWidth = 140
        Me.Time.Name = "Time"
        Me.Time.ReadOnly = True
        Me.Time.Width = 140
        '
        'ModbusConn
        '
        Me.ModbusConn.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ModbusConn.Controls.Add(Me.ConnectionParamModbusPanel)
        Me.ModbusConn.Controls.Add(Me.GridModbusPanel)
        Me.ModbusConn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModbusConn.Location = New System.Drawing.Point(4, 29)
        Me.ModbusConn.Name = "ModbusConn"
        Me.ModbusConn.Padding = New System.Windows.Forms.Padding(3)
        Me.ModbusConn.Size = New System.Drawing.Size(727, 849)
        Me.ModbusConn.TabIndex = 1
        Me.ModbusConn.Text = "                 Modbus                "
        '
        'ConnectionParamModbusPanel
        '
        Me.ConnectionParamModbusPanel.AutoScroll = True
        Me.ConnectionParamModbusPanel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ConnectionParamModbusPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ConnectionParamModbusPanel.Controls.Add(Me.Panel1)
        Me.ConnectionParamModbusPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ConnectionParamModbusPanel.Location = New System.Drawing.Point(534, 3)
        Me.ConnectionParamModbusPanel.Name = "ConnectionParamModbusPanel"
        Me.ConnectionParamModbusPanel.Size = New System.Drawing.Size(190, 843)
        Me.ConnectionParamModbusPanel.TabIndex = 201
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LogVisibleModbus)
        Me.Panel1.Controls.Add(Me.SearchAllCheckM)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.ConnectModbus)
        Me.Panel1.Controls.Add(Me.CModbusbaudrate)
        Me.Panel1.Controls.Add(Me.SearchModbus)
        Me.Panel1.Controls.Add(Me.Panel36)
        Me.Panel1.Controls.Add(Me.Panel34)
        Me.Panel1.Controls.Add(Me.CModbusaddress)
        Me.Panel1.Controls.Add(Me.DisconnectModbus)
        Me.Panel1.Controls.Add(Me.Panel40)
        Me.Panel1.Controls.Add(Me.ClearModbus)
        Me.Panel1.Controls.Add(Me.Panel41)
        Me.Panel1.Controls.Add(Me.Panel38)
        Me.Panel1.Controls.Add(Me.CModbusParity)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(186, 839)
        Me.Panel1.TabIndex = 7
        '
        'LogVisibleModbus
        '
        Me.LogVisibleModbus.AutoSize = True
        Me.LogVisibleModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogVisibleModbus.Location = New System.Drawing.Point(4, 4)
        Me.LogVisibleModbus.Name = "LogVisibleModbus"
        Me.LogVisibleModbus.Size = New System.Drawing.Size(104, 19)
        Me.LogVisibleModbus.TabIndex = 202
        Me.LogVisibleModbus.Text = "Log not visible"
        Me.LogVisibleModbus.UseVisualStyleBackColor = True
        '
        'SearchAllCheckM
        '
        Me.SearchAllCheckM.AutoSize = True
        Me.SearchAllCheckM.Location = New System.Drawing.Point(35, 307)
        Me.SearchAllCheckM.Name = "SearchAllCheckM"
        Me.SearchAllCheckM.Size = New System.Drawing.Size(15, 14)
        Me.SearchAllCheckM.TabIndex = 217
        Me.SearchAllCheckM.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.NodeIDModbus)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Location = New System.Drawing.Point(-3, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(179, 40)
        Me.Panel2.TabIndex = 214
        '
        'NodeIDModbus
        '
        Me.NodeIDModbus.Location = New System.Drawing.Point(88, 6)
        Me.NodeIDModbus.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NodeIDModbus.Name = "NodeIDModbus"
        Me.NodeIDModbus.Size = New System.Drawing.Size(71, 22)
        Me.NodeIDModbus.TabIndex = 139
        Me.NodeIDModbus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NodeIDModbus.ThousandsSeparator = True
        Me.NodeIDModbus.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(0, 10)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 16)
        Me.Label50.TabIndex = 70
        Me.Label50.Text = "Node-ID"
        '
        'ConnectModbus
        '
        Me.ConnectModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectModbus.Location = New System.Drawing.Point(21, 216)
        Me.ConnectModbus.Name = "ConnectModbus"
        Me.ConnectModbus.Size = New System.Drawing.Size(142, 30)
        Me.ConnectModbus.TabIndex = 210
        Me.ConnectModbus.Text = "Connect"
        Me.ConnectModbus.UseVisualStyleBackColor = True
        '
        'CModbusbaudrate
        '
        Me.CModbusbaudrate.BackColor = System.Drawing.SystemColors.Control
        Me.CModbusbaudrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CModbusbaudrate.Location = New System.Drawing.Point(-2, 432)
        Me.CModbusbaudrate.Name = "CModbusbaudrate"
        Me.CModbusbaudrate.Size = New System.Drawing.Size(179, 60)
        Me.CModbusbaudrate.TabIndex = 205
        '
        'SearchModbus
        '
        Me.SearchModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchModbus.Location = New System.Drawing.Point(21, 299)
        Me.SearchModbus.Name = "SearchModbus"
        Me.SearchModbus.Size = New System.Drawing.Size(142, 30)
        Me.SearchModbus.TabIndex = 212
        Me.SearchModbus.Text = "Search"
        Me.SearchModbus.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.SystemColors.Control
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel36.Controls.Add(Me.Label52)
        Me.Panel36.Controls.Add(Me.RefreshPortModbus)
        Me.Panel36.Controls.Add(Me.Label46)
        Me.Panel36.Controls.Add(Me.COMportModbus)
        Me.Panel36.Location = New System.Drawing.Point(-3, 66)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(179, 58)
        Me.Panel36.TabIndex = 198
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(0, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 16)
        Me.Label52.TabIndex = 140
        Me.Label52.Text = "Refresh port"
        '
        'RefreshPortModbus
        '
        Me.RefreshPortModbus.BackgroundImage = Global.PrileNo.My.Resources.Resources.ConvertImage
        Me.RefreshPortModbus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RefreshPortModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshPortModbus.Location = New System.Drawing.Point(135, 31)
        Me.RefreshPortModbus.Name = "RefreshPortModbus"
        Me.RefreshPortModbus.Size = New System.Drawing.Size(24, 24)
        Me.RefreshPortModbus.TabIndex = 215
        Me.RefreshPortModbus.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(0, 10)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(75, 16)
        Me.Label46.TabIndex = 70
        Me.Label46.Text = "Comm. port"
        '
        'COMportModbus
        '
        Me.COMportModbus.ForeColor = System.Drawing.Color.Black
        Me.COMportModbus.FormattingEnabled = True
        Me.COMportModbus.Location = New System.Drawing.Point(88, 6)
    End Sub

End Class
