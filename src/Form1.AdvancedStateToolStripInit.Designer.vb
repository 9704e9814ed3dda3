Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.P198.Location = New System.Drawing.Point(560, 200)
        Me.P198.Name = "P198"
        Me.P198.Size = New System.Drawing.Size(256, 40)
        Me.P198.TabIndex = 255
        '
        'P150
        '
        Me.P150.BackColor = System.Drawing.SystemColors.Control
        Me.P150.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P150.Location = New System.Drawing.Point(280, 320)
        Me.P150.Name = "P150"
        Me.P150.Size = New System.Drawing.Size(280, 40)
        Me.P150.TabIndex = 253
        '
        'P251
        '
        Me.P251.BackColor = System.Drawing.SystemColors.Control
        Me.P251.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P251.Location = New System.Drawing.Point(0, 320)
        Me.P251.Name = "P251"
        Me.P251.Size = New System.Drawing.Size(280, 40)
        Me.P251.TabIndex = 254
        '
        'P149
        '
        Me.P149.BackColor = System.Drawing.SystemColors.Control
        Me.P149.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P149.Location = New System.Drawing.Point(280, 280)
        Me.P149.Name = "P149"
        Me.P149.Size = New System.Drawing.Size(280, 40)
        Me.P149.TabIndex = 251
        '
        'P59
        '
        Me.P59.BackColor = System.Drawing.SystemColors.Control
        Me.P59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P59.Location = New System.Drawing.Point(0, 280)
        Me.P59.Name = "P59"
        Me.P59.Size = New System.Drawing.Size(280, 40)
        Me.P59.TabIndex = 252
        '
        'P148
        '
        Me.P148.BackColor = System.Drawing.SystemColors.Control
        Me.P148.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P148.Location = New System.Drawing.Point(280, 240)
        Me.P148.Name = "P148"
        Me.P148.Size = New System.Drawing.Size(280, 40)
        Me.P148.TabIndex = 249
        '
        'P178
        '
        Me.P178.BackColor = System.Drawing.SystemColors.Control
        Me.P178.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P178.Location = New System.Drawing.Point(0, 240)
        Me.P178.Name = "P178"
        Me.P178.Size = New System.Drawing.Size(280, 40)
        Me.P178.TabIndex = 250
        '
        'P197
        '
        Me.P197.BackColor = System.Drawing.SystemColors.Control
        Me.P197.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P197.Location = New System.Drawing.Point(560, 160)
        Me.P197.Name = "P197"
        Me.P197.Size = New System.Drawing.Size(256, 40)
        Me.P197.TabIndex = 248
        '
        'P173
        '
        Me.P173.BackColor = System.Drawing.SystemColors.Control
        Me.P173.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P173.Location = New System.Drawing.Point(560, 120)
        Me.P173.Name = "P173"
        Me.P173.Size = New System.Drawing.Size(256, 40)
        Me.P173.TabIndex = 247
        '
        'P177
        '
        Me.P177.BackColor = System.Drawing.SystemColors.Control
        Me.P177.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P177.Location = New System.Drawing.Point(560, 80)
        Me.P177.Name = "P177"
        Me.P177.Size = New System.Drawing.Size(256, 40)
        Me.P177.TabIndex = 246
        '
        'P176
        '
        Me.P176.BackColor = System.Drawing.SystemColors.Control
        Me.P176.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P176.Location = New System.Drawing.Point(560, 40)
        Me.P176.Name = "P176"
        Me.P176.Size = New System.Drawing.Size(256, 40)
        Me.P176.TabIndex = 245
        '
        'P196
        '
        Me.P196.BackColor = System.Drawing.SystemColors.Control
        Me.P196.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P196.Location = New System.Drawing.Point(560, 0)
        Me.P196.Name = "P196"
        Me.P196.Size = New System.Drawing.Size(256, 40)
        Me.P196.TabIndex = 243
        '
        'P147
        '
        Me.P147.BackColor = System.Drawing.SystemColors.Control
        Me.P147.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P147.Location = New System.Drawing.Point(280, 200)
        Me.P147.Name = "P147"
        Me.P147.Size = New System.Drawing.Size(280, 40)
        Me.P147.TabIndex = 241
        '
        'P193
        '
        Me.P193.BackColor = System.Drawing.SystemColors.Control
        Me.P193.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P193.Location = New System.Drawing.Point(0, 200)
        Me.P193.Name = "P193"
        Me.P193.Size = New System.Drawing.Size(280, 40)
        Me.P193.TabIndex = 242
        '
        'P146
        '
        Me.P146.BackColor = System.Drawing.SystemColors.Control
        Me.P146.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P146.Location = New System.Drawing.Point(280, 160)
        Me.P146.Name = "P146"
        Me.P146.Size = New System.Drawing.Size(280, 40)
        Me.P146.TabIndex = 226
        '
        'P58
        '
        Me.P58.BackColor = System.Drawing.SystemColors.Control
        Me.P58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P58.Location = New System.Drawing.Point(0, 160)
        Me.P58.Name = "P58"
        Me.P58.Size = New System.Drawing.Size(280, 40)
        Me.P58.TabIndex = 226
        '
        'P145
        '
        Me.P145.BackColor = System.Drawing.SystemColors.Control
        Me.P145.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P145.Location = New System.Drawing.Point(280, 120)
        Me.P145.Name = "P145"
        Me.P145.Size = New System.Drawing.Size(280, 40)
        Me.P145.TabIndex = 225
        '
        'P26
        '
        Me.P26.BackColor = System.Drawing.SystemColors.Control
        Me.P26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P26.Location = New System.Drawing.Point(0, 120)
        Me.P26.Name = "P26"
        Me.P26.Size = New System.Drawing.Size(280, 40)
        Me.P26.TabIndex = 225
        '
        'P144
        '
        Me.P144.BackColor = System.Drawing.SystemColors.Control
        Me.P144.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P144.Location = New System.Drawing.Point(280, 80)
        Me.P144.Name = "P144"
        Me.P144.Size = New System.Drawing.Size(280, 40)
        Me.P144.TabIndex = 224
        '
        'P179
        '
        Me.P179.BackColor = System.Drawing.SystemColors.Control
        Me.P179.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P179.Location = New System.Drawing.Point(0, 80)
        Me.P179.Name = "P179"
        Me.P179.Size = New System.Drawing.Size(280, 40)
        Me.P179.TabIndex = 224
        '
        'P175
        '
        Me.P175.BackColor = System.Drawing.SystemColors.Control
        Me.P175.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P175.Location = New System.Drawing.Point(280, 40)
        Me.P175.Name = "P175"
        Me.P175.Size = New System.Drawing.Size(280, 40)
        Me.P175.TabIndex = 222
        '
        'P191
        '
        Me.P191.BackColor = System.Drawing.SystemColors.Control
        Me.P191.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P191.Location = New System.Drawing.Point(0, 40)
        Me.P191.Name = "P191"
        Me.P191.Size = New System.Drawing.Size(280, 40)
        Me.P191.TabIndex = 222
        '
        'P79
        '
        Me.P79.BackColor = System.Drawing.SystemColors.Control
        Me.P79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P79.Location = New System.Drawing.Point(280, 0)
        Me.P79.Name = "P79"
        Me.P79.Size = New System.Drawing.Size(280, 40)
        Me.P79.TabIndex = 223
        '
        'P190
        '
        Me.P190.BackColor = System.Drawing.SystemColors.Control
        Me.P190.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P190.Location = New System.Drawing.Point(0, 0)
        Me.P190.Name = "P190"
        Me.P190.Size = New System.Drawing.Size(280, 40)
        Me.P190.TabIndex = 223
        '
        'AdvancedCoilDataPage
        '
        Me.AdvancedCoilDataPage.AutoScroll = True
        Me.AdvancedCoilDataPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AdvancedCoilDataPage.Controls.Add(Me.P250)
        Me.AdvancedCoilDataPage.Controls.Add(Me.DisableSleepfor485)
        Me.AdvancedCoilDataPage.Controls.Add(Me.Panelvoid)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P240)
        Me.AdvancedCoilDataPage.Controls.Add(Me.Panel54)
        Me.AdvancedCoilDataPage.Controls.Add(Me.Panel56)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P239)
        Me.AdvancedCoilDataPage.Controls.Add(Me.Panel212)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P237)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P227)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P236)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P238)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P213)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P232)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P225)
        Me.AdvancedCoilDataPage.Controls.Add(Me.P214)
        Me.AdvancedCoilDataPage.Location = New System.Drawing.Point(4, 25)
        Me.AdvancedCoilDataPage.Name = "AdvancedCoilDataPage"
        Me.AdvancedCoilDataPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedCoilDataPage.Size = New System.Drawing.Size(817, 483)
        Me.AdvancedCoilDataPage.TabIndex = 1
        Me.AdvancedCoilDataPage.Text = "                         Advanced coil                        "
        Me.AdvancedCoilDataPage.UseVisualStyleBackColor = True
        '
        'P250
        '
        Me.P250.BackColor = System.Drawing.SystemColors.Control
        Me.P250.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P250.Location = New System.Drawing.Point(0, 202)
        Me.P250.Name = "P250"
        Me.P250.Size = New System.Drawing.Size(280, 40)
        Me.P250.TabIndex = 227
        '
        'DisableSleepfor485
        '
        Me.DisableSleepfor485.Location = New System.Drawing.Point(-1, 239)
        Me.DisableSleepfor485.Name = "DisableSleepfor485"
        Me.DisableSleepfor485.Size = New System.Drawing.Size(168, 91)
        Me.DisableSleepfor485.TabIndex = 286
        '
        'Panelvoid
        '
        Me.Panelvoid.BackColor = System.Drawing.SystemColors.Control
        Me.Panelvoid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelvoid.Location = New System.Drawing.Point(279, 202)
        Me.Panelvoid.Name = "Panelvoid"
        Me.Panelvoid.Size = New System.Drawing.Size(280, 40)
        Me.Panelvoid.TabIndex = 227
        '
        'P240
        '
        Me.P240.BackColor = System.Drawing.SystemColors.Control
        Me.P240.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P240.Location = New System.Drawing.Point(279, 162)
        Me.P240.Name = "P240"
        Me.P240.Size = New System.Drawing.Size(280, 40)
        Me.P240.TabIndex = 227
        '
        'Panel54
        '
        Me.Panel54.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel54.Location = New System.Drawing.Point(-9, 479)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(823, 2)
        Me.Panel54.TabIndex = 285
        '
        'Panel56
        '
        Me.Panel56.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel56.Location = New System.Drawing.Point(814, -37)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(2, 518)
        Me.Panel56.TabIndex = 284
        '
        'P239
        '
        Me.P239.BackColor = System.Drawing.SystemColors.Control
        Me.P239.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P239.Location = New System.Drawing.Point(279, 122)
        Me.P239.Name = "P239"
        Me.P239.Size = New System.Drawing.Size(280, 40)
        Me.P239.TabIndex = 226
        '
        'Panel212
        '
        Me.Panel212.BackColor = System.Drawing.SystemColors.Control
        Me.Panel212.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel212.Location = New System.Drawing.Point(325, 289)
        Me.Panel212.Name = "Panel212"
        Me.Panel212.Size = New System.Drawing.Size(280, 40)
        Me.Panel212.TabIndex = 230
        Me.Panel212.Visible = False
        '
        'P237
        '
        Me.P237.BackColor = System.Drawing.SystemColors.Control
        Me.P237.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P237.Location = New System.Drawing.Point(280, 2)
        Me.P237.Name = "P237"
        Me.P237.Size = New System.Drawing.Size(280, 40)
        Me.P237.TabIndex = 228
        '
        'P227
        '
        Me.P227.BackColor = System.Drawing.SystemColors.Control
        Me.P227.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P227.Location = New System.Drawing.Point(0, 162)
        Me.P227.Name = "P227"
        Me.P227.Size = New System.Drawing.Size(280, 40)
        Me.P227.TabIndex = 229
        '
        'P236
        '
        Me.P236.BackColor = System.Drawing.SystemColors.Control
        Me.P236.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P236.Location = New System.Drawing.Point(279, 42)
        Me.P236.Name = "P236"
        Me.P236.Size = New System.Drawing.Size(280, 40)
        Me.P236.TabIndex = 227
        '
        'P238
        '
        Me.P238.BackColor = System.Drawing.SystemColors.Control
        Me.P238.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P238.Location = New System.Drawing.Point(279, 82)
        Me.P238.Name = "P238"
        Me.P238.Size = New System.Drawing.Size(280, 40)
        Me.P238.TabIndex = 225
        '
        'P213
        '
        Me.P213.BackColor = System.Drawing.SystemColors.Control
        Me.P213.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P213.Location = New System.Drawing.Point(0, 122)
        Me.P213.Name = "P213"
        Me.P213.Size = New System.Drawing.Size(280, 40)
        Me.P213.TabIndex = 224
        '
        'P232
        '
        Me.P232.BackColor = System.Drawing.SystemColors.Control
        Me.P232.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P232.Location = New System.Drawing.Point(0, 82)
        Me.P232.Name = "P232"
        Me.P232.Size = New System.Drawing.Size(280, 40)
        Me.P232.TabIndex = 222
        '
        'P225
        '
        Me.P225.BackColor = System.Drawing.SystemColors.Control
        Me.P225.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P225.Location = New System.Drawing.Point(0, 42)
        Me.P225.Name = "P225"
        Me.P225.Size = New System.Drawing.Size(280, 40)
        Me.P225.TabIndex = 223
        '
        'P214
        '
        Me.P214.BackColor = System.Drawing.SystemColors.Control
        Me.P214.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P214.Location = New System.Drawing.Point(0, 2)
        Me.P214.Name = "P214"
        Me.P214.Size = New System.Drawing.Size(280, 40)
        Me.P214.TabIndex = 221
        '
        'StatePane
        '
        Me.StatePane.AutoScroll = True
        Me.StatePane.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StatePane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatePane.Controls.Add(Me.Panel61)
        Me.StatePane.Controls.Add(Me.Panel62)
        Me.StatePane.Controls.Add(Me.Label73)
        Me.StatePane.Controls.Add(Me.Label47)
        Me.StatePane.Controls.Add(Me.Panel55)
        Me.StatePane.Controls.Add(Me.Panel58)
        Me.StatePane.Controls.Add(Me.Label278)
        Me.StatePane.Controls.Add(Me.Panel8)
        Me.StatePane.Controls.Add(Me.RefreshPanel)
        Me.StatePane.Controls.Add(Me.Panel20)
        Me.StatePane.Controls.Add(Me.PErrorCode8)
        Me.StatePane.Controls.Add(Me.PErrorCode6)
        Me.StatePane.Controls.Add(Me.PErrorCode7)
        Me.StatePane.Controls.Add(Me.PErrorCode5)
        Me.StatePane.Controls.Add(Me.PErrorCode4)
        Me.StatePane.Controls.Add(Me.PErrorCode2)
        Me.StatePane.Controls.Add(Me.PErrorCode3)
        Me.StatePane.Controls.Add(Me.PErrorCode1)
        Me.StatePane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatePane.Location = New System.Drawing.Point(258, 590)
        Me.StatePane.Name = "StatePane"
        Me.StatePane.Size = New System.Drawing.Size(769, 528)
        Me.StatePane.TabIndex = 5
        '
        'Panel61
        '
        Me.Panel61.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel61.Location = New System.Drawing.Point(-92, 475)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(823, 2)
        Me.Panel61.TabIndex = 285
        '
        'Panel62
        '
        Me.Panel62.BackColor = System.Drawing.SystemColors.GrayText
        Me.Panel62.Location = New System.Drawing.Point(731, -41)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(2, 518)
        Me.Panel62.TabIndex = 284
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(322, 170)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(92, 18)
        Me.Label73.TabIndex = 282
        Me.Label73.Text = "Reset tools"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(315, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 18)
        Me.Label47.TabIndex = 276
        Me.Label47.Text = "Digital input"
        '
        'Panel55
        '
        Me.Panel55.BackColor = System.Drawing.SystemColors.Control
        Me.Panel55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel55.Controls.Add(Me.PDI7)
        Me.Panel55.Controls.Add(Me.PDI8)
        Me.Panel55.Controls.Add(Me.PDI5)
        Me.Panel55.Controls.Add(Me.PDI6)
        Me.Panel55.Location = New System.Drawing.Point(-2, 68)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(734, 43)
        Me.Panel55.TabIndex = 281
        '
        'PDI7
        '
        Me.PDI7.BackColor = System.Drawing.SystemColors.Control
        Me.PDI7.Location = New System.Drawing.Point(422, 0)
        Me.PDI7.Name = "PDI7"
        Me.PDI7.Size = New System.Drawing.Size(187, 40)
        Me.PDI7.TabIndex = 252
        '
        'PDI8
        '
        Me.PDI8.BackColor = System.Drawing.SystemColors.Control
        Me.PDI8.Location = New System.Drawing.Point(608, 0)
        Me.PDI8.Name = "PDI8"
        Me.PDI8.Size = New System.Drawing.Size(187, 40)
        Me.PDI8.TabIndex = 253
        '
        'PDI5
        '
        Me.PDI5.BackColor = System.Drawing.SystemColors.Control
        Me.PDI5.Location = New System.Drawing.Point(50, 0)
        Me.PDI5.Name = "PDI5"
        Me.PDI5.Size = New System.Drawing.Size(187, 40)
        Me.PDI5.TabIndex = 245
        '
        'PDI6
        '
        Me.PDI6.BackColor = System.Drawing.SystemColors.Control
        Me.PDI6.Location = New System.Drawing.Point(236, 0)
        Me.PDI6.Name = "PDI6"
        Me.PDI6.Size = New System.Drawing.Size(187, 40)
        Me.PDI6.TabIndex = 250
        '
        'Panel58
        '
        Me.Panel58.BackColor = System.Drawing.SystemColors.Control
        Me.Panel58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel58.Controls.Add(Me.PDI3)
        Me.Panel58.Controls.Add(Me.PDI4)
        Me.Panel58.Controls.Add(Me.PDI1)
        Me.Panel58.Controls.Add(Me.PDI2)
        Me.Panel58.Location = New System.Drawing.Point(-2, 25)
        Me.Panel58.Name = "Panel58"
        Me.Panel58.Size = New System.Drawing.Size(734, 43)
        Me.Panel58.TabIndex = 280
        '
        'PDI3
        '
        Me.PDI3.BackColor = System.Drawing.SystemColors.Control
        Me.PDI3.Location = New System.Drawing.Point(422, 0)
        Me.PDI3.Name = "PDI3"
        Me.PDI3.Size = New System.Drawing.Size(187, 40)
        Me.PDI3.TabIndex = 246
        '
        'PDI4
        '
        Me.PDI4.BackColor = System.Drawing.SystemColors.Control
        Me.PDI4.Location = New System.Drawing.Point(608, 0)
        Me.PDI4.Name = "PDI4"
        Me.PDI4.Size = New System.Drawing.Size(187, 40)
        Me.PDI4.TabIndex = 251
        '
        'PDI1
        '
        Me.PDI1.BackColor = System.Drawing.SystemColors.Control
        Me.PDI1.Location = New System.Drawing.Point(50, 0)
        Me.PDI1.Name = "PDI1"
        Me.PDI1.Size = New System.Drawing.Size(187, 40)
        Me.PDI1.TabIndex = 244
        '
        'PDI2
        '
        Me.PDI2.BackColor = System.Drawing.SystemColors.Control
        Me.PDI2.Location = New System.Drawing.Point(236, 0)
        Me.PDI2.Name = "PDI2"
        Me.PDI2.Size = New System.Drawing.Size(187, 40)
        Me.PDI2.TabIndex = 249
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.BackColor = System.Drawing.Color.Transparent
        Me.Label278.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.Location = New System.Drawing.Point(322, 253)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(86, 18)
        Me.Label278.TabIndex = 205
        Me.Label278.Text = "Error code"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.ErrorStatus)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Location = New System.Drawing.Point(-2, 274)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(734, 40)
        Me.Panel8.TabIndex = 191
        '
        'ErrorStatus
        '
        Me.ErrorStatus.Location = New System.Drawing.Point(206, 7)
        Me.ErrorStatus.Name = "ErrorStatus"
        Me.ErrorStatus.Size = New System.Drawing.Size(361, 41)
        Me.ErrorStatus.TabIndex = 0
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(3, 11)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(83, 16)
        Me.Label76.TabIndex = 263
        Me.Label76.Text = "Drive status :"
        '
        'RefreshPanel
        '
        Me.RefreshPanel.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RefreshPanel.Controls.Add(Me.RefreshDI)
        Me.RefreshPanel.Controls.Add(Me.Label910)
        Me.RefreshPanel.Location = New System.Drawing.Point(-2, 111)
        Me.RefreshPanel.Name = "RefreshPanel"
        Me.RefreshPanel.Size = New System.Drawing.Size(734, 40)
        Me.RefreshPanel.TabIndex = 202
        '
        'RefreshDI
        '
        Me.RefreshDI.BackColor = System.Drawing.Color.White
        Me.RefreshDI.BackgroundImage = CType(resources.GetObject("RefreshDI.BackgroundImage"), System.Drawing.Image)
        Me.RefreshDI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RefreshDI.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.RefreshDI.FlatAppearance.BorderSize = 2
        Me.RefreshDI.Location = New System.Drawing.Point(473, 3)
        Me.RefreshDI.Name = "RefreshDI"
        Me.RefreshDI.Size = New System.Drawing.Size(30, 30)
        Me.RefreshDI.TabIndex = 264
        Me.RefreshDI.UseVisualStyleBackColor = True
        '
        'Label910
        '
        Me.Label910.AutoSize = True
        Me.Label910.Location = New System.Drawing.Point(186, 10)
        Me.Label910.Name = "Label910"
        Me.Label910.Size = New System.Drawing.Size(156, 16)
        Me.Label910.TabIndex = 263
        Me.Label910.Text = "Refresh digital input state"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.Control
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel20.Controls.Add(Me.PResetError)
        Me.Panel20.Controls.Add(Me.PSoftwareReset)
        Me.Panel20.Location = New System.Drawing.Point(-2, 191)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(734, 40)
        Me.Panel20.TabIndex = 200
        '
        'PResetError
        '
        Me.PResetError.BackColor = System.Drawing.SystemColors.Control
        Me.PResetError.Location = New System.Drawing.Point(183, 0)
        Me.PResetError.Name = "PResetError"
        Me.PResetError.Size = New System.Drawing.Size(187, 40)
        Me.PResetError.TabIndex = 251
        '
        'PSoftwareReset
        '
        Me.PSoftwareReset.BackColor = System.Drawing.SystemColors.Control
        Me.PSoftwareReset.Location = New System.Drawing.Point(371, 0)
        Me.PSoftwareReset.Name = "PSoftwareReset"
        Me.PSoftwareReset.Size = New System.Drawing.Size(187, 40)
        Me.PSoftwareReset.TabIndex = 252
        '
        'PErrorCode8
        '
        Me.PErrorCode8.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode8.Location = New System.Drawing.Point(365, 434)
        Me.PErrorCode8.Name = "PErrorCode8"
        Me.PErrorCode8.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode8.TabIndex = 191
        '
        'PErrorCode6
        '
        Me.PErrorCode6.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode6.Location = New System.Drawing.Point(365, 354)
        Me.PErrorCode6.Name = "PErrorCode6"
        Me.PErrorCode6.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode6.TabIndex = 187
        '
        'PErrorCode7
        '
        Me.PErrorCode7.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode7.Location = New System.Drawing.Point(365, 394)
        Me.PErrorCode7.Name = "PErrorCode7"
        Me.PErrorCode7.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode7.TabIndex = 189
        '
        'PErrorCode5
        '
        Me.PErrorCode5.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode5.Location = New System.Drawing.Point(365, 314)
        Me.PErrorCode5.Name = "PErrorCode5"
        Me.PErrorCode5.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode5.TabIndex = 185
        '
        'PErrorCode4
        '
        Me.PErrorCode4.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode4.Location = New System.Drawing.Point(-2, 434)
        Me.PErrorCode4.Name = "PErrorCode4"
        Me.PErrorCode4.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode4.TabIndex = 190
        '
        'PErrorCode2
        '
        Me.PErrorCode2.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode2.Location = New System.Drawing.Point(-2, 354)
        Me.PErrorCode2.Name = "PErrorCode2"
        Me.PErrorCode2.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode2.TabIndex = 186
        '
        'PErrorCode3
        '
        Me.PErrorCode3.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode3.Location = New System.Drawing.Point(-2, 394)
        Me.PErrorCode3.Name = "PErrorCode3"
        Me.PErrorCode3.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode3.TabIndex = 188
        '
        'PErrorCode1
        '
        Me.PErrorCode1.BackColor = System.Drawing.SystemColors.Control
        Me.PErrorCode1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PErrorCode1.Location = New System.Drawing.Point(-2, 314)
        Me.PErrorCode1.Name = "PErrorCode1"
        Me.PErrorCode1.Size = New System.Drawing.Size(367, 40)
        Me.PErrorCode1.TabIndex = 184
        '
        'Heartbeatproducer
        '
        Me.Heartbeatproducer.Interval = 1000
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.EntryPassword, Me.ToolStripLabel1, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.ToolStripLabel3})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(2520, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'EntryPassword
        '
        Me.EntryPassword.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.EntryPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EntryPassword.Name = "EntryPassword"
        Me.EntryPassword.Size = New System.Drawing.Size(180, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(120, 22)
        Me.ToolStripLabel2.Text = "Entry level password :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SaveToolStripMenuItem, Me.AddToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(38, 22)
        Me.ToolStripDropDownButton1.Text = "File"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.LoadToolStripMenuItem.Text = "Load"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateEds, Me.CreateXdd, Me.ConfigurationComparisonToolStripMenuItem})
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShowShortcutKeys = False
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.AddToolStripMenuItem.Text = "Other..."
        '
        'CreateEds
        '
        Me.CreateEds.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CreateEds.Name = "CreateEds"
        Me.CreateEds.Size = New System.Drawing.Size(214, 22)
        Me.CreateEds.Text = "Create .eds file"
        '
        'CreateXdd
        '
        Me.CreateXdd.Name = "CreateXdd"
        Me.CreateXdd.Size = New System.Drawing.Size(214, 22)
        Me.CreateXdd.Text = "Create .xdd file"
        '
        'ConfigurationComparisonToolStripMenuItem
        '
        Me.ConfigurationComparisonToolStripMenuItem.Name = "ConfigurationComparisonToolStripMenuItem"
        Me.ConfigurationComparisonToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ConfigurationComparisonToolStripMenuItem.Text = "Configuration comparison"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CharFileToolStripMenuItem, Me.LogHexFileToolStripMenuItem})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.PrintToolStripMenuItem.Text = "Print..."
        Me.PrintToolStripMenuItem.Visible = False
        '
        'CharFileToolStripMenuItem
        '
        Me.CharFileToolStripMenuItem.Name = "CharFileToolStripMenuItem"
        Me.CharFileToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CharFileToolStripMenuItem.Text = "Log char file"
        '
        'LogHexFileToolStripMenuItem
        '
        Me.LogHexFileToolStripMenuItem.Name = "LogHexFileToolStripMenuItem"
        Me.LogHexFileToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.LogHexFileToolStripMenuItem.Text = "Log hex file"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripLabel3.Text = "                                                         "
        '
        'Sync
        '
        Me.Sync.Interval = 1000
        '
        'OscilloUpdate
        '
        Me.OscilloUpdate.Interval = 185
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.Location = New System.Drawing.Point(1277, 939)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(219, 18)
        Me.Label58.TabIndex = 232
        Me.Label58.Text = "ObjSender oggetti da tenere"
        Me.Label58.Visible = False
        '
        'OscilloRequest
        '
        Me.OscilloRequest.Interval = 30
        '
        'OscilloCalculate
        '
        Me.OscilloCalculate.Interval = 2100
        '
        'ToolUsePanelParameter
        '
        Me.ToolUsePanelParameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolUsePanelParameter.Controls.Add(Me.PanelLoad2)
        Me.ToolUsePanelParameter.Location = New System.Drawing.Point(1876, 291)
        Me.ToolUsePanelParameter.Name = "ToolUsePanelParameter"
        Me.ToolUsePanelParameter.Size = New System.Drawing.Size(126, 114)
        Me.ToolUsePanelParameter.TabIndex = 5
        '
        'PanelLoad2
        '
        Me.PanelLoad2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLoad2.Controls.Add(Me.ProgressLabel2)
        Me.PanelLoad2.Controls.Add(Me.ProgressBar2)
        Me.PanelLoad2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelLoad2.Location = New System.Drawing.Point(0, 86)
        Me.PanelLoad2.Name = "PanelLoad2"
        Me.PanelLoad2.Size = New System.Drawing.Size(124, 26)
        Me.PanelLoad2.TabIndex = 12
        Me.PanelLoad2.Visible = False
        '
        'ProgressLabel2
        '
        Me.ProgressLabel2.AutoSize = True
        Me.ProgressLabel2.Location = New System.Drawing.Point(1, 5)
        Me.ProgressLabel2.Name = "ProgressLabel2"
        Me.ProgressLabel2.Size = New System.Drawing.Size(54, 13)
        Me.ProgressLabel2.TabIndex = 10
        Me.ProgressLabel2.Text = "Loading..."
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(59, 2)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(200, 19)
        Me.ProgressBar2.TabIndex = 9
        Me.ProgressBar2.Visible = False
        '
        'ToolUsePanelState
        '
        Me.ToolUsePanelState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolUsePanelState.Controls.Add(Me.PanelLoad3)
        Me.ToolUsePanelState.Location = New System.Drawing.Point(1876, 425)
        Me.ToolUsePanelState.Name = "ToolUsePanelState"
        Me.ToolUsePanelState.Size = New System.Drawing.Size(126, 114)
        Me.ToolUsePanelState.TabIndex = 6
        '
        'PanelLoad3
        '
        Me.PanelLoad3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLoad3.Controls.Add(Me.ProgressLabel3)
        Me.PanelLoad3.Controls.Add(Me.ProgressBar3)
        Me.PanelLoad3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelLoad3.Location = New System.Drawing.Point(0, 86)
        Me.PanelLoad3.Name = "PanelLoad3"
        Me.PanelLoad3.Size = New System.Drawing.Size(124, 26)
        Me.PanelLoad3.TabIndex = 12
        Me.PanelLoad3.Visible = False
        '
        'ProgressLabel3
        '
        Me.ProgressLabel3.AutoSize = True
        Me.ProgressLabel3.Location = New System.Drawing.Point(1, 5)
        Me.ProgressLabel3.Name = "ProgressLabel3"
        Me.ProgressLabel3.Size = New System.Drawing.Size(54, 13)
        Me.ProgressLabel3.TabIndex = 10
        Me.ProgressLabel3.Text = "Loading..."
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(59, 2)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(200, 19)
        Me.ProgressBar3.TabIndex = 9
        Me.ProgressBar3.Visible = False
        '
        'ToolUsePanelConnection
        '
        Me.ToolUsePanelConnection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolUsePanelConnection.Controls.Add(Me.PanelLoad1)
        Me.ToolUsePanelConnection.Location = New System.Drawing.Point(1876, 158)
        Me.ToolUsePanelConnection.Name = "ToolUsePanelConnection"
        Me.ToolUsePanelConnection.Size = New System.Drawing.Size(126, 114)
        Me.ToolUsePanelConnection.TabIndex = 4
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(2520, 1061)
        Me.Controls.Add(Me.ToolUsePanelState)
        Me.Controls.Add(Me.ToolUsePanelConnection)
        Me.Controls.Add(Me.StatusPane)
        Me.Controls.Add(Me.ToolUsePanelParameter)
        Me.Controls.Add(Me.VisualizPane)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.StatePane)
        Me.Controls.Add(Me.ObjSender3CAN)
        Me.Controls.Add(Me.ParametrsPane)
        Me.Controls.Add(Me.ObjSender1CAN)
        Me.Controls.Add(Me.ObjSender2CAN)
        Me.Controls.Add(Me.ConnectionPanel)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.PanelLoad1.ResumeLayout(False)
        Me.PanelLoad1.PerformLayout()
        Me.StatusPane.ResumeLayout(False)
        Me.StatusPane.PerformLayout()
        CType(Me.StatusPicBoxV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusPicBoxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ConnectionPanel.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.CANConn.ResumeLayout(False)
        Me.ConnectionParamCanPanel.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.CCANbitrate.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.NodeIDCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.GridCanPanel.ResumeLayout(False)
        Me.NMTPanel.ResumeLayout(False)
        Me.MessageAssemblerTabCAN.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel413.ResumeLayout(False)
        Me.Panel413.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.NodeNMT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage22.ResumeLayout(False)
        Me.Panel383.ResumeLayout(False)
        Me.Panel383.PerformLayout()
        CType(Me.NodeidExpedited, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage23.ResumeLayout(False)
        Me.Panel415.ResumeLayout(False)
        Me.Panel415.PerformLayout()
        Me.Panel414.ResumeLayout(False)
        Me.Panel414.PerformLayout()
        CType(Me.DataGridCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModbusConn.ResumeLayout(False)
        Me.ConnectionParamModbusPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NodeIDModbus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.GridModbusPanel.ResumeLayout(False)
        Me.ModbusSender.ResumeLayout(False)
        Me.ModbusSender.PerformLayout()
        CType(Me.DataGridModbus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ParametrsPane.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.FunctionalParamPage.ResumeLayout(False)
        Me.FunctionalParamPage.PerformLayout()
        Me.MotorParamPage.ResumeLayout(False)
        Me.MotorParamPage.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.Brake1ParamPage.ResumeLayout(False)
        Me.Brake2ParamPage.ResumeLayout(False)
        Me.PIDParamPage.ResumeLayout(False)
        Me.PIDParamPage.PerformLayout()
        Me.PutParamPage.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.InputParamPage.ResumeLayout(False)
        Me.InputParamPage.PerformLayout()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.OutputParamPage.ResumeLayout(False)
        Me.OutputParamPage.PerformLayout()
        Me.InvisiblePanelParam.ResumeLayout(False)
        Me.P54.ResumeLayout(False)
        Me.P54.PerformLayout()
        Me.P50.ResumeLayout(False)
        Me.P50.PerformLayout()
        Me.P174.ResumeLayout(False)
        Me.P174.PerformLayout()
        Me.P230.ResumeLayout(False)
        Me.P230.PerformLayout()
        Me.P100.ResumeLayout(False)
        Me.P100.PerformLayout()
        Me.P226.ResumeLayout(False)
        Me.P226.PerformLayout()
        Me.P170.ResumeLayout(False)
        Me.P170.PerformLayout()
        Me.P224.ResumeLayout(False)
        Me.P224.PerformLayout()
        Me.P94.ResumeLayout(False)
        Me.P94.PerformLayout()
        Me.P195.ResumeLayout(False)
        Me.P195.PerformLayout()
        Me.P169.ResumeLayout(False)
        Me.P169.PerformLayout()
        Me.P194.ResumeLayout(False)
        Me.P194.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.P51.ResumeLayout(False)
        Me.P51.PerformLayout()
        Me.P187.ResumeLayout(False)
        Me.P187.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.P151.ResumeLayout(False)
        Me.P151.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.P189.ResumeLayout(False)
        Me.P189.PerformLayout()
        Me.P52.ResumeLayout(False)
        Me.P52.PerformLayout()
        Me.P183.ResumeLayout(False)
        Me.P183.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.P137.ResumeLayout(False)
        Me.P137.PerformLayout()
        Me.P192.ResumeLayout(False)
        Me.P192.PerformLayout()
        Me.Panel47.ResumeLayout(False)
        Me.Panel47.PerformLayout()
        Me.P185.ResumeLayout(False)
        Me.P185.PerformLayout()
        Me.P136.ResumeLayout(False)
        Me.P136.PerformLayout()
        Me.P188.ResumeLayout(False)
        Me.P188.PerformLayout()
        Me.P71.ResumeLayout(False)
        Me.P71.PerformLayout()
        Me.P135.ResumeLayout(False)
        Me.P135.PerformLayout()
        Me.P186.ResumeLayout(False)
        Me.P186.PerformLayout()
        Me.P72.ResumeLayout(False)
        Me.P72.PerformLayout()
        Me.P73.ResumeLayout(False)
        Me.P73.PerformLayout()
        Me.P184.ResumeLayout(False)
        Me.P184.PerformLayout()
        Me.P180.ResumeLayout(False)
        Me.P180.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.P181.ResumeLayout(False)
        Me.P181.PerformLayout()
        Me.P182.ResumeLayout(False)
        Me.P182.PerformLayout()
        Me.EncoderParamPage.ResumeLayout(False)
        Me.EncoderParamPage.PerformLayout()
        Me.PhasingParamPage.ResumeLayout(False)
        Me.TabPhasing.ResumeLayout(False)
        Me.HallPhasingDataPage.ResumeLayout(False)
        Me.HallPhasingDataPage.PerformLayout()
        Me.IncrementalPhasingDataPage.ResumeLayout(False)
        Me.IncrementalPhasingDataPage.PerformLayout()
        Me.AbsolutePhasingDataPage.ResumeLayout(False)
        Me.ControlsParamPage.ResumeLayout(False)
        Me.ControlsParamPage.PerformLayout()
        Me.AdvancedParamPage.ResumeLayout(False)
        Me.TabAdvance.ResumeLayout(False)
        Me.AdvancedParametersDataPage.ResumeLayout(False)
        Me.AdvancedParametersDataPage.PerformLayout()
        Me.AdvancedCoilDataPage.ResumeLayout(False)
        Me.StatePane.ResumeLayout(False)
        Me.StatePane.PerformLayout()
        Me.Panel55.ResumeLayout(False)
        Me.Panel58.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.RefreshPanel.ResumeLayout(False)
        Me.RefreshPanel.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ToolUsePanelParameter.ResumeLayout(False)
        Me.PanelLoad2.ResumeLayout(False)
        Me.PanelLoad2.PerformLayout()
        Me.ToolUsePanelState.ResumeLayout(False)
        Me.PanelLoad3.ResumeLayout(False)
        Me.PanelLoad3.PerformLayout()
        Me.ToolUsePanelConnection.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
