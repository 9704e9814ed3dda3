Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.P35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P35.Location = New System.Drawing.Point(0, 63)
        Me.P35.Name = "P35"
        Me.P35.Size = New System.Drawing.Size(274, 40)
        Me.P35.TabIndex = 216
        '
        'P97
        '
        Me.P97.BackColor = System.Drawing.SystemColors.Control
        Me.P97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P97.Location = New System.Drawing.Point(0, 103)
        Me.P97.Name = "P97"
        Me.P97.Size = New System.Drawing.Size(274, 40)
        Me.P97.TabIndex = 217
        '
        'P55
        '
        Me.P55.BackColor = System.Drawing.SystemColors.Control
        Me.P55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P55.Location = New System.Drawing.Point(0, 23)
        Me.P55.Name = "P55"
        Me.P55.Size = New System.Drawing.Size(274, 40)
        Me.P55.TabIndex = 215
        '
        'No12
        '
        Me.No12.BackColor = System.Drawing.SystemColors.Control
        Me.No12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No12.Location = New System.Drawing.Point(275, 194)
        Me.No12.Name = "No12"
        Me.No12.Size = New System.Drawing.Size(279, 40)
        Me.No12.TabIndex = 246
        '
        'PIDParamPage
        '
        Me.PIDParamPage.AutoScroll = True
        Me.PIDParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PIDParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIDParamPage.Controls.Add(Me.Panel28)
        Me.PIDParamPage.Controls.Add(Me.Panel27)
        Me.PIDParamPage.Controls.Add(Me.No18)
        Me.PIDParamPage.Controls.Add(Me.No17)
        Me.PIDParamPage.Controls.Add(Me.No16)
        Me.PIDParamPage.Controls.Add(Me.No15)
        Me.PIDParamPage.Controls.Add(Me.No14)
        Me.PIDParamPage.Controls.Add(Me.LineInv8)
        Me.PIDParamPage.Controls.Add(Me.LineInv6)
        Me.PIDParamPage.Controls.Add(Me.LineInv7)
        Me.PIDParamPage.Controls.Add(Me.LineInv9)
        Me.PIDParamPage.Controls.Add(Me.Label261)
        Me.PIDParamPage.Controls.Add(Me.P109)
        Me.PIDParamPage.Controls.Add(Me.LabInv6)
        Me.PIDParamPage.Controls.Add(Me.P108)
        Me.PIDParamPage.Controls.Add(Me.P14)
        Me.PIDParamPage.Controls.Add(Me.P107)
        Me.PIDParamPage.Controls.Add(Me.P13)
        Me.PIDParamPage.Controls.Add(Me.P17)
        Me.PIDParamPage.Controls.Add(Me.P12)
        Me.PIDParamPage.Controls.Add(Me.Label263)
        Me.PIDParamPage.Controls.Add(Me.P15)
        Me.PIDParamPage.Controls.Add(Me.P19)
        Me.PIDParamPage.Controls.Add(Me.P16)
        Me.PIDParamPage.Controls.Add(Me.P28)
        Me.PIDParamPage.Controls.Add(Me.P8)
        Me.PIDParamPage.Controls.Add(Me.LabInv5)
        Me.PIDParamPage.Controls.Add(Me.P9)
        Me.PIDParamPage.Controls.Add(Me.P7)
        Me.PIDParamPage.Controls.Add(Me.P10)
        Me.PIDParamPage.Controls.Add(Me.P6)
        Me.PIDParamPage.Controls.Add(Me.P5)
        Me.PIDParamPage.Controls.Add(Me.P11)
        Me.PIDParamPage.Controls.Add(Me.P4)
        Me.PIDParamPage.Controls.Add(Me.P3)
        Me.PIDParamPage.Controls.Add(Me.P2)
        Me.PIDParamPage.Controls.Add(Me.P1)
        Me.PIDParamPage.Controls.Add(Me.LabInv10)
        Me.PIDParamPage.Controls.Add(Me.LabInv9)
        Me.PIDParamPage.Controls.Add(Me.LabInv7)
        Me.PIDParamPage.Controls.Add(Me.P34)
        Me.PIDParamPage.Controls.Add(Me.P33)
        Me.PIDParamPage.Controls.Add(Me.P32)
        Me.PIDParamPage.Controls.Add(Me.LabInv8)
        Me.PIDParamPage.Location = New System.Drawing.Point(4, 39)
        Me.PIDParamPage.Name = "PIDParamPage"
        Me.PIDParamPage.Size = New System.Drawing.Size(827, 514)
        Me.PIDParamPage.TabIndex = 2
        Me.PIDParamPage.Text = "        PID        "
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel28.Location = New System.Drawing.Point(823, -10)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(2, 518)
        Me.Panel28.TabIndex = 269
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel27.Location = New System.Drawing.Point(0, 506)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(823, 2)
        Me.Panel27.TabIndex = 270
        '
        'No18
        '
        Me.No18.BackColor = System.Drawing.SystemColors.Control
        Me.No18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No18.Location = New System.Drawing.Point(537, 468)
        Me.No18.Name = "No18"
        Me.No18.Size = New System.Drawing.Size(287, 40)
        Me.No18.TabIndex = 273
        '
        'No17
        '
        Me.No17.BackColor = System.Drawing.SystemColors.Control
        Me.No17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No17.Location = New System.Drawing.Point(537, 428)
        Me.No17.Name = "No17"
        Me.No17.Size = New System.Drawing.Size(287, 40)
        Me.No17.TabIndex = 272
        '
        'No16
        '
        Me.No16.BackColor = System.Drawing.SystemColors.Control
        Me.No16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No16.Location = New System.Drawing.Point(537, 388)
        Me.No16.Name = "No16"
        Me.No16.Size = New System.Drawing.Size(287, 40)
        Me.No16.TabIndex = 271
        '
        'No15
        '
        Me.No15.BackColor = System.Drawing.SystemColors.Control
        Me.No15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No15.Location = New System.Drawing.Point(537, 267)
        Me.No15.Name = "No15"
        Me.No15.Size = New System.Drawing.Size(287, 40)
        Me.No15.TabIndex = 265
        '
        'No14
        '
        Me.No14.BackColor = System.Drawing.SystemColors.Control
        Me.No14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.No14.Location = New System.Drawing.Point(537, 227)
        Me.No14.Name = "No14"
        Me.No14.Size = New System.Drawing.Size(287, 40)
        Me.No14.TabIndex = 264
        '
        'LineInv8
        '
        Me.LineInv8.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv8.Location = New System.Drawing.Point(267, 37)
        Me.LineInv8.Name = "LineInv8"
        Me.LineInv8.Size = New System.Drawing.Size(2, 470)
        Me.LineInv8.TabIndex = 265
        Me.LineInv8.Visible = False
        '
        'LineInv6
        '
        Me.LineInv6.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv6.Location = New System.Drawing.Point(537, 37)
        Me.LineInv6.Name = "LineInv6"
        Me.LineInv6.Size = New System.Drawing.Size(2, 470)
        Me.LineInv6.TabIndex = 268
        Me.LineInv6.Visible = False
        '
        'LineInv7
        '
        Me.LineInv7.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv7.Location = New System.Drawing.Point(0, 308)
        Me.LineInv7.Name = "LineInv7"
        Me.LineInv7.Size = New System.Drawing.Size(823, 2)
        Me.LineInv7.TabIndex = 267
        Me.LineInv7.Visible = False
        '
        'LineInv9
        '
        Me.LineInv9.BackColor = System.Drawing.SystemColors.GrayText
        Me.LineInv9.Location = New System.Drawing.Point(0, 158)
        Me.LineInv9.Name = "LineInv9"
        Me.LineInv9.Size = New System.Drawing.Size(823, 2)
        Me.LineInv9.TabIndex = 266
        Me.LineInv9.Visible = False
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label261.Location = New System.Drawing.Point(89, 17)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(86, 18)
        Me.Label261.TabIndex = 32
        Me.Label261.Text = "Speed PID"
        '
        'P109
        '
        Me.P109.BackColor = System.Drawing.SystemColors.Control
        Me.P109.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P109.Location = New System.Drawing.Point(267, 117)
        Me.P109.Name = "P109"
        Me.P109.Size = New System.Drawing.Size(269, 40)
        Me.P109.TabIndex = 244
        '
        'LabInv6
        '
        Me.LabInv6.AutoSize = True
        Me.LabInv6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv6.Location = New System.Drawing.Point(373, 168)
        Me.LabInv6.Name = "LabInv6"
        Me.LabInv6.Size = New System.Drawing.Size(56, 18)
        Me.LabInv6.TabIndex = 252
        Me.LabInv6.Text = "Iq PID"
        Me.LabInv6.Visible = False
        '
        'P108
        '
        Me.P108.BackColor = System.Drawing.SystemColors.Control
        Me.P108.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P108.Location = New System.Drawing.Point(267, 77)
        Me.P108.Name = "P108"
        Me.P108.Size = New System.Drawing.Size(269, 40)
        Me.P108.TabIndex = 242
        '
        'P14
        '
        Me.P14.BackColor = System.Drawing.SystemColors.Control
        Me.P14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P14.Location = New System.Drawing.Point(267, 267)
        Me.P14.Name = "P14"
        Me.P14.Size = New System.Drawing.Size(269, 40)
        Me.P14.TabIndex = 250
        '
        'P107
        '
        Me.P107.BackColor = System.Drawing.SystemColors.Control
        Me.P107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P107.Location = New System.Drawing.Point(267, 37)
        Me.P107.Name = "P107"
        Me.P107.Size = New System.Drawing.Size(269, 40)
        Me.P107.TabIndex = 241
        '
        'P13
        '
        Me.P13.BackColor = System.Drawing.SystemColors.Control
        Me.P13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P13.Location = New System.Drawing.Point(267, 227)
        Me.P13.Name = "P13"
        Me.P13.Size = New System.Drawing.Size(269, 40)
        Me.P13.TabIndex = 248
        '
        'P17
        '
        Me.P17.BackColor = System.Drawing.SystemColors.Control
        Me.P17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P17.Location = New System.Drawing.Point(-1, 117)
        Me.P17.Name = "P17"
        Me.P17.Size = New System.Drawing.Size(267, 40)
        Me.P17.TabIndex = 243
        '
        'P12
        '
        Me.P12.BackColor = System.Drawing.SystemColors.Control
        Me.P12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P12.Location = New System.Drawing.Point(267, 187)
        Me.P12.Name = "P12"
        Me.P12.Size = New System.Drawing.Size(269, 40)
        Me.P12.TabIndex = 247
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label263.Location = New System.Drawing.Point(351, 16)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(101, 18)
        Me.Label263.TabIndex = 31
        Me.Label263.Text = "Position PID"
        '
        'P15
        '
        Me.P15.BackColor = System.Drawing.SystemColors.Control
        Me.P15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P15.Location = New System.Drawing.Point(-1, 37)
        Me.P15.Name = "P15"
        Me.P15.Size = New System.Drawing.Size(267, 40)
        Me.P15.TabIndex = 239
        '
        'P19
        '
        Me.P19.BackColor = System.Drawing.SystemColors.Control
        Me.P19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P19.Location = New System.Drawing.Point(537, 348)
        Me.P19.Name = "P19"
        Me.P19.Size = New System.Drawing.Size(287, 40)
        Me.P19.TabIndex = 264
        '
        'P16
        '
        Me.P16.BackColor = System.Drawing.SystemColors.Control
        Me.P16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P16.Location = New System.Drawing.Point(-1, 77)
        Me.P16.Name = "P16"
        Me.P16.Size = New System.Drawing.Size(267, 40)
        Me.P16.TabIndex = 240
        '
        'P28
        '
        Me.P28.BackColor = System.Drawing.SystemColors.Control
        Me.P28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P28.Location = New System.Drawing.Point(537, 187)
        Me.P28.Name = "P28"
        Me.P28.Size = New System.Drawing.Size(287, 40)
        Me.P28.TabIndex = 263
        '
        'P8
        '
        Me.P8.BackColor = System.Drawing.SystemColors.Control
        Me.P8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P8.Location = New System.Drawing.Point(267, 468)
        Me.P8.Name = "P8"
        Me.P8.Size = New System.Drawing.Size(269, 40)
        Me.P8.TabIndex = 260
        '
        'LabInv5
        '
        Me.LabInv5.AutoSize = True
        Me.LabInv5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv5.Location = New System.Drawing.Point(104, 169)
        Me.LabInv5.Name = "LabInv5"
        Me.LabInv5.Size = New System.Drawing.Size(56, 18)
        Me.LabInv5.TabIndex = 251
        Me.LabInv5.Text = "Id PID"
        Me.LabInv5.Visible = False
        '
        'P9
        '
        Me.P9.BackColor = System.Drawing.SystemColors.Control
        Me.P9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P9.Location = New System.Drawing.Point(-1, 187)
        Me.P9.Name = "P9"
        Me.P9.Size = New System.Drawing.Size(267, 40)
        Me.P9.TabIndex = 245
        '
        'P7
        '
        Me.P7.BackColor = System.Drawing.SystemColors.Control
        Me.P7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P7.Location = New System.Drawing.Point(267, 428)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(269, 40)
        Me.P7.TabIndex = 262
        '
        'P10
        '
        Me.P10.BackColor = System.Drawing.SystemColors.Control
        Me.P10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P10.Location = New System.Drawing.Point(-1, 227)
        Me.P10.Name = "P10"
        Me.P10.Size = New System.Drawing.Size(267, 40)
        Me.P10.TabIndex = 246
        '
        'P6
        '
        Me.P6.BackColor = System.Drawing.SystemColors.Control
        Me.P6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P6.Location = New System.Drawing.Point(267, 388)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(269, 40)
        Me.P6.TabIndex = 261
        '
        'P5
        '
        Me.P5.BackColor = System.Drawing.SystemColors.Control
        Me.P5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P5.Location = New System.Drawing.Point(267, 348)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(269, 40)
        Me.P5.TabIndex = 259
        '
        'P11
        '
        Me.P11.BackColor = System.Drawing.SystemColors.Control
        Me.P11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P11.Location = New System.Drawing.Point(-1, 267)
        Me.P11.Name = "P11"
        Me.P11.Size = New System.Drawing.Size(267, 40)
        Me.P11.TabIndex = 249
        '
        'P4
        '
        Me.P4.BackColor = System.Drawing.SystemColors.Control
        Me.P4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P4.Location = New System.Drawing.Point(-1, 468)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(267, 40)
        Me.P4.TabIndex = 257
        '
        'P3
        '
        Me.P3.BackColor = System.Drawing.SystemColors.Control
        Me.P3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P3.Location = New System.Drawing.Point(-1, 428)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(267, 40)
        Me.P3.TabIndex = 258
        '
        'P2
        '
        Me.P2.BackColor = System.Drawing.SystemColors.Control
        Me.P2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P2.Location = New System.Drawing.Point(-1, 388)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(267, 40)
        Me.P2.TabIndex = 257
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.Control
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P1.Location = New System.Drawing.Point(-1, 348)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(267, 40)
        Me.P1.TabIndex = 256
        '
        'LabInv10
        '
        Me.LabInv10.AutoSize = True
        Me.LabInv10.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv10.Location = New System.Drawing.Point(351, 327)
        Me.LabInv10.Name = "LabInv10"
        Me.LabInv10.Size = New System.Drawing.Size(101, 18)
        Me.LabInv10.TabIndex = 255
        Me.LabInv10.Text = "Spidac scale"
        Me.LabInv10.Visible = False
        '
        'LabInv9
        '
        Me.LabInv9.AutoSize = True
        Me.LabInv9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv9.Location = New System.Drawing.Point(72, 327)
        Me.LabInv9.Name = "LabInv9"
        Me.LabInv9.Size = New System.Drawing.Size(120, 18)
        Me.LabInv9.TabIndex = 254
        Me.LabInv9.Text = "Spidac channel"
        Me.LabInv9.Visible = False
        '
        'LabInv7
        '
        Me.LabInv7.AutoSize = True
        Me.LabInv7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv7.Location = New System.Drawing.Point(648, 18)
        Me.LabInv7.Name = "LabInv7"
        Me.LabInv7.Size = New System.Drawing.Size(65, 18)
        Me.LabInv7.TabIndex = 253
        Me.LabInv7.Text = "Current"
        Me.LabInv7.Visible = False
        '
        'P34
        '
        Me.P34.BackColor = System.Drawing.SystemColors.Control
        Me.P34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P34.Location = New System.Drawing.Point(537, 117)
        Me.P34.Name = "P34"
        Me.P34.Size = New System.Drawing.Size(287, 40)
        Me.P34.TabIndex = 247
        '
        'P33
        '
        Me.P33.BackColor = System.Drawing.SystemColors.Control
        Me.P33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P33.Location = New System.Drawing.Point(537, 77)
        Me.P33.Name = "P33"
        Me.P33.Size = New System.Drawing.Size(287, 40)
        Me.P33.TabIndex = 246
        '
        'P32
        '
        Me.P32.BackColor = System.Drawing.SystemColors.Control
        Me.P32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P32.Location = New System.Drawing.Point(537, 37)
        Me.P32.Name = "P32"
        Me.P32.Size = New System.Drawing.Size(287, 40)
        Me.P32.TabIndex = 245
        '
        'LabInv8
        '
        Me.LabInv8.AutoSize = True
        Me.LabInv8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabInv8.Location = New System.Drawing.Point(224, 5)
        Me.LabInv8.Name = "LabInv8"
        Me.LabInv8.Size = New System.Drawing.Size(87, 18)
        Me.LabInv8.TabIndex = 30
        Me.LabInv8.Text = "PID tuning"
        Me.LabInv8.Visible = False
        '
        'PutParamPage
        '
        Me.PutParamPage.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PutParamPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PutParamPage.Controls.Add(Me.TabControl4)
        Me.PutParamPage.Location = New System.Drawing.Point(4, 39)
        Me.PutParamPage.Name = "PutParamPage"
        Me.PutParamPage.Size = New System.Drawing.Size(827, 514)
        Me.PutParamPage.TabIndex = 3
        Me.PutParamPage.Text = "    Input/Output    "
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.InputParamPage)
        Me.TabControl4.Controls.Add(Me.OutputParamPage)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Location = New System.Drawing.Point(0, 0)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(825, 512)
        Me.TabControl4.TabIndex = 247
        '
        'InputParamPage
        '
        Me.InputParamPage.AutoScroll = True
        Me.InputParamPage.Controls.Add(Me.Inputlabel4)
        Me.InputParamPage.Controls.Add(Me.Inputlabel3)
        Me.InputParamPage.Controls.Add(Me.Label75)
        Me.InputParamPage.Controls.Add(Me.Label6)
        Me.InputParamPage.Controls.Add(Me.Panel29)
        Me.InputParamPage.Controls.Add(Me.P262)
        Me.InputParamPage.Controls.Add(Me.P258)
        Me.InputParamPage.Controls.Add(Me.Panel33)
        Me.InputParamPage.Controls.Add(Me.P261)
        Me.InputParamPage.Controls.Add(Me.P254)
        Me.InputParamPage.Controls.Add(Me.P260)
        Me.InputParamPage.Controls.Add(Me.P253)
        Me.InputParamPage.Controls.Add(Me.P257)
        Me.InputParamPage.Controls.Add(Me.Panel14)
        Me.InputParamPage.Controls.Add(Me.P259)
        Me.InputParamPage.Controls.Add(Me.Panel48)
        Me.InputParamPage.Controls.Add(Me.P256)
        Me.InputParamPage.Controls.Add(Me.Panel15)
        Me.InputParamPage.Controls.Add(Me.P255)
        Me.InputParamPage.Controls.Add(Me.Panel45)
        Me.InputParamPage.Controls.Add(Me.Panel44)
        Me.InputParamPage.Controls.Add(Me.Panel21)
        Me.InputParamPage.Controls.Add(Me.Label257)
        Me.InputParamPage.Controls.Add(Me.Label158)
        Me.InputParamPage.Controls.Add(Me.P24)
        Me.InputParamPage.Controls.Add(Me.P82)
        Me.InputParamPage.Controls.Add(Me.P81)
        Me.InputParamPage.Controls.Add(Me.P80)
        Me.InputParamPage.Controls.Add(Me.P86)
        Me.InputParamPage.Controls.Add(Me.P85)
        Me.InputParamPage.Controls.Add(Me.P84)
        Me.InputParamPage.Controls.Add(Me.P83)
        Me.InputParamPage.Controls.Add(Me.P87)
        Me.InputParamPage.Controls.Add(Me.P75)
        Me.InputParamPage.Controls.Add(Me.P74)
        Me.InputParamPage.Controls.Add(Me.P132)
        Me.InputParamPage.Controls.Add(Me.P130)
        Me.InputParamPage.Controls.Add(Me.P131)
        Me.InputParamPage.Controls.Add(Me.P128)
        Me.InputParamPage.Controls.Add(Me.P129)
        Me.InputParamPage.Controls.Add(Me.P127)
        Me.InputParamPage.Location = New System.Drawing.Point(4, 25)
        Me.InputParamPage.Name = "InputParamPage"
        Me.InputParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.InputParamPage.Size = New System.Drawing.Size(817, 483)
        Me.InputParamPage.TabIndex = 0
        Me.InputParamPage.Text = "                    Input                    "
        Me.InputParamPage.UseVisualStyleBackColor = True
        '
        'Inputlabel4
        '
        Me.Inputlabel4.AutoSize = True
        Me.Inputlabel4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inputlabel4.Location = New System.Drawing.Point(352, 424)
        Me.Inputlabel4.Name = "Inputlabel4"
        Me.Inputlabel4.Size = New System.Drawing.Size(62, 18)
        Me.Inputlabel4.TabIndex = 287
        Me.Inputlabel4.Text = "Input 4"
        Me.Inputlabel4.Visible = False
        '
        'Inputlabel3
        '
        Me.Inputlabel3.AutoSize = True
        Me.Inputlabel3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inputlabel3.Location = New System.Drawing.Point(96, 424)
        Me.Inputlabel3.Name = "Inputlabel3"
        Me.Inputlabel3.Size = New System.Drawing.Size(62, 18)
        Me.Inputlabel3.TabIndex = 286
        Me.Inputlabel3.Text = "Input 3"
        Me.Inputlabel3.Visible = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(352, 242)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 18)
        Me.Label75.TabIndex = 285
        Me.Label75.Text = "Input 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 242)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 18)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "Input 1"
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel29.Location = New System.Drawing.Point(-7, 604)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(823, 2)
        Me.Panel29.TabIndex = 283
        '
        'P262
        '
        Me.P262.BackColor = System.Drawing.SystemColors.Control
        Me.P262.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P262.Location = New System.Drawing.Point(255, 565)
        Me.P262.Name = "P262"
        Me.P262.Size = New System.Drawing.Size(256, 40)
        Me.P262.TabIndex = 269
        '
        'P258
        '
        Me.P258.BackColor = System.Drawing.SystemColors.Control
        Me.P258.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P258.Location = New System.Drawing.Point(0, 565)
        Me.P258.Name = "P258"
        Me.P258.Size = New System.Drawing.Size(256, 40)
        Me.P258.TabIndex = 265
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel33.Location = New System.Drawing.Point(814, 0)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(2, 604)
        Me.Panel33.TabIndex = 282
        '
        'P261
        '
        Me.P261.BackColor = System.Drawing.SystemColors.Control
        Me.P261.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P261.Location = New System.Drawing.Point(255, 525)
        Me.P261.Name = "P261"
        Me.P261.Size = New System.Drawing.Size(256, 40)
        Me.P261.TabIndex = 268
        '
        'P254
        '
        Me.P254.BackColor = System.Drawing.SystemColors.Control
        Me.P254.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P254.Location = New System.Drawing.Point(513, 474)
        Me.P254.Name = "P254"
        Me.P254.Size = New System.Drawing.Size(303, 40)
        Me.P254.TabIndex = 271
        '
        'P260
        '
        Me.P260.BackColor = System.Drawing.SystemColors.Control
        Me.P260.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P260.Location = New System.Drawing.Point(255, 485)
        Me.P260.Name = "P260"
        Me.P260.Size = New System.Drawing.Size(256, 40)
        Me.P260.TabIndex = 267
        '
        'P253
        '
        Me.P253.BackColor = System.Drawing.SystemColors.Control
        Me.P253.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P253.Location = New System.Drawing.Point(513, 240)
        Me.P253.Name = "P253"
        Me.P253.Size = New System.Drawing.Size(303, 40)
        Me.P253.TabIndex = 270
        '
        'P257
        '
        Me.P257.BackColor = System.Drawing.SystemColors.Control
        Me.P257.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P257.Location = New System.Drawing.Point(0, 525)
        Me.P257.Name = "P257"
        Me.P257.Size = New System.Drawing.Size(256, 40)
        Me.P257.TabIndex = 264
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel14.Location = New System.Drawing.Point(511, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(2, 605)
        Me.Panel14.TabIndex = 281
        '
        'P259
        '
        Me.P259.BackColor = System.Drawing.SystemColors.Control
        Me.P259.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P259.Location = New System.Drawing.Point(255, 445)
        Me.P259.Name = "P259"
        Me.P259.Size = New System.Drawing.Size(256, 40)
        Me.P259.TabIndex = 266
        '
        'Panel48
        '
        Me.Panel48.BackColor = System.Drawing.SystemColors.Control
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.Label45)
        Me.Panel48.Controls.Add(Me.P125)
        Me.Panel48.Controls.Add(Me.P126)
        Me.Panel48.Location = New System.Drawing.Point(0, 180)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(511, 60)
        Me.Panel48.TabIndex = 279
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(198, 1)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(114, 18)
        Me.Label45.TabIndex = 276
        Me.Label45.Text = "Digital input 4"
        '
        'P125
        '
        Me.P125.BackColor = System.Drawing.SystemColors.Control
        Me.P125.Location = New System.Drawing.Point(-3, 18)
        Me.P125.Name = "P125"
        Me.P125.Size = New System.Drawing.Size(256, 40)
        Me.P125.TabIndex = 247
        '
        'P126
        '
        Me.P126.BackColor = System.Drawing.SystemColors.Control
        Me.P126.Location = New System.Drawing.Point(253, 18)
        Me.P126.Name = "P126"
        Me.P126.Size = New System.Drawing.Size(256, 40)
        Me.P126.TabIndex = 252
        '
        'P256
        '
        Me.P256.BackColor = System.Drawing.SystemColors.Control
        Me.P256.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P256.Location = New System.Drawing.Point(0, 485)
        Me.P256.Name = "P256"
        Me.P256.Size = New System.Drawing.Size(256, 40)
        Me.P256.TabIndex = 263
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel15.Location = New System.Drawing.Point(-3, 240)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(815, 2)
        Me.Panel15.TabIndex = 280
        '
        'P255
        '
        Me.P255.BackColor = System.Drawing.SystemColors.Control
        Me.P255.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P255.Location = New System.Drawing.Point(0, 445)
        Me.P255.Name = "P255"
        Me.P255.Size = New System.Drawing.Size(256, 40)
        Me.P255.TabIndex = 262
        '
        'Panel45
        '
        Me.Panel45.BackColor = System.Drawing.SystemColors.Control
        Me.Panel45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel45.Controls.Add(Me.Label44)
        Me.Panel45.Controls.Add(Me.P123)
        Me.Panel45.Controls.Add(Me.P124)
        Me.Panel45.Location = New System.Drawing.Point(0, 120)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(511, 60)
        Me.Panel45.TabIndex = 279
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(198, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(114, 18)
        Me.Label44.TabIndex = 276
        Me.Label44.Text = "Digital input 3"
        '
        'P123
        '
        Me.P123.BackColor = System.Drawing.SystemColors.Control
        Me.P123.Location = New System.Drawing.Point(-3, 18)
        Me.P123.Name = "P123"
        Me.P123.Size = New System.Drawing.Size(256, 40)
        Me.P123.TabIndex = 246
        '
        'P124
        '
        Me.P124.BackColor = System.Drawing.SystemColors.Control
        Me.P124.Location = New System.Drawing.Point(253, 18)
        Me.P124.Name = "P124"
        Me.P124.Size = New System.Drawing.Size(256, 40)
        Me.P124.TabIndex = 251
        '
        'Panel44
        '
        Me.Panel44.BackColor = System.Drawing.SystemColors.Control
        Me.Panel44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel44.Controls.Add(Me.Label43)
        Me.Panel44.Controls.Add(Me.P121)
        Me.Panel44.Controls.Add(Me.P122)
        Me.Panel44.Location = New System.Drawing.Point(0, 60)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(511, 60)
        Me.Panel44.TabIndex = 278
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(198, 1)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(114, 18)
        Me.Label43.TabIndex = 276
        Me.Label43.Text = "Digital input 2"
        '
        'P121
        '
        Me.P121.BackColor = System.Drawing.SystemColors.Control
        Me.P121.Location = New System.Drawing.Point(-3, 18)
        Me.P121.Name = "P121"
        Me.P121.Size = New System.Drawing.Size(256, 40)
        Me.P121.TabIndex = 245
        '
        'P122
        '
        Me.P122.BackColor = System.Drawing.SystemColors.Control
        Me.P122.Location = New System.Drawing.Point(253, 18)
        Me.P122.Name = "P122"
        Me.P122.Size = New System.Drawing.Size(256, 40)
        Me.P122.TabIndex = 250
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.SystemColors.Control
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.Label42)
        Me.Panel21.Controls.Add(Me.P119)
        Me.Panel21.Controls.Add(Me.P120)
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(511, 60)
        Me.Panel21.TabIndex = 277
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(198, 1)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(114, 18)
        Me.Label42.TabIndex = 276
        Me.Label42.Text = "Digital input 1"
        '
        'P119
        '
        Me.P119.BackColor = System.Drawing.SystemColors.Control
        Me.P119.Location = New System.Drawing.Point(-3, 18)
        Me.P119.Name = "P119"
        Me.P119.Size = New System.Drawing.Size(256, 40)
        Me.P119.TabIndex = 244
        '
        'P120
        '
        Me.P120.BackColor = System.Drawing.SystemColors.Control
        Me.P120.Location = New System.Drawing.Point(253, 18)
        Me.P120.Name = "P120"
        Me.P120.Size = New System.Drawing.Size(256, 40)
        Me.P120.TabIndex = 249
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label257.Location = New System.Drawing.Point(607, 295)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(115, 18)
        Me.Label257.TabIndex = 272
        Me.Label257.Text = "Analog input 2"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(607, 61)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(115, 18)
        Me.Label158.TabIndex = 271
        Me.Label158.Text = "Analog input 1"
        '
        'P24
        '
        Me.P24.BackColor = System.Drawing.SystemColors.Control
        Me.P24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P24.Location = New System.Drawing.Point(513, 0)
        Me.P24.Name = "P24"
        Me.P24.Size = New System.Drawing.Size(303, 43)
        Me.P24.TabIndex = 270
        '
        'P82
        '
        Me.P82.BackColor = System.Drawing.SystemColors.Control
        Me.P82.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P82.Location = New System.Drawing.Point(513, 201)
        Me.P82.Name = "P82"
        Me.P82.Size = New System.Drawing.Size(303, 40)
        Me.P82.TabIndex = 269
        '
        'P81
        '
        Me.P81.BackColor = System.Drawing.SystemColors.Control
        Me.P81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P81.Location = New System.Drawing.Point(513, 161)
        Me.P81.Name = "P81"
        Me.P81.Size = New System.Drawing.Size(303, 40)
        Me.P81.TabIndex = 268
        '
        'P80
        '
        Me.P80.BackColor = System.Drawing.SystemColors.Control
        Me.P80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P80.Location = New System.Drawing.Point(513, 121)
        Me.P80.Name = "P80"
        Me.P80.Size = New System.Drawing.Size(303, 40)
        Me.P80.TabIndex = 267
        '
        'P86
        '
        Me.P86.BackColor = System.Drawing.SystemColors.Control
        Me.P86.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P86.Location = New System.Drawing.Point(513, 81)
        Me.P86.Name = "P86"
        Me.P86.Size = New System.Drawing.Size(303, 40)
        Me.P86.TabIndex = 266
        '
        'P85
        '
        Me.P85.BackColor = System.Drawing.SystemColors.Control
        Me.P85.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P85.Location = New System.Drawing.Point(513, 435)
        Me.P85.Name = "P85"
        Me.P85.Size = New System.Drawing.Size(303, 40)
        Me.P85.TabIndex = 265
        '
        'P84
        '
        Me.P84.BackColor = System.Drawing.SystemColors.Control
        Me.P84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P84.Location = New System.Drawing.Point(513, 395)
        Me.P84.Name = "P84"
        Me.P84.Size = New System.Drawing.Size(303, 40)
        Me.P84.TabIndex = 264
        '
        'P83
        '
        Me.P83.BackColor = System.Drawing.SystemColors.Control
        Me.P83.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P83.Location = New System.Drawing.Point(513, 355)
        Me.P83.Name = "P83"
        Me.P83.Size = New System.Drawing.Size(303, 40)
        Me.P83.TabIndex = 263
        '
        'P87
        '
        Me.P87.BackColor = System.Drawing.SystemColors.Control
        Me.P87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P87.Location = New System.Drawing.Point(513, 315)
        Me.P87.Name = "P87"
        Me.P87.Size = New System.Drawing.Size(303, 40)
        Me.P87.TabIndex = 262
        '
        'P75
        '
        Me.P75.BackColor = System.Drawing.SystemColors.Control
        Me.P75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P75.Location = New System.Drawing.Point(255, 383)
        Me.P75.Name = "P75"
        Me.P75.Size = New System.Drawing.Size(256, 40)
        Me.P75.TabIndex = 261
        '
        'P74
        '
        Me.P74.BackColor = System.Drawing.SystemColors.Control
        Me.P74.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P74.Location = New System.Drawing.Point(0, 383)
        Me.P74.Name = "P74"
        Me.P74.Size = New System.Drawing.Size(256, 40)
        Me.P74.TabIndex = 257
        '
        'P132
        '
        Me.P132.BackColor = System.Drawing.SystemColors.Control
        Me.P132.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P132.Location = New System.Drawing.Point(255, 343)
        Me.P132.Name = "P132"
        Me.P132.Size = New System.Drawing.Size(256, 40)
        Me.P132.TabIndex = 260
        '
        'P130
        '
        Me.P130.BackColor = System.Drawing.SystemColors.Control
        Me.P130.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P130.Location = New System.Drawing.Point(255, 303)
        Me.P130.Name = "P130"
        Me.P130.Size = New System.Drawing.Size(256, 40)
        Me.P130.TabIndex = 259
        '
        'P131
        '
        Me.P131.BackColor = System.Drawing.SystemColors.Control
        Me.P131.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P131.Location = New System.Drawing.Point(0, 343)
        Me.P131.Name = "P131"
        Me.P131.Size = New System.Drawing.Size(256, 40)
        Me.P131.TabIndex = 256
        '
        'P128
        '
        Me.P128.BackColor = System.Drawing.SystemColors.Control
        Me.P128.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P128.Location = New System.Drawing.Point(255, 263)
        Me.P128.Name = "P128"
        Me.P128.Size = New System.Drawing.Size(256, 40)
        Me.P128.TabIndex = 258
        '
        'P129
        '
        Me.P129.BackColor = System.Drawing.SystemColors.Control
        Me.P129.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P129.Location = New System.Drawing.Point(0, 303)
        Me.P129.Name = "P129"
        Me.P129.Size = New System.Drawing.Size(256, 40)
        Me.P129.TabIndex = 255
        '
        'P127
        '
        Me.P127.BackColor = System.Drawing.SystemColors.Control
        Me.P127.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P127.Location = New System.Drawing.Point(0, 263)
        Me.P127.Name = "P127"
        Me.P127.Size = New System.Drawing.Size(256, 40)
        Me.P127.TabIndex = 254
        '
        'OutputParamPage
        '
        Me.OutputParamPage.AutoScroll = True
        Me.OutputParamPage.Controls.Add(Me.InvisiblePanelParam)
        Me.OutputParamPage.Controls.Add(Me.Panel18)
        Me.OutputParamPage.Controls.Add(Me.Panel16)
        Me.OutputParamPage.Controls.Add(Me.Panel17)
        Me.OutputParamPage.Controls.Add(Me.P93)
        Me.OutputParamPage.Controls.Add(Me.Label845)
        Me.OutputParamPage.Controls.Add(Me.P91)
        Me.OutputParamPage.Controls.Add(Me.Label909)
        Me.OutputParamPage.Controls.Add(Me.P89)
        Me.OutputParamPage.Controls.Add(Me.P62)
        Me.OutputParamPage.Controls.Add(Me.P88)
        Me.OutputParamPage.Controls.Add(Me.P61)
        Me.OutputParamPage.Controls.Add(Me.P153)
        Me.OutputParamPage.Controls.Add(Me.P152)
        Me.OutputParamPage.Location = New System.Drawing.Point(4, 25)
        Me.OutputParamPage.Name = "OutputParamPage"
        Me.OutputParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.OutputParamPage.Size = New System.Drawing.Size(817, 483)
        Me.OutputParamPage.TabIndex = 1
        Me.OutputParamPage.Text = "                    Output                    "
        Me.OutputParamPage.UseVisualStyleBackColor = True
        '
        'InvisiblePanelParam
        '
        Me.InvisiblePanelParam.Controls.Add(Me.P54)
        Me.InvisiblePanelParam.Controls.Add(Me.P50)
        Me.InvisiblePanelParam.Controls.Add(Me.P174)
        Me.InvisiblePanelParam.Controls.Add(Me.P230)
        Me.InvisiblePanelParam.Controls.Add(Me.P100)
        Me.InvisiblePanelParam.Controls.Add(Me.P226)
        Me.InvisiblePanelParam.Controls.Add(Me.P170)
        Me.InvisiblePanelParam.Controls.Add(Me.P224)
        Me.InvisiblePanelParam.Controls.Add(Me.P94)
        Me.InvisiblePanelParam.Controls.Add(Me.P195)
        Me.InvisiblePanelParam.Controls.Add(Me.P169)
        Me.InvisiblePanelParam.Controls.Add(Me.P194)
        Me.InvisiblePanelParam.Controls.Add(Me.P51)
        Me.InvisiblePanelParam.Controls.Add(Me.P187)
        Me.InvisiblePanelParam.Controls.Add(Me.P151)
        Me.InvisiblePanelParam.Controls.Add(Me.Panel42)
        Me.InvisiblePanelParam.Controls.Add(Me.P52)
        Me.InvisiblePanelParam.Controls.Add(Me.P183)
        Me.InvisiblePanelParam.Controls.Add(Me.P137)
        Me.InvisiblePanelParam.Controls.Add(Me.P192)
        Me.InvisiblePanelParam.Controls.Add(Me.Panel47)
        Me.InvisiblePanelParam.Controls.Add(Me.P136)
        Me.InvisiblePanelParam.Controls.Add(Me.P188)
        Me.InvisiblePanelParam.Controls.Add(Me.P71)
        Me.InvisiblePanelParam.Controls.Add(Me.P135)
        Me.InvisiblePanelParam.Controls.Add(Me.P186)
        Me.InvisiblePanelParam.Controls.Add(Me.P72)
        Me.InvisiblePanelParam.Controls.Add(Me.P73)
        Me.InvisiblePanelParam.Controls.Add(Me.P184)
        Me.InvisiblePanelParam.Controls.Add(Me.P180)
        Me.InvisiblePanelParam.Controls.Add(Me.Panel31)
        Me.InvisiblePanelParam.Controls.Add(Me.P182)
        Me.InvisiblePanelParam.Location = New System.Drawing.Point(41, 318)
        Me.InvisiblePanelParam.Name = "InvisiblePanelParam"
        Me.InvisiblePanelParam.Size = New System.Drawing.Size(676, 288)
        Me.InvisiblePanelParam.TabIndex = 7
        Me.InvisiblePanelParam.Visible = False
        '
        'P54
        '
        Me.P54.BackColor = System.Drawing.SystemColors.Control
        Me.P54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P54.Controls.Add(Me.Label7)
        Me.P54.Location = New System.Drawing.Point(3, 5)
        Me.P54.Name = "P54"
        Me.P54.Size = New System.Drawing.Size(123, 30)
        Me.P54.TabIndex = 222
        Me.P54.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "DigitalInputBytes"
        '
        'P50
        '
        Me.P50.BackColor = System.Drawing.SystemColors.Control
        Me.P50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P50.Controls.Add(Me.Label1)
        Me.P50.Location = New System.Drawing.Point(3, 35)
        Me.P50.Name = "P50"
        Me.P50.Size = New System.Drawing.Size(123, 30)
        Me.P50.TabIndex = 219
        Me.P50.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TargetVel"
        '
        'P174
        '
        Me.P174.BackColor = System.Drawing.SystemColors.Control
        Me.P174.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P174.Controls.Add(Me.Label17)
        Me.P174.Location = New System.Drawing.Point(143, 215)
        Me.P174.Name = "P174"
        Me.P174.Size = New System.Drawing.Size(123, 30)
        Me.P174.TabIndex = 229
        Me.P174.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "BootCANnodeIR"
        '
        'P230
        '
        Me.P230.BackColor = System.Drawing.SystemColors.Control
        Me.P230.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P230.Controls.Add(Me.Label39)
        Me.P230.Location = New System.Drawing.Point(523, 156)
        Me.P230.Name = "P230"
        Me.P230.Size = New System.Drawing.Size(123, 30)
        Me.P230.TabIndex = 238
        Me.P230.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(14, 13)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 16)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "EMCY-code"
        '
        'P100
        '
        Me.P100.BackColor = System.Drawing.SystemColors.Control
        Me.P100.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P100.Controls.Add(Me.Label3)
        Me.P100.Location = New System.Drawing.Point(3, 65)
        Me.P100.Name = "P100"
        Me.P100.Size = New System.Drawing.Size(123, 30)
        Me.P100.TabIndex = 220
        Me.P100.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "TargetPosition"
        '
        'P226
        '
        Me.P226.BackColor = System.Drawing.SystemColors.Control
        Me.P226.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P226.Controls.Add(Me.Label38)
        Me.P226.Location = New System.Drawing.Point(394, 156)
        Me.P226.Name = "P226"
        Me.P226.Size = New System.Drawing.Size(123, 30)
        Me.P226.TabIndex = 239
        Me.P226.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(14, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 16)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Softwarereset"
        '
        'P170
        '
        Me.P170.BackColor = System.Drawing.SystemColors.Control
        Me.P170.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P170.Controls.Add(Me.Label16)
        Me.P170.Location = New System.Drawing.Point(272, 5)
        Me.P170.Name = "P170"
        Me.P170.Size = New System.Drawing.Size(123, 30)
        Me.P170.TabIndex = 229
        Me.P170.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Errorregister"
        '
        'P224
        '
        Me.P224.BackColor = System.Drawing.SystemColors.Control
        Me.P224.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P224.Controls.Add(Me.Label37)
        Me.P224.Location = New System.Drawing.Point(272, 156)
        Me.P224.Name = "P224"
        Me.P224.Size = New System.Drawing.Size(123, 30)
        Me.P224.TabIndex = 238
        Me.P224.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(14, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(71, 16)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Reseterror"
        '
        'P94
        '
        Me.P94.BackColor = System.Drawing.SystemColors.Control
        Me.P94.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P94.Controls.Add(Me.Label2)
        Me.P94.Location = New System.Drawing.Point(3, 95)
        Me.P94.Name = "P94"
        Me.P94.Size = New System.Drawing.Size(123, 30)
        Me.P94.TabIndex = 220
        Me.P94.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "TargetTorque"
        '
        'P195
        '
        Me.P195.BackColor = System.Drawing.SystemColors.Control
        Me.P195.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P195.Controls.Add(Me.Label36)
        Me.P195.Location = New System.Drawing.Point(523, 97)
        Me.P195.Name = "P195"
        Me.P195.Size = New System.Drawing.Size(123, 30)
        Me.P195.TabIndex = 237
        Me.P195.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(14, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 16)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Rmscurrent"
        '
        'P169
        '
        Me.P169.BackColor = System.Drawing.SystemColors.Control
        Me.P169.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P169.Controls.Add(Me.Label15)
        Me.P169.Location = New System.Drawing.Point(3, 215)
        Me.P169.Name = "P169"
        Me.P169.Size = New System.Drawing.Size(123, 30)
        Me.P169.TabIndex = 222
        Me.P169.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Canbitrateindex"
        '
        'P194
        '
        Me.P194.BackColor = System.Drawing.SystemColors.Control
        Me.P194.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P194.Controls.Add(Me.Panel32)
        Me.P194.Controls.Add(Me.Label31)
        Me.P194.Location = New System.Drawing.Point(524, 222)
        Me.P194.Name = "P194"
        Me.P194.Size = New System.Drawing.Size(123, 30)
        Me.P194.TabIndex = 235
        Me.P194.Visible = False
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.SystemColors.Control
        Me.Panel32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel32.Controls.Add(Me.Label30)
        Me.Panel32.Location = New System.Drawing.Point(-2, 288)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(123, 30)
        Me.Panel32.TabIndex = 231
        Me.Panel32.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(14, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(168, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Custompositionactualvalue"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(14, 13)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(84, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "VelActualVal"
        '
        'P51
        '
        Me.P51.BackColor = System.Drawing.SystemColors.Control
        Me.P51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P51.Controls.Add(Me.Label4)
        Me.P51.Location = New System.Drawing.Point(3, 125)
        Me.P51.Name = "P51"
        Me.P51.Size = New System.Drawing.Size(123, 30)
        Me.P51.TabIndex = 220
        Me.P51.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Torquelimit"
        '
        'P187
        '
        Me.P187.BackColor = System.Drawing.SystemColors.Control
        Me.P187.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P187.Controls.Add(Me.Panel46)
        Me.P187.Controls.Add(Me.Label25)
        Me.P187.Location = New System.Drawing.Point(394, 126)
        Me.P187.Name = "P187"
        Me.P187.Size = New System.Drawing.Size(123, 30)
        Me.P187.TabIndex = 235
        Me.P187.Visible = False
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.SystemColors.Control
        Me.Panel46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel46.Controls.Add(Me.Label24)
        Me.Panel46.Location = New System.Drawing.Point(-2, 288)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(123, 30)
        Me.Panel46.TabIndex = 231
        Me.Panel46.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(14, 13)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(168, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Custompositionactualvalue"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(62, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Errcode8"
        '
        'P151
        '
        Me.P151.BackColor = System.Drawing.SystemColors.Control
        Me.P151.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P151.Controls.Add(Me.Label14)
        Me.P151.Location = New System.Drawing.Point(143, 185)
        Me.P151.Name = "P151"
        Me.P151.Size = New System.Drawing.Size(123, 30)
        Me.P151.TabIndex = 228
        Me.P151.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "StoreAllParameter"
        '
        'Panel42
        '
        Me.Panel42.BackColor = System.Drawing.SystemColors.Control
        Me.Panel42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel42.Controls.Add(Me.P189)
        Me.Panel42.Controls.Add(Me.Label33)
        Me.Panel42.Location = New System.Drawing.Point(523, 192)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(123, 30)
        Me.Panel42.TabIndex = 233
        Me.Panel42.Visible = False
        '
        'P189
        '
        Me.P189.BackColor = System.Drawing.SystemColors.Control
        Me.P189.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P189.Controls.Add(Me.Label32)
        Me.P189.Location = New System.Drawing.Point(-2, -2)
        Me.P189.Name = "P189"
        Me.P189.Size = New System.Drawing.Size(123, 30)
        Me.P189.TabIndex = 231
        Me.P189.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(14, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 16)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "CurrActualvalue"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(14, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(168, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Custompositionactualvalue"
        '
        'P52
        '
        Me.P52.BackColor = System.Drawing.SystemColors.Control
        Me.P52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P52.Controls.Add(Me.Label5)
        Me.P52.Location = New System.Drawing.Point(2, 155)
        Me.P52.Name = "P52"
        Me.P52.Size = New System.Drawing.Size(123, 30)
        Me.P52.TabIndex = 220
        Me.P52.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Torquelimitint"
        '
        'P183
        '
        Me.P183.BackColor = System.Drawing.SystemColors.Control
        Me.P183.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P183.Controls.Add(Me.Panel43)
        Me.P183.Controls.Add(Me.Label22)
        Me.P183.Location = New System.Drawing.Point(394, 66)
        Me.P183.Name = "P183"
        Me.P183.Size = New System.Drawing.Size(123, 30)
        Me.P183.TabIndex = 231
        Me.P183.Visible = False
        '
        'Panel43
        '
        Me.Panel43.BackColor = System.Drawing.SystemColors.Control
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel43.Controls.Add(Me.Label21)
        Me.Panel43.Location = New System.Drawing.Point(-2, 288)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(123, 30)
        Me.Panel43.TabIndex = 231
        Me.Panel43.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(168, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Custompositionactualvalue"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 16)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Errcode4"
        '
        'P137
        '
        Me.P137.BackColor = System.Drawing.SystemColors.Control
        Me.P137.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P137.Controls.Add(Me.Label13)
        Me.P137.Location = New System.Drawing.Point(143, 155)
        Me.P137.Name = "P137"
        Me.P137.Size = New System.Drawing.Size(123, 30)
        Me.P137.TabIndex = 227
        Me.P137.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "CANConsumerHeartbit2"
        '
        'P192
        '
        Me.P192.BackColor = System.Drawing.SystemColors.Control
        Me.P192.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P192.Controls.Add(Me.Label34)
        Me.P192.Location = New System.Drawing.Point(523, 67)
        Me.P192.Name = "P192"
        Me.P192.Size = New System.Drawing.Size(123, 30)
        Me.P192.TabIndex = 236
        Me.P192.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(14, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "PosActualVal"
        '
        'Panel47
        '
        Me.Panel47.BackColor = System.Drawing.SystemColors.Control
        Me.Panel47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel47.Controls.Add(Me.P185)
        Me.Panel47.Controls.Add(Me.Label27)
        Me.Panel47.Location = New System.Drawing.Point(394, 96)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(123, 30)
        Me.Panel47.TabIndex = 233
        Me.Panel47.Visible = False
        '
        'P185
        '
        Me.P185.BackColor = System.Drawing.SystemColors.Control
        Me.P185.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P185.Controls.Add(Me.Label26)
        Me.P185.Location = New System.Drawing.Point(-2, -2)
        Me.P185.Name = "P185"
        Me.P185.Size = New System.Drawing.Size(123, 30)
        Me.P185.TabIndex = 231
        Me.P185.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 13)
    End Sub

End Class
