Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Label151
        '
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(80, 2)
        Me.Label151.TabIndex = 292
        Me.Label151.Text = "Label151"

        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(741, 194)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(2, 12)
        Me.Label18.TabIndex = 285
        Me.Label18.Text = "Label18"

        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(732, 205)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 2)
        Me.Label21.TabIndex = 284
        Me.Label21.Text = "Label21"

        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(741, 192)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 2)
        Me.Label26.TabIndex = 283
        Me.Label26.Text = "Label26"

        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Black
        Me.Label30.Enabled = False
        Me.Label30.Location = New System.Drawing.Point(733, 167)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 2)
        Me.Label30.TabIndex = 282
        Me.Label30.Text = "Label30"

        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Black
        Me.Label31.Enabled = False
        Me.Label31.Location = New System.Drawing.Point(741, 169)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(2, 17)
        Me.Label31.TabIndex = 281
        Me.Label31.Text = "Label31"

        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Black
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(741, 184)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 2)
        Me.Label36.TabIndex = 280
        Me.Label36.Text = "Label36"

        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(646, 462)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(14, 13)
        Me.Label118.TabIndex = 279
        Me.Label118.Text = "V"

        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(646, 487)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(14, 13)
        Me.Label117.TabIndex = 278
        Me.Label117.Text = "V"

        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(646, 512)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(14, 13)
        Me.Label116.TabIndex = 277
        Me.Label116.Text = "V"

        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(646, 438)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(14, 13)
        Me.Label115.TabIndex = 276
        Me.Label115.Text = "V"

        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(508, 512)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 13)
        Me.Label114.TabIndex = 275
        Me.Label114.Text = "Sec."

        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(508, 487)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "Sec."

        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(508, 463)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 13)
        Me.Label112.TabIndex = 273
        Me.Label112.Text = "Sec."

        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(508, 439)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(29, 13)
        Me.Label110.TabIndex = 272
        Me.Label110.Text = "Sec."

        '
        'lbl_BlockingTimeForReclosing
        '
        Me.lbl_BlockingTimeForReclosing.AutoSize = True
        Me.lbl_BlockingTimeForReclosing.Location = New System.Drawing.Point(254, 511)
        Me.lbl_BlockingTimeForReclosing.Name = "lbl_BlockingTimeForReclosing"
        Me.lbl_BlockingTimeForReclosing.Size = New System.Drawing.Size(133, 13)
        Me.lbl_BlockingTimeForReclosing.TabIndex = 271
        Me.lbl_BlockingTimeForReclosing.Text = "BlockingTimeForReclosing"

        '
        'lbl_BlockingTimeBeforeControllerEnables
        '
        Me.lbl_BlockingTimeBeforeControllerEnables.AutoSize = True
        Me.lbl_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(255, 487)
        Me.lbl_BlockingTimeBeforeControllerEnables.Name = "lbl_BlockingTimeBeforeControllerEnables"
        Me.lbl_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(184, 13)
        Me.lbl_BlockingTimeBeforeControllerEnables.TabIndex = 270
        Me.lbl_BlockingTimeBeforeControllerEnables.Text = "BlockingTimeBeforeControllerEnables"

        '
        'lbl_ChargingTimeForTheCapacitorBank
        '
        Me.lbl_ChargingTimeForTheCapacitorBank.AutoSize = True
        Me.lbl_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(254, 439)
        Me.lbl_ChargingTimeForTheCapacitorBank.Name = "lbl_ChargingTimeForTheCapacitorBank"
        Me.lbl_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(176, 13)
        Me.lbl_ChargingTimeForTheCapacitorBank.TabIndex = 269
        Me.lbl_ChargingTimeForTheCapacitorBank.Text = "ChargingTimeForTheCapacitorBank"

        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Black
        Me.Label44.Enabled = False
        Me.Label44.Location = New System.Drawing.Point(1090, 178)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 31)
        Me.Label44.TabIndex = 255
        Me.Label44.Text = "Label44"

        '
        'chk_SourceThreePhaseSync
        '
        Me.chk_SourceThreePhaseSync.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_SourceThreePhaseSync.Location = New System.Drawing.Point(1056, 144)
        Me.chk_SourceThreePhaseSync.Name = "chk_SourceThreePhaseSync"
        Me.chk_SourceThreePhaseSync.Size = New System.Drawing.Size(128, 36)
        Me.chk_SourceThreePhaseSync.TabIndex = 254
        Me.chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        Me.chk_SourceThreePhaseSync.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_SourceThreePhaseSync.UseVisualStyleBackColor = True

        '
        'tbo_BlockingTimeForReclosing
        '
        Me.tbo_BlockingTimeForReclosing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeForReclosing.Location = New System.Drawing.Point(446, 508)
        Me.tbo_BlockingTimeForReclosing.Name = "tbo_BlockingTimeForReclosing"
        Me.tbo_BlockingTimeForReclosing.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeForReclosing.TabIndex = 252
        Me.tbo_BlockingTimeForReclosing.Text = "0"
        Me.tbo_BlockingTimeForReclosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'tbo_BlockingTimeBeforeControllerEnables
        '
        Me.tbo_BlockingTimeBeforeControllerEnables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_BlockingTimeBeforeControllerEnables.Location = New System.Drawing.Point(446, 484)
        Me.tbo_BlockingTimeBeforeControllerEnables.Name = "tbo_BlockingTimeBeforeControllerEnables"
        Me.tbo_BlockingTimeBeforeControllerEnables.Size = New System.Drawing.Size(62, 20)
        Me.tbo_BlockingTimeBeforeControllerEnables.TabIndex = 251
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = "0"
        Me.tbo_BlockingTimeBeforeControllerEnables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'tbo_ChargingTimeForTheCapacitorBank
        '
        Me.tbo_ChargingTimeForTheCapacitorBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_ChargingTimeForTheCapacitorBank.Location = New System.Drawing.Point(446, 436)
        Me.tbo_ChargingTimeForTheCapacitorBank.Name = "tbo_ChargingTimeForTheCapacitorBank"
        Me.tbo_ChargingTimeForTheCapacitorBank.Size = New System.Drawing.Size(62, 20)
        Me.tbo_ChargingTimeForTheCapacitorBank.TabIndex = 249
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = "0"
        Me.tbo_ChargingTimeForTheCapacitorBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'tbo_WaitTime2Value
        '
        Me.tbo_WaitTime2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_WaitTime2Value.Location = New System.Drawing.Point(446, 460)
        Me.tbo_WaitTime2Value.Name = "tbo_WaitTime2Value"
        Me.tbo_WaitTime2Value.Size = New System.Drawing.Size(62, 20)
        Me.tbo_WaitTime2Value.TabIndex = 250
        Me.tbo_WaitTime2Value.Text = "0"
        Me.tbo_WaitTime2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'btn_WriteParametersIntoRAM
        '
        Me.btn_WriteParametersIntoRAM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_WriteParametersIntoRAM.Location = New System.Drawing.Point(681, 537)
        Me.btn_WriteParametersIntoRAM.Name = "btn_WriteParametersIntoRAM"
        Me.btn_WriteParametersIntoRAM.Size = New System.Drawing.Size(166, 44)
        Me.btn_WriteParametersIntoRAM.TabIndex = 248
        Me.btn_WriteParametersIntoRAM.Text = "Write parameter to RAM"
        Me.btn_WriteParametersIntoRAM.UseVisualStyleBackColor = True

        '
        'btn_ControllerConfiguration_SendSetValueD
        '
        Me.btn_ControllerConfiguration_SendSetValueD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueD.Location = New System.Drawing.Point(681, 507)
        Me.btn_ControllerConfiguration_SendSetValueD.Name = "btn_ControllerConfiguration_SendSetValueD"
        Me.btn_ControllerConfiguration_SendSetValueD.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueD.TabIndex = 242
        Me.btn_ControllerConfiguration_SendSetValueD.Text = "Setvalue D"
        Me.btn_ControllerConfiguration_SendSetValueD.UseVisualStyleBackColor = True

        '
        'tbo_SetValueD
        '
        Me.tbo_SetValueD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueD.Location = New System.Drawing.Point(540, 507)
        Me.tbo_SetValueD.Name = "tbo_SetValueD"
        Me.tbo_SetValueD.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueD.TabIndex = 241
        Me.tbo_SetValueD.Text = "0"
        Me.tbo_SetValueD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'btn_ControllerConfiguration_SendSetValueC
        '
        Me.btn_ControllerConfiguration_SendSetValueC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueC.Location = New System.Drawing.Point(681, 482)
        Me.btn_ControllerConfiguration_SendSetValueC.Name = "btn_ControllerConfiguration_SendSetValueC"
        Me.btn_ControllerConfiguration_SendSetValueC.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueC.TabIndex = 240
        Me.btn_ControllerConfiguration_SendSetValueC.Text = "Setvalue C"
        Me.btn_ControllerConfiguration_SendSetValueC.UseVisualStyleBackColor = True

        '
        'tbo_SetValueC
        '
        Me.tbo_SetValueC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueC.Location = New System.Drawing.Point(540, 483)
        Me.tbo_SetValueC.Name = "tbo_SetValueC"
        Me.tbo_SetValueC.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueC.TabIndex = 239
        Me.tbo_SetValueC.Text = "0"
        Me.tbo_SetValueC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'btn_ControllerConfiguration_SendSetValueB
        '
        Me.btn_ControllerConfiguration_SendSetValueB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueB.Location = New System.Drawing.Point(681, 458)
        Me.btn_ControllerConfiguration_SendSetValueB.Name = "btn_ControllerConfiguration_SendSetValueB"
        Me.btn_ControllerConfiguration_SendSetValueB.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueB.TabIndex = 238
        Me.btn_ControllerConfiguration_SendSetValueB.Text = "Setvalue B"
        Me.btn_ControllerConfiguration_SendSetValueB.UseVisualStyleBackColor = True

        '
        'btn_ControllerConfiguration_SendSetValueA
        '
        Me.btn_ControllerConfiguration_SendSetValueA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_ControllerConfiguration_SendSetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ControllerConfiguration_SendSetValueA.Location = New System.Drawing.Point(681, 435)
        Me.btn_ControllerConfiguration_SendSetValueA.Name = "btn_ControllerConfiguration_SendSetValueA"
        Me.btn_ControllerConfiguration_SendSetValueA.Size = New System.Drawing.Size(166, 20)
        Me.btn_ControllerConfiguration_SendSetValueA.TabIndex = 236
        Me.btn_ControllerConfiguration_SendSetValueA.Text = "Setvalue A"
        Me.btn_ControllerConfiguration_SendSetValueA.UseVisualStyleBackColor = True

        '
        'tbo_SetValueA
        '
        Me.tbo_SetValueA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueA.Location = New System.Drawing.Point(540, 435)
        Me.tbo_SetValueA.Name = "tbo_SetValueA"
        Me.tbo_SetValueA.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueA.TabIndex = 235
        Me.tbo_SetValueA.Text = "0"
        Me.tbo_SetValueA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'tbo_SetValueB
        '
        Me.tbo_SetValueB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbo_SetValueB.Location = New System.Drawing.Point(540, 459)
        Me.tbo_SetValueB.Name = "tbo_SetValueB"
        Me.tbo_SetValueB.Size = New System.Drawing.Size(103, 20)
        Me.tbo_SetValueB.TabIndex = 237
        Me.tbo_SetValueB.Text = "0"
        Me.tbo_SetValueB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Black
        Me.Label43.Enabled = False
        Me.Label43.Location = New System.Drawing.Point(917, 226)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 156)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Label43"

        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Black
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(918, 225)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(10, 2)
        Me.Label42.TabIndex = 228
        Me.Label42.Text = "Label42"

        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Black
        Me.Label41.Enabled = False
        Me.Label41.Location = New System.Drawing.Point(908, 216)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 2)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Label41"

        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Black
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(908, 218)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 80)
        Me.Label40.TabIndex = 226
        Me.Label40.Text = "Label40"

        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(580, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(6, 6)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "Label39"

        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Black
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(582, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 2)
        Me.Label20.TabIndex = 223
        Me.Label20.Text = "Label20"

        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(890, 381)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 2)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Label19"

        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(741, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 12)
        Me.Label17.TabIndex = 212
        Me.Label17.Text = "Label17"

        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(145, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 2)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Label11"

        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Black
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(582, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(2, 82)
        Me.Label14.TabIndex = 207
        Me.Label14.Text = "Label12"

        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(181, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(2, 57)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Label12"

        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(181, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 2)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Label13"

        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(890, 297)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 2)
        Me.Label38.TabIndex = 186
        Me.Label38.Text = "Label38"

        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Enabled = False
        Me.Label35.Location = New System.Drawing.Point(732, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 2)
        Me.Label35.TabIndex = 184
        Me.Label35.Text = "Label35"

        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.Enabled = False
        Me.Label37.Location = New System.Drawing.Point(741, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 2)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "Label37"

        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(733, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 2)
        Me.Label32.TabIndex = 181
        Me.Label32.Text = "Label32"

        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Black
        Me.Label33.Enabled = False
        Me.Label33.Location = New System.Drawing.Point(741, 85)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2, 17)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "Label33"

        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(741, 100)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 2)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Label34"

        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(321, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 2)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "Label15"

        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(146, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 2)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Label16"

        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(525, 85)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 2)
        Me.Label63.TabIndex = 166
        Me.Label63.Text = "Label63"

        '
        'MuxControlController2Adder1Mux1
        '
        Me.MuxControlController2Adder1Mux1.Location = New System.Drawing.Point(604, 264)
        Me.MuxControlController2Adder1Mux1.Name = "MuxControlController2Adder1Mux1"
        Me.MuxControlController2Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux1.TabIndex = 290

        '
        'MuxControlController2Adder1Mux2
        '
        Me.MuxControlController2Adder1Mux2.Location = New System.Drawing.Point(604, 300)
        Me.MuxControlController2Adder1Mux2.Name = "MuxControlController2Adder1Mux2"
        Me.MuxControlController2Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder1Mux2.TabIndex = 291

        '
        'MuxControlController2Adder2Mux1
        '
        Me.MuxControlController2Adder2Mux1.Location = New System.Drawing.Point(604, 347)
        Me.MuxControlController2Adder2Mux1.Name = "MuxControlController2Adder2Mux1"
        Me.MuxControlController2Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux1.TabIndex = 307

        '
        'MuxControlController2Adder2Mux2
        '
        Me.MuxControlController2Adder2Mux2.Location = New System.Drawing.Point(604, 386)
        Me.MuxControlController2Adder2Mux2.Name = "MuxControlController2Adder2Mux2"
        Me.MuxControlController2Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController2Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController2Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController2Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController2Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2Adder2Mux2.TabIndex = 308

        '
        'MuxControlController1Adder1Mux1
        '
        Me.MuxControlController1Adder1Mux1.Location = New System.Drawing.Point(604, 72)
        Me.MuxControlController1Adder1Mux1.Name = "MuxControlController1Adder1Mux1"
        Me.MuxControlController1Adder1Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux1.TabIndex = 164

        '
        'MuxControlController1Adder1Mux2
        '
        Me.MuxControlController1Adder1Mux2.Location = New System.Drawing.Point(604, 108)
        Me.MuxControlController1Adder1Mux2.Name = "MuxControlController1Adder1Mux2"
        Me.MuxControlController1Adder1Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder1Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder1Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder1Mux2.piControlLargeWidth = 190
        Me.MuxControlController1Adder1Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder1Mux2.psControlName = "Multiplexer"
        Me.MuxControlController1Adder1Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder1Mux2.TabIndex = 165

        '
        'MuxControlController1Adder2Mux1
        '
        Me.MuxControlController1Adder2Mux1.Location = New System.Drawing.Point(604, 155)
        Me.MuxControlController1Adder2Mux1.Name = "MuxControlController1Adder2Mux1"
        Me.MuxControlController1Adder2Mux1.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder2Mux1.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder2Mux1.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder2Mux1.piControlLargeWidth = 190
        Me.MuxControlController1Adder2Mux1.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder2Mux1.psControlName = "Multiplexer"
        Me.MuxControlController1Adder2Mux1.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder2Mux1.TabIndex = 213

        '
        'MuxControlController1Adder2Mux2
        '
        Me.MuxControlController1Adder2Mux2.Location = New System.Drawing.Point(604, 194)
        Me.MuxControlController1Adder2Mux2.Name = "MuxControlController1Adder2Mux2"
        Me.MuxControlController1Adder2Mux2.pbExpandControlButtonVisible = False
        Me.MuxControlController1Adder2Mux2.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1Adder2Mux2.pbUserChangedControlSettings = False
        Me.MuxControlController1Adder2Mux2.piControlLargeWidth = 190
        Me.MuxControlController1Adder2Mux2.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1Adder2Mux2.psControlName = "Multiplexer"
        Me.MuxControlController1Adder2Mux2.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1Adder2Mux2.TabIndex = 214

        '
        'MuxControlController2ActualValue
        '
        Me.MuxControlController2ActualValue.Location = New System.Drawing.Point(17, 263)
        Me.MuxControlController2ActualValue.Name = "MuxControlController2ActualValue"
        Me.MuxControlController2ActualValue.pbExpandControlButtonVisible = False
        Me.MuxControlController2ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2ActualValue.pbUserChangedControlSettings = False
        Me.MuxControlController2ActualValue.piControlLargeWidth = 190
        Me.MuxControlController2ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2ActualValue.psControlName = "Multiplexer"
        Me.MuxControlController2ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2ActualValue.TabIndex = 300

        '
        'MuxControlController2SetValue
        '
        Me.MuxControlController2SetValue.Location = New System.Drawing.Point(17, 202)
        Me.MuxControlController2SetValue.Name = "MuxControlController2SetValue"
        Me.MuxControlController2SetValue.pbExpandControlButtonVisible = False
        Me.MuxControlController2SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController2SetValue.pbUserChangedControlSettings = False
        Me.MuxControlController2SetValue.piControlLargeWidth = 190
        Me.MuxControlController2SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController2SetValue.psControlName = "Multiplexer"
        Me.MuxControlController2SetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController2SetValue.TabIndex = 287

        '
        'MuxControlController1ActualValue
        '
        Me.MuxControlController1ActualValue.Location = New System.Drawing.Point(17, 71)
        Me.MuxControlController1ActualValue.Name = "MuxControlController1ActualValue"
        Me.MuxControlController1ActualValue.pbExpandControlButtonVisible = False
        Me.MuxControlController1ActualValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1ActualValue.pbUserChangedControlSettings = False
        Me.MuxControlController1ActualValue.piControlLargeWidth = 190
        Me.MuxControlController1ActualValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1ActualValue.psControlName = "Multiplexer"
        Me.MuxControlController1ActualValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1ActualValue.TabIndex = 192

        '
        'MuxControlController1SetValue
        '
        Me.MuxControlController1SetValue.Location = New System.Drawing.Point(17, 11)
        Me.MuxControlController1SetValue.Name = "MuxControlController1SetValue"
        Me.MuxControlController1SetValue.pbExpandControlButtonVisible = False
        Me.MuxControlController1SetValue.pbInvertedOutputCheckBoxVisible = False
        Me.MuxControlController1SetValue.pbUserChangedControlSettings = False
        Me.MuxControlController1SetValue.piControlLargeWidth = 190
        Me.MuxControlController1SetValue.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 130
        Me.MuxControlController1SetValue.psControlName = "Multiplexer"
        Me.MuxControlController1SetValue.Size = New System.Drawing.Size(190, 25)
        Me.MuxControlController1SetValue.TabIndex = 142

        '
        'chk_ExtBoardD14Mode
        '
        Me.chk_ExtBoardD14Mode.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_ExtBoardD14Mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chk_ExtBoardD14Mode.Location = New System.Drawing.Point(980, 512)
        Me.chk_ExtBoardD14Mode.Name = "chk_ExtBoardD14Mode"
        Me.chk_ExtBoardD14Mode.Size = New System.Drawing.Size(204, 25)
        Me.chk_ExtBoardD14Mode.TabIndex = 395
        Me.chk_ExtBoardD14Mode.Text = "Ext.Board D14 defined as TriplineOK"
        Me.chk_ExtBoardD14Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_ExtBoardD14Mode.UseVisualStyleBackColor = False

        '
        'StaticConverterControl1
        '
        Me.StaticConverterControl1.Location = New System.Drawing.Point(927, 210)
        Me.StaticConverterControl1.Name = "StaticConverterControl1"
        Me.StaticConverterControl1.pbSyncEdgeMux = False
        Me.StaticConverterControl1.pbUserChangedControlSettings = False
        Me.StaticConverterControl1.pdControllerBlockValue = 0.0R
        Me.StaticConverterControl1.pdMaxVoltValue = 11.0R
        Me.StaticConverterControl1.pdMinVoltValue = -11.0R
        Me.StaticConverterControl1.pdRearEndpos = 0.0R
        Me.StaticConverterControl1.plGlobal_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plGlobal_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL1_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL2_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_1_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.plL3_System_2_ShiftValue = CType(0, Long)
        Me.StaticConverterControl1.psControllerBlockValueLabelText = "Blockvalue"
        Me.StaticConverterControl1.psControlName = Nothing
        Me.StaticConverterControl1.psRearEndposLabelText = "Rear endpos"
        Me.StaticConverterControl1.Size = New System.Drawing.Size(200, 25)
        Me.StaticConverterControl1.TabIndex = 225

        '
        'Adder2Controller2Control
        '
        Me.Adder2Controller2Control.Location = New System.Drawing.Point(761, 369)
        Me.Adder2Controller2Control.Name = "Adder2Controller2Control"
        Me.Adder2Controller2Control.pbUserChangedControlSettings = False
        Me.Adder2Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller2Control.pdUoMaxValue = 0.0R
        Me.Adder2Controller2Control.pdUoMinValue = 0.0R
        Me.Adder2Controller2Control.psControlName = "Adder"
        Me.Adder2Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller2Control.TabIndex = 309

        '
        'Adder1Controller2Control
        '
        Me.Adder1Controller2Control.Location = New System.Drawing.Point(761, 284)
        Me.Adder1Controller2Control.Name = "Adder1Controller2Control"
        Me.Adder1Controller2Control.pbUserChangedControlSettings = False
        Me.Adder1Controller2Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller2Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller2Control.pdUoMaxValue = 0.0R
        Me.Adder1Controller2Control.pdUoMinValue = 0.0R
        Me.Adder1Controller2Control.psControlName = "Adder"
        Me.Adder1Controller2Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller2Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller2Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller2Control.TabIndex = 293

        '
        'Adder2Controller1Control
        '
        Me.Adder2Controller1Control.Location = New System.Drawing.Point(761, 177)
        Me.Adder2Controller1Control.Name = "Adder2Controller1Control"
        Me.Adder2Controller1Control.pbUserChangedControlSettings = False
        Me.Adder2Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder2Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder2Controller1Control.pdUoMaxValue = 0.0R
        Me.Adder2Controller1Control.pdUoMinValue = 0.0R
        Me.Adder2Controller1Control.psControlName = "Adder"
        Me.Adder2Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder2Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder2Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder2Controller1Control.TabIndex = 215

        '
        'Adder1Controller1Control
        '
        Me.Adder1Controller1Control.Location = New System.Drawing.Point(761, 92)
        Me.Adder1Controller1Control.Name = "Adder1Controller1Control"
        Me.Adder1Controller1Control.pbUserChangedControlSettings = False
        Me.Adder1Controller1Control.pdMaxVoltValue = 11.0R
        Me.Adder1Controller1Control.pdMinVoltValue = -11.0R
        Me.Adder1Controller1Control.pdUoMaxValue = 0.0R
        Me.Adder1Controller1Control.pdUoMinValue = 0.0R
        Me.Adder1Controller1Control.psControlName = "Adder"
        Me.Adder1Controller1Control.psMaxValueLabelText = "Max. value"
        Me.Adder1Controller1Control.psMinValueLabelText = "Min. value"
        Me.Adder1Controller1Control.Size = New System.Drawing.Size(130, 25)
        Me.Adder1Controller1Control.TabIndex = 178

        '
        'DifferenceMultiplierController2
        '
        Me.DifferenceMultiplierController2.Location = New System.Drawing.Point(203, 263)
        Me.DifferenceMultiplierController2.Name = "DifferenceMultiplierController2"
        Me.DifferenceMultiplierController2.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController2.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController2.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController2.psControlName = "Multiplier"
        Me.DifferenceMultiplierController2.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController2.TabIndex = 286

        '
        'PiController2Control
        '
        Me.PiController2Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController2Control.Location = New System.Drawing.Point(347, 211)
        Me.PiController2Control.Name = "PiController2Control"
        Me.PiController2Control.pbCoeffSelectorImplemented = True
        Me.PiController2Control.pbIPartDisableComparatorActive = True
        Me.PiController2Control.pbP2PartComparatorActive = True
        Me.PiController2Control.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController2Control.pbStaticValueOutActive = True
        Me.PiController2Control.pbStaticValueOutComparatorEnable = True
        Me.PiController2Control.pbUserChangedControlSettings = False
        Me.PiController2Control.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController2Control.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController2Control.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController2Control.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController2Control.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController2Control.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController2Control.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController2Control.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController2Control.pdMaxVoltValue = 11.0R
        Me.PiController2Control.pdMinVoltValue = -11.0R
        Me.PiController2Control.pdUoMaxValue = 10.0R
        Me.PiController2Control.pdUoMinValue = -10.0R
        Me.PiController2Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController2Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController2Control.psControlName = Nothing
        Me.PiController2Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController2Control.TabIndex = 301

        '
        'TimingVoltageControl
        '
        Me.TimingVoltageControl.Location = New System.Drawing.Point(927, 335)
        Me.TimingVoltageControl.Name = "TimingVoltageControl"
        Me.TimingVoltageControl.pbDisplayValue = False
        Me.TimingVoltageControl.pbUserChangedControlSettings = False
        Me.TimingVoltageControl.pdExternalValue = 0.0R
        Me.TimingVoltageControl.pdUoMaxValue = 11.0R
        Me.TimingVoltageControl.pdUoMinValue = -11.0R
        Me.TimingVoltageControl.psControlName = "Timing Voltage"
        Me.TimingVoltageControl.Size = New System.Drawing.Size(120, 25)
        Me.TimingVoltageControl.TabIndex = 201

        '
        'DifferenceMultiplierController1
        '
        Me.DifferenceMultiplierController1.Location = New System.Drawing.Point(203, 71)
        Me.DifferenceMultiplierController1.Name = "DifferenceMultiplierController1"
        Me.DifferenceMultiplierController1.pbUserChangedControlSettings = False
        Me.DifferenceMultiplierController1.piMultiplierSelectedIndex = 0
        Me.DifferenceMultiplierController1.piMultiplierSelectedValue = 1
        Me.DifferenceMultiplierController1.psControlName = "Multiplier"
        Me.DifferenceMultiplierController1.Size = New System.Drawing.Size(120, 25)
        Me.DifferenceMultiplierController1.TabIndex = 139

        '
        'PiController1Control
        '
        Me.PiController1Control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PiController1Control.Location = New System.Drawing.Point(347, 13)
        Me.PiController1Control.Name = "PiController1Control"
        Me.PiController1Control.pbCoeffSelectorImplemented = True
        Me.PiController1Control.pbIPartDisableComparatorActive = True
        Me.PiController1Control.pbP2PartComparatorActive = True
        Me.PiController1Control.pbP2PartComparatorActive_LogicCombined = True
        Me.PiController1Control.pbStaticValueOutActive = True
        Me.PiController1Control.pbStaticValueOutComparatorEnable = True
        Me.PiController1Control.pbUserChangedControlSettings = False
        Me.PiController1Control.pdCoeffSel_comp1_OffThr = 1.0R
        Me.PiController1Control.pdCoeffSel_comp1_OnThr = 1.0R
        Me.PiController1Control.pdCoeffSel_comp2_OffThr = 2.0R
        Me.PiController1Control.pdCoeffSel_comp2_OnThr = 2.0R
        Me.PiController1Control.pdCoeffSel_comp3_OffThr = 3.0R
        Me.PiController1Control.pdCoeffSel_comp3_OnThr = 3.0R
        Me.PiController1Control.pdCoeffSel_comp4_OffThr = 4.0R
        Me.PiController1Control.pdCoeffSel_comp4_OnThr = 4.0R
        Me.PiController1Control.pdMaxVoltValue = 11.0R
        Me.PiController1Control.pdMinVoltValue = -11.0R
        Me.PiController1Control.pdUoMaxValue = 10.0R
        Me.PiController1Control.pdUoMinValue = -10.0R
        Me.PiController1Control.pi_mco_P2EnCompInputSel_SelectedIndex = -1
        Me.PiController1Control.ps_mco_P2EnCompInputSel_SelectedItem = Nothing
        Me.PiController1Control.psControlName = Nothing
        Me.PiController1Control.Size = New System.Drawing.Size(170, 140)
        Me.PiController1Control.TabIndex = 204

        '
        'TabHighspeedConfiguartion
        '
        Me.TabHighspeedConfiguartion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighSpeedReturnChannelPreMuxOut2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedInputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.HighspeedOutputMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCSlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_SlaveToMasterMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_ADCMasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl3)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.BtB_MasterToSlaveMuxControl4)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_WrHS_Param)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_HS_DataConnectionSetting)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label196)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label195)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_DefineHS_DummyModuleUSI2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label144)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label145)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label172)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label173)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label58)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label143)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label111)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label108)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label109)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label191)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label192)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label219)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_BoradToBoardConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label107)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label106)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label104)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label103)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label102)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label85)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_ReceivedHighSpeedData)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.lbl_USIHighSpeedConfiguration_ClassicUSIConnection)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_StartUSIRescan)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label152)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label153)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label154)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label155)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label156)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label157)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label158)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label159)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label160)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label161)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label162)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label163)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Master2Slave_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Master2Slave_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label164)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label165)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label166)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label167)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label168)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label169)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label170)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label171)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label176)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI1)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label105)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label92)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label93)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label94)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label95)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label96)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label97)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label98)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label99)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label91)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label90)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label89)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label83)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label71)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label82)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label59)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label88)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label87)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label86)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label81)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label70)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label80)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label60)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Slave2Master_USI6)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_USI2)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.btn_SendingHS_B2B_Slave2Master_USI5)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label79)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label69)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label78)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label61)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label77)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label68)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label76)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label75)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label62)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label67)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label74)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label84)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label73)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label66)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label72)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label64)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label65)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label101)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label100)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label142)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label141)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label140)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label57)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label138)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label139)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label137)
        Me.TabHighspeedConfiguartion.Controls.Add(Me.Label56)
        Me.TabHighspeedConfiguartion.Location = New System.Drawing.Point(4, 22)
        Me.TabHighspeedConfiguartion.Name = "TabHighspeedConfiguartion"
        Me.TabHighspeedConfiguartion.Size = New System.Drawing.Size(1252, 587)
        Me.TabHighspeedConfiguartion.TabIndex = 3
        Me.TabHighspeedConfiguartion.Text = "USI Highspeed Configuration"
        '
        'btn_WrHS_Param
        '
        Me.btn_WrHS_Param.Location = New System.Drawing.Point(542, 532)
        Me.btn_WrHS_Param.Name = "btn_WrHS_Param"
        Me.btn_WrHS_Param.Size = New System.Drawing.Size(123, 46)
        Me.btn_WrHS_Param.TabIndex = 581
        Me.btn_WrHS_Param.Text = "Write HS param"
        Me.btn_WrHS_Param.UseVisualStyleBackColor = True
        '
        'lbl_HS_DataConnectionSetting
        '
        Me.lbl_HS_DataConnectionSetting.AutoSize = True
        Me.lbl_HS_DataConnectionSetting.Location = New System.Drawing.Point(22, 53)
        Me.lbl_HS_DataConnectionSetting.Name = "lbl_HS_DataConnectionSetting"
        Me.lbl_HS_DataConnectionSetting.Size = New System.Drawing.Size(232, 26)
        Me.lbl_HS_DataConnectionSetting.TabIndex = 574
        Me.lbl_HS_DataConnectionSetting.Text = "Click the button/s on the right to associate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the HighSpeed data channel to the USI numbe" & _
            "r"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Black
        Me.Label196.Enabled = False
        Me.Label196.Location = New System.Drawing.Point(5, 97)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(591, 1)
        Me.Label196.TabIndex = 573
        Me.Label196.Text = "Label60"
        '
        'Label195
        '
        Me.Label195.BackColor = System.Drawing.Color.Black
        Me.Label195.Enabled = False
        Me.Label195.Location = New System.Drawing.Point(5, 313)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(591, 1)
        Me.Label195.TabIndex = 572
        Me.Label195.Text = "Label60"
        '
        'btn_DefineHS_DummyModuleUSI2
        '
        Me.btn_DefineHS_DummyModuleUSI2.Location = New System.Drawing.Point(272, 53)
        Me.btn_DefineHS_DummyModuleUSI2.Name = "btn_DefineHS_DummyModuleUSI2"
        Me.btn_DefineHS_DummyModuleUSI2.Size = New System.Drawing.Size(88, 34)
        Me.btn_DefineHS_DummyModuleUSI2.TabIndex = 571
        Me.btn_DefineHS_DummyModuleUSI2.Text = "Slave USI 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HS Connection"
        Me.btn_DefineHS_DummyModuleUSI2.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(846, 211)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(164, 13)
        Me.Label144.TabIndex = 569
        Me.Label144.Text = "Board to board output lower word"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(844, 167)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(166, 13)
        Me.Label145.TabIndex = 570
        Me.Label145.Text = "Board to board output upper word"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(846, 124)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(164, 13)
        Me.Label172.TabIndex = 567
        Me.Label172.Text = "Board to board output lower word"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(844, 80)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(166, 13)
        Me.Label173.TabIndex = 568
        Me.Label173.Text = "Board to board output upper word"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(846, 449)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(164, 13)
        Me.Label58.TabIndex = 565
        Me.Label58.Text = "Board to board output lower word"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(844, 405)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(166, 13)
        Me.Label143.TabIndex = 566
        Me.Label143.Text = "Board to board output upper word"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(633, 277)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(428, 26)
        Me.Label111.TabIndex = 564
        Me.Label111.Text = "Below is defined which internal data should be send over High Speed from this modu" & _
            "le to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "another one which is connected over X37 as a MASTER module." & _
            ""
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(846, 362)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(164, 13)
        Me.Label108.TabIndex = 562
        Me.Label108.Text = "Board to board output lower word"
        '
        'Label109
        '
        Me.Label109.AutoSize = True

    End Sub

End Class
End Namespace
