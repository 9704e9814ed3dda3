Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'Label26
        '
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Errcode6"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(168, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Custompositionactualvalue"
        '
        'P136
        '
        Me.P136.BackColor = System.Drawing.SystemColors.Control
        Me.P136.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P136.Controls.Add(Me.Label12)
        Me.P136.Location = New System.Drawing.Point(143, 125)
        Me.P136.Name = "P136"
        Me.P136.Size = New System.Drawing.Size(123, 30)
        Me.P136.TabIndex = 227
        Me.P136.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "CANConsumerHeartbit1"
        '
        'P188
        '
        Me.P188.BackColor = System.Drawing.SystemColors.Control
        Me.P188.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P188.Controls.Add(Me.Label35)
        Me.P188.Location = New System.Drawing.Point(523, 37)
        Me.P188.Name = "P188"
        Me.P188.Size = New System.Drawing.Size(123, 30)
        Me.P188.TabIndex = 234
        Me.P188.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(14, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "TorqueActualVal"
        '
        'P71
        '
        Me.P71.BackColor = System.Drawing.SystemColors.Control
        Me.P71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P71.Controls.Add(Me.Label8)
        Me.P71.Location = New System.Drawing.Point(143, 5)
        Me.P71.Name = "P71"
        Me.P71.Size = New System.Drawing.Size(123, 30)
        Me.P71.TabIndex = 223
        Me.P71.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "ModbusAddress"
        '
        'P135
        '
        Me.P135.BackColor = System.Drawing.SystemColors.Control
        Me.P135.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P135.Controls.Add(Me.Label11)
        Me.P135.Location = New System.Drawing.Point(143, 95)
        Me.P135.Name = "P135"
        Me.P135.Size = New System.Drawing.Size(123, 30)
        Me.P135.TabIndex = 226
        Me.P135.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "CANHeartbittime"
        '
        'P186
        '
        Me.P186.BackColor = System.Drawing.SystemColors.Control
        Me.P186.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P186.Controls.Add(Me.Label28)
        Me.P186.Location = New System.Drawing.Point(272, 126)
        Me.P186.Name = "P186"
        Me.P186.Size = New System.Drawing.Size(123, 30)
        Me.P186.TabIndex = 236
        Me.P186.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(14, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 16)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Errcode7"
        '
        'P72
        '
        Me.P72.BackColor = System.Drawing.SystemColors.Control
        Me.P72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P72.Controls.Add(Me.Label9)
        Me.P72.Location = New System.Drawing.Point(143, 35)
        Me.P72.Name = "P72"
        Me.P72.Size = New System.Drawing.Size(123, 30)
        Me.P72.TabIndex = 224
        Me.P72.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ModbusBaudrate"
        '
        'P73
        '
        Me.P73.BackColor = System.Drawing.SystemColors.Control
        Me.P73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P73.Controls.Add(Me.Label10)
        Me.P73.Location = New System.Drawing.Point(143, 65)
        Me.P73.Name = "P73"
        Me.P73.Size = New System.Drawing.Size(123, 30)
        Me.P73.TabIndex = 225
        Me.P73.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "ModbusParity"
        '
        'P184
        '
        Me.P184.BackColor = System.Drawing.SystemColors.Control
        Me.P184.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P184.Controls.Add(Me.Label29)
        Me.P184.Location = New System.Drawing.Point(272, 96)
        Me.P184.Name = "P184"
        Me.P184.Size = New System.Drawing.Size(123, 30)
        Me.P184.TabIndex = 234
        Me.P184.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Errcode5"
        '
        'P180
        '
        Me.P180.BackColor = System.Drawing.SystemColors.Control
        Me.P180.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P180.Controls.Add(Me.Label18)
        Me.P180.Location = New System.Drawing.Point(272, 36)
        Me.P180.Name = "P180"
        Me.P180.Size = New System.Drawing.Size(123, 30)
        Me.P180.TabIndex = 230
        Me.P180.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Errcode1"
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.SystemColors.Control
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel31.Controls.Add(Me.P181)
        Me.Panel31.Controls.Add(Me.Label19)
        Me.Panel31.Location = New System.Drawing.Point(394, 36)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(123, 30)
        Me.Panel31.TabIndex = 230
        Me.Panel31.Visible = False
        '
        'P181
        '
        Me.P181.BackColor = System.Drawing.SystemColors.Control
        Me.P181.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P181.Controls.Add(Me.Label20)
        Me.P181.Location = New System.Drawing.Point(-1, -2)
        Me.P181.Name = "P181"
        Me.P181.Size = New System.Drawing.Size(123, 30)
        Me.P181.TabIndex = 231
        Me.P181.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Errcode2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(168, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Custompositionactualvalue"
        '
        'P182
        '
        Me.P182.BackColor = System.Drawing.SystemColors.Control
        Me.P182.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P182.Controls.Add(Me.Label23)
        Me.P182.Location = New System.Drawing.Point(272, 66)
        Me.P182.Name = "P182"
        Me.P182.Size = New System.Drawing.Size(123, 30)
        Me.P182.TabIndex = 232
        Me.P182.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 16)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Errcode3"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel18.Location = New System.Drawing.Point(-28, 107)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(589, 2)
        Me.Panel18.TabIndex = 283
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel16.Location = New System.Drawing.Point(560, -7)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(2, 226)
        Me.Panel16.TabIndex = 283
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel17.Location = New System.Drawing.Point(-28, 218)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(589, 2)
        Me.Panel17.TabIndex = 282
        '
        'P93
        '
        Me.P93.BackColor = System.Drawing.SystemColors.Control
        Me.P93.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P93.Location = New System.Drawing.Point(280, 178)
        Me.P93.Name = "P93"
        Me.P93.Size = New System.Drawing.Size(280, 40)
        Me.P93.TabIndex = 205
        '
        'Label845
        '
        Me.Label845.AutoSize = True
        Me.Label845.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label845.Location = New System.Drawing.Point(227, 7)
        Me.Label845.Name = "Label845"
        Me.Label845.Size = New System.Drawing.Size(110, 18)
        Me.Label845.TabIndex = 208
        Me.Label845.Text = "Digital output"
        '
        'P91
        '
        Me.P91.BackColor = System.Drawing.SystemColors.Control
        Me.P91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P91.Location = New System.Drawing.Point(280, 138)
        Me.P91.Name = "P91"
        Me.P91.Size = New System.Drawing.Size(280, 40)
        Me.P91.TabIndex = 203
        '
        'Label909
        '
        Me.Label909.AutoSize = True
        Me.Label909.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label909.Location = New System.Drawing.Point(227, 117)
        Me.Label909.Name = "Label909"
        Me.Label909.Size = New System.Drawing.Size(108, 18)
        Me.Label909.TabIndex = 209
        Me.Label909.Text = "Power output"
        '
        'P89
        '
        Me.P89.BackColor = System.Drawing.SystemColors.Control
        Me.P89.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P89.Location = New System.Drawing.Point(0, 178)
        Me.P89.Name = "P89"
        Me.P89.Size = New System.Drawing.Size(280, 40)
        Me.P89.TabIndex = 204
        '
        'P62
        '
        Me.P62.BackColor = System.Drawing.SystemColors.Control
        Me.P62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P62.Location = New System.Drawing.Point(280, 68)
        Me.P62.Name = "P62"
        Me.P62.Size = New System.Drawing.Size(280, 40)
        Me.P62.TabIndex = 201
        '
        'P88
        '
        Me.P88.BackColor = System.Drawing.SystemColors.Control
        Me.P88.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P88.Location = New System.Drawing.Point(0, 138)
        Me.P88.Name = "P88"
        Me.P88.Size = New System.Drawing.Size(280, 40)
        Me.P88.TabIndex = 202
        '
        'P61
        '
        Me.P61.BackColor = System.Drawing.SystemColors.Control
        Me.P61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P61.Location = New System.Drawing.Point(280, 28)
        Me.P61.Name = "P61"
        Me.P61.Size = New System.Drawing.Size(280, 40)
        Me.P61.TabIndex = 199
        '
        'P153
        '
        Me.P153.BackColor = System.Drawing.SystemColors.Control
        Me.P153.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P153.Location = New System.Drawing.Point(0, 68)
        Me.P153.Name = "P153"
        Me.P153.Size = New System.Drawing.Size(280, 40)
        Me.P153.TabIndex = 200
        '
        'P152
        '
        Me.P152.BackColor = System.Drawing.SystemColors.Control
        Me.P152.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P152.Location = New System.Drawing.Point(0, 28)
        Me.P152.Name = "P152"
        Me.P152.Size = New System.Drawing.Size(280, 40)
        Me.P152.TabIndex = 198
        '
        'EncoderParamPage
        '
        Me.EncoderParamPage.AutoScroll = True
        Me.EncoderParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.EncoderParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EncoderParamPage.Controls.Add(Me.No19)
        Me.EncoderParamPage.Controls.Add(Me.LabInv14)
        Me.EncoderParamPage.Controls.Add(Me.LineInv3)
        Me.EncoderParamPage.Controls.Add(Me.LineInv4)
        Me.EncoderParamPage.Controls.Add(Me.LineInv5)
        Me.EncoderParamPage.Controls.Add(Me.P23)
        Me.EncoderParamPage.Controls.Add(Me.LabInv2)
        Me.EncoderParamPage.Controls.Add(Me.LabInv1)
        Me.EncoderParamPage.Controls.Add(Me.LabInv3)
        Me.EncoderParamPage.Controls.Add(Me.LabInv4)
        Me.EncoderParamPage.Controls.Add(Me.P64)
        Me.EncoderParamPage.Controls.Add(Me.P68)
        Me.EncoderParamPage.Controls.Add(Me.P67)
        Me.EncoderParamPage.Controls.Add(Me.P66)
        Me.EncoderParamPage.Controls.Add(Me.P65)
        Me.EncoderParamPage.Controls.Add(Me.P69)
        Me.EncoderParamPage.Controls.Add(Me.P143)
        Me.EncoderParamPage.Controls.Add(Me.P142)
        Me.EncoderParamPage.Controls.Add(Me.P141)
        Me.EncoderParamPage.Controls.Add(Me.P219)
        Me.EncoderParamPage.Controls.Add(Me.P215)
        Me.EncoderParamPage.Controls.Add(Me.P220)
        Me.EncoderParamPage.Controls.Add(Me.P57)
        Me.EncoderParamPage.Controls.Add(Me.P56)
        Me.EncoderParamPage.Controls.Add(Me.P60)
        Me.EncoderParamPage.Location = New System.Drawing.Point(4, 39)
        Me.EncoderParamPage.Name = "EncoderParamPage"
        Me.EncoderParamPage.Size = New System.Drawing.Size(827, 514)
        Me.EncoderParamPage.TabIndex = 4
        Me.EncoderParamPage.Text = "    Encoder    "
        '
        'No19
        '
        Me.No19.BackColor = System.Drawing.SystemColors.Control
        Me.No19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No19.Location = New System.Drawing.Point(0, 380)
        Me.No19.Name = "No19"
        Me.No19.Size = New System.Drawing.Size(280, 40)
        Me.No19.TabIndex = 215
        '
        'LabInv14
        '
        Me.LabInv14.BackColor = System.Drawing.SystemColors.GrayText
        Me.LabInv14.Location = New System.Drawing.Point(0, 421)
        Me.LabInv14.Name = "LabInv14"
        Me.LabInv14.Size = New System.Drawing.Size(563, 2)
        Me.LabInv14.TabIndex = 286
        Me.LabInv14.Visible = False
        '
        'LineInv3
        '
        Me.LineInv3.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv3.Location = New System.Drawing.Point(562, 0)
        Me.LineInv3.Name = "LineInv3"
        Me.LineInv3.Size = New System.Drawing.Size(2, 423)
        Me.LineInv3.TabIndex = 284
        Me.LineInv3.Visible = False
        '
        'LineInv4
        '
        Me.LineInv4.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv4.Location = New System.Drawing.Point(280, 0)
        Me.LineInv4.Name = "LineInv4"
        Me.LineInv4.Size = New System.Drawing.Size(2, 419)
        Me.LineInv4.TabIndex = 284
        Me.LineInv4.Visible = False
        '
        'LineInv5
        '
        Me.LineInv5.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv5.Location = New System.Drawing.Point(-24, 145)
        Me.LineInv5.Name = "LineInv5"
        Me.LineInv5.Size = New System.Drawing.Size(586, 2)
        Me.LineInv5.TabIndex = 283
        Me.LineInv5.Visible = False
        '
        'P23
        '
        Me.P23.BackColor = System.Drawing.SystemColors.Control
        Me.P23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P23.Location = New System.Drawing.Point(0, 1)
        Me.P23.Name = "P23"
        Me.P23.Size = New System.Drawing.Size(280, 40)
        Me.P23.TabIndex = 236
        '
        'LabInv2
        '
        Me.LabInv2.AutoSize = True
        Me.LabInv2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv2.Location = New System.Drawing.Point(373, 43)
        Me.LabInv2.Name = "LabInv2"
        Me.LabInv2.Size = New System.Drawing.Size(99, 18)
        Me.LabInv2.TabIndex = 235
        Me.LabInv2.Text = "Incremental"
        Me.LabInv2.Visible = False
        '
        'LabInv1
        '
        Me.LabInv1.AutoSize = True
        Me.LabInv1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv1.Location = New System.Drawing.Point(121, 43)
        Me.LabInv1.Name = "LabInv1"
        Me.LabInv1.Size = New System.Drawing.Size(38, 18)
        Me.LabInv1.TabIndex = 234
        Me.LabInv1.Text = "Hall"
        Me.LabInv1.Visible = False
        '
        'LabInv3
        '
        Me.LabInv3.AutoSize = True
        Me.LabInv3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv3.Location = New System.Drawing.Point(95, 162)
        Me.LabInv3.Name = "LabInv3"
        Me.LabInv3.Size = New System.Drawing.Size(90, 18)
        Me.LabInv3.TabIndex = 233
        Me.LabInv3.Text = "Sensorless"
        Me.LabInv3.Visible = False
        '
        'LabInv4
        '
        Me.LabInv4.AutoSize = True
        Me.LabInv4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv4.Location = New System.Drawing.Point(386, 162)
        Me.LabInv4.Name = "LabInv4"
        Me.LabInv4.Size = New System.Drawing.Size(73, 18)
        Me.LabInv4.TabIndex = 232
        Me.LabInv4.Text = "Absolute"
        Me.LabInv4.Visible = False
        '
        'P64
        '
        Me.P64.BackColor = System.Drawing.SystemColors.Control
        Me.P64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P64.Location = New System.Drawing.Point(282, 380)
        Me.P64.Name = "P64"
        Me.P64.Size = New System.Drawing.Size(280, 40)
        Me.P64.TabIndex = 220
        '
        'P68
        '
        Me.P68.BackColor = System.Drawing.SystemColors.Control
        Me.P68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P68.Location = New System.Drawing.Point(282, 340)
        Me.P68.Name = "P68"
        Me.P68.Size = New System.Drawing.Size(280, 40)
        Me.P68.TabIndex = 219
        '
        'P67
        '
        Me.P67.BackColor = System.Drawing.SystemColors.Control
        Me.P67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P67.Location = New System.Drawing.Point(282, 300)
        Me.P67.Name = "P67"
        Me.P67.Size = New System.Drawing.Size(280, 40)
        Me.P67.TabIndex = 218
        '
        'P66
        '
        Me.P66.BackColor = System.Drawing.SystemColors.Control
        Me.P66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P66.Location = New System.Drawing.Point(282, 260)
        Me.P66.Name = "P66"
        Me.P66.Size = New System.Drawing.Size(280, 40)
        Me.P66.TabIndex = 216
        '
        'P65
        '
        Me.P65.BackColor = System.Drawing.SystemColors.Control
        Me.P65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P65.Location = New System.Drawing.Point(282, 220)
        Me.P65.Name = "P65"
        Me.P65.Size = New System.Drawing.Size(280, 40)
        Me.P65.TabIndex = 217
        '
        'P69
        '
        Me.P69.BackColor = System.Drawing.SystemColors.Control
        Me.P69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P69.Location = New System.Drawing.Point(282, 180)
        Me.P69.Name = "P69"
        Me.P69.Size = New System.Drawing.Size(280, 40)
        Me.P69.TabIndex = 215
        '
        'P143
        '
        Me.P143.BackColor = System.Drawing.SystemColors.Control
        Me.P143.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P143.Location = New System.Drawing.Point(0, 340)
        Me.P143.Name = "P143"
        Me.P143.Size = New System.Drawing.Size(280, 40)
        Me.P143.TabIndex = 214
        '
        'P142
        '
        Me.P142.BackColor = System.Drawing.SystemColors.Control
        Me.P142.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P142.Location = New System.Drawing.Point(0, 300)
        Me.P142.Name = "P142"
        Me.P142.Size = New System.Drawing.Size(280, 40)
        Me.P142.TabIndex = 213
        '
        'P141
        '
        Me.P141.BackColor = System.Drawing.SystemColors.Control
        Me.P141.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P141.Location = New System.Drawing.Point(0, 260)
        Me.P141.Name = "P141"
        Me.P141.Size = New System.Drawing.Size(280, 40)
        Me.P141.TabIndex = 211
        '
        'P219
        '
        Me.P219.BackColor = System.Drawing.SystemColors.Control
        Me.P219.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P219.Location = New System.Drawing.Point(0, 220)
        Me.P219.Name = "P219"
        Me.P219.Size = New System.Drawing.Size(280, 40)
        Me.P219.TabIndex = 212
        '
        'P215
        '
        Me.P215.BackColor = System.Drawing.SystemColors.Control
        Me.P215.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P215.Location = New System.Drawing.Point(282, 104)
        Me.P215.Name = "P215"
        Me.P215.Size = New System.Drawing.Size(280, 40)
        Me.P215.TabIndex = 209
        '
        'P220
        '
        Me.P220.BackColor = System.Drawing.SystemColors.Control
        Me.P220.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P220.Location = New System.Drawing.Point(0, 180)
        Me.P220.Name = "P220"
        Me.P220.Size = New System.Drawing.Size(280, 40)
        Me.P220.TabIndex = 210
        '
        'P57
        '
        Me.P57.BackColor = System.Drawing.SystemColors.Control
        Me.P57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P57.Location = New System.Drawing.Point(282, 64)
        Me.P57.Name = "P57"
        Me.P57.Size = New System.Drawing.Size(280, 40)
        Me.P57.TabIndex = 207
        '
        'P56
        '
        Me.P56.BackColor = System.Drawing.SystemColors.Control
        Me.P56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P56.Location = New System.Drawing.Point(0, 104)
        Me.P56.Name = "P56"
        Me.P56.Size = New System.Drawing.Size(280, 40)
        Me.P56.TabIndex = 208
        '
        'P60
        '
        Me.P60.BackColor = System.Drawing.SystemColors.Control
        Me.P60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P60.Location = New System.Drawing.Point(0, 64)
        Me.P60.Name = "P60"
        Me.P60.Size = New System.Drawing.Size(280, 40)
        Me.P60.TabIndex = 206
        '
        'PhasingParamPage
        '
        Me.PhasingParamPage.AutoScroll = True
        Me.PhasingParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PhasingParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhasingParamPage.Controls.Add(Me.TabPhasing)
        Me.PhasingParamPage.Controls.Add(Me.P212)
        Me.PhasingParamPage.Controls.Add(Me.P217)
        Me.PhasingParamPage.Location = New System.Drawing.Point(4, 39)
        Me.PhasingParamPage.Name = "PhasingParamPage"
        Me.PhasingParamPage.Size = New System.Drawing.Size(827, 514)
        Me.PhasingParamPage.TabIndex = 5
        Me.PhasingParamPage.Text = "     Phasing     "
        '
        'TabPhasing
        '
        Me.TabPhasing.Controls.Add(Me.HallPhasingDataPage)
        Me.TabPhasing.Controls.Add(Me.IncrementalPhasingDataPage)
        Me.TabPhasing.Controls.Add(Me.AbsolutePhasingDataPage)
        Me.TabPhasing.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabPhasing.Location = New System.Drawing.Point(0, 178)
        Me.TabPhasing.Name = "TabPhasing"
        Me.TabPhasing.SelectedIndex = 0
        Me.TabPhasing.Size = New System.Drawing.Size(825, 334)
        Me.TabPhasing.TabIndex = 211
        Me.TabPhasing.Visible = False
        '
        'HallPhasingDataPage
        '
        Me.HallPhasingDataPage.AutoScroll = True
        Me.HallPhasingDataPage.Controls.Add(Me.Panel57)
        Me.HallPhasingDataPage.Controls.Add(Me.P211)
        Me.HallPhasingDataPage.Controls.Add(Me.Label315)
        Me.HallPhasingDataPage.Controls.Add(Me.P200)
        Me.HallPhasingDataPage.Controls.Add(Me.P203)
        Me.HallPhasingDataPage.Controls.Add(Me.P205)
        Me.HallPhasingDataPage.Controls.Add(Me.P208)
        Me.HallPhasingDataPage.Controls.Add(Me.P209)
        Me.HallPhasingDataPage.Controls.Add(Me.P206)
        Me.HallPhasingDataPage.Controls.Add(Me.P202)
        Me.HallPhasingDataPage.Controls.Add(Me.P210)
        Me.HallPhasingDataPage.Controls.Add(Me.P204)
        Me.HallPhasingDataPage.Controls.Add(Me.P207)
        Me.HallPhasingDataPage.Controls.Add(Me.P201)
        Me.HallPhasingDataPage.Location = New System.Drawing.Point(4, 25)
        Me.HallPhasingDataPage.Name = "HallPhasingDataPage"
        Me.HallPhasingDataPage.Padding = New System.Windows.Forms.Padding(3)
        Me.HallPhasingDataPage.Size = New System.Drawing.Size(817, 305)
        Me.HallPhasingDataPage.TabIndex = 0
        Me.HallPhasingDataPage.Text = "               Hall phasing data               "
        Me.HallPhasingDataPage.UseVisualStyleBackColor = True
        '
        'Panel57
        '
        Me.Panel57.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel57.Location = New System.Drawing.Point(559, -2)
        Me.Panel57.Name = "Panel57"
        Me.Panel57.Size = New System.Drawing.Size(2, 305)
        Me.Panel57.TabIndex = 285
        '
        'P211
        '
        Me.P211.BackColor = System.Drawing.SystemColors.Control
        Me.P211.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P211.Location = New System.Drawing.Point(280, 225)
        Me.P211.Name = "P211"
        Me.P211.Size = New System.Drawing.Size(280, 40)
        Me.P211.TabIndex = 238
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label315.Location = New System.Drawing.Point(159, 4)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(237, 18)
        Me.Label315.TabIndex = 240
        Me.Label315.Text = "Auto phasing encoder hall data"
        '
        'P200
        '
        Me.P200.BackColor = System.Drawing.SystemColors.Control
        Me.P200.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P200.Location = New System.Drawing.Point(0, 25)
        Me.P200.Name = "P200"
        Me.P200.Size = New System.Drawing.Size(280, 40)
        Me.P200.TabIndex = 229
        '
        'P203
        '
        Me.P203.BackColor = System.Drawing.SystemColors.Control
        Me.P203.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P203.Location = New System.Drawing.Point(0, 145)
        Me.P203.Name = "P203"
        Me.P203.Size = New System.Drawing.Size(280, 40)
        Me.P203.TabIndex = 235
        '
        'P205
        '
        Me.P205.BackColor = System.Drawing.SystemColors.Control
        Me.P205.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P205.Location = New System.Drawing.Point(0, 225)
        Me.P205.Name = "P205"
        Me.P205.Size = New System.Drawing.Size(280, 40)
        Me.P205.TabIndex = 239
        '
        'P208
        '
        Me.P208.BackColor = System.Drawing.SystemColors.Control
        Me.P208.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P208.Location = New System.Drawing.Point(280, 105)
        Me.P208.Name = "P208"
        Me.P208.Size = New System.Drawing.Size(280, 40)
        Me.P208.TabIndex = 230
        '
        'P209
        '
        Me.P209.BackColor = System.Drawing.SystemColors.Control
        Me.P209.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P209.Location = New System.Drawing.Point(280, 145)
        Me.P209.Name = "P209"
        Me.P209.Size = New System.Drawing.Size(280, 40)
        Me.P209.TabIndex = 234
        '
        'P206
        '
        Me.P206.BackColor = System.Drawing.SystemColors.Control
        Me.P206.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P206.Location = New System.Drawing.Point(280, 25)
        Me.P206.Name = "P206"
        Me.P206.Size = New System.Drawing.Size(280, 40)
        Me.P206.TabIndex = 228
        '
        'P202
        '
        Me.P202.BackColor = System.Drawing.SystemColors.Control
        Me.P202.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P202.Location = New System.Drawing.Point(0, 105)
        Me.P202.Name = "P202"
        Me.P202.Size = New System.Drawing.Size(280, 40)
        Me.P202.TabIndex = 231
        '
        'P210
        '
        Me.P210.BackColor = System.Drawing.SystemColors.Control
        Me.P210.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P210.Location = New System.Drawing.Point(280, 185)
        Me.P210.Name = "P210"
        Me.P210.Size = New System.Drawing.Size(280, 40)
        Me.P210.TabIndex = 236
        '
        'P204
        '
        Me.P204.BackColor = System.Drawing.SystemColors.Control
        Me.P204.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P204.Location = New System.Drawing.Point(0, 185)
        Me.P204.Name = "P204"
        Me.P204.Size = New System.Drawing.Size(280, 40)
        Me.P204.TabIndex = 237
        '
        'P207
        '
        Me.P207.BackColor = System.Drawing.SystemColors.Control
        Me.P207.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P207.Location = New System.Drawing.Point(280, 65)
        Me.P207.Name = "P207"
        Me.P207.Size = New System.Drawing.Size(280, 40)
        Me.P207.TabIndex = 232
        '
        'P201
        '
        Me.P201.BackColor = System.Drawing.SystemColors.Control
        Me.P201.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P201.Location = New System.Drawing.Point(0, 65)
        Me.P201.Name = "P201"
        Me.P201.Size = New System.Drawing.Size(280, 40)
        Me.P201.TabIndex = 233
        '
        'IncrementalPhasingDataPage
        '
        Me.IncrementalPhasingDataPage.AutoScroll = True
        Me.IncrementalPhasingDataPage.Controls.Add(Me.Panel59)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.Label300)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P156)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P160)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P168)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P165)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P157)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P166)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P164)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P161)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P167)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P158)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P162)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P163)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P159)
        Me.IncrementalPhasingDataPage.Controls.Add(Me.P155)
        Me.IncrementalPhasingDataPage.Location = New System.Drawing.Point(4, 25)
        Me.IncrementalPhasingDataPage.Name = "IncrementalPhasingDataPage"
        Me.IncrementalPhasingDataPage.Padding = New System.Windows.Forms.Padding(3)
        Me.IncrementalPhasingDataPage.Size = New System.Drawing.Size(817, 305)
        Me.IncrementalPhasingDataPage.TabIndex = 1
        Me.IncrementalPhasingDataPage.Text = "               Incremental phasing data              "
        Me.IncrementalPhasingDataPage.UseVisualStyleBackColor = True
        '
        'Panel59
        '
        Me.Panel59.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel59.Location = New System.Drawing.Point(559, -1)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(2, 305)
        Me.Panel59.TabIndex = 286
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label300.Location = New System.Drawing.Point(138, 3)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(298, 18)
        Me.Label300.TabIndex = 250
        Me.Label300.Text = "Auto phasing encoder incremental data"
        '
        'P156
        '
        Me.P156.BackColor = System.Drawing.SystemColors.Control
        Me.P156.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P156.Location = New System.Drawing.Point(0, 25)
        Me.P156.Name = "P156"
        Me.P156.Size = New System.Drawing.Size(280, 40)
        Me.P156.TabIndex = 236
        '
        'P160
        '
        Me.P160.BackColor = System.Drawing.SystemColors.Control
        Me.P160.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P160.Location = New System.Drawing.Point(0, 185)
        Me.P160.Name = "P160"
        Me.P160.Size = New System.Drawing.Size(280, 40)
        Me.P160.TabIndex = 240
        '
        'P168
        '
        Me.P168.BackColor = System.Drawing.SystemColors.Control
        Me.P168.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P168.Location = New System.Drawing.Point(280, 225)
        Me.P168.Name = "P168"
        Me.P168.Size = New System.Drawing.Size(280, 40)
        Me.P168.TabIndex = 247
        '
        'P165
        '
        Me.P165.BackColor = System.Drawing.SystemColors.Control
        Me.P165.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P165.Location = New System.Drawing.Point(280, 105)
        Me.P165.Name = "P165"
        Me.P165.Size = New System.Drawing.Size(280, 40)
        Me.P165.TabIndex = 243
        '
        'P157
        '
        Me.P157.BackColor = System.Drawing.SystemColors.Control
        Me.P157.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P157.Location = New System.Drawing.Point(0, 65)
        Me.P157.Name = "P157"
        Me.P157.Size = New System.Drawing.Size(280, 40)
        Me.P157.TabIndex = 238
        '
        'P166
        '
        Me.P166.BackColor = System.Drawing.SystemColors.Control
        Me.P166.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P166.Location = New System.Drawing.Point(280, 145)
        Me.P166.Name = "P166"
        Me.P166.Size = New System.Drawing.Size(280, 40)
        Me.P166.TabIndex = 245
        '
        'P164
        '
        Me.P164.BackColor = System.Drawing.SystemColors.Control
        Me.P164.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P164.Location = New System.Drawing.Point(280, 65)
        Me.P164.Name = "P164"
        Me.P164.Size = New System.Drawing.Size(280, 40)
        Me.P164.TabIndex = 244
        '
        'P161
        '
        Me.P161.BackColor = System.Drawing.SystemColors.Control
        Me.P161.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P161.Location = New System.Drawing.Point(0, 225)
        Me.P161.Name = "P161"
        Me.P161.Size = New System.Drawing.Size(280, 40)
        Me.P161.TabIndex = 241
        '
        'P167
        '
        Me.P167.BackColor = System.Drawing.SystemColors.Control
        Me.P167.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P167.Location = New System.Drawing.Point(280, 185)
        Me.P167.Name = "P167"
        Me.P167.Size = New System.Drawing.Size(280, 40)
        Me.P167.TabIndex = 246
        '
        'P158
        '
        Me.P158.BackColor = System.Drawing.SystemColors.Control
        Me.P158.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P158.Location = New System.Drawing.Point(0, 105)
        Me.P158.Name = "P158"
        Me.P158.Size = New System.Drawing.Size(280, 40)
        Me.P158.TabIndex = 237
        '
        'P162
        '
        Me.P162.BackColor = System.Drawing.SystemColors.Control
        Me.P162.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P162.Location = New System.Drawing.Point(0, 265)
        Me.P162.Name = "P162"
        Me.P162.Size = New System.Drawing.Size(280, 40)
        Me.P162.TabIndex = 248
        '
        'P163
        '
        Me.P163.BackColor = System.Drawing.SystemColors.Control
        Me.P163.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P163.Location = New System.Drawing.Point(280, 25)
        Me.P163.Name = "P163"
        Me.P163.Size = New System.Drawing.Size(280, 40)
        Me.P163.TabIndex = 242
        '
        'P159
        '
        Me.P159.BackColor = System.Drawing.SystemColors.Control
        Me.P159.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P159.Location = New System.Drawing.Point(0, 145)
        Me.P159.Name = "P159"
        Me.P159.Size = New System.Drawing.Size(280, 40)
        Me.P159.TabIndex = 239
        '
        'P155
        '
        Me.P155.BackColor = System.Drawing.SystemColors.Control
        Me.P155.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P155.Location = New System.Drawing.Point(280, 265)
        Me.P155.Name = "P155"
        Me.P155.Size = New System.Drawing.Size(280, 40)
        Me.P155.TabIndex = 249
        '
        'AbsolutePhasingDataPage
        '
        Me.AbsolutePhasingDataPage.Controls.Add(Me.Panel60)
        Me.AbsolutePhasingDataPage.Controls.Add(Me.P221)
        Me.AbsolutePhasingDataPage.Controls.Add(Me.P70)
        Me.AbsolutePhasingDataPage.Location = New System.Drawing.Point(4, 25)
        Me.AbsolutePhasingDataPage.Name = "AbsolutePhasingDataPage"
        Me.AbsolutePhasingDataPage.Size = New System.Drawing.Size(817, 305)
        Me.AbsolutePhasingDataPage.TabIndex = 2
        Me.AbsolutePhasingDataPage.Text = "              Absolute phasing data              "
        Me.AbsolutePhasingDataPage.UseVisualStyleBackColor = True
        '
        'Panel60
        '
        Me.Panel60.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel60.Location = New System.Drawing.Point(558, -1)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(2, 305)
        Me.Panel60.TabIndex = 287
        '
        'P221
        '
        Me.P221.BackColor = System.Drawing.SystemColors.Control
        Me.P221.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P221.Location = New System.Drawing.Point(280, 25)
        Me.P221.Name = "P221"
        Me.P221.Size = New System.Drawing.Size(280, 40)
        Me.P221.TabIndex = 222
        '
        'P70
        '
        Me.P70.BackColor = System.Drawing.SystemColors.Control
        Me.P70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P70.Location = New System.Drawing.Point(0, 25)
        Me.P70.Name = "P70"
        Me.P70.Size = New System.Drawing.Size(280, 40)
        Me.P70.TabIndex = 223
        '
        'P212
        '
        Me.P212.BackColor = System.Drawing.SystemColors.Control
        Me.P212.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P212.Location = New System.Drawing.Point(0, 40)
        Me.P212.Name = "P212"
        Me.P212.Size = New System.Drawing.Size(280, 40)
        Me.P212.TabIndex = 210
        '
        'P217
        '
        Me.P217.BackColor = System.Drawing.SystemColors.Control
        Me.P217.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P217.Location = New System.Drawing.Point(0, 0)
        Me.P217.Name = "P217"
        Me.P217.Size = New System.Drawing.Size(280, 40)
        Me.P217.TabIndex = 209
        '
        'ControlsParamPage
        '
        Me.ControlsParamPage.AutoScroll = True
        Me.ControlsParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ControlsParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ControlsParamPage.Controls.Add(Me.Panel49)
        Me.ControlsParamPage.Controls.Add(Me.No22)
        Me.ControlsParamPage.Controls.Add(Me.LineInv1)
        Me.ControlsParamPage.Controls.Add(Me.No20)
        Me.ControlsParamPage.Controls.Add(Me.No21)
        Me.ControlsParamPage.Controls.Add(Me.Panel39)
        Me.ControlsParamPage.Controls.Add(Me.P252)
        Me.ControlsParamPage.Controls.Add(Me.Panel52)
        Me.ControlsParamPage.Controls.Add(Me.Panel50)
        Me.ControlsParamPage.Controls.Add(Me.P77)
        Me.ControlsParamPage.Controls.Add(Me.P76)
        Me.ControlsParamPage.Controls.Add(Me.P111)
        Me.ControlsParamPage.Controls.Add(Me.Label946)
        Me.ControlsParamPage.Controls.Add(Me.P20)
        Me.ControlsParamPage.Controls.Add(Me.P99)
        Me.ControlsParamPage.Controls.Add(Me.P36)
        Me.ControlsParamPage.Controls.Add(Me.P222)
        Me.ControlsParamPage.Controls.Add(Me.Label134)
        Me.ControlsParamPage.Controls.Add(Me.Label401)
        Me.ControlsParamPage.Controls.Add(Me.Label334)
        Me.ControlsParamPage.Controls.Add(Me.P103)
        Me.ControlsParamPage.Controls.Add(Me.P104)
        Me.ControlsParamPage.Controls.Add(Me.P110)
        Me.ControlsParamPage.Controls.Add(Me.P21)
        Me.ControlsParamPage.Controls.Add(Me.P101)
        Me.ControlsParamPage.Controls.Add(Me.P102)
        Me.ControlsParamPage.Controls.Add(Me.P106)
        Me.ControlsParamPage.Controls.Add(Me.P96)
        Me.ControlsParamPage.Controls.Add(Me.P228)
        Me.ControlsParamPage.Controls.Add(Me.P229)
        Me.ControlsParamPage.Controls.Add(Me.P18)
        Me.ControlsParamPage.Controls.Add(Me.P105)
        Me.ControlsParamPage.Controls.Add(Me.P95)
        Me.ControlsParamPage.Controls.Add(Me.P223)
        Me.ControlsParamPage.Controls.Add(Me.P216)
        Me.ControlsParamPage.Controls.Add(Me.P218)
        Me.ControlsParamPage.Location = New System.Drawing.Point(4, 39)
        Me.ControlsParamPage.Name = "ControlsParamPage"
        Me.ControlsParamPage.Size = New System.Drawing.Size(827, 514)
        Me.ControlsParamPage.TabIndex = 6
        Me.ControlsParamPage.Text = "     Controls     "
        '
        'Panel49
        '
        Me.Panel49.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel49.Location = New System.Drawing.Point(823, -53)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(2, 518)
        Me.Panel49.TabIndex = 284
        '
        'No22
        '
        Me.No22.BackColor = System.Drawing.SystemColors.Control
        Me.No22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No22.Location = New System.Drawing.Point(560, 278)
        Me.No22.Name = "No22"
        Me.No22.Size = New System.Drawing.Size(264, 40)
        Me.No22.TabIndex = 288
        '
        'LineInv1
        '
        Me.LineInv1.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv1.Location = New System.Drawing.Point(0, 143)
        Me.LineInv1.Name = "LineInv1"
        Me.LineInv1.Size = New System.Drawing.Size(824, 2)
        Me.LineInv1.TabIndex = 282
        Me.LineInv1.Visible = False
        '
        'No20
        '
        Me.No20.BackColor = System.Drawing.SystemColors.Control
        Me.No20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No20.Location = New System.Drawing.Point(280, 104)
        Me.No20.Name = "No20"
        Me.No20.Size = New System.Drawing.Size(280, 40)
        Me.No20.TabIndex = 287
        '
        'No21
        '
        Me.No21.BackColor = System.Drawing.SystemColors.Control
        Me.No21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No21.Location = New System.Drawing.Point(560, 104)
        Me.No21.Name = "No21"
        Me.No21.Size = New System.Drawing.Size(264, 40)
        Me.No21.TabIndex = 286
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel39.Location = New System.Drawing.Point(0, 463)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(823, 2)
        Me.Panel39.TabIndex = 285
        '
        'P252
        '
        Me.P252.BackColor = System.Drawing.SystemColors.Control
        Me.P252.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P252.Location = New System.Drawing.Point(280, 64)
        Me.P252.Name = "P252"
        Me.P252.Size = New System.Drawing.Size(280, 40)
        Me.P252.TabIndex = 244
        '
        'Panel52
        '
        Me.Panel52.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel52.Location = New System.Drawing.Point(0, 318)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(824, 2)
        Me.Panel52.TabIndex = 283
        '
        'Panel50
        '
        Me.Panel50.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel50.Location = New System.Drawing.Point(0, 216)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(824, 2)
        Me.Panel50.TabIndex = 283
        '
        'P77
        '
        Me.P77.BackColor = System.Drawing.SystemColors.Control
        Me.P77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P77.Location = New System.Drawing.Point(560, 422)
        Me.P77.Name = "P77"
        Me.P77.Size = New System.Drawing.Size(264, 40)
        Me.P77.TabIndex = 270
        '
        'P76
        '
        Me.P76.BackColor = System.Drawing.SystemColors.Control
        Me.P76.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P76.Location = New System.Drawing.Point(560, 382)
        Me.P76.Name = "P76"
        Me.P76.Size = New System.Drawing.Size(264, 40)
        Me.P76.TabIndex = 269
        '
        'P111
        '
        Me.P111.BackColor = System.Drawing.SystemColors.Control
        Me.P111.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P111.Location = New System.Drawing.Point(560, 342)
        Me.P111.Name = "P111"
        Me.P111.Size = New System.Drawing.Size(264, 40)
        Me.P111.TabIndex = 268
        '
        'Label946
        '
        Me.Label946.AutoSize = True
        Me.Label946.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label946.Location = New System.Drawing.Point(357, 322)
        Me.Label946.Name = "Label946"
        Me.Label946.Size = New System.Drawing.Size(126, 18)
        Me.Label946.TabIndex = 267
        Me.Label946.Text = "Position control"
        '
        'P20
        '
        Me.P20.BackColor = System.Drawing.SystemColors.Control
        Me.P20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P20.Location = New System.Drawing.Point(280, 238)
        Me.P20.Name = "P20"
        Me.P20.Size = New System.Drawing.Size(280, 40)
        Me.P20.TabIndex = 266
        '
        'P99
        '
        Me.P99.BackColor = System.Drawing.SystemColors.Control
        Me.P99.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P99.Location = New System.Drawing.Point(560, 238)
        Me.P99.Name = "P99"
        Me.P99.Size = New System.Drawing.Size(264, 40)
        Me.P99.TabIndex = 265
        '
        'P36
        '
        Me.P36.BackColor = System.Drawing.SystemColors.Control
        Me.P36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P36.Location = New System.Drawing.Point(0, 238)
        Me.P36.Name = "P36"
        Me.P36.Size = New System.Drawing.Size(280, 40)
        Me.P36.TabIndex = 264
        '
        'P222
        '
        Me.P222.BackColor = System.Drawing.SystemColors.Control
        Me.P222.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P222.Location = New System.Drawing.Point(560, 24)
        Me.P222.Name = "P222"
        Me.P222.Size = New System.Drawing.Size(264, 40)
        Me.P222.TabIndex = 262
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label134.Location = New System.Drawing.Point(368, 4)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(104, 18)
        Me.Label134.TabIndex = 261
        Me.Label134.Text = "Control flags"
        '
        'Label401
        '
        Me.Label401.AutoSize = True
        Me.Label401.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label401.Location = New System.Drawing.Point(280, 218)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(281, 18)
        Me.Label401.TabIndex = 260
        Me.Label401.Text = "Acceleration and deceleration ramps"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label334.Location = New System.Drawing.Point(350, 156)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(141, 18)
        Me.Label334.TabIndex = 259
        Me.Label334.Text = "Max value control"
        '
        'P103
        '
        Me.P103.BackColor = System.Drawing.SystemColors.Control
        Me.P103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P103.Location = New System.Drawing.Point(280, 342)
        Me.P103.Name = "P103"
        Me.P103.Size = New System.Drawing.Size(280, 40)
        Me.P103.TabIndex = 252
        '
        'P104
        '
        Me.P104.BackColor = System.Drawing.SystemColors.Control
        Me.P104.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P104.Location = New System.Drawing.Point(280, 382)
        Me.P104.Name = "P104"
        Me.P104.Size = New System.Drawing.Size(280, 40)
        Me.P104.TabIndex = 254
        '
        'P110
        '
        Me.P110.BackColor = System.Drawing.SystemColors.Control
        Me.P110.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P110.Location = New System.Drawing.Point(280, 422)
        Me.P110.Name = "P110"
        Me.P110.Size = New System.Drawing.Size(280, 40)
        Me.P110.TabIndex = 256
        '
        'P21
        '
        Me.P21.BackColor = System.Drawing.SystemColors.Control
        Me.P21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P21.Location = New System.Drawing.Point(280, 278)
        Me.P21.Name = "P21"
        Me.P21.Size = New System.Drawing.Size(280, 40)
        Me.P21.TabIndex = 246
        '
        'P101
        '
        Me.P101.BackColor = System.Drawing.SystemColors.Control
        Me.P101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P101.Location = New System.Drawing.Point(0, 382)
        Me.P101.Name = "P101"
        Me.P101.Size = New System.Drawing.Size(280, 40)
        Me.P101.TabIndex = 253
        '
        'P102
        '
        Me.P102.BackColor = System.Drawing.SystemColors.Control
        Me.P102.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P102.Location = New System.Drawing.Point(0, 422)
        Me.P102.Name = "P102"
        Me.P102.Size = New System.Drawing.Size(280, 40)
        Me.P102.TabIndex = 255
        '
        'P106
        '
        Me.P106.BackColor = System.Drawing.SystemColors.Control
        Me.P106.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P106.Location = New System.Drawing.Point(0, 342)
        Me.P106.Name = "P106"
        Me.P106.Size = New System.Drawing.Size(280, 40)
        Me.P106.TabIndex = 251
        '
        'P96
        '
        Me.P96.BackColor = System.Drawing.SystemColors.Control
        Me.P96.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P96.Location = New System.Drawing.Point(280, 176)
        Me.P96.Name = "P96"
        Me.P96.Size = New System.Drawing.Size(280, 40)
        Me.P96.TabIndex = 244
        '
        'P228
        '
        Me.P228.BackColor = System.Drawing.SystemColors.Control
        Me.P228.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P228.Location = New System.Drawing.Point(0, 104)
        Me.P228.Name = "P228"
        Me.P228.Size = New System.Drawing.Size(280, 40)
        Me.P228.TabIndex = 243
        '
        'P229
        '
        Me.P229.BackColor = System.Drawing.SystemColors.Control
        Me.P229.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P229.Location = New System.Drawing.Point(280, 24)
        Me.P229.Name = "P229"
        Me.P229.Size = New System.Drawing.Size(280, 40)
        Me.P229.TabIndex = 241
        '
        'P18
        '
        Me.P18.BackColor = System.Drawing.SystemColors.Control
        Me.P18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P18.Location = New System.Drawing.Point(0, 278)
        Me.P18.Name = "P18"
        Me.P18.Size = New System.Drawing.Size(280, 40)
        Me.P18.TabIndex = 240
        '
        'P105
        '
        Me.P105.BackColor = System.Drawing.SystemColors.Control
        Me.P105.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P105.Location = New System.Drawing.Point(560, 176)
        Me.P105.Name = "P105"
        Me.P105.Size = New System.Drawing.Size(264, 40)
        Me.P105.TabIndex = 239
        '
        'P95
        '
        Me.P95.BackColor = System.Drawing.SystemColors.Control
        Me.P95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P95.Location = New System.Drawing.Point(0, 176)
        Me.P95.Name = "P95"
        Me.P95.Size = New System.Drawing.Size(280, 40)
        Me.P95.TabIndex = 238
        '
        'P223
        '
        Me.P223.BackColor = System.Drawing.SystemColors.Control
        Me.P223.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P223.Location = New System.Drawing.Point(560, 64)
        Me.P223.Name = "P223"
        Me.P223.Size = New System.Drawing.Size(264, 40)
        Me.P223.TabIndex = 236
        '
        'P216
        '
        Me.P216.BackColor = System.Drawing.SystemColors.Control
        Me.P216.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P216.Location = New System.Drawing.Point(0, 64)
        Me.P216.Name = "P216"
        Me.P216.Size = New System.Drawing.Size(280, 40)
        Me.P216.TabIndex = 237
        '
        'P218
        '
        Me.P218.BackColor = System.Drawing.SystemColors.Control
        Me.P218.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P218.Location = New System.Drawing.Point(0, 24)
        Me.P218.Name = "P218"
        Me.P218.Size = New System.Drawing.Size(280, 40)
        Me.P218.TabIndex = 235
        '
        'AdvancedParamPage
        '
        Me.AdvancedParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.AdvancedParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AdvancedParamPage.Controls.Add(Me.TabAdvance)
        Me.AdvancedParamPage.Location = New System.Drawing.Point(4, 39)
        Me.AdvancedParamPage.Name = "AdvancedParamPage"
        Me.AdvancedParamPage.Size = New System.Drawing.Size(827, 514)
        Me.AdvancedParamPage.TabIndex = 7
        Me.AdvancedParamPage.Text = "   Advanced   "
        '
        'TabAdvance
        '
        Me.TabAdvance.Controls.Add(Me.AdvancedParametersDataPage)
        Me.TabAdvance.Controls.Add(Me.AdvancedCoilDataPage)
        Me.TabAdvance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAdvance.Location = New System.Drawing.Point(0, 0)
        Me.TabAdvance.Name = "TabAdvance"
        Me.TabAdvance.SelectedIndex = 0
        Me.TabAdvance.Size = New System.Drawing.Size(825, 512)
        Me.TabAdvance.TabIndex = 212
        Me.TabAdvance.Visible = False
        '
        'AdvancedParametersDataPage
        '
        Me.AdvancedParametersDataPage.AutoScroll = True
        Me.AdvancedParametersDataPage.Controls.Add(Me.Panel70)
        Me.AdvancedParametersDataPage.Controls.Add(Me.Panel53)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P78)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P53)
        Me.AdvancedParametersDataPage.Controls.Add(Me.No23)
        Me.AdvancedParametersDataPage.Controls.Add(Me.Panel51)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P199)
        Me.AdvancedParametersDataPage.Controls.Add(Me.Label230)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P29)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P154)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P30)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P171)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P31)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P198)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P150)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P251)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P149)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P59)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P148)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P178)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P197)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P173)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P177)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P176)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P196)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P147)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P193)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P146)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P58)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P145)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P26)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P144)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P179)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P175)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P191)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P79)
        Me.AdvancedParametersDataPage.Controls.Add(Me.P190)
        Me.AdvancedParametersDataPage.Location = New System.Drawing.Point(4, 25)
        Me.AdvancedParametersDataPage.Name = "AdvancedParametersDataPage"
        Me.AdvancedParametersDataPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedParametersDataPage.Size = New System.Drawing.Size(817, 483)
        Me.AdvancedParametersDataPage.TabIndex = 0
        Me.AdvancedParametersDataPage.Text = "              Advanced parameters               "
        Me.AdvancedParametersDataPage.UseVisualStyleBackColor = True
        '
        'Panel70
        '
        Me.Panel70.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel70.Location = New System.Drawing.Point(1, 397)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(814, 2)
        Me.Panel70.TabIndex = 287
        '
        'Panel53
        '
        Me.Panel53.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel53.Location = New System.Drawing.Point(815, -55)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(2, 518)
        Me.Panel53.TabIndex = 284
        '
        'P78
        '
        Me.P78.BackColor = System.Drawing.SystemColors.Control
        Me.P78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P78.Location = New System.Drawing.Point(560, 358)
        Me.P78.Name = "P78"
        Me.P78.Size = New System.Drawing.Size(256, 40)
        Me.P78.TabIndex = 244
        Me.P78.Visible = False
        '
        'P53
        '
        Me.P53.BackColor = System.Drawing.SystemColors.Control
        Me.P53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P53.Location = New System.Drawing.Point(560, 320)
        Me.P53.Name = "P53"
        Me.P53.Size = New System.Drawing.Size(256, 40)
        Me.P53.TabIndex = 221
        Me.P53.Visible = False
        '
        'No23
        '
        Me.No23.BackColor = System.Drawing.SystemColors.Control
        Me.No23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No23.Location = New System.Drawing.Point(0, 358)
        Me.No23.Name = "No23"
        Me.No23.Size = New System.Drawing.Size(280, 40)
        Me.No23.TabIndex = 222
        '
        'Panel51
        '
        Me.Panel51.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel51.Location = New System.Drawing.Point(-8, 461)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(823, 2)
        Me.Panel51.TabIndex = 285
        '
        'P199
        '
        Me.P199.BackColor = System.Drawing.SystemColors.Control
        Me.P199.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P199.Location = New System.Drawing.Point(280, 358)
        Me.P199.Name = "P199"
        Me.P199.Size = New System.Drawing.Size(280, 40)
        Me.P199.TabIndex = 260
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label230.Location = New System.Drawing.Point(395, 401)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(54, 18)
        Me.Label230.TabIndex = 240
        Me.Label230.Text = "Speed"
        '
        'P29
        '
        Me.P29.BackColor = System.Drawing.SystemColors.Control
        Me.P29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P29.Location = New System.Drawing.Point(0, 422)
        Me.P29.Name = "P29"
        Me.P29.Size = New System.Drawing.Size(280, 40)
        Me.P29.TabIndex = 221
        '
        'P154
        '
        Me.P154.BackColor = System.Drawing.SystemColors.Control
        Me.P154.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P154.Location = New System.Drawing.Point(560, 280)
        Me.P154.Name = "P154"
        Me.P154.Size = New System.Drawing.Size(256, 40)
        Me.P154.TabIndex = 257
        '
        'P30
        '
        Me.P30.BackColor = System.Drawing.SystemColors.Control
        Me.P30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P30.Location = New System.Drawing.Point(280, 422)
        Me.P30.Name = "P30"
        Me.P30.Size = New System.Drawing.Size(280, 40)
        Me.P30.TabIndex = 221
        '
        'P171
        '
        Me.P171.BackColor = System.Drawing.SystemColors.Control
        Me.P171.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P171.Location = New System.Drawing.Point(560, 240)
        Me.P171.Name = "P171"
        Me.P171.Size = New System.Drawing.Size(256, 40)
        Me.P171.TabIndex = 256
        '
        'P31
        '
        Me.P31.BackColor = System.Drawing.SystemColors.Control
        Me.P31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P31.Location = New System.Drawing.Point(560, 422)
        Me.P31.Name = "P31"
        Me.P31.Size = New System.Drawing.Size(256, 40)
        Me.P31.TabIndex = 224
        '
        'P198
        '
        Me.P198.BackColor = System.Drawing.SystemColors.Control
        Me.P198.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    End Sub
End Class
